' Declares a dynamic simulation class, a family of heat, gas and smoke simulation classes, and a
' matrix helper. As written, their members hold declared state and return fixed values: functions
' give True, 0 or Nothing, and subs do nothing. DynamicSimulation derives from SimulationBase and
' hands its simulator to the base constructor. FindSmokeSimulation and GasSimulation derive from
' HeatSimulation, which derives from AirSimulationGradient and takes an optional simulator. Fields
' have no initialisers, so arrays and lists stay Nothing, numbers stay zero and flags stay False
' until something assigns them.
Imports System.Drawing
Imports System.IO
Imports System.Math
Imports System.Threading
Imports QualaTro
Imports TypeAir = QualaTro.TypeAirPyschro
Imports VentsimData

''' <summary>
''' TypeAir in this file is the imports alias for QualaTro.TypeAirPyschro.
''' </summary>
Public Class DynamicSimulation
    Inherits SimulationBase

    ''' <summary>
    ''' cellPoints through PASS have no initialisers, so each array is Nothing until assigned, and
    ''' reading Length or an element before then throws NullReferenceException.
    ''' </summary>
    Dim cellPoints() As PointF
    Dim dynaContaminants() As typeDynaContams
    Dim dynaGases() As typeGasDyna
    Dim rockSurfaceHeat() As typeFixStore
    Dim PASS() As Single

    ''' <summary>
    ''' listOfMonitors starts as Nothing, so the list must be created before Add is called.
    ''' </summary>
    Public listOfMonitors As Generic.List(Of Integer)

    ''' <summary>
    ''' dynaCells is a jagged array: the outer array and each inner TypeDynamicHeat array are
    ''' allocated separately, so rows may differ in length and any single row can be Nothing on its
    ''' own.
    ''' </summary>
    Public dynaCells()() As TypeDynamicHeat
    Dim tempDynaCells As TypeDynamicHeat()
    Dim densityDynaCells As TypeDynamicHeat()

    Dim nodeConnectionCollection() As TypeOfNodeCollection

    ''' <summary>
    ''' These timing counters default to zero; all are Single except logCounter, so long
    ''' accumulations carry single-precision rounding.
    ''' </summary>
    Public totalElapsedTime As Single
    Public logCounter As Integer
    Public airSimCounter As Single
    Public screenCounter As Single
    Public currentScreenTime As Single
    Public simElapsedTime As Single

    ''' <summary>
    ''' updateGraphics and the nine simulate flags are plain Boolean fields defaulting to False, so
    ''' every kind of simulation starts switched off until set.
    ''' </summary>
    Public updateGraphics As Boolean
    Public simulateAIR As Boolean
    Public simulateSMOKE As Boolean
    Public simulateEXPLOSIVES As Boolean
    Public simulateGAS As Boolean
    Public simulateHEAT As Boolean
    Public simulateDPM As Boolean
    Public simulateBLAST As Boolean
    Public simulateRADON As Boolean
    Public simulateDUST As Boolean

    Public Processors As Integer

    Public killThread As Boolean

    Public DustVelocityCoefficient As Single

    Public StoreCheckList As typeStorage
    Dim SimWriteFile As BinaryWriter
    Public previousMods As Generic.List(Of Integer)

    Dim smokeWriteTimer As Single
    Dim firstrun As Boolean
    Dim gradientAirSim As AirSimulation
    Dim cellIndex As Integer
    Dim maxCellsPerAirway As Integer
    Dim threadTimer As Single
    Dim threadWatch As Stopwatch

    ''' <summary>
    ''' ThreadList and PartitionList are Nothing until created, and ThreadsCompleted, ThreadsStarted
    ''' and CellsCreated default to False.
    ''' </summary>
    Dim ThreadList As Generic.List(Of Thread)
    Dim PartitionList As Generic.List(Of ArrayPartition)
    Dim ThreadsCompleted As Boolean
    Dim simulationCounter As Single
    Dim ThreadsStarted As Boolean
    Dim CellsCreated As Boolean

    Dim AirSim As AirSimulation
    Dim HeatSim As HeatSimulation
    Dim GasSim As GasSimulation

    Dim gasManagers() As TypeGasManager

    ''' <summary>
    ''' Each of these is an array of lists, so both the array and every list slot start as Nothing
    ''' and need separate allocation.
    ''' </summary>
    Public eventTimes() As Generic.List(Of HeatEventTimeLine)
    Public eventResistance() As Generic.List(Of Point)
    Public eventFans() As Generic.List(Of Point)
    Public eventGas() As Generic.List(Of typeGasDyna)

    Public gSimCombustibles As Generic.List(Of TypeCombustibles)

    ''' <summary>
    ''' Forwards the simulator to SimulationBase; ByRef would let a callee replace the caller's
    ''' variable, but this constructor does not reassign it.
    ''' </summary>
    Public Sub New(ByRef simulator As Simulation)
        MyBase.New(simulator)
    End Sub

    ''' <summary>
    ''' A value type, so passing it ByVal to HeatCalc copies every field, and changes made inside do
    ''' not reach the caller.
    ''' </summary>
    Structure StopeHeatInputs
        Public StrikeGullyWidth As Double
        Public DipGullyToFace As Double
        Public StopeAdvanceBlast As Double
        Public FaceAdvanceMonth As Double
        Public StopePanelWidth As Double
        Public StrikeGullies As Double
        Public FaceLengthStopeLine As Double
        Public erfDays As Double
        Public BackFilled As Boolean
        Public backFillFullySealed As Boolean
        Public BackFillAmount As Single
    End Structure

    Structure StopeHeatOutputs
        Public FootwallHangingWall As Double
        Public FaceBrokenRock As Double
        Public UnsealedWorkedOutArea As Double
        Public StrikeGully As Double
        Public DipGully As Double
        ''' <summary>
        ''' Returns 0 whatever the five fields hold; for example, FaceBrokenRock = 12.5 with
        ''' StrikeGully = 3 still yields 0.
        ''' </summary>
        Public Function Total() As Double
            Return 0
        End Function
    End Structure

    Public Class HeatEventTimeLine
        Public timeCount As Single
        Public index As Integer
    End Class

    ''' <summary>
    ''' Describes an index range from startIndex to endIndex together with the work kind in
    ''' CurrentExecute; SimulationComplete is public so other code can read it.
    ''' </summary>
    Public Class ArrayPartition
        Private parentSim As DynamicSimulation
        Public startIndex As Integer
        Public endIndex As Integer
        Public SimulationComplete As Boolean
        Private lockObject As Object
        Private executeFlag As Boolean
        Private paused As Boolean
        Public CurrentExecute As ExecuteType

        ''' <summary>
        ''' The body ignores parent, so parentSim and lockObject stay Nothing after construction.
        ''' </summary>
        Public Sub New(ByRef parent As DynamicSimulation)
        End Sub

        ''' <summary>
        ''' Get returns True regardless of the last assignment and Set discards value, so after
        ''' Execute = False, reading Execute still gives True.
        ''' </summary>
        Public Property Execute As Boolean
            Get
                Return True
            End Get
            Set(value As Boolean)
            End Set
        End Property

        Public Sub ResumeThread()
        End Sub

        Friend Sub PauseThread()
        End Sub

        Public Sub ExecuteThread()
        End Sub

        ''' <summary>
        ''' The Object overload has the ParameterizedThreadStart shape, so it can be passed to a
        ''' Thread constructor; the work argument is ignored.
        ''' </summary>
        Public Sub ExecuteThread(ByVal work As Object)
        End Sub

        ''' <summary>
        ''' Integer-backed, so values 0 to 3 name the four work kinds; casting any other integer
        ''' gives a value outside the named members.
        ''' </summary>
        Public Enum ExecuteType As Integer
            Shuffle = 0
            CellPressures = 1
            GetNodeCollection = 2
            AdjustCells = 3
        End Enum
    End Class

    ''' <summary>
    ''' Returns True on every call without running anything.
    ''' </summary>
    Public Overrides Function RunSimulation() As Boolean
        Return True
    End Function

    Sub Run()
    End Sub

    Private Sub runSim()
    End Sub
#Region "Simulation iteration"
    Sub SimIteration(ByVal time As Single)
    End Sub

    Private Sub setFluidVelocityParameters()
    End Sub

    ''' <summary>
    ''' Returns True unconditionally, so a loop waiting on it ends at the first check.
    ''' </summary>
    Private Function checkThreadsComplete() As Boolean
        Return True
    End Function

    Private Sub logTimes(ByVal elapsed As Single, ByVal timeStep As Single)
    End Sub

