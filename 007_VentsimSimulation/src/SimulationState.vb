' Keeps the run-wide state of a ventilation simulation: in-progress and error flags, progress and
' timing values, and events through which running code asks listeners to refresh the display.
' Callers read and write the public flags directly, while SimInProgress combines the in-progress
' properties into a single answer. Reset returns most flags to idle values before a run and then
' raises the result and clear-errors events so shown messages start empty. Each Fire method only
' wraps a RaiseEvent, so it does nothing when no handler is attached.
Imports System.ComponentModel
Imports System.Threading
Imports System.Drawing
Imports SyraVio
Imports QualaTro
Imports VentsimObjects

Public Class SimulationState
    ''' <summary>
    ''' For goal seek usage
    ''' </summary>
    Public simulatorAccuracy As Single
    ''' <summary>
    ''' Setting used by incremental global variable import
    ''' </summary>
    Public EPASettings As EPASavedInformation = Nothing

#Region "Flags"

    Public Property heatSimInProgress As Boolean 'Update with clearing of EPA
    Public Property airSimInProgress As Boolean
    Public Property dynaSimInProgress As Boolean

    Public airSimulated As Boolean 'Does not require updating post-goal seek - Essentially to indicate that an air simulation has been carried out
    Public airSimConverge As Boolean 'Does not require updating post-goal seek - Can be true even after errors are encountered
    Public nodifyValid As Boolean 'Does not require updating post-goal seek
    ''' <summary>
    ''' Shares its storage with the meshRestrictionError property further down, so writing either
    ''' name changes both.
    ''' </summary>
    Public _meshRestrictionError As Boolean 'Does not require updating post-goal seek - set to true after air simulation

    Public fanRestrictionErrorWarning As Boolean

    Public meshingError As Boolean
    Public pressureError As Boolean
    ''' <summary>
    ''' Shares its storage with the airSimError property further down, so writing either name
    ''' changes both.
    ''' </summary>
    Public _airSimError As Boolean
    Public screenUpdate As Boolean
    Public airPQError As Boolean
    Public airSimBranchError As Boolean

    Public fireSimulate As Boolean

    Public fanChanged As Boolean

    Public heatValid As Boolean 'Does not require updating post-goal seek
    Public Property heatError As Boolean 'Does not require updating post-goal seek
    ''' <summary>
    ''' Whether a warning has been displayed
    ''' </summary>
    Public warningsEncountered As Boolean 'This gets set to true when they are encountered during simulation and causes the messagebox to be shown
    Public duplicateErrorBoxRaised As Boolean 'Prevent multiple error boxes from being shown during a simulation.

    Public Property autoSimInProgress As Boolean
    Public Property sensorUpdateInProgress As Boolean
    Public Property gasSimInProgress As Boolean
    Public Property timerSimInProgress As Boolean
    ''' <summary>
    ''' Reports only the dynamic flag, which Reset never clears, so it stays True until other code
    ''' sets dynaSimInProgress to False.
    ''' </summary>
    Public Function DynamicS() As Boolean
        Return dynaSimInProgress
    End Function

    ''' <summary>
    ''' True when any of these seven properties is set; financialSimInProgress and RunningSimulation
    ''' are not part of the test, so a financial run alone gives False.
    ''' </summary>
    Public Function SimInProgress() As Boolean
        Return heatSimInProgress OrElse airSimInProgress OrElse dynaSimInProgress OrElse autoSimInProgress OrElse sensorUpdateInProgress OrElse gasSimInProgress OrElse timerSimInProgress
    End Function
    ''' <summary>
    ''' The airways array is only checked for Nothing and is not otherwise read. Air and heat flags
    ''' are cleared only when the project settings enable that simulation. The in-progress
    ''' properties for dynamic, auto, sensor, gas and timer runs are left unchanged.
    ''' </summary>
    Public Sub Reset(ByRef airways As Airway())

        ' With no airway array or no current project, nothing is cleared and neither clearing
        ' event is raised.
        If airways Is Nothing OrElse CurrentProject Is Nothing Then Exit Sub

        'Nullify EPA settings
        EPASettings = Nothing

        RunningSimulation = False
        Paused = False
        ChkDynaConstrain = False
        simulationCancelled = False

        financialSimInProgress = False
        dynamicSensors = False
        dynamicScript = False

        ' airSimError and _airSimError below hold one value, so both writes leave the same result.
        If CurrentProject.simulationSettings.airSim Then
            airSimInProgress = False
            _meshRestrictionError = False
            airSimError = False
            airSimConverge = False
            airSimulated = False
            airPQError = False
            airSimBranchError = False
            CurrentProject.EPAModificationBeforeAirsim = False
            CurrentProject.preAirsimEPA = False

            fanRestrictionFlag = False
            predictiveAirway = False
            ignoreFanMeshErrors = False
            fanPressureType = fanPEnum.fanNoP

            _airSimError = False
            fanRestrictionErrorWarning = False

        End If

        ' With heat simulation disabled, heatError and heatValid keep their values from an earlier
        ' run.
        If CurrentProject.simulationSettings.heatSim Then

            heatSimInProgress = False

            heatError = False
            heatValid = False

        End If

        meshingError = False

        pressureError = False
        warningsEncountered = False
        fireSimulate = False

        duplicateErrorBoxRaised = False
        screenUpdate = False
        modeReset = False

        SimStartTime = Nothing
        CurrentSimulation = SimulationType.None

        financialSimInProgress = False

        ' The only flag this method sets to True rather than False.
        nodifyValid = True

        flywheelMonth = Months.NotSet

        meshType = 0

        'Clear error messaging
        FireSimulationResult("", Color.White)
        FireClearErrors()

        simulationCancelled = False
        killMessage = False

        ' Put back to the same fixed date on every reset rather than left at the last dynamic
        ' run's time.
        dynaSimTime = New Date(2012, 1, 1)

    End Sub
    Public Property RunningSimulation As Boolean 'Set to true during the actual simulation run
    Public Property Paused As Boolean

    Public Property RunASimulationDuringPause As Boolean
    Public Property StepButton As Boolean
    Public Property ChkDynaConstrain As Boolean


    'Included for compatibility
    Public Property airSimError As Boolean
        Get
            Return _airSimError
        End Get
        Set(value As Boolean)
            _airSimError = value
        End Set
    End Property
    Public Property meshRestrictionError As Boolean
        Get
            Return _meshRestrictionError
        End Get
        Set(value As Boolean)
            _meshRestrictionError = value
        End Set
    End Property
