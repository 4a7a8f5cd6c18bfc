''' <summary>
''' Declares the shared enumerations and two value structures that the rest of the program uses to
''' name integer codes. Most enums take implicit values counting up from zero. Several set explicit
''' values instead: some open gaps, some group codes into hundred-wide bands or negative ranges, and
''' some make zero a chosen member or no member at all. An enum variable that was never assigned
''' holds zero, so which member has zero decides its default. NodePoint and ColorIndexes are plain
''' Structures of public Integer fields, copied whole on assignment.
''' </summary>
Public Enum Direction
    Custom
    Up
    Down
    Right
    Left
End Enum
Public Enum HORIZONTAL_MODE
    Left
    Center
    Right
End Enum
Public Enum VERTICAL_MODE
    Bottom
    Middle
    Top
End Enum
''' <summary>
''' January is 0 and NotSet is 12, so an unassigned Months variable reads as January, not NotSet.
''' NotSet must be assigned explicitly to mean "no month".
''' </summary>
Public Enum Months
    January
    February
    March
    April
    May
    June
    July
    August
    September
    October
    November
    December
    NotSet
End Enum
''' <summary>
''' FreshInstall is -1 and English is 0, so an unassigned value reads as English. FreshInstall only
''' appears when set on purpose.
''' </summary>
Public Enum languages
    FreshInstall = -1
    English = 0
    Chinese
    Spanish
    Russian
    Polish
End Enum

''' <summary>
''' All values are implicit, running from none = 0 to regulator = 35. Inserting a member in the
''' middle shifts every later value, which changes the meaning of any number already stored for
''' those members.
''' </summary>
Public Enum iconTypes
    none
    fanGoing
    fanStopped
    bbh
    fixq
    sensor
    fixp
    fixpower
    resist
    smoke
    explosive
    heat
    findSmoke
    orifice
    diffuser
    backfill
    obstruction
    deadend
    surface
    shock
    fixDirection
    heatEvent
    heatEventFire
    heatEventOff
    dynamicMonitor
    notes
    report
    log
    fanreversed
    radon
    PQ
    PQL
    Burn
    Refuge
    explode
    regulator
End Enum

Public Enum typeSmokeSource
    none
    fresh
    smoke
End Enum
Public Enum typeSourceSim
    none
    fresh
    potential
    smoke
End Enum
''' <summary>
''' duct is forced to 5, so value 4 is unnamed. freeSplit is 2, shortHorizontal is 3, and
''' EscapeRoutes, RefugeRoutes and SurfaceRoutes follow as 6, 7 and 8.
''' </summary>
Public Enum TypePath
    shortestDistance
    leastResistance
    freeSplit
    shortHorizontal
    duct = 5
    EscapeRoutes
    RefugeRoutes
    SurfaceRoutes
End Enum
''' <summary>
''' The only members are -1 and +1, so the zero held by an unassigned variable matches neither name.
''' </summary>
Public Enum axisDirection
    normal = -1
    reversed = +1
