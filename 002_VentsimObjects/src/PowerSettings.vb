''' <summary>
''' Plain holder of four Single power and cost values, with no logic.
''' </summary>
Public Class PowerSettings
    Public Property MinePowerCost As Single
    Public Property CostFanPower As Single
    Public Property NPVRate As Single
    Public Property MineLife As Single
End Class