#End Region

    ''' <summary>
    ''' Cleared on every reset, whatever the simulation settings.
    ''' </summary>
    Public dynamicSensors As Boolean
    Public dynamicScript As Boolean

    ''' <summary>
    ''' These three are cleared only when air simulation is enabled in the project settings.
    ''' </summary>
    Public fanRestrictionFlag As Boolean
    Public predictiveAirway As Boolean
    Public ignoreFanMeshErrors As Boolean

    ''' <summary>
    ''' Reset sets this to 0 on every call.
    ''' </summary>
    Public meshType As Integer

    Public dynaSimTime As DateTime 'Used to track the current time of a dynamic simulation

    ''' <summary>
    ''' Both are cleared by Reset; simulationCancelled is written twice there with the same value.
    ''' </summary>
    Public simulationCancelled As Boolean
    Public killMessage As Boolean

#Region "Ventilation variables"

    ''' <summary>
    ''' Reset sets this to fanNoP only when air simulation is enabled.
    ''' </summary>
    Public fanPressureType As fanPEnum

    Public modeReset As Boolean
    Public financialSimInProgress As Boolean

#End Region

    Public flywheelMonth As Months

#Region "Progress bar events"
    Private _Progress As Integer
    Private _SimStartTime As DateTime

    ''' <summary>
    ''' A plain stored value; setting it raises nothing, so listeners learn of a change only when
    ''' FireProgressChanged or OnProgressChanged is called.
    ''' </summary>
    Public Property Progress As Integer
        Get
            Return _Progress
        End Get
        Set(value As Integer)
            _Progress = value
        End Set
    End Property
    ''' <summary>
    ''' Reset assigns Nothing, which for a DateTime is DateTime.MinValue.
    ''' </summary>
    Public Property SimStartTime As DateTime
        Get
            Return _SimStartTime
        End Get
        Set(value As DateTime)
            _SimStartTime = value
        End Set
    End Property
