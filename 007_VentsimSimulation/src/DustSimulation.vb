Imports VentsimObjects


''' <summary>
''' Dust spread is built on the heat model it inherits.
''' </summary>
Public Class DustSimulation
    Inherits HeatSimulation

    Public Sub New(ByRef simulator As Simulation)
        MyBase.New(simulator)
    End Sub

    ''' <summary>
    ''' There is no MyBase call, so the heat run in the base class does not happen through this
    ''' override.
    ''' </summary>
    Public Overrides Function RunSimulation() As Boolean
        Return True
    End Function

    Private Function CreateAirwaysForSimulation() As Boolean
        Return True
    End Function

    'This function calculates the dust decay along a particular airway subject to a particular airspeed, length and dust input.
    Public Function dustDecay(dustIn As Single, length As Single, airVelocity As Single, height As Single, dustDownVelocity As Single) As Single
        Return 0
    End Function

End Class
