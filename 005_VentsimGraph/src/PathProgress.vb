''' <summary>
''' State of one candidate path during a search. Instances are ranked by the two comparers below,
''' which order candidates by distance travelled.
''' </summary>
Public Class PathProgress
Public distance As Double
    Public nodeExists As BitArray
    Public killPath As Boolean
    Public path As List(Of Integer)
    Dim numAirways As Integer
    Public Sub AddDistance(distanceValue As Double)
    End Sub

    Public Sub New(count As Integer)
    End Sub

    Public Sub New(count As Integer, myPath As List(Of Integer), initialDistance As Double, Optional oldBits As BitArray = Nothing)
    End Sub

    ''' <summary>
    ''' Gets the last point measured on the path.
    ''' Does this by obtaining the path's point which has been visited and from there, examines 
    '''  neighbouring path members. The case where the path goes to Nothing is only called when the path
    '''  which is being examining is doubling back on itself
    ''' </summary>
    ''' <returns>The node number which is further away (measured depth-wise) from the source node</returns>
    ''' 
    Public Function GetLastMember() As Integer
    End Function

    Public Function GetLastIndex() As Integer
    End Function

End Class

''' <summary>
''' Pass this to List.Sort to order candidate paths. List.Sort is not stable, so candidates with
''' equal rank may change places.
''' </summary>
Public Class SortPathAscending : Implements IComparer(Of PathProgress)
    Public Function Compare(x As PathProgress, y As PathProgress) As Integer Implements IComparer(Of PathProgress).Compare
    End Function
End Class

''' <summary>
''' Reverse ranking of SortPathAscending, with the same lack of stability under List.Sort.
''' </summary>
Public Class SortPathDescending : Implements IComparer(Of PathProgress)
    Public Function Compare(x As PathProgress, y As PathProgress) As Integer Implements IComparer(Of PathProgress).Compare
    End Function
End Class
