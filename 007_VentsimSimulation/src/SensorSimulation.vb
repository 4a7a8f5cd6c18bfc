' SensorSimulation extends HeatSimulation with five public switches named for air, gas, heat, DPM
' and dust, plus a private storedValues array. RunSimulation, RunSensors and StoreSettings each
' return True directly. The prepare and restore routines have empty bodies, so a call leaves the
' object as it was.
Imports QualaTro
Imports VentsimObjects
Imports VentsimGraph


Public Class SensorSimulation
    Inherits HeatSimulation

    Public simulateAIR As Boolean
    Public simulateGAS As Boolean
    Public simulateHEAT As Boolean
    Public simulateDPM As Boolean
    Public simulateDUST As Boolean
    Private storedValues() As Single


    Public Overrides Function RunSimulation() As Boolean

#Region "Set Variables"

#End Region

#Region "Initial Airflow Setup"


#End Region

#Region "Heat Preparation"


#End Region

#Region "Sensor Preparation"

#End Region

        Return True
    End Function

    Public Function RunSensors(Optional restore As Boolean = True) As Boolean
        Return True
    End Function

    Private Sub PrepareAirflow()
    End Sub

    Private Sub PrepareHeat()
    End Sub

    Private Sub PrepareSensors()
    End Sub

#Region "Save Current Setting"
    Public Function StoreSettings() As Boolean
        Return True
    End Function
#End Region
#Region "Restore last save overide Setting"
    Public Sub RestoreSensorsSetting()
    End Sub

#End Region
#Region "Restore last save = sensor setting overide "
    ''' <summary>
    ''' This overload restores from a Simulation.TypeStoredSettings value the caller passes in,
    ''' rather than from the last stored setting.
    ''' </summary>
    Public Sub RestoreSensorsSetting(storedSetting As Simulation.TypeStoredSettings)
    End Sub

#End Region
End Class
