Imports System.Drawing
Imports QualaTro
Imports VentsimObjects
Imports VentsimSimulation

Public Class Part007_SimulationStateTests
    ''' <summary>
    ''' Builds a project with both EPA flags set, so a test can see whether Reset clears them;
    ''' airSim and heatSim choose which simulation kinds the project has switched on.
    ''' </summary>
    Private Shared Function NewProject(airSim As Boolean, heatSim As Boolean) As Project
        Dim p As New Project With {.EPAModificationBeforeAirsim = True, .preAirsimEPA = True}
        p.simulationSettings.airSim = airSim
        p.simulationSettings.heatSim = heatSim
        Return p
    End Function

    ''' <summary>
    ''' Puts each run flag at the opposite of the value Reset gives it (nodifyValid False, the rest
    ''' True, EPASettings not Nothing), so any flag that Reset touches shows up in the assertions.
    ''' </summary>
    Private Shared Sub SetRunFlags(s As SimulationState)
        s.airSimInProgress = True : s.heatSimInProgress = True : s.airSimError = True : s.airSimConverge = True
        s.heatError = True : s.heatValid = True : s.meshingError = True : s.nodifyValid = False
        s.EPASettings = New EPASavedInformation
    End Sub

    <Fact>
    Public Sub ResetEndsTheRunAndBlanksTheResultDisplay()
        ' Uses the shared instance from Simulation rather than a new SimulationState, so the event
        ' handlers must be detached again before the test ends.
        Dim s = Simulation.SimulationState
        CurrentProject = NewProject(True, True)
        SetRunFlags(s)
        ' Starts from enum value 0 so the assertion below checks that Reset moves the pressure
        ' type to fanNoP.
        s.fanPressureType = CType(0, fanPEnum)
        Dim result As SimulationResultEventArgs = Nothing, cleared = 0
        Dim onResult As EventHandler(Of SimulationResultEventArgs) = Sub(o, e) result = e
        Dim onClear As EventHandler(Of EventArgs) = Sub(o, e) cleared += 1
        AddHandler s.SimulationResultChanged, onResult
        AddHandler s.ClearErrors, onClear
        ' The flags set above make SimInProgress true here, so the False after Reset proves a real
        ' change.
        Assert.True(s.SimInProgress())
        s.Reset(New Airway() {})
        RemoveHandler s.SimulationResultChanged, onResult
        RemoveHandler s.ClearErrors, onClear

        Assert.False(s.SimInProgress())
        Assert.False(s.airSimError OrElse s.airSimConverge OrElse s.heatError OrElse s.heatValid OrElse s.meshingError)
        Assert.False(CurrentProject.EPAModificationBeforeAirsim OrElse CurrentProject.preAirsimEPA)
        Assert.True(s.nodifyValid)
        Assert.Null(s.EPASettings)
        Assert.Equal(fanPEnum.fanNoP, s.fanPressureType)
        Assert.Equal(Months.NotSet, s.flywheelMonth)
        Assert.Equal(SimulationType.None, s.CurrentSimulation)
        Assert.Equal(New Date(2012, 1, 1), s.dynaSimTime)
        ' Reset must raise SimulationResultChanged with empty text on a white background and raise
        ' ClearErrors exactly once.
        Assert.Equal("", result.Text)
        Assert.Equal(Color.White, result.BackColor)
        Assert.Equal(1, cleared)
    End Sub

    ''' <summary>
    ''' With air and heat simulation off, Reset leaves the air and heat flags and preAirsimEPA as
    ''' they were, yet still clears meshingError and sets nodifyValid.
    ''' </summary>
    <Fact>
    Public Sub ResetKeepsAirAndHeatFlagsOfSimulationsTheProjectHasOff()
        Dim s As New SimulationState
        CurrentProject = NewProject(False, False)
        SetRunFlags(s)
        s.Reset(New Airway() {})
        Assert.True(s.airSimInProgress AndAlso s.airSimError AndAlso s.airSimConverge AndAlso CurrentProject.preAirsimEPA)
        Assert.True(s.heatSimInProgress AndAlso s.heatError AndAlso s.heatValid)
        Assert.False(s.meshingError)
        Assert.True(s.nodifyValid)
    End Sub

    ''' <summary>
    ''' Reset does nothing when there is no project, and also when the airway array is Nothing; an
    ''' empty array with a project is enough for it to act.
    ''' </summary>
    <Fact>
    Public Sub ResetWithoutAirwaysOrProjectTouchesNothing()
        Dim s As New SimulationState
        Dim raised = False
        AddHandler s.ClearErrors, Sub(o, e) raised = True
        CurrentProject = Nothing
        SetRunFlags(s)
        s.Reset(New Airway() {})
        CurrentProject = NewProject(True, True)
        s.Reset(Nothing)
        Assert.True(s.airSimError AndAlso s.meshingError)
        Assert.NotNull(s.EPASettings)
        Assert.False(s.nodifyValid OrElse raised)
    End Sub

    ''' <summary>
    ''' Reset leaves dynaSimInProgress alone, and SimInProgress counts that flag on its own.
    ''' </summary>
    <Fact>
    Public Sub DynamicRunSurvivesResetAndStillCountsAsInProgress()
        Dim s As New SimulationState
        CurrentProject = NewProject(True, True)
        s.dynaSimInProgress = True
        s.Reset(New Airway() {})
        Assert.True(s.DynamicS())
        Assert.True(s.SimInProgress())
        s.dynaSimInProgress = False
        Assert.False(s.DynamicS() OrElse s.SimInProgress())
    End Sub

    ''' <summary>
    ''' FireConsolidateNodes copies its argument into forceupdate and uses False when the argument
    ''' is omitted; the list records the events in call order.
    ''' </summary>
    <Fact>
    Public Sub ConsolidateNodesHandsOnTheForceFlag()
        Dim s As New SimulationState
        Dim seen As New List(Of Boolean)
        AddHandler s.RunConsolidateNodes, Sub(o, e) seen.Add(e.forceupdate)
        s.FireConsolidateNodes(True)
        s.FireConsolidateNodes()
        Assert.Equal({True, False}, seen.ToArray())
    End Sub
End Class