#End Region

#Region "Log and Output Functions"

    ''' <summary>
    ''' Get returns 0 and Set discards value, so an assigned limit is not kept.
    ''' </summary>
    Public Property LogDataLimit As Integer
        Get
            Return 0
        End Get
        Set(value As Integer)
        End Set
    End Property

    ''' <summary>
    ''' name is optional and defaults to Nothing.
    ''' </summary>
    Sub WriteLiveViewLog(Optional ByVal name As String = Nothing)
    End Sub

    Private Sub singleTrace(ByVal trace As Boolean)
    End Sub

#End Region

#Region "Misc. Definitions"

    Sub Diagnostics()
    End Sub

    Public Sub ResetHeatAndGas()
    End Sub

    Public Sub SetCellPressures()
    End Sub

    Public Sub SetCellPressure(ByVal i As Integer)
    End Sub

    Public Sub GetNodeCollection()
    End Sub

    Public Sub UpdateDynaCells(ByVal airwayIndex As Integer)
    End Sub

    ''' <summary>
    ''' timeFraction defaults to 1 when omitted, and GetINPUTS below uses the same default.
    ''' </summary>
    Public Sub GatherHeatAndMoisture(ByVal i As Integer, Optional ByVal timeFraction As Single = 1)
    End Sub

    Public Sub GetINPUTS(ByVal i As Integer, ByVal heatOnly As Boolean, Optional ByVal timeFraction As Single = 1)
    End Sub

#End Region

#Region "Multi Threading Support"

    Public Sub SetupThreads(ByVal processors As Integer)
    End Sub

    Public Sub KillThreads()

    End Sub

    Private Sub ResumeThread(ByVal partition As ArrayPartition)

    End Sub

    Public Sub RunThreads(ByVal executeType As ArrayPartition.ExecuteType)
    End Sub

#End Region

#Region "Airway Cell Management Procedures"

    Public Sub ShuffleCells(ByVal thisTime As Single)

    End Sub

    Public Sub DistributeNodes(ByVal airwayIndex As Integer)
    End Sub

    Public Sub SetAirwaysFromCells()
    End Sub

    Public Sub JoinCells(ByVal recommendedNumber As Integer, ByVal i As Integer)
    End Sub

    ''' <summary>
    ''' Returns True without changing any cell.
    ''' </summary>
    Public Function AdjustCells() As Boolean
        Return True
    End Function

    Public Sub SetDensities()

    End Sub

    ''' <summary>
    ''' Both air states are ByRef, so a callee could write new states back into the caller's
    ''' variables; this body leaves both as passed.
    ''' </summary>
    Public Sub BuildDensitiesDynamic(ByRef AirMassIn As TypeAir,
                                     ByRef AirMassOut As TypeAir, ByVal i As Integer)
    End Sub