End Enum
''' <summary>
''' The 17 gases run from O2 = 0 to SMOKE = 16 in declaration order.
''' </summary>
Public Enum gasNames
    O2
    CO2
    N2
    CO
    NO
    NO2
    NOx
    SO2
    CH4
    H2
    H2S
    NH3
    HCN
    DPM
    SIL
    DUST
    SMOKE
End Enum

Public Enum EnumGridType
    XYZ
    EastNorth
End Enum
Public Enum fanConfig
    parallel
    series
End Enum

''' <summary>
''' Codes fall in bands: none is 0, the first band starts at badBlock = 100 and the second at
''' noentry = 200. The explicit overfix = 107 equals the value it would get anyway after
''' restrictedFix = 106. Adding a member before it would therefore give two members the value 107,
''' which the language allows silently.
''' </summary>
Public Enum errorEnum 'keep individual lists
    none
    badBlock = 100
    badFan
    badFix
    convergence
    tempexceedence
    tempTooLow
    restrictedFix

    overfix = 107
    overpressure
    overpressurewithFan
    fixInterfere
    stoppedfix
    pressureFlowResolve
    heatSourceFlow
    heatProblem
    heatBalance
    heatRock
    noFanCurve
    invalidFanCurve
    fanVelocityPressure
    nopresettunnel
    nopresetShape
    invalidpreset
    ''' <summary>
    ''' maxItExceeded ends the first band at 123. The second band runs from noentry = 200 up to
    ''' presetVelocityExceeded = 225.
    ''' </summary>
    maxItExceeded
    noentry = 200
    noexit
    noentryexit
    noexitE
    reverse
    duplicate
    loopedduplicate
    zerolength
    lowflow
    stalledfan
    negatedfan
    fanflowreversed
    lowPressureFan
    criticalVelocity
    recirculation
    binding
    invalidSurfaceConnection
    airwayChanged
    sealFailed
    sensorLow
    sensorHigh
    fanOverload
    ageError
    resistanceOverpressure
    excessiveVelocityPressure
    presetVelocityExceeded
End Enum

Public Enum fanPressureCurve
    staticCurve
    totalCurve
End Enum
''' <summary>
''' TotalMethod is 0 and StaticMethod is 1, against their declaration order, so an unassigned value
''' means TotalMethod.
''' </summary>
Public Enum fanPEnum
    StaticMethod = 1
    TotalMethod = 0
    fanNoP = 2
End Enum
Public Enum PumpDataTypes
    none
    PressureHead
    Efficiency
    Power
    SimPressure
    NPSHr
    FlowFromPressure
End Enum
Public Enum FanDataTypes
    None
    StaticPressure
    TotalPressure
    Efficiency
    Power
    SimPressure
End Enum
''' <summary>
''' Values run from None = 0 to fanCatalogue = 7.
''' </summary>
Public Enum fanTypes 'keep individual lists
    None
    FixedPressure
    NormalFan
    JetFan
    FixedFlow
    RestrictedFlow
    FixedPower
    fanCatalogue
End Enum
Public Enum SensorTypeList
    'they are difined as 100 intervals of Sensors and atmospherics
    'this is so any number of gases can be added between the 100 intervals.
    'EG = all gases >400 <499
    pressureDifferential = 101
    pressureBarometric = 102
    pressureFan = 103
    airVolume = 201
    airVelocity = 202
    tempWB = 301
    tempDB = 302
    tempEFT = 303
    regLVR = 501
    regDOOR = 502
    ''' <summary>
    ''' The gas band limits are members themselves, with values 400 and 499. A gas code such as 450
    ''' has no name of its own and is found by comparing against these two bounds. No member has
    ''' value 0, so an unassigned variable matches no sensor.
    ''' </summary>
    gasMinIndex = 400
    gasMaxIndex = 499
    fanON = 601
    fanDIR = 602
    fanSPEEDrpm = 603
    fanSPEEDpctg = 604
    dieselFix = 701
    electricFix = 702
    dieselMobile = 703
    electricMobile = 704
End Enum
Public Enum targetIs
    Quantity
    msgEditRelativePressures
    DryBulbTemperature
    WetBulbTemperature
    Velocity
End Enum
''' <summary>
''' Apart from none = 0, members sit 100 apart, from Pump = 100 up to spray = 1000.
''' </summary>
Public Enum typeFittingSelect
    none
    Pump = 100
    Valve = 200
    Emitter = 300
    Tank = 400
    Junction = 500
    Monitor = 600
    surfaceLoss = 700
    threeWayLoss = 800
    tankExit = 900
    spray = 1000
End Enum

''' <summary>
''' Members start at tank = 1, so curve is 2, receiver 3 and dam 4. Zero, the unassigned value, has
''' no name.
''' </summary>
Public Enum typeTankEnum
    tank = 1 'level by quantities
    curve 'depth by quantities
    receiver 'pressure by quantities
    dam 'not used yet

End Enum

Public Enum typeTankRestiction
    none
    Inflow
    Outflow
    BothFlow
End Enum

