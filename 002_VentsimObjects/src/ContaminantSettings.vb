''' <summary>
''' Default parameters for dynamic contaminant, gas, dust, fire, heat and radon simulation.
''' </summary>
Public Class ContaminantSettings
    Private _airDensity As Single
    Private _dustVelocityCoefficient As Single
    Public _useGasDensities As Boolean

    ''' <summary>
    ''' Default amount of gas, smoke, etc.
    ''' </summary>
    Public Property DefaultContaminantAmount As Single
    ''' <summary>
    ''' Unit of concentration - %, ppm, mg/m3, A/cm3, or g/m3
    ''' </summary>
    Public Property ContaminantUnit As String
    ''' <summary>
    ''' Amount of gas, smoke, etc., above which to add fire mark
    ''' </summary>
    Public Property DynamicContaminantThreshHold As Single
    ''' <summary>
    ''' Half-life for decay of contaminant in seconds
    ''' </summary>
    Public Property DecayContaminantHalfLifeSec As Single
    ''' <summary>
    ''' Diffusion of gas (m2 / s)
    ''' </summary>
    Public Property DiffusionContaminant As Single
    ''' <summary>
    ''' Default amount of Explosive
    ''' </summary>
    Public Property DefExplosiveAmount As Single
    ''' <summary>
    ''' Airborne dust dispersion rate (m / s)
    ''' </summary>
    Public Property DispersionRate As Single
    ''' <summary>
    ''' Fill factor when cell conains explosive
    ''' </summary>
    Public Property DynamicContaminantExplosiveFillFactor As Single
    ''' <summary>
    ''' Max ration of effectiveness of explosive ratio
    ''' </summary>
    Public Property ContaminantYieldRatio As Single
    ''' <summary>
    ''' Density of explosive kg / m3
    ''' </summary>
    Public Property ContaminantDensity As Single
    Public Property FrequencyAirflowSimulation As Integer
    ''' <summary>
    ''' The time limit and interval are held as text, so callers must parse them before use. An
    ''' empty string gives no number.
    ''' </summary>
    Public Property TimeLimitDynamic As String
    Public Property DynamicSimInterval As String
    ''' <summary>
    ''' These underscore-named members are public auto-properties, not private fields, so they are
    ''' read and written from outside the class.
    ''' </summary>
    Public Property _dynamicPause As Integer
    ''' <summary>
    ''' Whole numbers only. Airway divisions and the update frequencies cannot hold fractions.
    ''' </summary>
    Public Property MaximumAirwayDivisions As Integer
    Public Property FrequencyScreenUpdate As Integer
    Public Property _dynamicLogFrequency As Integer
    ''' <summary>
    ''' Maximum time interval for calculation increment (s)
    ''' </summary>
    Public Property MaximumCalculationIncrement As Integer
    ''' <summary>
    ''' Sets default value for Diffusion
    ''' </summary>
    Public Property Diffusion As Boolean = True
    ''' <summary>
    ''' Default value for equivalence ratio
    ''' </summary>
    Public Property _equivalenceRatioShift As Single
    ''' <summary>
    ''' Enter the default value for "residual heat"
    ''' </summary>
    Public Property _residualHeat As Single
    ''' <summary>
    ''' Enter the default value for "fire combustion efficiency"
    ''' </summary>
    Public Property FireCombustionEfficiency As Single
    ''' <summary>
    ''' Enter the default value for "minimum allowable O2 %"
    ''' </summary>
    Public Property _minO2 As Single
    ''' <summary>
    ''' Enter the default value for "maximum allowable O2 %"
    ''' </summary>
    Public Property _maxO2 As Single
    Public Property _SkinThickness As Single
    ''' <summary>
    ''' Default value of absorptivity age
    ''' </summary>
    Public Property _AbsorbtivityAge As Single
    ''' <summary>
    ''' Default value of maximum moisture release rate
    ''' </summary>
    Public Property _MaxMoistureReleaseRate As Single
    Public Property DecayDPMHalfLifeSec As Single
    ''' <summary>
    '''The coefficient of diffusion of contaminant gas in air  a default for dynamic contaminant
    ''' </summary>
    Public Property DiffusionGas As Single
    ''' <summary>
    '''Default value for Dust Density
    ''' </summary>
    Public Property DustDensity As Single
    ''' <summary>
    ''' Size of a fine respirable dust
    ''' </summary>
    Public Property DustSize As Single
    ''' <summary>
    ''' takes Air Density returns Dust Velocity Coefficient
    ''' </summary>
    ''' <param name="airdensity"></param>
    Default Public ReadOnly Property DustVelocityCoefficient(ByVal airdensity As Single) As Single
        Get
            ' As the class's default property, settings(airDensity) runs this getter. The density
            ' is passed on unchanged as the calculation's c argument.
            Return CalculateDustVelocityCoefficient(c:=airdensity)
        End Get
    End Property

    ''' <summary>
    '''  c: "Air Density"
    '''  k: "Dust Velocity Coefficient"
    ''' </summary>
    ''' <param name="c"></param>
    Private Function CalculateDustVelocityCoefficient(ByVal c As Single) As Single
        Dim k As Single

        Return k
    End Function

    ''' <summary>
    ''' The default number of work hours in a year used for radon calculation
    ''' </summary>
    Public Property RadonWorkHoursinYear As Integer
    ''' <summary>
    ''' The default value of allowable error of radon concentration calculation
    ''' </summary>
    Public Property RadonAllowableError As Single
    End Class