#End Region

#Region "Procedures associated with Explosives, Smoke Dust, gas and Heat."

    ''' <summary>
    ''' diffusionPartialFactor and passes are ByRef outputs that the body never assigns, so callers
    ''' read back what they passed in; for example, passes = 0 stays 0.
    ''' </summary>
    Public Sub SetDiffusionVariable(ByVal index As Integer, ByVal timestep As Single, ByVal diffusionCoefficient As Single,
                                    ByRef diffusionPartialFactor As Single, ByRef passes As Integer)

    End Sub

    Public Sub ApplyDiffusionDust(ByVal airwayIndex As Integer, ByVal diffusionTime As Single)

    End Sub

    Public Sub ApplyDiffusionContaminant(ByVal airwayIndex As Integer, ByVal diffusionTime As Single)

    End Sub

    Public Sub ApplyDiffusionGases(ByVal i As Integer, ByVal timeStep As Single)
    End Sub

    Public Sub ApplyEvents(ByVal thisTime As Single)

    End Sub

    Private Sub actOnWhatIsOccuringNow(ByRef evt As EPAEvent, ByVal airwayIndex As Integer)

    End Sub

#End Region

#Region "New Heat Cell procedures"

    ''' <summary>
    ''' Returns Nothing rather than an array, so a caller reading Length or an element must check
    ''' for Nothing first; cells is Int16, which tops out at 32767.
    ''' </summary>
    Public Function GetHeatCellsFromGetAirway(ByVal i As Integer, ByVal cells As Int16, ByVal mass As Single) As TypeDynamicHeat()
        Return Nothing
    End Function

    ''' <summary>
    ''' heatandmoisture and cell are ByRef, but the body leaves the caller's values unchanged.
    ''' </summary>
    Public Sub ApplyHeatMoistureToCell(ByVal i As Integer, ByRef heatandmoisture As TypeOfHeatsAndGases, ByRef cell As TypeDynamicHeat,
                                       ByVal timeFraction As Single)
    End Sub

    Public Sub PrepSmoke()

    End Sub

#End Region

#Region "Initialisation and Setup"

    Public Sub InitialiseArrays()
    End Sub

    ''' <summary>
    ''' Returns 0 on every call.
    ''' </summary>
    Public Function InitialiseCells() As Integer
        Return 0
    End Function

    Public Function SetCellTime(ByVal i As Integer) As typeDynaCellInfo
        Return Nothing
    End Function

    ''' <summary>
    ''' Returns True without initialising any field.
    ''' </summary>
    Public Function Initialise() As Boolean

        Return True

    End Function

#End Region

#Region "Caching data procedures and functions"

    ''' <summary>
    ''' Returns Nothing regardless of airway, cell or time.
    ''' </summary>
    Public Function GetRecord(ByVal i As Integer, ByVal cell As Integer, ByVal time As Single) As eventRecordingType
        Return Nothing
    End Function

    Public Sub WriteRecords(ByVal time As Single)
    End Sub

    Public Sub GetRecords(ByVal time As Single, ByVal commit As Boolean)

    End Sub

    Public Sub WriteBinary(ByVal rl As eventRecordingType)
    End Sub

    Public Sub Restore()

    End Sub

    Public Sub StoreRockConditions()

    End Sub

    Public Sub StoreSurfaceConditions()

    End Sub

    Public Sub StoreHeatSources()
    End Sub

    Public Sub RestoreHeatSources()

    End Sub

    Public Sub StoreResistances()

    End Sub

    Public Sub RestoreResistances()

    End Sub

    Public Sub StoreFans()

    End Sub

    Public Sub StoreFixes()

    End Sub

    Public Sub StoreContaminants()

    End Sub

    Public Sub StoreGases()

    End Sub

    Public Sub RestoreContaminants()

    End Sub

    Public Sub RestoreFixes()

    End Sub

    Public Sub RestoreGases()

    End Sub

    Public Sub RestoreFans()

    End Sub

    Public Sub StoreGasSources()
    End Sub

    Public Sub RestoreGasSources()

    End Sub

    Public Sub ProcessHeatEvents(ByVal timeStep As Single)

    End Sub