#End Region
    'Simulation Threading events
    Public Event DynamciSimulationNewPeriod As EventHandler(Of EventArgs)
    Public Event CenterGrid As EventHandler(Of EventArgs)
    Public Event UpdateSurfaceElevation As EventHandler(Of UpdateSurfaceEleveationEventArgs)
    Public Event ClearErrors As EventHandler(Of EventArgs)
    Public Event ProgressChanged As System.ComponentModel.AsyncCompletedEventHandler
    Public Event SimulationResultChanged As EventHandler(Of SimulationResultEventArgs)
    Public Event DynamicSimulationStart As EventHandler(Of EventArgs)
    Public Event DynamicSimulationComplete As EventHandler(Of EventArgs)
    Public Event RenderAirwayData As ComponentModel.AsyncCompletedEventHandler
    Public Event UpdateUIBeforeSimulation As EventHandler(Of EventArgs)
    Public Event UpdateUIAfterSimulation As EventHandler(Of EventArgs)
    Public Event GoalSeekIteration As EventHandler(Of EventArgs)
    Public Event InitializeGoalSeekGraph As EventHandler(Of EventArgs)
    Public Event ResetCursorForDynaSimulation As EventHandler(Of EventArgs)
    Public Event ContinueDynamicSimulation As EventHandler(Of EventArgs)
    Public Event ContinueRecirculationSim As EventHandler(Of EventArgs)
    Public Event RunConsolidateNodes As EventHandler(Of ConsolidateNodesEventArgs)
    ''' <summary>
    ''' Ask if the user wants to correct any zeroR leakages in the model
    ''' </summary>
    Public Event AskForZeroRLeakageCorrection As EventHandler(Of EventArgs)
    Public Event UpdateEditForm As EventHandler(Of EventArgs)

    Private syncContext As SynchronizationContext

    ''' <summary>
    ''' Sends empty args, so handlers read any iteration details from the sender.
    ''' </summary>
    Public Sub GoalSeekIterationDone()
        RaiseEvent GoalSeekIteration(Me, New EventArgs)
    End Sub
    Public Sub GoalSeekInitializeGraph()
        RaiseEvent InitializeGoalSeekGraph(Me, New EventArgs)
    End Sub
    ''' <summary>
    ''' Forwards whatever args the caller built, unlike FireProgressChanged, which builds its own.
    ''' </summary>
    Public Sub OnProgressChanged(args As AsyncCompletedEventArgs)
        RaiseEvent ProgressChanged(Me, args)
    End Sub
    Public Sub OnRenderAirwayData(args As AsyncCompletedEventArgs)
        RaiseEvent RenderAirwayData(Me, args)
    End Sub

    ''' <summary>
    ''' Packs the message and colour into one SimulationResultEventArgs; Reset calls this with an
    ''' empty text and white.
    ''' </summary>
    Public Sub FireSimulationResult(ByVal text As String, ByVal BackColor As Color)
        Dim args As SimulationResultEventArgs = New SimulationResultEventArgs
        args.Text = text
        args.BackColor = BackColor
        RaiseEvent SimulationResultChanged(Me, args)
    End Sub

    ''' <summary>
    ''' The args carry no error, are not cancelled and hold no user state, so handlers take the
    ''' current value from the sender's Progress.
    ''' </summary>
    Public Sub FireProgressChanged()
        RaiseEvent ProgressChanged(Me, New AsyncCompletedEventArgs(Nothing, False, Nothing))
    End Sub
    Public Sub FireRenderAirwayData()
        RaiseEvent RenderAirwayData(Me, New System.ComponentModel.AsyncCompletedEventArgs(Nothing, False, Nothing))
    End Sub

    Public Sub FireDynamicSimulationStart()
        RaiseEvent DynamicSimulationStart(Me, New EventArgs)
    End Sub
    Public Sub FireDynamicSimulationComplete()
        RaiseEvent DynamicSimulationComplete(Me, New EventArgs)
    End Sub

    Public Sub FireUpdateUIBeforeSimulation()
        RaiseEvent UpdateUIBeforeSimulation(Me, New EventArgs)
    End Sub

    Public Sub FireUpdateUIAfterSimulation()
        RaiseEvent UpdateUIAfterSimulation(Me, New EventArgs)
    End Sub
    Public Sub FireAskForZeroRLeakageCorrection()
        RaiseEvent AskForZeroRLeakageCorrection(Me, New EventArgs)
    End Sub
    Public Sub FireUpdateEditForm()
        RaiseEvent UpdateEditForm(Me, New EventArgs)
    End Sub
    Public Sub FireClearErrors()
        RaiseEvent ClearErrors(Me, New EventArgs)
    End Sub
    Public Sub FireResetCursorForDynaSimulation()
        RaiseEvent ResetCursorForDynaSimulation(Me, New EventArgs)
    End Sub
    Public Sub FireContinueDynamicSimulation()
        RaiseEvent ContinueDynamicSimulation(Me, New EventArgs)
    End Sub
    Public Sub FireContinueRecirculationSimulation()
        RaiseEvent ContinueRecirculationSim(Me, New EventArgs)
    End Sub

    ''' <summary>
    ''' forceUpdate defaults to False and goes to the ConsolidateNodesEventArgs constructor for
    ''' handlers to read.
    ''' </summary>
    Public Sub FireConsolidateNodes(Optional ByVal forceUpdate As Boolean = False)
        RaiseEvent RunConsolidateNodes(Me, New ConsolidateNodesEventArgs(forceUpdate))
    End Sub

    Public Sub FireCenterGrid()
        RaiseEvent CenterGrid(Me, New EventArgs)
    End Sub
    ''' <summary>
    ''' elevationOfHighest arrives as an Integer and is widened into the Double field, e.g. 412
    ''' becomes 412.0, so nothing is lost.
    ''' </summary>
    Public Sub FireUpdateSurfaceElevation(ByVal indexOfHighest As Integer, ByVal elevationOfHighest As Integer)
        Dim args As UpdateSurfaceEleveationEventArgs = New UpdateSurfaceEleveationEventArgs
        args.indexOfHighest = indexOfHighest
        args.elevationOfHighest = elevationOfHighest
        RaiseEvent UpdateSurfaceElevation(Me, args)
    End Sub

    ''' <summary>
    ''' Handlers attach to DynamciSimulationNewPeriod, the exact name this method raises.
    ''' </summary>
    Public Sub FireDynamciSimulationNewPeriod()
        RaiseEvent DynamciSimulationNewPeriod(Me, New EventArgs)
    End Sub

    Private _currentSimulation As SimulationType
    ''' <summary>
    ''' Reset puts this back to SimulationType.None.
    ''' </summary>
    Public Property CurrentSimulation As SimulationType
        Get
            Return _currentSimulation
        End Get
        Set(value As SimulationType)
            _currentSimulation = value
        End Set
    End Property
    Private _setAirwayDataFromCellsForRendering As Boolean
    Private _dynamicGraphicsUpdate As Boolean
    Private _updateGraphicsAll As Boolean
    ''' <summary>
    ''' These three are stored values only; nothing in this class reads them or clears them in
    ''' Reset.
    ''' </summary>
    Public Property SetAirwayDataFromCellsForRendering As Boolean
        Get
            Return _setAirwayDataFromCellsForRendering
        End Get
        Set(value As Boolean)
            _setAirwayDataFromCellsForRendering = value
        End Set
    End Property
    Public Property dynamicGraphicsUpdate As Boolean
        Get
            Return _dynamicGraphicsUpdate
        End Get
        Set(value As Boolean)
            _dynamicGraphicsUpdate = value
        End Set
    End Property
    Public Property UpdateGraphicsAll As Boolean
        Get
            Return _updateGraphicsAll
        End Get
        Set(value As Boolean)
            _updateGraphicsAll = value
        End Set
    End Property

    Private _airSimMainWarnings As Boolean

    ''' <summary>
    ''' None of these fields are touched by Reset, so they keep their values across runs until other
    ''' code changes them.
    ''' </summary>
    Public recircFlag As Boolean
    Public flashFlag As Boolean
    Public sealsFail As Boolean
    Public zeroResistanceLeakagesToCorrect As Boolean

    ''' <summary>
    ''' Backed by _airSimMainWarnings; Reset does not clear it.
    ''' </summary>
    Public Property AirSimMainWarnings As Boolean
        Get
            Return _airSimMainWarnings
        End Get
        Set(value As Boolean)
            _airSimMainWarnings = value
        End Set
    End Property
End Class

''' <summary>
''' Carries the text and background colour for SimulationResultChanged.
''' </summary>
Public Class SimulationResultEventArgs
    Inherits System.EventArgs
    Public Text As String
    Public BackColor As System.Drawing.Color
End Class

''' <summary>
''' Filled by FireUpdateSurfaceElevation; indexOfHighest is passed through unchanged.
''' </summary>
Public Class UpdateSurfaceEleveationEventArgs
    Inherits System.EventArgs
    Public indexOfHighest As Integer
    Public elevationOfHighest As Double
End Class
