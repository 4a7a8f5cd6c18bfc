Namespace Global.Ventsim
    ''' <summary>
    ''' Stored program settings behind EnvironmentSettings and HeatSettings. SetValueEvent writes a
    ''' value to the member of that name (a dotted name reaches a nested member) and raises ValueSet.
    ''' </summary>
    Public Module ModelMetadata
        ''' <summary>
        ''' Module fields, shared by every caller for the whole run; SetValueEvent writes into them.
        ''' </summary>
        Public ProgramSettings As New ProgramSettingsValues
        Public EnvironmentValues As New EnvironmentValuesData

        ''' <summary>
        ''' Raised only after the write succeeds, carrying the name and category as passed; a failed
        ''' lookup or conversion throws before it.
        ''' </summary>
        Public Event ValueSet(ByVal name As String, ByVal category As String)

        Public Sub SetValueEvent(ByVal target As Object, ByVal name As String, ByVal value As Object, ByVal category As String)
            ' For "Convergence.MultiHeatIterations" the loop steps from the settings object into
            ' its Convergence field, then the last name is set there; a name without a dot skips
            ' the loop.
            Dim names() As String = name.Split("."c)
            For i As Integer = 0 To names.Length - 2
                ' This works because Convergence is a class: GetValue hands back that same object,
                ' so the later write reaches the stored settings.
                target = target.GetType.GetField(names(i)).GetValue(target)
            Next
            Dim field As Reflection.FieldInfo = target.GetType.GetField(names(names.Length - 1))
            field.SetValue(target, Convert.ChangeType(value, field.FieldType))
            RaiseEvent ValueSet(name, category)
        End Sub
    End Module

    Public Class ProgramSettingsValues
        Public NetworkAirDensity, StandardAirDensity, SurfaceTempWetBulb, SurfaceTempDryBulb, SurfaceDensity, LapseRate, ElevationAboveSeaLevel, AirwayAge, CurrentYear As Single
        Public RockDensity, RockThermalConductivity, RockSpecificHeat, gStep, SurfaceElevation, SurfaceRockT As Double
        Public HeatIterations, dieselEq_H2O, MassFlowLimit, Heat_Accuracy, Heat_TempLimit, Heat_Max, RefrigerationCOP, Max_Heat, dieselEffic As Single
        Public Diesel_NO2Yield, Diesel_COYield, Diesel_NOYield, Diesel_CO2Yield, DieselLoadFactor, DieselEmmision, HeatTransferFactor, WetnessFractionDefault As Single
        Public HeatDivisions_Min, SensitivityTrials As Integer
        Public SurfaceTempAdjust, Heat_Calculate, WW_HeatInteraction, Use_NV_P As Boolean
        ''' <summary>
        ''' Created with the settings, so the dotted path Convergence.MultiHeatIterations never
        ''' meets Nothing.
        ''' </summary>
        Public Convergence As New ConvergenceValues
    End Class

    Public Class ConvergenceValues
        Public MultiHeatIterations As Integer
    End Class

    Public Class EnvironmentValuesData
        Public baseBarometrickPa As Double
    End Class
End Namespace
