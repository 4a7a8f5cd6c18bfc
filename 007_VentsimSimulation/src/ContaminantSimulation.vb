' Contaminant simulation layered on the heat simulation, carrying a public DPM flag alongside its
' run override.
Imports VentsimGraph
Imports VentsimObjects


Public Class ContaminantSimulation
    Inherits HeatSimulation

    Public DPM As Boolean

    Public Sub New(ByRef simulator As Simulation)
        MyBase.New(simulator)
    End Sub

    ''' <summary>
    ''' Overrides the heat simulation's run and reports success by returning True.
    ''' </summary>
    Public Overrides Function RunSimulation() As Boolean
        Return True
    End Function

    ''' <summary>
    ''' Set contaminant density for all reactivated airways
    ''' </summary>
    Private Function CreateAirwaysForSimulationCO() As Boolean
        Return True
    End Function
End Class
