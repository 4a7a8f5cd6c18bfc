''' <summary>
''' Settings holder for pump simulation: a cavitation switch, coefficients _A, _B and _C, and two
''' channel values.
''' </summary>
Public Class PumpSimSettings

    Public Property _simCavitation() As Boolean


    Public Property _A() As Single

    Public Property _B() As Single

    Public Property _C() As Single

    Public Property ChannelMinimumSlope() As Single

    Public Property ChannelWaterLossPerMeter() As Single

End Class
