' Blast simulation layered on the heat simulation and built from the shared Simulation object;
' running it returns True.
Imports QualaTro
Imports VentsimObjects
Imports VentsimGraph

Public Class BlastSimulation
    Inherits HeatSimulation

    Public Sub New(ByRef simulator As Simulation)
        MyBase.New(simulator)
    End Sub

    Public Overrides Function RunSimulation() As Boolean
        Return True
    End Function

    Public Sub SimBlast()
    End Sub

End Class
