' Keeps one route from a start airway to a destination, with its candidate paths, and ranks routes
' by shortest path length, so a sort of EscapeDestination objects puts the shortest first.
' Readable names come from the VentsimGraph passed to the constructor. Two reserved destination
' codes get fixed labels, and any other code is looked up in the graph's Airways list.
' EmergencyPathInfo is a separate record of one path's totals: length, walk and climb times, and
' how long exposure stays above limits.
Imports SharpDX

Public Class EscapeDestination
    Implements IComparable
    ''' <summary>
    ''' Only the graph reference is stored here; no lookup happens until one of the Get...Name
    ''' methods runs, so those read whatever the Airways list holds at that moment.
    ''' </summary>
    Sub New(ByRef graph As VentsimGraph)
        _graph = graph
    End Sub
    ''' <summary>
    ''' Only ShortPathLength is compared, so two destinations with equal lengths compare as 0
    ''' whatever their Start or Dest, and an unstable sort such as List.Sort may leave them in
    ''' either order.
    ''' </summary>
    Function CompareTo(ByVal obj As Object) As Integer Implements System.IComparable.CompareTo
        Dim sp = CType(obj, EscapeDestination)
        ' Shorter paths sort first. An argument that is not an EscapeDestination throws.
        Return Me.ShortPathLength.CompareTo(sp.ShortPathLength)
    End Function
    Private _graph As VentsimGraph

    Public Property Start() As Integer
    Public Property Dest() As Integer
    Property Paths() As List(Of Integer())
    Property ShortPathLength() As Single
    Property Delta() As Vector3
    Property StatusText() As String
    Property ShortestPathRank() As Single
    Property BoldFirstEntry() As Boolean = True
    Property EscapeType() As EscapeType
    Property EscapeFrom() As EscapeFrom
    Public Function GetDestName() As String
        ' Integer.MinValue and Integer.MaxValue never index Airways; any other Dest must be a
        ' valid index with a non-Nothing entry, or the lookup throws.
        Select Case Dest
            Case Integer.MinValue
                Return "Mining"
            Case Integer.MaxValue
                Return "Intake"
            Case Else
                With _graph.Airways(Dest)
                    ' A set regulator takes precedence over the name, e.g. a regulator value of
                    ' 5000 yields "5000 cfm" even for a named airway.
                    If .actualRegulatorSet Then
                        Return .actualRegulatorValue & " cfm"
                    Else
                        ' VB compares a Nothing string as equal to "", so an airway with no name
                        ' falls through to the generated label, e.g. Dest 12 gives "Airway 12".
                        If .name <> "" Then
                            Return .name
                        Else
                            Return "Airway " & Dest
                        End If
                    End If
                End With
        End Select
    End Function

    Public Function GetStartName() As String
        ' Start has no reserved codes and is always looked up, so it must index an existing
        ' airway.
        With _graph.Airways(Start)
            If .name <> "" Then
                Return .name
            Else
                Return "Airway " & Start
            End If
        End With
    End Function

    Public Function GetDescription() As String
        ' E.g. Start 3 unnamed and Dest Integer.MaxValue give "From Airway 3 to Intake".
        Return "From " & GetStartName() & " to " & GetDestName()
    End Function

    Public Sub CalculateShortestPathAndDelta()

    End Sub
    Private Sub SortPath(ByRef i As Integer())
    End Sub
End Class

Public Class EmergencyPathInfo
    Public Property Name() As String
    Public Property Description() As String
    Public Property Destination() As String
    Public Property TotalSegmentLength() As Single
    Public Property TotalTime() As TimeSpan
    Public Property ClimbTime() As TimeSpan
    Public Property WalkTime() As TimeSpan

    Public Property CO() As Double
    Public Property Visibility() As Single
    Public Property totalTimeAboveSTEL() As TimeSpan    'This counts ALL minutes where value exceeds value
    Public Property totalTimeAboveTWA() As TimeSpan    'This counts ALL minutes where value exceeds value
    Public Property totalWalkTimeAboveSTEL() As TimeSpan
    Public Property totalWalkTimeAboveTWA() As TimeSpan
    Public Property totalClimbTimeAboveSTEL() As TimeSpan   'This counts ALL minutes where value exceeds value
    Public Property totalClimbTimeAboveTWA() As TimeSpan   'This counts ALL minutes where value exceeds value

    Public Property totalWalkTimeAboveAnyLimit() As TimeSpan
    Public Property totalClimbTimeAboveAnyLimit() As TimeSpan

    Public Property TWA() As Double

    ''' <summary>
    ''' Unlike the other members, Segments is a plain array field and stays Nothing until a caller
    ''' assigns it.
    ''' </summary>
    Public Segments() As Integer

End Class