''' <summary>
''' Starts at surface = 1, so fixFlow is 4 and zero is unnamed.
''' </summary>
Public Enum typeOpeningSelect
    surface = 1
    deadEnd
    nozzle
    fixFlow
End Enum
''' <summary>
''' The nonzero values 1, 2, 4 and 8 are distinct powers of two, so they can be combined with Or and
''' tested with And. Combinations such as 3 have no member name.
''' </summary>
Public Enum TextBoxType
    general = 0 'general notes not attached to briquette
    favourite = 1 'favourites if attached to a briquette not shown unless go over reference briquette
    LiveView = 2 ' when simulating this will show to stop continuos refresh of value tags
    VentLog = 4
    fixedFloating = 8 'shows tat the graphic only shows
End Enum
Public Enum TypeAntiAlias As Integer
    None = 0
    Low = 1
    High = 2
End Enum
Public Enum TypeView3D
    perspective
    orthogonal
End Enum
Public Enum TypeFuseEnd
    completed
    inlet
    outlet
End Enum

Public Enum AirwayFunction
    Tunnel
    Stope
    Duct
    Leakage 'special function to be country specific*** can be used for curving backs from modelled tunnels to outcrops
End Enum
Public Enum TypeViscosityModel
    Newtonian
    Bingham
    PowerLaw
    BinghamPowerLaw
End Enum
Public Enum TypeTankExitShape
    squareEdge
    rounded
    reentrant
    chamfered

End Enum
''' <summary>
''' The plain element kinds are 0 to 2. Every flagged or deletion code is negative, and
''' MarkForDeletion sits far below the others at -9999.
''' </summary>
Public Enum TypeDXFElement 'number that flag draw stay and won't be deleted when reloading or flag UC to delete
    WireSolids
    Solids
    WireLine
    FlaggedSolid = -1
    FlaggedWireSolid = -2
    FlaggedWireLine = -3
    MarkForDeletion = -9999

End Enum
Public Enum ReferenceElementType
    LINE
    TRIANGLE
    TEXT

    ref3D
    ref2D
End Enum
Public Enum HeatSimResult
    AllOK
    TooHot
    TooCold
    TooWet
    TooDry
End Enum
Public Enum typeVP
    auto
    ignore
    include

End Enum
''' <summary>
''' start is 0, so a variable that was never assigned reads as start rather than open, even though
''' open is listed last as the not-yet-started state.
''' </summary>
Public Enum statusCheck
    start 'thread is starts 'shouldn't get hit
    active 'thread is processing do not try to intervene' if a second check initialised then exit
    close 'thread has completed close ok to continue
    open 'thread hasn't been started yet
End Enum
''' <summary>
''' flagged is set apart at 999, while the other conditions take 0 to 3.
''' </summary>
Public Enum typeFanCondition
    OK
    stalled
    negated
    lowpressure
    flagged = 999
End Enum
Public Enum ShockLoss
    EquivalentLength
    ShockFactor
End Enum
''' <summary>
''' Values run 1 to 6, from straight_2 up to orifice, and zero is unnamed.
''' </summary>
Public Enum typeJunctionGeometry
    straight_2 = 1
    tpriece_3
    ypiece_3
    quadpiece_4
    diam_change
    orifice
End Enum
''' <summary>
''' Declaration order and value part ways after square. triangle is third but has value 11, followed
''' by rectangle 12, semiCircular 13 and trapeze 14. So a position in the list and a stored value
''' give different members from triangle on.
''' </summary>
Public Enum typeShape 'must be same order in the combo
    round
    square
    triangle = 11
    rectangle
    semiCircular
    trapeze
End Enum
''' <summary>
''' Declared out of numeric order: arched is 2 but listed before round, which is 1. Values 0 to 5
''' are all used.
''' </summary>
Public Enum DRIVESHAPE
    square = 0
    arched = 2
    round = 1
    shanty = 3
    irregular = 4
    Custom = 5
End Enum

''' <summary>
''' Stored as a 16-bit Short. The automatic and user levels take -3 to -1, autoHigh is 0 and
''' therefore the default, and nil and preset follow as 1 and 2.
''' </summary>
Public Enum TypeShock As Short
    autoLow = -3 'low level shock loss estimation
    autoMedium = -2 'basic  shock loss estimation
    fixed = -1  ' user supplied
    autoHigh = 0 'high level shock estimation
    nil
    preset
