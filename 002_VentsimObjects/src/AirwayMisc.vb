Imports Ventsim.ModelMetadata
Imports SharpDX
Imports QualaTro

''' <summary>
''' Holds no state of its own. Each property reads ProgramSettings, or EnvironmentValues for the
''' barometric value. Each setter hands SetValueEvent a member name string and a category label, so
''' the string must match the stored member name exactly.
''' </summary>
Public Class EnvironmentSettings

    ''' <summary>
    ''' Reads and writes pass straight through to ProgramSettings and keep no local copy, so a value
    ''' changed elsewhere shows up at the next read.
    ''' </summary>
    Public Property NetworkAirDensity As Single
        Get
            Return ProgramSettings.NetworkAirDensity
        End Get
        Set(value As Single)
            ' The third argument is the new value and the fourth is the category label. This class
            ' uses four labels, and a property's label does not follow where it sits in the class;
            ' LapseRate below is one case.
            SetValueEvent(ProgramSettings, "NetworkAirDensity", value, "Airway Network Settings")
        End Set
    End Property
    ''' <summary>
    ''' Its stored name and category match its public name, just as NetworkAirDensity's do, but the
    ''' two are separate members with their own name strings.
    ''' </summary>
    Public Property StandardAirDensity As Single
        Get
            Return ProgramSettings.StandardAirDensity
        End Get
        Set(value As Single)
            SetValueEvent(ProgramSettings, "StandardAirDensity", value, "Airway Network Settings")
        End Set
    End Property

    ''' <summary>
    ''' Wet bulb and dry bulb are separate Single members under the "Surface Air Properties" label.
    ''' Nothing here checks how the two values relate to each other.
    ''' </summary>
    Public Property SurfaceTempWetBulb As Single
        Get
            Return ProgramSettings.SurfaceTempWetBulb
        End Get
        Set(value As Single)
            SetValueEvent(ProgramSettings, "SurfaceTempWetBulb", value, "Surface Air Properties")
        End Set
    End Property
    Public Property SurfaceTempDryBulb As Single
        Get
            Return ProgramSettings.SurfaceTempDryBulb
        End Get
        Set(value As Single)
            SetValueEvent(ProgramSettings, "SurfaceTempDryBulb", value, "Surface Air Properties")
        End Set
    End Property

    ''' <summary>
    ''' The three rock properties are Double, unlike the Single air values above. ThermalDiffusivity
    ''' reads all three through these getters, so its result always reflects the current stored
    ''' values.
    ''' </summary>
    Public Property RockDensity As Double
        Get
            Return ProgramSettings.RockDensity
        End Get
        Set(value As Double)
            SetValueEvent(ProgramSettings, "RockDensity", value, "Rock Properties")
        End Set
    End Property
    Public Property RockThermalConductivity As Double
        Get
            Return ProgramSettings.RockThermalConductivity
        End Get
        Set(value As Double)
            SetValueEvent(ProgramSettings, "RockThermalConductivity", value, "Rock Properties")
        End Set
    End Property
    Public Property RockSpecificHeat As Double
        Get
            Return ProgramSettings.RockSpecificHeat
        End Get
        Set(value As Double)
            SetValueEvent(ProgramSettings, "RockSpecificHeat", value, "Rock Properties")
        End Set
    End Property
    ''' <summary>
    ''' Unlike every other setter here, this one assigns the field directly and makes no
    ''' SetValueEvent call.
    ''' </summary>
    Public Property _gStep As Double
        Get
            ' The stored member is named gStep, without the leading underscore that the public
            ' name carries.
            Return ProgramSettings.gStep
        End Get
        Set(value As Double)
            ProgramSettings.gStep = value
        End Set
    End Property
    Public Property SurfaceElevation As Double
        Get
            Return ProgramSettings.SurfaceElevation
        End Get
        Set(value As Double)
            ' SurfaceElevation, SurfaceRockT, SurfaceDensity and SurfaceTempAdjust share the
            ' "Surface Rock Properties" label, while ElevationAboveSeaLevel is filed under
            ' "Surface Air Properties".
            SetValueEvent(ProgramSettings, "SurfaceElevation", value, "Surface Rock Properties")
        End Set
    End Property
    Public Property SurfaceRockT As Double
        Get
            Return ProgramSettings.SurfaceRockT
        End Get
        Set(value As Double)
            SetValueEvent(ProgramSettings, "SurfaceRockT", value, "Surface Rock Properties")
        End Set
    End Property
    ''' <summary>
    ''' SurfaceDensity is Single, whereas RockDensity above is Double. ThermalDiffusivity uses
    ''' RockDensity, not this value.
    ''' </summary>
    Public Property SurfaceDensity As Single
        Get
            Return ProgramSettings.SurfaceDensity
        End Get
        Set(value As Single)
            SetValueEvent(ProgramSettings, "SurfaceDensity", value, "Surface Rock Properties")
        End Set
    End Property
    Public Property LapseRate As Single
        Get
            Return ProgramSettings.LapseRate
        End Get
        Set(value As Single)
            ' Declared among the surface values but labelled "Airway Network Settings", the same
            ' label as the two densities at the top.
            SetValueEvent(ProgramSettings, "LapseRate", value, "Airway Network Settings")
        End Set
    End Property
    ''' <summary>
    ''' This is a separate stored member from SurfaceElevation, and its type is Single rather than
    ''' Double.
    ''' </summary>
    Public Property ElevationAboveSeaLevel As Single
        Get
            Return ProgramSettings.ElevationAboveSeaLevel
        End Get
        Set(value As Single)
            SetValueEvent(ProgramSettings, "ElevationAboveSeaLevel", value, "Surface Air Properties")
        End Set
    End Property

    ''' <summary>
    ''' AirwayAge and CurrentYear are both Single and share one label. Nothing here rounds them to
    ''' whole numbers or checks one against the other.
    ''' </summary>
    Public Property AirwayAge As Single
        Get
            Return ProgramSettings.AirwayAge
        End Get
        Set(value As Single)
            SetValueEvent(ProgramSettings, "AirwayAge", value, "Airway Network Settings")
        End Set
    End Property
    Public Property CurrentYear As Single
        Get
            Return ProgramSettings.CurrentYear
        End Get
        Set(value As Single)
            SetValueEvent(ProgramSettings, "CurrentYear", value, "Airway Network Settings")
        End Set
    End Property
    ''' <summary>
    ''' Conductivity divided by the product of specific heat, density and 1000. For example 3.0 /
    ''' (0.8 * 2.7 * 1000) = 3 / 2160 ≈ 0.00139.
    ''' </summary>
    Public Function ThermalDiffusivity() As Double
        ' A zero specific heat or density gives Infinity (or NaN if conductivity is also zero)
        ' from this Double division rather than an exception.
        Return RockThermalConductivity / (RockSpecificHeat * RockDensity * 1000.0#)
    End Function
    ''' <summary>
    ''' A Boolean flag filed under the same "Surface Rock Properties" label as the numeric surface
    ''' rock values.
    ''' </summary>
    Public Property SurfaceTempAdjust As Boolean
        Get
            Return ProgramSettings.SurfaceTempAdjust
        End Get
        Set(value As Boolean)
            SetValueEvent(ProgramSettings, "SurfaceTempAdjust", value, "Surface Rock Properties")
        End Set
    End Property
    ''' <summary>
    ''' This value lives in EnvironmentValues, not ProgramSettings, and its category label is the
    ''' member name itself.
    ''' </summary>
    Public Property baseBarometrickPa As Double
        Get
            Return EnvironmentValues.baseBarometrickPa
        End Get
        Set(value As Double)
            SetValueEvent(EnvironmentValues, "baseBarometrickPa", value, "baseBarometrickPa")
        End Set
    End Property
End Class


''' <summary>
''' Heat, convergence, refrigeration and diesel settings, exposed as wrappers over ProgramSettings.
''' Many public names differ from the stored member names (for example WaterToDieselRatio is stored
''' as dieselEq_H2O, and TemperatureAccuracy as Heat_Accuracy). The string passed to SetValueEvent
''' is the stored name, so renaming a property here changes nothing underneath.
''' </summary>
Public Class HeatSettings


    ''' <summary>
    ''' Integer, as are MultiHeatIterations and SensitivityTrials. It is the only property given the
    ''' "Heat Transfer Variables" label.
    ''' </summary>
    Public Property HeatDivisionsMin As Integer
        Get
            Return ProgramSettings.HeatDivisions_Min
        End Get
        Set(value As Integer)
            SetValueEvent(ProgramSettings, "HeatDivisions_Min", value, "Heat Transfer Variables")
        End Set
    End Property
    ''' <summary>
    ''' Single even though MultiHeatIterations below is Integer, so the type does not stop a
    ''' fractional iteration count from being stored here.
    ''' </summary>
    Public Property HeatIterations As Single
        Get
            Return ProgramSettings.HeatIterations
        End Get
        Set(value As Single)
            SetValueEvent(ProgramSettings, "HeatIterations", value, "Heat Convergence")
        End Set
    End Property

    ''' <summary>
    ''' The getter names its member in code and the setter names it in a string, written separately.
    ''' A mismatch between the two would still compile, leaving reads and writes on different
    ''' members.
    ''' </summary>
    Public Property WaterToDieselRatio As Single
        Get
            Return ProgramSettings.dieselEq_H2O
        End Get
        Set(value As Single)
            SetValueEvent(ProgramSettings, "dieselEq_H2O", value, "Diesel Assumption")
        End Set
    End Property
    Public Property MassFlowLimit As Single
        Get
            Return ProgramSettings.MassFlowLimit
        End Get
        Set(value As Single)
            SetValueEvent(ProgramSettings, "MassFlowLimit", value, "Heat Convergence")
        End Set
    End Property
    ''' <summary>
    ''' TemperatureAccuracy, TemperatureLimit and HeatMax map to Heat_Accuracy, Heat_TempLimit and
    ''' Heat_Max, all under "Heat Convergence".
    ''' </summary>
    Public Property TemperatureAccuracy As Single
        Get
            Return ProgramSettings.Heat_Accuracy
        End Get
        Set(value As Single)
            SetValueEvent(ProgramSettings, "Heat_Accuracy", value, "Heat Convergence")
        End Set
    End Property
    Public Property TemperatureLimit As Single
        Get
            Return ProgramSettings.Heat_TempLimit
        End Get
        Set(value As Single)
            SetValueEvent(ProgramSettings, "Heat_TempLimit", value, "Heat Convergence")
        End Set
    End Property
    Public Property HeatMax As Single
        Get
            Return ProgramSettings.Heat_Max
        End Get
        Set(value As Single)
            SetValueEvent(ProgramSettings, "Heat_Max", value, "Heat Convergence")
        End Set
    End Property
    ''' <summary>
    ''' The only property in either class given the "Refrigeration" label.
    ''' </summary>
    Public Property RefrigerationCOP As Single
        Get
            Return ProgramSettings.RefrigerationCOP
        End Get
        Set(value As Single)
            SetValueEvent(ProgramSettings, "RefrigerationCOP", value, "Refrigeration")
        End Set
    End Property
    ''' <summary>
    ''' Stored as Max_Heat, a different member from the Heat_Max that HeatMax uses. The two stored
    ''' names differ only in word order.
    ''' </summary>
    Public Property MaxHeatSimLength As Single
        Get
            Return ProgramSettings.Max_Heat
        End Get
        Set(value As Single)
            SetValueEvent(ProgramSettings, "Max_Heat", value, "Heat Convergence")
        End Set
    End Property
    Public Property DieselEfficiency As Single
        Get
            Return ProgramSettings.dieselEffic
        End Get
        Set(value As Single)
            SetValueEvent(ProgramSettings, "dieselEffic", value, "Diesel Assumption")
        End Set
    End Property
    ''' <summary>
    ''' The only property in either class whose stored value sits one level down, inside
    ''' ProgramSettings.Convergence.
    ''' </summary>
    Public Property MultiHeatIterations As Integer
        Get
            Return ProgramSettings.Convergence.MultiHeatIterations
        End Get
        Set(value As Integer)
            ' The getter reads the nested Convergence member, and the name passed is the matching
            ' dotted path, not a top-level field.
            SetValueEvent(ProgramSettings, "Convergence.MultiHeatIterations", value, "Heat Convergence")
        End Set
    End Property
    ''' <summary>
    ''' The two heat transfer switches use different labels: this one is "Heat Calculations", and
    ''' the waterway switch below has a label of its own.
    ''' </summary>
    Public Property IncludeDuctAirwayHeatTransfer As Boolean
        Get
            Return ProgramSettings.Heat_Calculate
        End Get
        Set(value As Boolean)
            SetValueEvent(ProgramSettings, "Heat_Calculate", value, "Heat Calculations")
        End Set
    End Property
    Public Property IncludeWaterwayToAirwayHeatTransfer As Boolean
        Get
            Return ProgramSettings.WW_HeatInteraction
        End Get
        Set(value As Boolean)
            SetValueEvent(ProgramSettings, "WW_HeatInteraction", value, "Ventsim Maths")
        End Set
    End Property
    ''' <summary>
    ''' dieselNO2NOx maps to Diesel_NO2Yield, and dieselNOxYield below maps to Diesel_NOYield. The
    ''' "NOx" in the public names does not appear in either stored name.
    ''' </summary>
    Public Property dieselNO2NOx As Single
        Get
            Return ProgramSettings.Diesel_NO2Yield
        End Get
        Set(value As Single)
            SetValueEvent(ProgramSettings, "Diesel_NO2Yield", value, "Diesel Assumption")
        End Set
    End Property
    Public Property dieselCOYield As Single
        Get
            Return ProgramSettings.Diesel_COYield
        End Get
        Set(value As Single)
            SetValueEvent(ProgramSettings, "Diesel_COYield", value, "Diesel Assumption")
        End Set
    End Property
    Public Property dieselNOxYield As Single
        Get
            Return ProgramSettings.Diesel_NOYield
        End Get
        Set(value As Single)
            SetValueEvent(ProgramSettings, "Diesel_NOYield", value, "Diesel Assumption")
        End Set
    End Property
    Public Property dieselCO2Yield As Single
        Get
            Return ProgramSettings.Diesel_CO2Yield
        End Get
        Set(value As Single)
            SetValueEvent(ProgramSettings, "Diesel_CO2Yield", value, "Diesel Assumption")
        End Set
    End Property
    ''' <summary>
    ''' A Boolean switch filed under the "Diesel Assumption" label with the diesel yields and
    ''' efficiency.
    ''' </summary>
    Public Property UseNVPressures As Boolean
        Get
            Return ProgramSettings.Use_NV_P
        End Get
        Set(value As Boolean)
            SetValueEvent(ProgramSettings, "Use_NV_P", value, "Diesel Assumption")
        End Set
    End Property
    ''' <summary>
    ''' Shown as a percentage but stored as a fraction. Entering 75 stores 0.75, and a stored 0.75
    ''' reads back as 75.
    ''' </summary>
    Public Property DieselLoadFactor As Single
        Get
            Return ProgramSettings.DieselLoadFactor * 100.0#
        End Get
        Set(value As Single)
            ' The division is done in Double before the value is handed on. An entry of 0.75 meant
            ' as 75 percent would store 0.0075, and zero stores zero.
            SetValueEvent(ProgramSettings, "DieselLoadFactor", value / 100.0, "Diesel Assumption")
        End Set
    End Property
    ''' <summary>
    ''' The public name and the stored name are spelled identically here, so a rename would have to
    ''' change both the getter and the string.
    ''' </summary>
    Public Property DieselEmmision As Single
        Get
            Return ProgramSettings.DieselEmmision
        End Get
        Set(value As Single)
            SetValueEvent(ProgramSettings, "DieselEmmision", value, "Diesel Assumption")
        End Set
    End Property
    ''' <summary>
    ''' Like WetnessFractionDefault, this property has a category label of its own that repeats its
    ''' name.
    ''' </summary>
    Public Property HeatTransferFactor As Single
        Get
            Return ProgramSettings.HeatTransferFactor
        End Get
        Set(value As Single)
            SetValueEvent(ProgramSettings, "HeatTransferFactor", value, "Heat Transfer Factor")
        End Set
    End Property
    ''' <summary>
    ''' Same percentage-to-fraction conversion as DieselLoadFactor. Entering 5 stores 0.05.
    ''' </summary>
    Public Property WetnessFractionDefault As Single
        Get
            Return ProgramSettings.WetnessFractionDefault * 100.0#
        End Get
        Set(value As Single)
            ' Entering 100 stores 1.0 and entering 0 stores 0. No range check keeps the entry
            ' between 0 and 100.
            SetValueEvent(ProgramSettings, "WetnessFractionDefault", value / 100.0, "Wetness Fraction Default")
        End Set
    End Property
    ''' <summary>
    ''' Unlike MultiHeatIterations, the member passed here is the top-level SensitivityTrials,
    ''' matching the getter. The dotted text is passed in the category position, not as the member
    ''' name.
    ''' </summary>
    Public Property SensitivityTrials As Integer
        Get
            Return ProgramSettings.SensitivityTrials
        End Get
        Set(value As Integer)
            SetValueEvent(ProgramSettings, "SensitivityTrials", value, "Convergence.SensitivityTrials")
        End Set
    End Property
End Class
