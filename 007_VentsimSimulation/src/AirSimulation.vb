Imports SyraVio
Imports epanet
Imports VentsimAlerts
Imports QualaTro
Imports VentsimData
Imports VentsimGraph
Imports SharpDX
Imports VentsimObjects

''' <summary>
''' Base class for the airflow solver. AirSimulationGradient overrides CreateMeshStructure,
''' BuildArray, RunSimulation and CancelSimulation, so calls made through an AirSimulation
''' reference reach the gradient versions for those instances.
''' </summary>
Public Class AirSimulation
    Inherits SimulationBase

    'flag to show if mesh is loaded
    Dim meshLoaded As Boolean
    Public screenUpdate As Boolean
    Public reportMinorErrors As Boolean
    Public clearErrors As Boolean
    Dim feasibleSolution As Boolean
    Friend meshCount As Integer
    Friend simulationRunning As Boolean
    Private maxError As Double
    Private previousError As Double
    Private iterationCount As Integer

    ''' <summary>
    ''' Shared, so one list serves every simulator instance in the process. Entries added during
    ''' one run are still there for the next unless something clears them.
    ''' </summary>
    Public Shared DuctExitsWithNoShockLoss As List(Of Int32) = New List(Of Int32)
    Public Shared AllDuctExitShockLossesOff As Boolean
    ''' <summary>
    ''' Coarse, medium, fine grid meshes, similarly implies in polynomial
    ''' </summary>
    ''' <remarks></remarks>
    Public Shared meshConvergence(0) As Integer

    Public gKillIRMO As Boolean

    Public errorSum As Double

    ''' <summary>
    ''' pressureLock and localState are Shared, so all instances and all threads use one lock
    ''' object and one accumulator instance.
    ''' </summary>
    Private Shared pressureLock As Object = New Object
    Private Shared localState As AirwayPressureCalculation = New AirwayPressureCalculation

    'Partitions for meshing
    Public Shared meshindexParralell As Integer
    Private tmin As Integer
    Private tmax As Integer

    ''' <summary>
    ''' Shared values that persist across runs and instances. The constructor does not reset
    ''' them.
    ''' </summary>
    Private Shared lastTotalPressure As Single
    Private Shared lastFlowHead As Single
    Private Shared lastReversePressure As Single

    Public unMeshedRoots As List(Of Integer)

    Private meshAirway() As typeAirwayMeshStructure
    Public gSimInfo As TypeSimulation
    Public gTotalIterations As Integer

    'This is used as a temp store for the nodes that should be cleared or set above zero that is not a ventilation node
    Public rootNodes As List(Of Integer)

    ''' <remarks>notConverged(i)-0 no convergence; 1 convergence</remarks>
    Private NotConverged() As Double

    Public Shared meshLoops As List(Of MeshLoops)

#Region "Goal seek"
    Public g_st_solver As TypeGoalSeekData
    Public g_n_airways, g_success_code, success_code, current_adjust, v_adjust_method, v_target_method As Integer
    Public simulation_aborted As Boolean
    Public a_current_adjustment As Double
    Public finalTargets(), a_goal_adjustments(), v_headings_prev() As Double

    Public Sub runGoalSeekSantes()
    End Sub

    Public Sub runGoalSeekSinclair()
    End Sub

    Public Sub DebugAssert(ByVal condition As Boolean)
    End Sub

    Public Sub change_adjustment_method_to(ByVal method As Integer)
    End Sub

    Public Sub change_target_method_to(ByVal method As Integer)
    End Sub

    Public Sub saveAdjustedValues(ByVal adjustedAirways As List(Of Integer), ByVal target As Double)
    End Sub

    Public Sub ChangeTargets(ByVal targetAirway As Integer, ByVal target As Double)
    End Sub

    Public Function DuplicateAirSimulation() As AirSimulation
        Return Nothing
    End Function

    Public Function returnAirResistanceAdjustment(ByVal i As Integer) As Double
        Return 0
    End Function

    Public Sub changeAirResistanceAdjustment(ByVal i As Integer, ByVal value As Double)
    End Sub

    Public Sub revertToSavedValues(ByVal alsoRevertToOriginalTypes As Boolean)
    End Sub

    Public Sub updateSavedValues()
    End Sub
