' Holds the display state for one linked Airway: icon positions, text anchor points as 2D screen
' points and 3D vectors, a group number, colour, icons, geometry and a savings figure. The indexed
' default property picks one of the three 2D text points by a type code. IconName looks up a name
' through the airway's map. Clone only links a fresh instance to another airway and copies none of
' these values.
Imports System.Drawing
Imports SharpDX

Public Class AirwayUIElements
    Friend mAirway As Airway
    Private _favouriteDataSetting As UInt16
    Private _iconpos As Single
    Private _iconposTemp As Single
    Friend textDataPointP2D As New System.Drawing.Point
    Friend textNodePointFromP2D As New System.Drawing.Point
    Friend textNodePointExitP2D As New System.Drawing.Point
    Private mGroup As Integer
    Public clipped As System.Drawing.PointF
    Public mergeIndex As Int16
    Public sortOrder As Integer
    Public icons() As QualaTro.IconList
    Public color As System.Drawing.Color
    Public geometry As QualaTro.TypeGeometryArray

    Public Sub New(ByRef airway As Airway)
        mAirway = airway
    End Sub

    Public Property favouriteDataSetting() As UInt16
        Get
            Return _favouriteDataSetting
        End Get
        Set(ByVal value As UInt16)
            _favouriteDataSetting = value
        End Set
    End Property

    Public Property iconpos() As Single
        Get
            Return _iconpos
        End Get
        Set(ByVal value As Single)
            _iconpos = value
        End Set
    End Property

    Public Property iconposTemp() As Single
        Get
            Return _iconposTemp
        End Get
        Set(ByVal value As Single)
            _iconposTemp = value
        End Set
    End Property

    Public Property textDataPoint() As Vector3

    Public Property textNodePointFrom() As Vector3

    Public Property textNodePointExit() As Vector3

    Public Property group() As Integer
        Get
            Return mGroup
        End Get
        Set(ByVal value As Integer)
            mGroup = value
        End Set
    End Property

    Public ReadOnly Property IconName As String
        Get
            Dim out As String = ""
            ' Returns an empty string when the airway, its map or any connectors are missing, so
            ' callers never get Nothing.
            If mAirway Is Nothing OrElse mAirway.map Is Nothing OrElse mAirway.map.ConnectorsCount <= 0 Then
                Return out
            End If
            Dim fileNames As QualaTro.TypeArrayValue = Nothing

            ' If iGet fails, out stays empty. An empty or null lookup result is also turned into
            ' "" below.
            If mAirway.map.FileName.iGet(fileNames) Then
                out = fileNames.item(mAirway.map.Connectors.Fates).ToString
            End If
            If String.IsNullOrEmpty(out) Then
                Return ""
            End If
            Return out
        End Get
    End Property

    ''' <summary>
    ''' Type 0 selects the from-node point and 1 the exit-node point. Any other value, for example 2
    ''' or -1, falls through to the data point in both the getter and the setter.
    ''' </summary>
    Default Public Property textBoxOffset(ByVal Type As Integer) As System.Drawing.Point
        Get
            Select Case Type
                Case 0
                    Return textNodePointFromP2D
                Case 1
                    Return textNodePointExitP2D
                Case Else
                    Return textDataPointP2D
            End Select
        End Get
        Set(ByVal value As System.Drawing.Point)
            Select Case Type
                Case 0
                    textNodePointFromP2D = value
                Case 1
                    textNodePointExitP2D = value
                Case Else
                    textDataPointP2D = value
            End Select
        End Set
    End Property

    Public Property Savings As Double
        Get
            Return mSavings
        End Get
        Set(value As Double)
            mSavings = value
        End Set
    End Property
    Private mSavings As Double

#Region "Methods"
    ''' <summary>
    ''' The new instance starts with default field values; nothing from this instance is carried
    ''' over.
    ''' </summary>
    Public Function Clone(ByRef newAirway As Airway) As AirwayUIElements
        Return New AirwayUIElements(newAirway)
    End Function

#End Region

End Class
