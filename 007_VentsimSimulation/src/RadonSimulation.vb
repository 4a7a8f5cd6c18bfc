' RadonSimulation builds on HeatSimulation. Its RunSimulation override and RunRadonSteady both
' return True at once, so callers always see success and no model state changes.
Imports QualaTro

Public Class RadonSimulation
    Inherits HeatSimulation

#Region "Run Simulation"
    Public Overrides Function RunSimulation() As Boolean

#Region "Set Variables"

#End Region

#Region "Airway calculations"
#End Region

#Region "Airflow Passes"


#End Region

#Region "Results"

#End Region

        Return True
    End Function

#End Region

#Region "Steady Radon"
    Public Function RunRadonSteady() As Boolean
        Return True
    End Function

#End Region


End Class