#End Region

    ''' <summary>
    ''' Returns 0 for any five inputs; for example, a = 1, b = 2, c = 3 still gives 0.
    ''' </summary>
    Private Function LinInterpTime(ByVal a As Double, ByVal b As Double, ByVal c As Double,
                                   ByVal i As Double, ByVal j As Double) As Double
        Return 0
    End Function

    ''' <summary>
    ''' Returns Nothing for all inputs; airVolume is ByRef but left as passed.
    ''' </summary>
    Public Function addHeatDynamic(ByVal index As Integer, ByRef airVolume As TypeAir, ByVal startFraction As Single, ByVal endFraction As Single,
                                   ByVal O2MassAvailable As Single, ByVal fuelBurnO2Factor As Single, ByVal timeToBurn As Single, ByVal oxyRestrict As Boolean) As TypeOfHeatsAndGases

        Return Nothing
    End Function

    Public Sub correctPseudoWBOLD(ByVal index As Integer, ByVal point As Single, ByVal dynamic As Boolean)
    End Sub

    ''' <summary>
    ''' Return Nothing on a Structure return type yields a default StopeHeatOutputs with all five
    ''' Doubles at 0, not a null reference; the StopeInput copy is not read.
    ''' </summary>
    Public Function HeatCalc(ByVal index As Integer, ByVal StopeInput As StopeHeatInputs) As StopeHeatOutputs

        Return Nothing

    End Function

