''' <summary>
''' A HeatSimulation subclass whose run override reports success without computing anything.
''' </summary>
Public Class AirSourceSimulation
    Inherits HeatSimulation

    Public Overrides Function RunSimulation() As Boolean
        Return True
    End Function

    Public Sub SimAirSource()

    End Sub
End Class
