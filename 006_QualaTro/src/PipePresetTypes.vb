' Pipe preset records held by TypePipeParameters. Only the fitting icons are read by the code.
Public Class TypePipeGroups
End Class
Public Class TypePipeData
End Class
Public Class Profile
End Class
Public Class TypePipeAttribute
End Class
Public Class TypeChannel
End Class
Public Class TypeDiameterChange
End Class
Public Class TypePipeLeakage
End Class
''' <summary>
''' Icons of a loss fitting, one per way (0-based). Held in fields, not an array, so a copied
''' TypePipeParameters keeps its own icons.
''' </summary>
Public Structure Type2WaysLosses
    Private icon0, icon1 As Integer
    Public Property icon(way As Integer) As Integer
        Get
            Return {icon0, icon1}(way)
        End Get
        Set(value As Integer)
            Select Case way
                Case 0 : icon0 = value
                Case 1 : icon1 = value
                Case Else : Throw New IndexOutOfRangeException
            End Select
        End Set
    End Property
End Structure
Public Structure Type3WaysLosses
    Private icon0, icon1, icon2 As Integer
    Public Property icon(way As Integer) As Integer
        Get
            Return {icon0, icon1, icon2}(way)
        End Get
        Set(value As Integer)
            Select Case way
                Case 0 : icon0 = value
                Case 1 : icon1 = value
                Case 2 : icon2 = value
                Case Else : Throw New IndexOutOfRangeException
            End Select
        End Set
    End Property
End Structure
Public Structure typeTankExit
    Public icon As Integer
End Structure
Public Structure typeSprayNozzle
    Public icon As Integer
End Structure