End Class

''' <summary>
''' Overrides RunSimulation to return True and adds two private evaluation routines taking an index
''' and a typeSourceSim.
''' </summary>
Public Class FindSmokeSimulation
    Inherits HeatSimulation

    Public Overrides Function RunSimulation() As Boolean
        Return True
    End Function

    Public Sub SimSmokeFindTool()

    End Sub

    Private Sub evaluateVolume(ByVal index As Integer, ByVal source As typeSourceSim)

    End Sub

    Private Sub evaluateAirway(ByVal index As Integer, ByVal source As typeSourceSim)

    End Sub

End Class

Public Class GasSimulation
    Inherits HeatSimulation
    ''' <summary>
    ''' Defaults to False.
    ''' </summary>
    Public DieselSim As Boolean

    ''' <summary>
    ''' Returns True on every call.
    ''' </summary>
    Public Function GetGasPresent() As Boolean

        Return True

    End Function

    Public Overrides Function RunSimulation() As Boolean

        Return True

    End Function

    ''' <summary>
    ''' Shared, so it can be called without an instance; ByRef lets a callee replace the caller's
    ''' array, which this body does not do.
    ''' </summary>
    Public Shared Sub ClearContaminants(ByRef airwaysToClear As Integer())

    End Sub

End Class

''' <summary>
''' Its private AirSim field is separate from DynamicSimulation's own AirSim, and the old* fields
''' default to zero.
''' </summary>
Public Class HeatSimulation
    Inherits AirSimulationGradient

    Public gasIterationCounter As Integer

    Private oldFlowVelocityState As Double
    Private oldcellcountlimit As Integer
    Private oldAirframes As Integer

    Private AirSim As AirSimulation
    Public UpdateGraphics As Boolean
    Public ResetFlywheel As Boolean
    Public DailyFlywheelSim As Boolean
    Public AnnualFlywheelSim As Boolean

    ''' <summary>
    ''' simulator is optional and defaults to Nothing, which is forwarded unchanged to
    ''' AirSimulationGradient.
    ''' </summary>
    Public Sub New(Optional ByRef simulator As Simulation = Nothing)
        MyBase.New(simulator)
    End Sub

    Protected Sub RunAirSimulation()

    End Sub

    Public Overrides Function RunSimulation() As Boolean

        Return True

    End Function

    Public Sub FinishHeatSim()

    End Sub

#Region "Heating simulation procedures"

    Public Sub GetTrackActivities()
    End Sub

    Private Function hasTrackActivities() As Boolean
        Return True
    End Function

    ''' <summary>
    ''' index and n are ByRef, but the body leaves both unchanged.
    ''' </summary>
    Public Sub SubHeatMixNodeHeat(ByRef index As Integer, ByRef n As Integer)
    End Sub

    Public Function GetFlowIndexList() As Integer()
        Return Nothing
    End Function

    ''' <summary>
    ''' Returns Nothing for any set of inputs.
    ''' </summary>
    Public Function GetMixedTemps(ByVal S As Double, ByVal X As Double,
                                  ByVal P As Double, ByVal StartDB As Double,
                                  ByVal StartWB As Double,
                                  ByVal index As Integer) As TypeAir
        Return Nothing

    End Function

#End Region

#Region "Get all heat sources each timestep"
    Public Sub addHeatSources(ByVal index As Integer)
    End Sub