#End Region

    ''' <summary>
    ''' Runs once per application domain before the type is first used. meshLoops is therefore
    ''' created once and shared by all instances, not reset for each simulation.
    ''' </summary>
    Shared Sub New()
        meshLoops = New List(Of MeshLoops)
    End Sub

    Public Sub New(ByRef simulator As Simulation)
        MyBase.New(simulator)
    End Sub

    Public Overrides Function RunSimulation() As Boolean
        Return True
    End Function

    ''' <summary>
    ''' Reads True on every call. Values assigned to it are not stored.
    ''' </summary>
    Public Overrides Property CancelSimulation As Boolean
        Get
            Return True
        End Get
        Set(value As Boolean)
        End Set
    End Property


    ''' <summary>
    ''' Used to decide if the fan curve should be where static pressure
    ''' is enforced to equal the system head curve.
    ''' </summary>
    Public ReadOnly Property fanStaticPressureMethod As Boolean
        Get
            ' Fixed at True with no setter, so callers cannot switch it for a single run.
            Return True
        End Get
    End Property

    'Tries to formulate the data from the airway GO list on screen into the meshAirway structure
    'that is used in the simulation
    Friend Overridable Function CreateMeshStructure(Optional ByVal fixReverse As Boolean = True, Optional ByVal buildDens As Boolean = True, Optional ByVal ShowErrors As Boolean = True, Optional consolidateNodeStructue As Boolean = True) As Boolean
        Return True
    End Function

    ''' <summary>
    ''' Private and not Overridable, so the gradient subclass cannot replace this step.
    ''' </summary>
    Private Function CreateMeshStructureInternal(Optional ByVal fixReverse As Boolean = True, Optional ByVal buildDens As Boolean = True, Optional ByVal ShowErrors As Boolean = True, Optional ByVal consolidateNodeStructue As Boolean = True) As Boolean
        Return True
    End Function

    'Build the sort array in ascending order
    Friend Overridable Function BuildArray() As Boolean
        Return True
    End Function

    'Creates the airflow Csv file
    Friend Sub CheckSimFile(Optional ByVal useSixDigits As Boolean = True)
    End Sub

    Private Sub CheckSimFile22()

    End Sub

    'Creates the lockdowns csv file
    Friend Sub FileAirwayLockDowns()

    End Sub

    ''' <summary>
    ''' Displays to user any errors produced in the mesh formation
    ''' </summary>
    Public Sub HCMeshDisplayError()

    End Sub

    Public Function InitialiseSimulation() As Boolean
        Return True
    End Function

    ''' <summary>
    ''' Finishes the airflow simulation
    ''' </summary>
    Public Function FinishSim() As Boolean
        Return True
    End Function

    'Used for the steady state simulation
    ''' <summary>
    ''' Simulates to get the final fan point and final fan densities.
    ''' This is done when the fan curve is not set at a specific RPM and 
    ''' density, so that when the fan curve is changed the RPM will be reset at standard densities
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function SimulateToGetDensityVariation() As Boolean
        Return True
    End Function


    Friend Sub SetAllPressuresNonZero()

    End Sub

    Friend Function ValidateNetwork() As Boolean
        Return True
    End Function

    Friend Function FanPressureCurve(ByVal airwayIndex As Integer) As Single
        Return 0
    End Function

    Public Function BranchCheck(ByVal DeleteAirways As Boolean) As Boolean
        Return True
    End Function

    Friend Sub ResetSimulationFromNode()

    End Sub

    Friend Sub SetNodePressuresZero(ByVal NodeIndex As Integer)

    End Sub

    Friend Function TarryNode(ByVal NodeIndex As Integer) As Boolean
        Return True
    End Function

    Friend Function TarrySortedNode(ByVal NodeSortedIndex As Integer) As Boolean
        Return True
    End Function

    ''' <summary>
    ''' GP is ByRef, so the callee may replace the caller's array and not just fill it.
    ''' </summary>
    Friend Function GetNodePositions(ByRef GP() As Vector3) As Boolean
        Return True
    End Function

    Public Sub BuildDensitiesSteady(ByVal resetOriginal As Boolean)

    End Sub

    Public Sub BuildSimulationFanCurves()
    End Sub

    ''' <summary>
    ''' This is called every time the user activates or decativates an airway.
    ''' The fan curve at temperature 5 degrees above temperature influence is found.
    ''' If this temperature is above the standard (25 DegC) temperature then read the relevant curve
    ''' and set it to the current fan curve.  This prevents the manipuation of a standard temperature fan curve from 
    ''' self correcting to a different temperature fan curve as the user makes changes to the ventiation network.
    ''' </summary>
    Public Sub UpdateFanCurvesAfterEPANET()
    End Sub

    Public Sub PrimeFansAfterReset()
    End Sub

    'formulates equations to be solved by linear programming
    Private Function CommenceSimulation() As Boolean
        Return True
    End Function

    ''' <summary>
    ''' Together with CalculateAirwayPressure and FinishThread, this fits Parallel.For with
    ''' thread-local state. Each worker gets its own AirwayPressureCalculation, and each
    ''' worker's result is merged once at the end.
    ''' </summary>
    Public Shared Function InitLocalState() As AirwayPressureCalculation
        Return Nothing
    End Function

    ''' <summary>
    ''' Loop body. idx is the loop index, state allows Stop or Break, and the returned object
    ''' becomes localsum for that worker's next index.
    ''' </summary>
    Private Shared Function CalculateAirwayPressure(ByVal idx As Integer, ByVal state As System.Threading.Tasks.ParallelLoopState, ByVal localsum As AirwayPressureCalculation) As AirwayPressureCalculation
        Return Nothing
    End Function

    ''' <summary>
    ''' location1 is ByRef, so the callee can write the result back into the caller's variable.
    ''' </summary>
    Public Shared Function Add(ByRef location1 As Double, ByVal value As Double) As Double
        Return 0
    End Function

    Public Shared Function FinishThread(ByVal localsum As AirwayPressureCalculation) As AirwayPressureCalculation
        Return Nothing
    End Function

    Private Sub SetFanPressures(ByVal Stotal As Single, ByVal Qhw As Single)
    End Sub

    ''' <summary>
    ''' typeAirwayDirection is passed ByVal here but ByRef in GetAirwayPressures, so only the
    ''' latter can change the caller's value.
    ''' </summary>
    Private Shared Function CalcAirwayPressuresFromSumPressureSum(ByRef airway As Airway, ByVal airwayIndex As typeAirwayDirection) As fanCurveType
        Return Nothing
    End Function

    ''' <summary>
    ''' The ByRef Integer parameter named meshAirway hides the private meshAirway array inside
    ''' this overload.
    ''' </summary>
    Public Function HCFindFanPoint(ByRef meshAirway As Integer, ByVal fanPoint As fanCurveType) As fanCurveType
        Return Nothing
    End Function

    Public Function HCFindFanPoint(ByRef airway As Airway, ByVal fanPoint As fanCurveType) As fanCurveType
        Return Nothing
    End Function

    ''' <summary>
    ''' Shared, so unlike the instance overloads it can be called from the shared parallel
    ''' routines without an instance.
    ''' </summary>
    Public Shared Function HCFindFanPointStatic(ByRef airway As Airway, ByVal fanPoint As fanCurveType) As fanCurveType
        Return Nothing
    End Function

    Public Sub HCMeshFormation()
    End Sub

    Public Sub HCKruskals()
    End Sub


    Public Sub HCSortedList()

    End Sub


    Public Function HCCreateMesh(ByVal node1 As Integer, ByVal node2 As Integer, ByVal airwayNo1 As Integer, ByVal airwayNo2 As Integer, Optional ByVal ignorePrevious As Boolean = False) As MeshLoops
        Return Nothing
    End Function


    Public Sub HCMeshDefinition(ByRef meshloop As MeshLoops)

    End Sub

    Public Sub GetShortPathMesh()

    End Sub


    Public Function StewartsAlgorithm(ByVal startNode As Integer, ByVal endNode As Integer, ByVal graphMap() As Double, ByRef validAirways() As Boolean) As MeshLoops
        Return Nothing
    End Function

    Public Function HCCheckRestrictions(ByVal meshLoop As MeshLoops) As TypeMeshDefinition
        Return Nothing
    End Function

    'Big routine for processing pressures
    'Calls the delegate for long simulations depending on the simulation type.
    Public Sub HCProcessPressures()

    End Sub

    Public Function GetAirwayPressures(ByRef airway As Airway, ByRef airwayIndex As typeAirwayDirection) As fanCurveType
        Return Nothing
    End Function

    Friend Function ValidateResults() As Boolean
        Return True
    End Function

    Public Sub ResetNetwork(ByVal quick As Boolean)

    End Sub

    ''' <summary>
    ''' Holds the pressure sums. It is a reference type, so the shared localState is one object
    ''' that every caller sees.
    ''' </summary>
    Public Class AirwayPressureCalculation
        Public sumPressureDrops As Double
        Public sum2RQ As Double
    End Class

    Public Class SortPoint2DbyX

        Public Function Compare(ByVal x As point2D, ByVal y As point2D) As Integer
            Return 0
        End Function
    End Class

    ''' <summary>
    ''' Value type, so copies are independent. Changing a point2ID taken from a list does not
    ''' change the entry in the list.
    ''' </summary>
    Public Structure point2ID
        Dim index As Integer
        Dim value As Double

        Public Function absIndex() As Integer
            Return 0
        End Function
        Public Sub New(ByVal _index As Integer, ByVal _value As Double)
        End Sub

    End Structure

    ''' <summary>
    ''' Implements IComparer(Of point2ID), so List.Sort and Array.Sort can take it directly.
    ''' </summary>
    Public Class Point2IDSortFbyValue
        Implements IComparer(Of point2ID)

        Public Function Compare(ByVal x As point2ID, ByVal y As point2ID) As Integer Implements IComparer(Of point2ID).Compare
            Return 0
        End Function
    End Class

    ''' <summary>
    ''' Value type returned by HCCheckRestrictions. All flags start False, and edits to a
    ''' returned copy do not reach any other copy.
    ''' </summary>
    Public Structure TypeMeshDefinition
        Dim surface As Boolean
        Dim blocked As Boolean
        Dim fixed As Boolean
        Dim fan As Boolean
        Dim fanRestrictionFlag As Boolean
        Dim airSimError As Boolean
    End Structure

End Class