End Enum
Public Enum adjusterIs
    Resistance
    FanSpeedGoal
    SensibleHeatGoal
    Refrigeration
    Regulator
    Orifice
End Enum
''' <summary>
''' Marked Serializable so it can go through .NET serialization. Both Integer fields are public,
''' since Dim in a Structure declares public fields, and both start at 0.
''' </summary>
<Serializable>
Public Structure NodePoint
    Dim Inlet As Integer
    Dim Outlet As Integer
End Structure
''' <summary>
''' count has value 4, equal to the number of members declared before it, so a loop from 0 to count
''' - 1 visits each path type once.
''' </summary>
Public Enum EnumTypePath As Integer
    leastResistance
    leastLoss
    shortestPath
    mostAirflow
    count
End Enum
Public Enum EnumTexture
    Nil
    Custom
    Clouds
    Ground
End Enum
''' <summary>
''' Holds one public Integer per named quantity, each starting at 0. Being a Structure, assigning it
''' to another variable copies every field, so changes made through the copy do not reach the
''' original.
''' </summary>
Public Structure ColorIndexes
    Dim mainAirType As Integer
    Dim mainLevel As Integer
    Dim airQuantity As Integer
    Dim airVelocity As Integer
    Dim airDensity As Integer
    Dim airMassFlow As Integer

    Dim groupPressure As Integer
    Dim pressureTotalChange As Integer
    Dim pressureFrictionLossWall As Integer
    Dim pressureFrictionLossWallByLength As Integer
    Dim pressureBoost As Integer
    Dim pressureBoostStatic As Integer
    Dim pressureRegulatorLoad As Integer
    Dim pressureRegulatorPressure As Integer
    Dim pressureRelativeTotal As Integer
    Dim pressureRelativeStatic As Integer
    Dim pressureAbsolute As Integer
    Dim pressureBarometric As Integer
    Dim pressureShockLoss As Integer
    Dim pressureTotalLoss As Integer
    Dim pressureVelocity As Integer
    Dim pressureDuctRelativeStatic As Integer
    Dim pressureDuctRelativeStaticNegative As Integer
    Dim pressureDuctRelativeStaticPositive As Integer

    Dim groupAttributes As Integer
    Dim attribResistance As Integer
    Dim attribResistanceL As Integer
    Dim attribResistanceWall As Integer
    Dim attribResistanceWallL As Integer
    Dim attribShockLength As Integer
    Dim attribFrictionFactor As Integer
    Dim attribDimensions As Integer
    Dim attribWidth As Integer
    Dim attribHeight As Integer
    Dim attribArea As Integer
    Dim attribPerim As Integer
    Dim attribObstruction As Integer
    Dim attribAirwayLength As Integer

    Dim attribCoordinates As Integer
    Dim X1 As Integer
    Dim Y1 As Integer
    Dim Z1 As Integer
    Dim X2 As Integer
    Dim Y2 As Integer
    Dim Z2 As Integer

    Dim orifice As Integer
    Dim orificeEq As Integer
    Dim fanfixType As Integer
    Dim powerLoss As Integer
    Dim powerLossL As Integer
    Dim powerInput As Integer
    Dim powerMotor As Integer
    Dim powerEff As Integer
    Dim powerHeadCost As Integer
    Dim powerHeadCostL As Integer
    Dim powerFanFixCost As Integer
    Dim optimise As Integer

    Dim pressureNV As Integer

    Dim dpm As Integer
    Dim co As Integer
    Dim co2 As Integer
    Dim nox As Integer
    Dim no2 As Integer

    Dim groupHeat As Integer
    Dim groupAir As Integer
    Dim groupVentlog As Integer

    Dim groupRock As Integer
    Dim groupHeatSensitivity As Integer
    Dim groupGas As Integer
    Dim groupEnergy As Integer
    Dim groupDiesel As Integer
    Dim groupDescriptor As Integer
    Dim groupContaminant As Integer
    Dim groupAirflowConfidence As Integer

    Dim groupFlywheel As Integer
    Dim groupMultiflux As Integer

    Dim heatWB As Integer
    Dim heatDB As Integer
    Dim heatWBDB As Integer
    Dim heatP As Integer					' Ambient pressure'
    Dim heatS As Integer					' Ambient entropy (/kg of air)'
    Dim heatH As Integer					' Ambient enthalpy (/kg of air)'
    Dim heatRH As Integer					' Relative humidity'
    Dim heatCondensed As Integer
    Dim heatGain As Integer
    Dim heatLatent As Integer
    Dim heatSensible As Integer
    Dim heatLatentL As Integer
    Dim heatSensibleL As Integer
    Dim heatManualInput As Integer
    Dim heatCoolingPowerTWL As Integer
    Dim heatCoolingPowerACP As Integer
    Dim heatEnergy As Integer
    Dim heatMoisture As Integer

    Dim heatKata As Integer
    Dim heatEffectiveBasic As Integer
    Dim heatEffectiveNormal As Integer
    Dim WBGT As Integer
    Dim dieselPower As Integer
    Dim refrig As Integer
    Dim waterwayMoistureTransfer As Integer
    Dim waterwayHeatTransfer As Integer
    Dim rockThermalConduct As Integer
    Dim rockAge As Integer
    Dim rockHeatSpecCap As Integer
    Dim rockWetness As Integer
    Dim rockDensity As Integer
    Dim rockDiffusivity As Integer
    Dim rockVRT As Integer
    Dim rockCooled As Integer

    Dim actualQuantity As Integer
    Dim actualVelocity As Integer
    Dim actualTempdB As Integer
    Dim actualTempwB As Integer
    Dim actualHeatIndex As Integer
    Dim actualActivity As Integer

    Dim otherAirwayNumber As Integer
    Dim otherUniqueID As Integer
    Dim airwayName As Integer
    Dim nodeNameFrom As Integer
    Dim nodeNameTo As Integer
    Dim primaryLayerNumber As Integer
    Dim primaryLayerName As Integer
    Dim secondaryLayerNumber As Integer
    Dim secondaryLayerName As Integer

    Dim ContaminantSource As Integer
    Dim ContaminantFind As Integer
    Dim ContaminantSourceConc As Integer
    Dim ContaminantSourcePortion As Integer
    Dim ContaminantValue As Integer
    Dim contaminantSpreadTime As Integer
    Dim resistanceName As Integer
    Dim frictionName As Integer
    Dim shockName As Integer
    Dim fanName As Integer
    Dim airTypeName As Integer
    Dim heatName As Integer

    Dim shapeName As Integer
    Dim tunnelTypeName As Integer
    Dim groupGases As Integer
    Dim recirculation As Integer
    Dim recirculationGlobal As Integer

    Dim notes As Integer

    Dim airSimCount As Integer
    Dim heatSimCount As Integer


    Dim blastPPeak As Integer
    Dim blastPSustained As Integer



    Dim visibility As Integer
    Dim heatFog As Integer
    Dim groupRadon As Integer
    Dim radonGas As Integer
    Dim radonWL As Integer
    Dim radonEmission As Integer
    Dim radonAddition As Integer
    Dim radonDosage As Integer
    Dim dust As Integer

    Dim ventlogName As Integer
    Dim ventlogData As Integer

    Dim stage As Integer
    Dim escapeway As Integer


    Dim blastVPeak As Integer
    Dim blastVPressure As Integer

    Dim iterations As Integer
    Dim pq As Integer
    Dim presetResistance As Integer
    Dim hrr As Integer

    Dim dbLow As Integer
    Dim dbHigh As Integer

    Dim wbLow As Integer
    Dim wbHigh As Integer

    Dim dbVary As Integer
    Dim wbVary As Integer
    Dim wbdbRange As Integer

    Dim flywheelVarySteadWB As Integer
    Dim flywheelVarySteadDB As Integer

    ''' <summary>
    ''' The monthly values are twelve separate named fields in January to December order, wet bulb
    ''' here and dry bulb below, rather than an array. So they cannot be indexed by a Months value.
    ''' </summary>
    Dim AnnualFlyWheelJanWB As Integer
    Dim AnnualFlyWheelFebWB As Integer
    Dim AnnualFlyWheelMarWB As Integer
    Dim AnnualFlyWheelAprWB As Integer
    Dim AnnualFlyWheelMayWB As Integer
    Dim AnnualFlyWheelJunWB As Integer
    Dim AnnualFlyWheelJulWB As Integer
    Dim AnnualFlyWheelAugWB As Integer
    Dim AnnualFlyWheelSepWB As Integer
    Dim AnnualFlyWheelOctWB As Integer
    Dim AnnualFlyWheelNovWB As Integer
    Dim AnnualFlyWheelDecWB As Integer

    Dim AnnualFlyWheelJanDB As Integer
    Dim AnnualFlyWheelFebDB As Integer
    Dim AnnualFlyWheelMarDB As Integer
    Dim AnnualFlyWheelAprDB As Integer
    Dim AnnualFlyWheelMayDB As Integer
    Dim AnnualFlyWheelJunDB As Integer
    Dim AnnualFlyWheelJulDB As Integer
    Dim AnnualFlyWheelAugDB As Integer
    Dim AnnualFlyWheelSepDB As Integer
    Dim AnnualFlyWheelOctDB As Integer
    Dim AnnualFlyWheelNovDB As Integer
    Dim AnnualFlyWheelDecDB As Integer

    Dim AnnualFlyWheelPhaseLag As Integer
    Dim attribFrictionFactorCalc As Integer
    Dim nodeNumberIn As Integer
    Dim nodeNumberOut As Integer
    Dim corrections As Integer
    Dim airStab_mean As Integer
    Dim airStab_standardDeviation As Integer
    Dim airStab_deviationFromMean As Integer
    Dim airStab_reversalFraction As Integer
    Dim airStab_percentageConfidence As Integer
    Dim airStab_deviationRatio As Integer
    Dim airStab_meanStandardError As Integer

    ''' <summary>
    ''' The flow-based sensitivity fields include a reversal fraction, which the temperature-based
    ''' set below does not have.
    ''' </summary>
    Dim heatSensi_Qmean As Integer
    Dim heatSensi_QstandardDeviation As Integer
    Dim heatSensi_QdeviationFromMean As Integer
    Dim heatSensi_reversalFraction As Integer
    Dim heatSensi_QpercentageConfidence As Integer
    Dim heatSensi_QdeviationRatio As Integer
    Dim heatSensi_QmeanStandardError As Integer

    Dim heatSensi_Tmean As Integer
    Dim heatSensi_TstandardDeviation As Integer
    Dim heatSensi_TdeviationFromMean As Integer
    Dim heatSensi_TpercentageConfidence As Integer
    Dim heatSensi_TdeviationRatio As Integer
    Dim heatSensi_TmeanStandardError As Integer

    Dim multiF_Pbaro As Integer
    Dim multiF_Ploss As Integer
    Dim multiF_Tdb As Integer
    Dim multiF_Twb As Integer
    Dim multiF_Density As Integer
    Dim multiF_Velocity As Integer
    Dim multiF_Massflow As Integer
    Dim multiF_Quantity As Integer
    Dim multiF_Resistance As Integer
    Dim multiF_RH As Integer
    Dim multiF_QuantityDifference As Integer
    Dim multiF_QuantityDifferencePercentage As Integer
    Dim multiF_ComExpEnergy As Integer

    ''' <summary>
    ''' The ventlog fields end the structure. A field added anywhere still starts at 0 in every new
    ''' instance until it is assigned.
    ''' </summary>
    Dim ventlog_AirflowQuantity As Integer
    Dim ventlog_AirflowVelocity As Integer
    Dim ventlog_AirflowVelocityDifference As Integer
    Dim ventlog_AirflowQuantityDifference As Integer
    Dim ventlog_WetBulbTemperature As Integer
    Dim ventlog_DryBulbTemperature As Integer
    Dim ventlog_WetBulbTemperatureDifference As Integer
    Dim ventlog_DryBulbTemperatureDifference As Integer
    Dim ventlog_RadiationCounts As Integer
    Dim ventlog_RadiationEfficiency As Integer
    Dim ventlog_RadiationConcentration As Integer
End Structure