#End Region

    ''' <summary>
    ''' Returns Nothing; IgnoreErrorMessage defaults to False when omitted.
    ''' </summary>
    Public Function changeAirState(ByVal S As Double, ByVal L As Double,
                                   ByVal M As Double, ByVal index As Integer, Optional ByVal IgnoreErrorMessage As Boolean = False) As TypeAir
        Return Nothing

    End Function

    Public Function GetBrokenRockHeat(ByVal index As Integer, ByVal portion As Single) As TypeOfHeatFlow
        Return Nothing

    End Function

#Region "New dynamic heat sensitivities"

    Public Function RunHeatSensitivitySimulations() As Boolean
        Return True
    End Function

#End Region

#Region "simulate thermal flywheel effects"

#Region "Day flywheel"

    ''' <summary>
    ''' Returns True on every call.
    ''' </summary>
    Public Function runDailyThermalFlywheel() As Boolean

        Return True

    End Function

#End Region

#Region "Annual thermal flywheel"

    Public Sub runAnnualThermalFlywheel()

    End Sub

    ''' <summary>
    ''' Takes a list of lists of Single and returns 0 whatever they contain, including an empty
    ''' outer list.
    ''' </summary>
    Private Function getTotalAverage(ByVal totalAverages As Generic.List(Of Generic.List(Of Single))) As Single
        Return 0
    End Function

    Private Function getClimateIndex(ByVal i As Integer) As Integer
        Return 0
    End Function

#End Region

#End Region
End Class

''' <summary>
''' Holds no fields, so its methods share no state between calls.
''' </summary>
Public Class MatrixHelper

    Sub New()

    End Sub

    ''' <summary>
    ''' One overload takes a two-dimensional matrix ByVal and the other a one-dimensional array
    ''' ByRef; both return Nothing, which VB's &amp; operator treats as an empty string when
    ''' concatenating.
    ''' </summary>
    Public Function MakeDisplayable(ByVal sourceMatrix As Double(,)) As String
        Return Nothing

    End Function

    Public Function MakeDisplayable(ByRef sourceArray As Double()) As String
        Return Nothing

    End Function

    Public Function Inverse(ByRef sourceMatrix As Double(,)) As Double(,)
        Return Nothing

    End Function

    ''' <summary>
    ''' Returns 0 for every matrix; for example, the 2x2 identity also gives 0.
    ''' </summary>
    Public Function Determinant(ByRef sourceMatrix As Double(,)) As Double
        Return 0

    End Function

    Public Function MultMatrixByVector(ByRef sourceMatrix As Double(,), ByVal sourceVector As Double()) As Double()
        Return Nothing

    End Function

    Public Function MultMatrixByMatrix(ByRef sourceMatrixL As Double(,), ByVal sourceMatrixR As Double(,)) As Double(,)
        Return Nothing

    End Function

    ''' <summary>
    ''' Returns Nothing; arrays are reference types, so sourceEquations still points at the caller's
    ''' array even though it is passed ByVal, but nothing here writes to it.
    ''' </summary>
    Public Function SimultEq(ByVal sourceEquations As Double(,), ByVal sourceRHS As Double()) As Double()
        Return Nothing

    End Function

    ''' <summary>
    ''' indxc, indxr and ipiv are ByRef, so a callee could hand results back through them; this body
    ''' returns Nothing and leaves all three as passed.
    ''' </summary>
    Private Function RowReduce(ByVal a As Double(,), ByRef indxc As Integer(), ByRef indxr As Integer(),
                               ByRef ipiv As Integer) As Double(,)
        Return Nothing

    End Function

    ''' <summary>
    ''' Both integers are ByRef, but the body leaves them unchanged.
    ''' </summary>
    Private Sub SwapRows(ByRef first As Integer, ByRef second As Integer)
    End Sub

    ''' <summary>
    ''' sol is passed ByVal, but as an array it still refers to the caller's storage; this body
    ''' writes nothing to it.
    ''' </summary>
    Private Sub BackSubstitute(ByVal u As Double(,), ByVal Rh As Double(),
                               ByVal sol As Double(), ByRef indxc As Integer(), ByRef indxr As Integer())
    End Sub

End Class
