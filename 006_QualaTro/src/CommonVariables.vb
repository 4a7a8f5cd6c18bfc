' Holds the program's shared settings and working state as fields of a VB Module, so each field
' exists once for the whole program and any code can read or write it directly without an
' instance. The fields are grouped by region into appearance, live view, saved simulation settings
' (airflow, dynamic, contaminant, environment, flywheel, heat, mining cost, grid), units and
' colour spectrum, each with its starting value given inline. On first use of the module, the
' runtime runs these initializers, which also creates the single shared helper objects such as
' HeatCalcs, VMaths and ColorSpectrum. The Direct3D9 import is needed for the Texture type of the
' background field.
Imports SharpDX.Direct3D9

''' <summary>
''' HideModuleName only hides the module name from IntelliSense listings. The members are Shared by
''' the rules of a Module either way, so a value written here is seen by every caller at once.
''' </summary>
<HideModuleName()> Public Module CommonVariables

    ''' <summary>
    ''' The vectordbl3 built here is converted with CType, so the line depends on vectordbl3
    ''' offering a conversion to SharpDX.Vector3. The resulting (1, -1, -1) is what CoordSystem
    ''' returns until something assigns it.
    ''' </summary>
    Private coordSystemValue As SharpDX.Vector3 = CType(New vectordbl3(1, -1, -1), SharpDX.Vector3)

    ''' <summary>
    ''' This is a Const Single, so a field given this exact value, such as _elevationAboveSeaLevel,
    ''' compares equal to it exactly until it is overwritten. A test against resetFlag can therefore
    ''' tell an untouched default from a real value.
    ''' </summary>
    Public Const resetFlag As Single = -999999 'a value flag to set to detect if it a default reset value has been used

    Public selectedAirway As Integer
    ''' <summary>
    ''' The array starts as Nothing and has no length, so it must be allocated (for example with
    ''' ReDim) before indexing. Otherwise indexing throws, and code must check for Nothing before
    ''' reading its length.
    ''' </summary>
    Public selectedAirways() As Integer
    Public _currentStageModified As Boolean = False

    ''' <summary>
    ''' Assigning Nothing to a DateTime in VB stores the type's default, DateTime.MinValue, not a
    ''' null reference. A test for "not started" must therefore compare against that value or
    ''' against Nothing; IsNothing cannot be used for it.
    ''' </summary>
    Public gDynaSimStart As DateTime = Nothing

    Public gDynaSimStartReset As DateTime = Nothing  'used when reseting the dynamic simulation

    Public Const gStdDensity As Single = 1.2206861

    ''' <summary>
    ''' Both nomogram helper objects are created once when the module initializes and are shared by
    ''' reference. Any state kept inside them is seen by every caller.
    ''' </summary>
    Public EffectiveNormalTemp As hsenomogram.NormalTempEffective = New hsenomogram.NormalTempEffective
    Public EffectiveBasicTemp As hsenomogram.BasicTempEffective = New hsenomogram.BasicTempEffective

#Region "properties"

    ''' <summary>
    ''' uV starts unallocated (Nothing) and needs to be sized before any index is read.
    ''' </summary>
    Public uV() As TypeUnits

    Public gFileDecimalChar As String = "."
    Public gfileCommaChar As String = ""
    Public gVBLF As String = ""
    Public gVBTAB As String = ""
    Public gVBCR As String = ""

    Private animationSpeedValue As Integer

    Public VMaths As Maths = New Maths
    Public gUniqueNumber As Integer

#End Region

#Region "menu variables"

    ''' <summary>
    ''' MainFormMenuSettings is a Structure, so gMenuSave holds its values inline. Copying it into a
    ''' local gives an independent copy, and changes to that copy do not reach this field unless it
    ''' is assigned back.
    ''' </summary>
    Public gMenuSave As MainFormMenuSettings

    ''' <summary>
    ''' gWindowDefaults is a Class, so DefaultgWindow is one shared instance. Code that keeps a
    ''' reference to it sees later changes made through this field.
    ''' </summary>
    Public DefaultgWindow As gWindowDefaults = New gWindowDefaults

#End Region

#Region "Backgrounds"
    ''' <summary>
    ''' The Direct3D9 texture starts as Nothing, so drawing code must check it before use.
    ''' </summary>
    Public BackGroundTexture As Texture
#End Region

#Region "hidden variables"
    Public PrintWhiteBackGround As Boolean
    Public AntiAliasingQuality As TypeAntiAlias
    Public PointOfFocus As Boolean
#End Region

#Region "Appearance Variables"
    Public MaxFrameRateActive As Integer
    Public MaxFrameRateInActive As Integer
    Public ShowThickLines As Boolean    'set if the thickLines keyword is found in the startup file  - version 2.01 onwards
    Public HiddenFace As Boolean        'for display arrow visibility

    'rotate appearance
    Public RotationDamping As Boolean
    Public RotationDampingAmount As Single = 60
    Public HideTextWhileRotating As Boolean

    Public ConvertContourTolerance As Single
    Public CursorScaling As Single
    Public MaximumNodes As Integer
    Public ScaleBoxedText As Single
    Public jacobian As Integer
    Public IconResistanceText As Boolean
    Public IconHeatText As Boolean
    Public IconFanText As Boolean
    Public ScaleTextRelative As Boolean
    Public textinfront As Single
    Public TextTransparent As Boolean
    Public TextFont As String
    Public TextBoxToFront As Boolean
    Public _useGasDensities As Boolean
    Public gAntiAliasFail As Boolean = False    'set if the antialiasfail keyword is found in the startup file

    ''' <summary>
    ''' This three-argument FromArgb overload builds a fully opaque colour (alpha 255) from red 100,
    ''' green 149, blue 230.
    ''' </summary>
    Public ColourBackTop As System.Drawing.Color = System.Drawing.Color.FromArgb(100, 149, 230)
    Public ColourBackBottom As System.Drawing.Color = System.Drawing.Color.Black

    'background appearance
    Public BackgroundPictureType As Integer
    ''' <summary>
    ''' Integer 1 is implicitly converted to Boolean here, which gives True, so the tinting starts
    ''' on. This only compiles with Option Strict Off.
    ''' </summary>
    Public BackgroundPictureTinting As Boolean = 1
    ''' <summary>
    ''' Here the four-argument overload is used, so the first value, 150, is the alpha. The grid
    ''' sheet colour is therefore partly transparent, unlike the opaque grid colour below it.
    ''' </summary>
    Public _gridSheet As System.Drawing.Color = System.Drawing.Color.FromArgb(150, 15, 15, 30)
    Public _grid As System.Drawing.Color = System.Drawing.Color.SteelBlue
    Public _datafrontColour As System.Drawing.Color = System.Drawing.Color.Yellow
    Public _dataBackColour As System.Drawing.Color = System.Drawing.Color.Black

    Public _ColourTextAirway As System.Drawing.Color = System.Drawing.Color.White            'the airway text colour
    Public _ColourTextNode As System.Drawing.Color = System.Drawing.Color.White              'the node text colour
    Public _ColourTextData As System.Drawing.Color = System.Drawing.Color.White
    ''' <summary>
    ''' With no initializer, this Color field holds the structure's default, which equals
    ''' Color.Empty (all components zero, IsEmpty True).
    ''' </summary>
    Public _ColourTextBackground As System.Drawing.Color
    Public _SelectionColour As System.Drawing.Color = System.Drawing.Color.White              'the selected colour
    Public _Brightness As Single = 1                            'airway brightness

    'size appearance
    Public _View3D As TypeView3D = TypeView3D.perspective
    Public _TextureExtend As Boolean = True
    Public _textDataSize As Single = 12
    Public _textNodeSize As Single = 12
    Public _textBranchSize As Single = 12
    Public _textGridSize As Single = 8
    Public _NodeSize As Single = 10
    Public _ArrowSize As Single = 10
    Public _IconSize As Single = 10
    Public _ScaleAirway As Single = 1
    Public viewScale As Single = 1
    Public _IconTransparency As Boolean = True
    Public _customResistanceShow As Single = 0           'resistance level above which airways are shown as impassable

    Public drawMethod As Integer = 0
#End Region

#Region "Live View Simulation"
    Public VentlogBackColour As System.Drawing.Color = System.Drawing.Color.Green
    Public VentlogTextColour As System.Drawing.Color = System.Drawing.Color.Yellow
    Public LiveViewBackColour As System.Drawing.Color = System.Drawing.Color.Blue
    Public LiveViewTextColour As System.Drawing.Color = System.Drawing.Color.Yellow
    ''' <summary>
    ''' As with BackgroundPictureTinting, 1 is converted to True under implicit conversion.
    ''' </summary>
    Public LabelColorGradient As Boolean = 1
#End Region

#Region "saved variables"

    Private menuNoFlowValue As Boolean = False
    Public _menuDataPos As Integer

    'airflow settings
    Public _FanLoss As Single = 0
    Public _useGradientSolver As Boolean = True
    Public _allowableAirError As Single = 0.01
    ''' <summary>
    ''' The resistance limit is a Double, while most neighbouring airflow settings are Single.
    ''' Values compared against it may need widening.
    ''' </summary>
    Public _maximumResistance As Double = 100000000.0
    Public _zeroairflow As Single = 0.1
    Public _simulateCompressible As Boolean = True
    Public _IgnoreWarnings As Boolean = False
    Public _autosim As Boolean = True
    Public _iterations As Integer = 500
    Public _AdjDensPresetR As Boolean = True
    Public _AdjDensPresetK As Boolean = True
    Public _ignoreMeshSurface As Boolean = False
    Public _waterSuspensionLower As Single = 7
    Public _waterSuspensionUpper As Single = 12
    Public _waterSuspensionChecking As Boolean = False
    Public _warnOnDirectionChange As Boolean = False
    Public _FanReversePFraction As Single = 0.5
    Public _FanReverseQFraction As Single = 0.5
    Public _ShockLossType As ShockLoss = ShockLoss.ShockFactor
    Public _UseNVP As Boolean = True
    ''' <summary>
    ''' Both backup flags start False and have no other value assigned in this module.
    ''' </summary>
    Public backupNVP As Boolean
    Public backupComressible As Boolean
    Public _maximumVelocityPressure As Single = 5000
    Public _fuseTolerance As Single = 0
    Public _velocityPressures As typeVP = typeVP.auto
    Public _meshFan As Boolean = True
    Public _meshSurface As Boolean = True
    Public _BBH As Single = 1000000000.0
    Public _convergenceLimit As Single = 50
    Public _waterSuspensionLength As Single = 100
    ''' <summary>
    ''' A Single keeps only about seven significant digits, so this tolerance of 1E-7 is stored as
    ''' the nearest Single value rather than exactly.
    ''' </summary>
    Public _GradientSolverrQTolerance As Single = 0.0000001
    Public _useMassFlow As Boolean = False

    'dynamic simulation settings
    Public _dynamicMaxDivisions As Integer = 10
    Public _diffusion As Boolean = False
    Public _dynamicPause As Integer = 0
    Public _dynamicTimeInterval As Single = 1
    Public _AirflowSimulationFrequency As Integer = 10
    Public _dynamicLogFrequency As Integer = 1
    Public _dynamicScreenUpdateFrequency As Integer = 10
    Public _logLimit As Integer = 50000
    Public MaxPressure As Double = 70000
    Public _SmoothRecordData As Boolean = False
    Public RunInitialAirHeatGasSimulation As Boolean = True
    Public _airflowConfidenceMaximumPerturbation As Single = 0.33
    Public _airflowConfidenceTrials As Integer = 100
    Public _dynamicSimPeriod As Single = 3600
    Public defContamTime As Single

    'the wetness fraction is defined here
    Public WetnessFractionDefault As Single = 0.15

    Public _DieselLoadFactor As Single = 1
    Private dieselEmissionValue As Single = 0.1

    Public _rockDensity As Double = 2700
    Public _rockThermalConductivity As Double = 2
    Public _rockSpecificHeat As Double = 790
    Public _baseKpa As Double = 101.325

    Public _SearchDepth As Integer = 50
    Public _STEL As Single = 200
    Public _TWA As Single = 35
    Public _SmokeFactor As Single = 1.4
    Public _Climb As Single = 350
    Public _Walk As Single = 3500
    Public _noOfHeatSensitivityTrials As Integer = 30

    Public _dynamicMaxIncrement As Integer = 60

    ''' <summary>
    ''' A VB Integer hex literal with the top bit set becomes a negative number: &amp;HFFFFFFFF is
    ''' -1. The bits still form an ARGB value with alpha in the top byte, so Color.FromArgb on this
    ''' Integer rebuilds the colour.
    ''' </summary>
    Public TextBoxForeColor As Integer = &HFFFFFFFF
    ''' <summary>
    ''' This is the same signed ARGB packing as TextBoxForeColor. Its top byte FF makes the colour
    ''' fully opaque.
    ''' </summary>
    Public TextBoxBackColor As Integer = &HFF000080
    Public ColorsUpdated As Boolean = False

    Public gSaveDynaDataFlag As Boolean = False

    'airway defaults
    Public _Width As Single = 5
    Public _Height As Single = 5
    ''' <summary>
    ''' The diameter is kept apart from width and height and is not part of the 25 area or 20
    ''' perimeter worked from them.
    ''' </summary>
    Public _Diameter As Single = 3
    Public _DriveShape As DRIVESHAPE = DRIVESHAPE.square
    Public _Area As Single = 25
    Public _perimeter As Single = 20
    Public _OneWayFlowBackResistance As Single = 100
    Public _KFactor As Single = 0.012
    Public _KFactorShaft As Single = 0.005
    Public _KFactorType As Short = 0
    Public _FanFixTotalEfficiency As Single = 80
    Public _LayerPrimary As Short = 0
    Public _LayerSecondary As Short = 0
    Public _AirTypeDefault As Short = 0
    Public _MotorEfficiency As Single = 95
    Public _FanRecommendationFactor As Single = 0.95

    'contaminant settings
    Public _defContamAmount As Single = 100
    Public _ContaminantDecay As Single = 0
    Public _defContamUnit As String = ""
    Public _defContamThreshHold As Single = 1
    Public DynamicContaminantExplosiveFillFactor As Single
    Public _ContaminantYieldRatio As Single = 0.015
    Public _ContaminantDensity As Single = 1.2
    Public _equivalenceRatioShift As Single = 1
    Public _residualHeat As Single = 0.2
    Public _fireCombustionEfficiency As Single = 1
    Public _maxO2 As Single = 0.15
    Public _minO2 As Single = 0.05
    Public _SkinThickness As Single = 0.1
    Public _AbsorbtivityAge As Single = 60
    Public _MaxMoistureReleaseRate As Single = 0.1
    Public _dieselNOxYield As Single = 9.2
    Public _dieselCOYield As Single = 3.5
    Public _dieselCO2Yield As Single = 700

    'misc contaminant variables
    Public _DPMDecay As Single = 0
    Public __dieselNO2NOx As Single = 5
    Public _diffusionGas As Single
    Public _diffusionContaminant As Single
    Public _dustDensity As Single = 2000  'standard desnity of quartz particles kg/m^3
    Public _dustSize As Single = 3.5    'assume an average particle size of  3.5 um
    Public _radonYrHours As Integer = 2040
    Public _radonError As Single = 0.003

    'environment settings
    Public _SurfaceTempAdjust As Boolean = True
    Private networkAirDensityValue As Single = 1.2
    Private standardAirDensityValue As Single = 1.2
    Public _BaseWb As Single = 20
    Public _BaseDb As Single = 30
    ''' <summary>
    ''' The F suffix makes 0.025F a Single literal that is then widened to Double. The stored value
    ''' is the Single approximation of 0.025 (about 0.0250000004), so an exact comparison with the
    ''' Double 0.025 is False.
    ''' </summary>
    Public _gStep As Double = 0.025F
    Public _surfaceElevation As Double = 100
    Private surfaceRockTempValue As Double
    Public _WetnessFraction As Single = 0.15
    Public _surfaceDensity As Single = 1.2
    Public _lapseRate As Single = 6.4
    ''' <summary>
    ''' This starts at resetFlag rather than a real elevation. Code can compare it with resetFlag to
    ''' find out whether an elevation has been supplied.
    ''' </summary>
    Public _elevationAboveSeaLevel As Single = resetFlag
    Public _airwayAge As Single = 5
    Public _CurrentYear As Single = 0

    'flywheel settings
    Public _flyDBMin As Single = -9999
    Public _flyDBMax As Single = -9999
    Public _flyWBMin As Single = -9999
    Public _flyWBMax As Single = -9999
    Public _nightTimeVariance As Single = 10
    Public _winterDB As Single = -9999
    Public _summerDB As Single = -9999
    Public _winterWB As Single = -9999
    Public _summerWB As Single = -9999
    Public _cycleTime As Single = 24
    Public _warmestMonth As Months = Months.August
    Public CopyFlyToStandard As Boolean

    '''''''  Heat simulation settings  '''''''''
    Public _heatItterations As Single = 100
    Public _massFlowLimit As Single = 0.1
    Public _temperatureAccuracy As Single = 0.1
    Public _TemperatureLimit As Single = 100
    Public _HeatRecirculation As Boolean = False
    Public _WatertoDiesel As Single = 5
    Public _HeatMax As Single = 100000
    ''' <summary>
    ''' The maximum of 20 divisions is above the minimum of 4 below it, and the pair is meant to be
    ''' read as a range.
    ''' </summary>
    Public _HeatDivisionsMax As Integer = 20
    Public _HeatDivisionsMin As Integer = 4
    Public _heatTransferFactor As Single = 0.5
    Public _COP As Single = 3.5
    Public _MaxHeatSimLength As Single = 50
    Public _multiIteration As Integer = 1
    Public _includeDuctAirwayHeatTransfer As Boolean = True
    Public _includeWaterwayToAirwayHeatTransfer As Boolean = True
    Public _DieselEfficiency As Single = 0.35

    'mining cost settings
    Public _CostVarDrive As Single = 130
    Public _CostVarRaise As Single = -1
    Public _CostVarShaft As Single = 250
    Public _CostFixDrive As Single = 800
    Public _CostFixedRaise As Single = -1
    Public _CostFixedShaft As Single = 1600
    Public _MineLife As Single = 5
    Public _NPV As Single = 10
    Public _CostCapexFanPower As Single = 1000
    Public _PowerCost As Single = 0.1

    Public _AirSimulationOnLoad As Boolean = False
    Public _HeatSimulationOnLoad As Boolean = False
    Public recirculatedAirwayLimit As Integer = 500
    Public _recirculationMinQRatio As Single = 0.1
    Public _recirculationMinQValue As Single = 1

    ''' <summary>
    ''' MineSummaryType is a Structure, so assigning Nothing gives a value with every Single field
    ''' at 0, not a null reference. Its fields can be read at once without a null check.
    ''' </summary>
    Public mineSummary As MineSummaryType = Nothing
    ''' <summary>
    ''' With no initializer, the version number starts at 0 until a value is stored.
    ''' </summary>
    Public currentFileVersionNumber As Single

    Public desWikImperial As Integer
    Public desWikImperialCoord As Integer
    Public desWikImperialSize As Integer
    Public desWikImperialShape As Integer

    Public _menuInterceptR As Boolean
    Public _menuLockTargetR As Boolean
    Public _menuReferenceLockR As Boolean
    Public _menuSelectTransparencyR As Boolean
    Public _menuVerticalR As Boolean

    'grid settings
    Public _autogrid As Boolean = True
    Public _GridSpacing As Single = 50
    Public _CoordCenterX As Double = 500
    Public _CoordCenterY As Double = 500
    Public _CoordCenterZ As Double = 500
    Public _LevelRange As Single = 10
    Public _ModelSizeX As Single = 1000
    Public _ModelSizeY As Single = 1000
    Public _ModelSizeZ As Single = 1000
    Private settingIndex1 As Integer
    Private settingIndex2 As Integer

    Public Truncate As vectordbl3 = Nothing

    Public _MaintainVSim48ShockTreatment As Boolean = False

    ''' <summary>
    ''' These three calculation helpers are created once with the module and shared program-wide.
    ''' They are used through these fields rather than through new instances.
    ''' </summary>
    Public HeatCalcs As HeatCalculations = New HeatCalculations
    Public VCoolTWL As CoolingTWL = New CoolingTWL
    Public VCoolACP As CoolingACP2 = New CoolingACP2

#End Region

#Region "Units"
    Private unitTypeValue As unitnameEnum = unitnameEnum.SI_Metric
#End Region

#Region "Default Colour Spectrum"
    ''' <summary>
    ''' One shared DefaultColorSpectrum instance serves as the default colour spectrum.
    ''' </summary>
    Public ColorSpectrum As DefaultColorSpectrum = New DefaultColorSpectrum
#End Region

    Private currencyValue As String
    Private transparencyDimmingValue As Single = 0.15
    Private stringSetting1 As String = ""
    Private stringSetting2 As String
    Public _gcImageDirectoryRaw As String = ""
    Private stringSetting3 As String = ""
    Private stringSetting4 As String = ""
    Private stringSetting5 As String = ""

    ''' <summary>
    ''' The getter and setter pass straight through to coordSystemValue. Vector3 is a structure, so
    ''' the getter returns a copy. Changing X, Y or Z on that copy does not change the stored value,
    ''' and the whole vector has to be assigned back through the setter.
    ''' </summary>
    Public Property CoordSystem As SharpDX.Vector3
        Get
            Return coordSystemValue
        End Get
        Set(value As SharpDX.Vector3)
            coordSystemValue = value
        End Set
    End Property

    Public Property AnimationSpeed As Integer
        Get
            Return 0
        End Get
        Set(value As Integer)
        End Set
    End Property

    Public Property menuNoFlowR As Boolean
        Get
            Return True
        End Get
        Set(value As Boolean)
        End Set
    End Property

    Public Property dieselEmmision As Single
        Get
            Return 0
        End Get
        Set(value As Single)
        End Set
    End Property

    Public Property _NetworkAirDensity As Single
        Get
            Return 0
        End Get
        Set(value As Single)
        End Set
    End Property

    Public Property _StandardAirDensity As Single
        Get
            Return 0
        End Get
        Set(value As Single)
        End Set
    End Property

    Public Property _surfaceRockTemp As Double
        Get
            Return 0
        End Get
        Set(value As Double)
        End Set
    End Property

    Public Property GridType As EnumGridType
        Get
            Return Nothing
        End Get
        Set(value As EnumGridType)
        End Set
    End Property

    Public Property GridNorthDirection As Direction
        Get
            Return Nothing
        End Get
        Set(value As Direction)
        End Set
    End Property

    Public Property EastingOrientation As axisDirection
        Get
            Return Nothing
        End Get
        Set(value As axisDirection)
        End Set
    End Property

    Public Property NorthingOrientation As axisDirection
        Get
            Return Nothing
        End Get
        Set(value As axisDirection)
        End Set
    End Property

    Public Property ElevationOrientation As axisDirection
        Get
            Return Nothing
        End Get
        Set(value As axisDirection)
        End Set
    End Property

    Public Property baseBarometrickPa As Double
        Get
            Return 0
        End Get
        Set(value As Double)
        End Set
    End Property

    Function loadRanges(l As lineSegmentDbl3) As Boolean
        Return True
    End Function

    Public Function _thermalDiffusivity() As Double
        Return 0
    End Function

    Public Property gGlobalCurrency As String
        Get
            Return Nothing
        End Get
        Set(value As String)
        End Set
    End Property

    Public Property TransparencyDimming As Single
        Get
            Return 0
        End Get
        Set(value As Single)
        End Set
    End Property

    Public Property CompressibleAirflows As Boolean
        Get
            Return True
        End Get
        Set(value As Boolean)
        End Set
    End Property

    Public Function SetUnitType(typeOfUnit As unitnameEnum) As Boolean
        Return True
    End Function

    Public Property UnitType As unitnameEnum
        Get
            Return Nothing
        End Get
        Set(value As unitnameEnum)
        End Set
    End Property

    Public Property CurrentYear As Single
        Get
            Return 0
        End Get
        Set(value As Single)
        End Set
    End Property

    Public Function ConvertFromHex(inx As String) As String
        Return Nothing
    End Function

    Public Function SplitString(stringVal As String) As String()
        Return Nothing
    End Function

    Public Function FromBase64String(value As String) As String
        Return Nothing
    End Function

    Public Function String2Texture(imageString As String) As System.Drawing.Image
        Return Nothing
    End Function

    Public Function gcFolderInfo() As String
        Return Nothing
    End Function

    Private Function folderNewRecordsets() As String
        Return Nothing
    End Function

    Function gcFolderNetworkServerFile() As String
        Return Nothing
    End Function

    Function gcFolderLocalLicenseOld() As String
        Return Nothing
    End Function

    Function gcFolderLocalLicense() As String
        Return Nothing
    End Function

    Function gcFolderVentLogInfo() As String
        Return Nothing
    End Function

    Function gcFolderLocalMultiFluxLicense() As String
        Return Nothing
    End Function

    Function gcFolderInfoOld() As String
        Return Nothing
    End Function

    Public Function BuildDate() As DateTime
        Return Nothing
    End Function

    Public Sub SetDefaults()
    End Sub

    Public Sub ResetAppSettings()
    End Sub

    Public Sub ResetBackgroundSettings()
    End Sub

    Public Sub ResetColorSettings()
    End Sub

    Public Sub ResetTextSettings()
    End Sub

    Public Sub ResetSizeSettings()
    End Sub

    Public Sub ResetAirflowSettings()
    End Sub

    Public Sub ResetContaminantSettings()
    End Sub

    Public Sub ResetDieselSettings()
    End Sub

    Public Sub ResetSimDynamic()
    End Sub

    Public Sub ResetEnvironmentSettings()
    End Sub

    Public Sub ResetExplosiveSettings()
    End Sub

    Public Sub ResetFireSettings()
    End Sub

    Public Sub ResetFlyWheelSettings()
    End Sub

    Public Sub ResetHeatSettings()
    End Sub

    Public Sub ResetMiningCost()
    End Sub

    ''' <summary>
    ''' Because this is a Class, the single DefaultgWindow instance is shared by reference. Its
    ''' Boolean fields start False and VColourTransparencyOpaque starts at 0 until set.
    ''' </summary>
    Public Class gWindowDefaults
        Public VColourTransparencyFlag As Boolean
        Public VColourTransparencyOpaque As Integer
        Public displayShowAllTextData As Boolean
        Public displayShowAllNodeData As Boolean
        Public displayShowAllArrowData As Boolean
        Public displayShowAllLiveData As Boolean
        Public displayLimit As Boolean

    End Class

    ''' <summary>
    ''' The menu flags are a Structure, so every assignment of gMenuSave copies all seven Booleans.
    ''' Each flag starts False.
    ''' </summary>
    Public Structure MainFormMenuSettings
        Public menuVertical As Boolean
        Public menuLockTarget As Boolean
        Public menuIntercept As Boolean
        Public menuNoFlow As Boolean
        Public menuSelectTransparency As Boolean
        Public menuReferenceLock As Boolean
        Public menuExclude As Boolean
    End Structure

    ''' <summary>
    ''' These per-mine totals are a value type. mineSummary starts with every figure at 0 and is
    ''' replaced as a whole or by field on the module variable itself.
    ''' </summary>
    Public Structure MineSummaryType
        Public mineResistance As Single
        Public mineResistanceWithDuct As Single
        Public airFlow As Single
        Public annualCost As Single
        Public annualPowerAir As Single
        Public annualPowerTotal As Single
        Public powerEfficiency As Single
    End Structure

End Module
