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
Public Structure Type2WaysLosses
    Public icon() As Integer
End Structure
Public Structure Type3WaysLosses
    Public icon() As Integer
End Structure
Public Structure typeTankExit
    Public icon As Integer
End Structure
Public Structure typeSprayNozzle
    Public icon As Integer
End Structure
