Imports System.ComponentModel
Imports VentsimObjects
Imports VentsimObjects.VentsimObjects
Imports QualaTro
Imports SyraVio
Imports System.Threading
Imports SharpDX
Imports HelperClasses
Imports QualaTro.Time

Partial Public Class Simulation

    ''' <summary>
    ''' Current Ventsim Model Reference
    ''' </summary>
    ''' <remarks>This Reference Object contains all the input information used by the simulation</remarks>
    Private _simulationBase As SimulationBase

    ''' <summary>
    ''' Current state that the simulation is at
    ''' </summary>
    Public Shared ReadOnly SimulationState As SimulationState = New SimulationState

    ''' <summary>
    ''' Reference to license Instance
    ''' </summary>
    Private _licenseServices As SyraVio.ClsLicenseManager

    ''' <summary>
    ''' used to load via ventsim - this is set at the end of loading, to indicate we can now use session 
    ''' </summary>
    ''' <remarks>Prevents filters being applied over certain dymamic simulations</remarks>
    Public DynamicSimulationContinueToNextPeriod As Boolean

    ''' <summary>
    ''' Use this flag to indicate if simulation is part of a larger command;
    ''' </summary>
    ''' <remarks>Prevents simulation finished flag coming up, and allows a larger command to continue even after cancel - usually with UI removal</remarks>
    Public RecirculationSimulationContinue As Boolean

    ''' <summary>
    ''' Flag to update surface elevation in models externally
    ''' </summary>
    ''' <remarks>Used for cases where not handled in Simulation - ie in external jobs</remarks>
    Public AutoUpdateSurfaceElevation As Boolean

    ''' <summary>
    ''' Shared, so the setting applies to every Simulation instance in the process rather than
    ''' to one object; it starts False.
    ''' </summary>
    Public Shared WriteOutLiveViewLog As Boolean = False

    ''' <summary>
    ''' Shared like WriteOutLiveViewLog, so all instances hold one file name between them.
    ''' </summary>
    Public Shared WriteLiveViewFileName As String = ""

    ' variables for the licensing - retain between runs
    Private Shared License As String = "LICENSE_KEY_PLACEHOLDER"

    ''' <summary>
    ''' Per-instance fields, one set for each Simulation object, unlike the Shared fields above.
    ''' </summary>
    Private lastCancelled As Boolean
    Private lastCompleted As Boolean
    Private SessionCount As Integer
    Private ErrorString As String

    ''' <summary>
    ''' Friend, so other types in this assembly can read or replace the thread reference; it is
    ''' Nothing until assigned.
    ''' </summary>
    Friend simulationThread As System.Threading.Thread
    Private Justparametric As Boolean

    ''' <summary>
    ''' Get all the simulation status options
    ''' </summary>
    ''' <remarks></remarks>
    Public DPM, ResetFlywheel, DailyFlywheelSim, AnnualFlywheelSim As Boolean
    ''' <summary>
    ''' Public Boolean fields with no initializer, so each starts False on a new instance.
    ''' </summary>
    Public dynamicSimulateAIR, dynamicSimulateSMOKE, dynamicSimulateEXPLOSIVES, dynamicSimulateGAS, dynamicSimulateHEAT, dynamicSimulateDPM, dynamicSimulateBLAST, dynamicSimulateRADON, dynamicSimulateDUST As Boolean
    Public sensorSimulateAIR, sensorSimulateGAS, sensorSimulateHEAT, sensorSimulateDPM, sensorSimulateDUST As Boolean
    ''' <summary>
    ''' No initializer, so the list is Nothing until assigned and code reading it must handle
    ''' Nothing.
    ''' </summary>
    Public dynamicScript As List(Of TypeVentsimSensor)

    ''' <summary>
    ''' Indicates whether a simulator exists
    ''' </summary>
    Public ReadOnly Property simulatorExists As Boolean
        Get
            Return True
        End Get
    End Property

    ''' <summary>
    ''' Ventsim Simulation
    ''' </summary>
    ''' <param name="model">Ventsim Model</param>
    ''' <remarks></remarks>
    Sub New(ByRef model As VentsimObjects.VentSimModel, Optional ByVal graph As VentsimGraph.VentsimGraph = Nothing)

    End Sub

    ''' <summary>
    ''' Ventsim Model
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property VentSimModel As VentSimModel

    ''' <summary>
    ''' Simulation Graph Object
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property SimulationGraph As VentsimGraph.VentsimGraph


    ''' <summary>
    ''' currentlicensings is ByRef, so the method may replace the caller's LicenseServices
    ''' variable, not only change the object it refers to.
    ''' </summary>
    Public Sub SetLicenseKey(ByVal key As String, ByRef currentlicensings As ClsLicenseManager)

    End Sub

    Private Function CheckLicenseKey(ByVal key As String) As Boolean
        Return True
    End Function

    ''' <summary>
    ''' Shared, and its parameters are only strings, so it cannot reach any instance field.
    ''' </summary>
    Private Shared Function FormatKey(key As String, seed As String) As String
        Return Nothing
    End Function

    ''' <summary>
    ''' Also Shared, with the same limit as FormatKey.
    ''' </summary>
    Private Shared Function NormalizeKey(key As String) As String
        Return Nothing
    End Function

    ''' <summary>
    ''' Friend, so only code in this assembly can ask whether a simulation type is licensed.
    ''' </summary>
    Friend Function IsSimulationLicensed(ByVal simulationType As SimulationType) As Boolean
        Return True
    End Function

    Public ReadOnly Property GetActualLicenseVersion As versionTypes
        Get
            Return Nothing
        End Get
    End Property

    ''' <summary>
    ''' The total value of elapsed numbers instance number for the simulation
    ''' </summary>
    ''' <remarks></remarks>
    Public ReadOnly Property TotalElapsedTime As Single
        Get
            Return 0
        End Get
    End Property

    ''' <summary>
    ''' Running count of the number of iterations on current Gas Simulation
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property GasIterationCounter As Integer
        Get
            Return 0
        End Get
    End Property

    ''' <summary>
    ''' Run the given simulation indicated by simulationType ( ventilation or heat )
    ''' </summary>
    ''' <param name="simulationType"></param>
    ''' <param name="ResetTime"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function RunSimulation(ByVal simulationType As SimulationType, Optional ByVal ResetTime As Boolean = True) As Boolean

        Return True
    End Function

    ''' <summary>
    ''' A call that passes only the simulation type gets ResetTime True and ApplyDynamicScript
    ''' False.
    ''' </summary>
    Public Function RunSimulationAsync(ByVal simulationType As SimulationType, Optional ByVal ResetTime As Boolean = True, Optional ApplyDynamicScript As Boolean = False) As Boolean
        Return True
    End Function

    ''' <summary>
    ''' showComplete defaults to True and applyScript to False; resetTime has no default, so
    ''' every caller must pass it.
    ''' </summary>
    Private Function RunSimulationInternal(ByVal simulationType As SimulationType, ByVal resetTime As Boolean, Optional ByVal showComplete As Boolean = True, Optional ByVal applyScript As Boolean = False) As Boolean

        Return True
    End Function

    ''' <summary>
    ''' Updates the datatable with smoke and explosives info for each branch - for sensor traces
    ''' </summary>
    ''' <param name="dynamicsimulate"></param>
    ''' <remarks></remarks>
    Private Sub UpdateSensorTraceData(ByVal dynamicsimulate As Boolean)
    End Sub

    ''' <summary>
    ''' Changes a branches direction swapping it from i to j nodes
    ''' </summary>
    ''' <param name="airway"></param>
    ''' <param name="j">1 i-j 2 j-i</param>
    ''' <remarks></remarks>
    Public Sub BranchFlip(ByRef airway As Airway, ByVal j As Integer, Optional ByVal fixFanDir As Boolean = True)

    End Sub


    Public Sub RemoveAirway(ByRef airway As Airway)

    End Sub

    ''' <summary>
    ''' Update branch length and cross sectional area open properties after reading input information
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub UpdateBranchProperties()

    End Sub

    ''' <summary>
    ''' Declared as returning SimulationBase, so the caller sees only base members whatever
    ''' subtype is built.
    ''' </summary>
    Private Function CreateSimulator(ByVal simulationType As SimulationType) As SimulationBase
        Return Nothing
    End Function

    ''' <summary>
    ''' Cancel Simulation
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property CancelSimulation As Boolean
        Get
            Return True
        End Get
        Set(value As Boolean)
        End Set
    End Property

    ''' <summary>
    ''' Reset Network
    ''' </summary>
    ''' <value>Set Reset Network</value>
    ''' <returns>Boolean</returns>
    ''' <remarks></remarks>
    Public Property ResetNetwork As Boolean
        Get
            Return True
        End Get
        Set(value As Boolean)
        End Set
    End Property


    ''' <summary>
    ''' UseGradientSolver
    ''' </summary>
    ''' <returns>Boolean</returns>
    ''' <value>Set UseGradientSolver Value</value>
    ''' <remarks></remarks>
    Public Property UseGradientSolver As Boolean
        Get
            Return True
        End Get
        Set(value As Boolean)
        End Set
    End Property

    ''' <summary>
    ''' Add new Dynamic Script for Simulating
    ''' </summary>
    ''' <param name="sensorScript"></param>
    ''' <remarks></remarks>
    Public Sub AddDynamicScript(ByVal sensorScript As List(Of TypeVentsimSensor))


    End Sub

    ''' <summary>
    ''' adds to sensor script to new list if not exists already
    ''' </summary>
    ''' <param name="restoreValue"></param>
    ''' <remarks></remarks>
    Public Sub AddToSensorRestore(ByVal restoreValue As TypeStoredSettings)

    End Sub

    Public Function GetSimTypes() As Integer
        Return 0
    End Function

    ''' <summary>
    ''' Raising an event with no attached handler does nothing in Visual Basic, so listeners are
    ''' optional.
    ''' </summary>
    Public Event ProgressChanged As EventHandler(Of ProgressChangedEventArgs)
    ''' <summary>
    ''' ErrorMessage and AirwayErrorMessage share one argument type; handlers tell them apart by
    ''' the event they subscribed to, not by the arguments.
    ''' </summary>
    Public Event ErrorMessage As EventHandler(Of ErrorMessageEventArgs)
    Public Event AirwayErrorMessage As EventHandler(Of ErrorMessageEventArgs)

    ''' <summary>
    ''' Simulation Complete Event
    ''' </summary>
    ''' <remarks></remarks>
    Public Event SimulationComplete As EventHandler(Of System.EventArgs)

    ''' <summary>
    ''' Paused
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property Paused As Boolean
        Get
            Return True
        End Get
        Set(value As Boolean)
        End Set
    End Property


    ''' <summary>
    ''' Cancel Simulation Event
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property Cancel As Boolean
        Get
            Return True
        End Get
        Set(value As Boolean)
        End Set
    End Property

    ''' <summary>
    ''' Event triggered if progress is reported during  a simulation.
    ''' </summary>
    ''' <param name="progressPercentage">Percentage of progress</param>
    ''' <param name="overallProgress">Overall progress</param>
    ''' <param name="elapsedTime">Elapsed time</param>
    ''' <param name="totalElapsed">Total elapsed time</param>
    ''' <remarks></remarks>
    Friend Sub OnProgressChanged(ByVal progressPercentage As Integer, ByVal overallProgress As Single, ByVal elapsedTime As TimeSpan, ByVal totalElapsed As TimeSpan)

    End Sub

    ''' <summary>
    ''' Event triggered by simulation class if progress has been updated.
    ''' </summary>
    ''' <param name="overallProgressPercentage"></param>
    ''' <param name="progress"></param>
    ''' <remarks></remarks>
    Friend Sub OnOverallProgressChanged(ByVal overallProgressPercentage As Integer, ByVal progress As Single)

    End Sub

    ''' <summary>
    ''' Event triggered by simulation class if the stage message has been updated.
    ''' </summary>
    ''' <param name="message">Stage message</param>
    ''' <remarks></remarks>
    Friend Sub OnStageMessage(ByVal message As String)

    End Sub

    ''' <summary>
    ''' Adds Simulation error for given error type number
    ''' </summary>
    ''' <param name="airway"></param>
    ''' <param name="errorType"></param>
    ''' <param name="extraMessage"></param>
    ''' <remarks></remarks>
    Public Sub ErrorAdd(ByRef airway As Airway, ByVal errorType As errorEnum, Optional ByVal extraMessage As String = "")

    End Sub

    ''' <summary>
    ''' Clear errors messages
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub ClearErrors()

    End Sub

    ''' <summary>
    ''' Public lists with no initializer; each is Nothing until assigned.
    ''' </summary>
    Public ErrorMessages As List(Of String)
    Public ErrorList As List(Of errorListType)
    ''' <summary>
    ''' Private list with the same element type as ErrorList.
    ''' </summary>
    Private ErrorsController As List(Of errorListType)

    ''' <summary>
    ''' Public field with no initializer, so it is Nothing before any stage message is set.
    ''' </summary>
    Public SimulationStageMessage As String

    ''' <summary>
    ''' Structure, so entries taken from a list are copies; changing a copy does not change the
    ''' stored entry.
    ''' </summary>
    Public Structure errorListType
        Dim message As String
        ''' <summary>
        ''' Dim in a Structure declares Public fields, so index and type are visible to all
        ''' callers.
        ''' </summary>
        Dim index, type As Integer
    End Structure

    ''' <summary>
    ''' Comparer for List(Of errorListType).Sort; List.Sort is not stable, so entries this
    ''' comparer treats as equal may change order.
    ''' </summary>
    Public Class SortTypeErrorList
        Implements System.Collections.Generic.IComparer(Of errorListType)

        ''' <summary>
        ''' Must return negative, zero or positive consistently for the same pair; zero means x
        ''' and y sort as equal.
        ''' </summary>
        Public Function Compare(x As errorListType, y As errorListType) As Integer Implements IComparer(Of errorListType).Compare
            Return 0
        End Function
    End Class

    ''' <summary>
    '''  get the current airflow summary data including total airflow, pressure min and max, resistance lengths and volume
    ''' </summary>
    ''' <returns>string array of summary data</returns>
    ''' <remarks></remarks>
    Public Function Summarise(ByVal airways() As Integer, ByVal all As Boolean) As String()
        Return Nothing
    End Function

    '   get the current airflow summary data including total airflow, pressure min and max, resistance lengths and volume
    ''' <summary>
    ''' 
    ''' </summary>
    ''' <param name="All"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Summarise(ByVal All As Boolean, ByRef selectedAirways() As Integer) As String()
        Return Nothing
    End Function

    ''' <summary>
    ''' Get heat summary from simulation
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function SummariseHeat(ByVal arraySum() As Integer) As String()
        Return Nothing
    End Function

    ''' <summary>
    ''' Formulate a text summary based on current selected airways
    ''' </summary>
    ''' <param name="arraySum"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function SummariseHeatTracks(ByVal arraySum() As Integer) As String
        Return Nothing
    End Function

    ''' <summary>
    ''' Nested in Simulation, so outside code names it Simulation.ProgressChangedEventArgs.
    ''' </summary>
    Public Class ProgressChangedEventArgs
        Inherits EventArgs
        Public ProgressPercentage As Integer
        Public OverallProgressPercentage As Integer
        ''' <summary>
        ''' TimeSpan fields are TimeSpan.Zero and message is Nothing when not set.
        ''' </summary>
        Public ElapsedTime As TimeSpan
        Public TotalElapsedTime As TimeSpan
        Public message As String
    End Class

    ''' <summary>
    ''' Shared by ErrorMessage and AirwayErrorMessage; message is Nothing unless the code
    ''' raising the event sets it.
    ''' </summary>
    Public Class ErrorMessageEventArgs
        Inherits EventArgs
        Public message As String
    End Class

    Public Class TypeStoredSettings
    End Class
End Class
