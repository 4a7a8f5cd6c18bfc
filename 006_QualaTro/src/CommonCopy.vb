Imports Microsoft.VisualBasic.FileIO
Imports System.Drawing
Imports System.Xml.Serialization
Imports System.Security
Imports hseNomogram

Imports SharpDX
Imports SharpDX.Direct3D9

''' <summary>
''' Holds a copy of the model settings as public fields. No field has an initializer, so a new
''' instance holds 0, False and Nothing until each field is filled. Nothing in this class checks
''' ranges or keeps related fields consistent with each other.
''' </summary>
Public Class CommonCopy


    ''' <summary>
    ''' selectedAirway holds one selection as a plain Integer. Nothing in this class ties it to the
    ''' entries of selectedAirways, so code that changes one must update the other itself.
    ''' </summary>
    Public selectedAirway As Integer
    ''' <summary>
    ''' Array fields stay Nothing until assigned, so check them before reading Length or
    ''' indexing. The same applies to uV.
    ''' </summary>
    Public selectedAirways() As Integer
    ''' <summary>
    ''' _currentStageModified starts False and changes only when a caller assigns it. No field
    ''' setter here raises it, so changing other fields leaves it as it was.
    ''' </summary>
    Public _currentStageModified As Boolean
    Public uV() As TypeUnits
    ''' <summary>
    ''' Dim at class level declares a Private field, so nPoint and the other Dim fields here
    ''' cannot be set from outside the class.
    ''' </summary>
    Dim nPoint As Integer
    ''' <summary>
    ''' An Integer tops out at 2,147,483,647. With Visual Basic's default overflow checks,
    ''' incrementing past that raises an OverflowException.
    ''' </summary>
    Public gUniqueNumber As Integer
    ''' <summary>
    ''' Whether assigning gMenuSave, DefaultgWindow or similar fields from another instance
    ''' duplicates the settings or shares one object depends on whether their types are declared as
    ''' Class or Structure. Check those declarations before relying on either.
    ''' </summary>
    Public gMenuSave As MainFormMenuSettings
    Public DefaultgWindow As gWindowDefaults
    ''' <summary>
    ''' A Direct3D9 Texture belongs to the device that created it and holds native resources through
    ''' SharpDX's COM wrapper. This class has no Dispose, so whoever creates the texture must also
    ''' release it.
    ''' </summary>
    Public BackGroundTexture As Texture
    Public PrintWhiteBackGround As Boolean
    Public AntiAliasingQuality As TypeAntiAlias
    Public PointOfFocus As Boolean
    ''' <summary>
    ''' Both frame-rate limits are 0 in a new instance. Any code that turns a rate into an interval,
    ''' such as 1000 / 60 giving about 16.7 milliseconds, has to handle the 0 case before dividing.
    ''' </summary>
    Public MaxFrameRateActive As Integer
    Public MaxFrameRateInActive As Integer
    Public ShowThickLines As Boolean
    Public HiddenFace As Boolean
    Public RotationDamping As Boolean
    ''' <summary>
    ''' Nothing here clears RotationDampingAmount when RotationDamping is False. The flag and the
    ''' amount are stored independently.
    ''' </summary>
    Public RotationDampingAmount As Single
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
    ''' <summary>
    ''' TextFont starts as Nothing. Calling an instance method such as Trim on it before it is set
    ''' throws a NullReferenceException.
    ''' </summary>
    Public TextFont As String
    Public TextBoxToFront As Boolean
    Public _useGasDensities As Boolean
    Public gAntiAliasFail As Boolean
    ''' <summary>
    ''' System.Drawing.Color is a Structure, so each colour field here holds the default Color, for
    ''' which IsEmpty is True, until something assigns it. None of them can be Nothing.
    ''' </summary>
    Public ColourBackTop As System.Drawing.Color
    Public ColourBackBottom As System.Drawing.Color
    Public BackgroundPictureType As Integer
    Public BackgroundPictureTinting As Boolean
    Public _gridSheet As System.Drawing.Color
    Public _grid As System.Drawing.Color
    Public _datafrontColour As System.Drawing.Color
    Public _dataBackColour As System.Drawing.Color
    Public _ColourTextAirway As System.Drawing.Color
    Public _ColourTextNode As System.Drawing.Color
    Public _ColourTextData As System.Drawing.Color
    Public _ColourTextBackground As System.Drawing.Color
    Public _SelectionColour As System.Drawing.Color
    Public _Brightness As Single
    Public _View3D As Integer
    Public _TextureExtend As Boolean
    Public _textDataSize As Single
    Public _textNodeSize As Single
    Public _textBranchSize As Single 'no longer used
    Public _textGridSize As Single
    Public _NodeSize As Single
    Public _ArrowSize As Single
    Public _IconSize As Single
    Public _ScaleAirway As Single
    Public viewScale As Single
    Public _IconTransparency As Boolean
    Public _customResistanceShow As Single
    Public drawMethod As Integer
    Public VentlogBackColour As System.Drawing.Color
    Public VentlogTextColour As System.Drawing.Color
    Public LiveViewBackColour As System.Drawing.Color
    Public LiveViewTextColour As System.Drawing.Color
    Public LabelColorGradient As Boolean
    Dim _colourCount As Boolean
    Public _menuDataPos As Integer
    Public _FanLoss As Single
    Public _useGradientSolver As Boolean
    Public _allowableAirError As Single
    ''' <summary>
    ''' _maximumResistance and MaxPressure are Double while most neighbouring limits are Single.
    ''' Assigning either to a Single field is a narrowing conversion that keeps only about seven
    ''' significant digits.
    ''' </summary>
    Public _maximumResistance As Double
    Public _zeroairflow As Single
    Public _simulateCompressible As Boolean
    Public _IgnoreWarnings As Boolean
    Public _autosim As Boolean
    Public _iterations As Integer
    Public _AdjDensPresetR As Boolean
    Public _AdjDensPresetK As Boolean
    Public _ignoreMeshSurface As Boolean
    ''' <summary>
    ''' The lower and upper bounds are separate fields, and nothing here keeps the lower one at
    ''' or below the upper one. The same holds for the other min and max pairs, such as the fly
    ''' temperatures, the O2 limits and the heat divisions.
    ''' </summary>
    Public _waterSuspensionLower As Single
    Public _waterSuspensionUpper As Single
    Public _waterSuspensionChecking As Boolean
    Public _warnOnDirectionChange As Boolean
    Public _FanReversePFraction As Single
    Public _FanReverseQFraction As Single
    Public _ShockLossType As ShockLoss
    Public _UseNVP As Boolean
    ''' <summary>
    ''' backupNVP and backupComressible are separate fields from _UseNVP and _simulateCompressible.
    ''' Nothing here fills either pair from the other, so they match only if a caller assigns both.
    ''' </summary>
    Public backupNVP As Boolean
    Public backupComressible As Boolean
    Public _maximumVelocityPressure As Single
    Public _fuseTolerance As Single
    Public _velocityPressures As typeVP
    Public _meshFan As Boolean
    Public _meshSurface As Boolean
    Public _BBH As Single
    Public _convergenceLimit As Single
    Public _waterSuspensionLength As Single
    Public _GradientSolverrQTolerance As Single
    Public _useMassFlow As Boolean
    Public _dynamicMaxDivisions As Integer
    Public _diffusion As Boolean
    Public _dynamicPause As Integer
    Public _dynamicTimeInterval As Single
    ''' <summary>
    ''' Each frequency, interval and count in this group is 0 in a new instance. Nothing here checks
    ''' that any of them is positive.
    ''' </summary>
    Public _AirflowSimulationFrequency As Integer
    Public _dynamicLogFrequency As Integer
    Public _dynamicScreenUpdateFrequency As Integer
    Public _logLimit As Integer
    Public MaxPressure As Double
    Public _SmoothRecordData As Boolean
    Public RunInitialAirHeatGasSimulation As Boolean
    Public _airflowConfidenceMaximumPerturbation As Single
    Public _airflowConfidenceTrials As Integer
    Public _dynamicSimPeriod As Single
    Public defContamTime As Single
    Public WetnessFractionDefault As Single
    Public _DieselLoadFactor As Single
    Public _dieselEmmision As Single
    Public _rockDensity As Double
    Public _rockThermalConductivity As Double
    Public _rockSpecificHeat As Double
    Public _baseKpa As Double
    Public _SearchDepth As Integer
    Public _STEL As Single
    Public _TWA As Single
    Public _SmokeFactor As Single
    Public _Climb As Single
    Public _Walk As Single
    Public _noOfHeatSensitivityTrials As Integer
    Public _dynamicMaxIncrement As Integer
    ''' <summary>
    ''' These two hold colours as Integers rather than as System.Drawing.Color. Converting between
    ''' the two needs an explicit encoding such as ToArgb and FromArgb, and the fields do not record
    ''' which one callers use.
    ''' </summary>
    Public TextBoxForeColor As Integer
    Public TextBoxBackColor As Integer
    Public ColorsUpdated As Boolean
    Public _Width As Single
    Public _Height As Single
    Public _Diameter As Single
    ''' <summary>
    ''' _Area and _perimeter are stored fields, not computed from _Width, _Height, _Diameter or
    ''' _DriveShape. For example, width 5 and height 4 give an area of 20 and a perimeter of 18. If
    ''' width later changes to 6, the stored 20 and 18 stay until a caller recomputes them.
    ''' </summary>
    Public _DriveShape As DRIVESHAPE
    Public _Area As Single
    Public _perimeter As Single
    Public _OneWayFlowBackResistance As Single
    Public _KFactor As Single
    Public _Roughness As Single
    Public _KFactorShaft As Single
    ''' <summary>
    ''' _KFactorType and the layer and air-type fields are Short, so they hold only -32,768 to
    ''' 32,767. Assigning a larger Integer to one raises an OverflowException under the default
    ''' overflow checks.
    ''' </summary>
    Public _KFactorType As Short
    Public _FanFixTotalEfficiency As Single
    Public _LayerPrimary As Short
    Public _LayerSecondary As Short
    Public _AirTypeDefault As Short
    Public _MotorEfficiency As Single
    Public _FanRecommendationFactor As Single
    Public _defContamAmount As Single
    Public _ContaminantDecay As Single
    Public _defContamUnit As String
    Public _defContamThreshHold As Single
    Public DynamicContaminantExplosiveFillFactor As Single
    Public _ContaminantYieldRatio As Single
    Public _ContaminantDensity As Single
    Public _equivalenceRatioShift As Single
    Public _residualHeat As Single
    Public _fireCombustionEfficiency As Single
    Public _maxO2 As Single
    Public _minO2 As Single
    Public _SkinThickness As Single
    Public _AbsorbtivityAge As Single
    Public _MaxMoistureReleaseRate As Single
    Public _dieselNOxYield As Single
    Public _dieselCOYield As Single
    Public _dieselCO2Yield As Single
    Public _DPMDecay As Single
    Public __dieselNO2NOx As Single
    Public _diffusionGas As Single
    Public _diffusionContaminant As Single
    Public _dustDensity As Single
    Public _dustSize As Single
    Public _radonYrHours As Integer
    Public _radonError As Single
    Public _SurfaceTempAdjust As Boolean
    ''' <summary>
    ''' _surfaceTempDB, _surfaceTempWB and _surfacePressure are declared Private, and no property in
    ''' this class exposes them. Only code inside the class can read or write them, unlike the
    ''' public _BaseWb, _BaseDb and _surfaceElevation.
    ''' </summary>
    Private _surfaceTempDB As Single
    Private _surfaceTempWB As Single
    Public _BaseWb As Single
    Public _BaseDb As Single
    Public _gStep As Double
    Public _surfaceElevation As Double
    Private _surfacePressure As Double
    Public _WetnessFraction As Single
    Public _surfaceDensity As Single
    Public _lapseRate As Single
    Public _elevationAboveSeaLevel As Single
    Public _airwayAge As Single
    Public _CurrentYear As Single
    Public _flyDBMin As Single
    Public _flyDBMax As Single
    Public _flyWBMin As Single
    Public _flyWBMax As Single
    Public _nightTimeVariance As Single
    Public _winterDB As Single
    Public _summerDB As Single
    Public _winterWB As Single
    Public _summerWB As Single
    Public _cycleTime As Single
    Public _warmestMonth As Integer
    Public CopyFlyToStandard As Boolean
    ''' <summary>
    ''' Unlike _iterations, _heatItterations is a Single and can hold fractions. Converting it to an
    ''' Integer uses banker's rounding, so 2.5 becomes 2 and 3.5 becomes 4.
    ''' </summary>
    Public _heatItterations As Single
    Public _massFlowLimit As Single
    Public _temperatureAccuracy As Single
    Public _TemperatureLimit As Single
    Public _HeatRecirculation As Boolean
    Public _WatertoDiesel As Single
    Public _HeatMax As Single
    Public _HeatDivisionsMax As Integer
    Public _HeatDivisionsMin As Integer
    Public _heatTransferFactor As Single
    Public _COP As Single
    Public _MaxHeatSimLength As Single
    Public _multiIteration As Integer
    Public _includeDuctAirwayHeatTransfer As Boolean
    Public _includeWaterwayToAirwayHeatTransfer As Boolean
    Public _DieselEfficiency As Single
    ''' <summary>
    ''' The cost, mine-life and NPV fields are independent Singles. Nothing here recomputes one when
    ''' another changes.
    ''' </summary>
    Public _CostVarDrive As Single
    Public _CostVarRaise As Single
    Public _CostVarShaft As Single
    Public _CostFixDrive As Single
    Public _CostFixedRaise As Single
    Public _CostFixedShaft As Single
    Public _MineLife As Single
    Public _NPV As Single
    Public _CostCapexFanPower As Single
    Public _PowerCost As Single
    Public _AirSimulationOnLoad As Boolean
    Public _HeatSimulationOnLoad As Boolean
    Public recirculatedAirwayLimit As Integer
    Public _recirculationMinQRatio As Single
    Public _recirculationMinQValue As Single
    ''FEATURE_SEPARATION_START
    Public mineSummary As MineSummaryType
    'FEATURE_SEPARATION_END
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

    Public _autogrid As Boolean
    ''' <summary>
    ''' _GridSpacing keeps its value whatever _autogrid holds. This class does not derive one from
    ''' the other.
    ''' </summary>
    Public _GridSpacing As Single

    ''' <summary>
    ''' Keep these as Double. Between 4,194,304 and 8,388,608 a Single can only step by 0.5, so
    ''' a coordinate of 6543210.2 would read back as 6543210.0.
    ''' </summary>
    Public _CoordCenterX As Double
    Public _CoordCenterY As Double
    Public _CoordCenterZ As Double
    Public _LevelRange As Single
    ''' <summary>
    ''' The sizes are Single and keep about seven significant digits. That is enough for
    ''' extents, but not for absolute positions as large as those held in the centre fields.
    ''' </summary>
    Public _ModelSizeX As Single
    Public _ModelSizeY As Single
    Public _ModelSizeZ As Single
    ''' <summary>
    ''' _autosimruntime and _cameraReset, like _unitname and _layout further down, are Dim fields
    ''' with no property in this class. Outside code can neither set nor read them.
    ''' </summary>
    Dim _autosimruntime As Integer
    Dim _cameraReset As Integer
    Public Truncate As vectordbl3
    Public _MaintainVSim48ShockTreatment As Boolean

    Public HeatCalcs As HeatCalculations

    Public VCoolTWL As CoolingTWL

    Public VCoolACP As CoolingACP2

    Dim _unitname As unitnameEnum

    ''' <summary>
    ''' ColorSpectrum, Truncate, HeatCalcs, VCoolTWL and VCoolACP start as Nothing if their types
    ''' are classes, or as default values if they are structures. Check the type before reading
    ''' members through them on a new instance.
    ''' </summary>
    Public ColorSpectrum As DefaultColorSpectrum
    Dim _layout As String
    ''' <summary>
    ''' _animationSpeed is the backing field for AnimationSpeed. Since Dim makes it Private, that
    ''' property is the only way outside code reaches it.
    ''' </summary>
    Dim _animationSpeed As Integer
    ''FEATURE_SEPARATION_START
    Public HVAC As Boolean
    Public _DefaultRoomHeight As Single
    Public _CurrentFloorHeight As Single
    Public _HVACAutoDuctOffset As Single

    ''FEATURE_SEPARATION_END
    Public Property AnimationSpeed() As Integer
        Get
            ' The getter returns the stored value unchanged, which is 0 until the setter has run
            ' once.
            Return _animationSpeed
        End Get
        Set(ByVal Value As Integer)
            ' Any Integer is accepted here, including 0 and negative values. No range check runs
            ' and no change is signalled, so callers must validate before assigning.
            _animationSpeed = Value
        End Set
    End Property

    Public Sub CopyCommon()

    End Sub

    Public Sub OverwriteCommon()

    End Sub


End Class
