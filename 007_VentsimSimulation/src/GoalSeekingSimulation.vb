Imports VentsimObjects

Public Class GoalSeekingSimulation
    Inherits AirSimulation

    'the simulation is broken into two parts.
    'the first part is the outer loop.  it makes changes to one or more airways ("adjusters" or "adjustments") and
    'calls inner loop
    '
    'inner loop runs repeatedly until we have found the target within acceptable tolerance
    'previously, each goal seek was an instance of one of the two inner loop algorithms
    'always updating the one airway to be adjusted
    'and doing a simulation each time to see which way the numbers moved and adjusting the airway in the opposite direction
    '
    'however, in dealing with single airway multiple targets and multiple adjusters most
    'of the variables are indexed so that this one outer loop instance will deal with
    'all different targets and adjusters
    '
    Public singleSimulation As AirSimulation

    Public Sub New(ByRef simulator As Simulation)
        MyBase.New(simulator)
    End Sub
    'details regarding the requested goal seek are stored within g_st_solver
    'r stands for required and indicates the number of airways requested by the user.
    'g indicates global
    Public ReadOnly Property gs As TypeGoalSeekData
        Get
            Return g_st_solver
        End Get
    End Property
    Public Function seekTarget() As Boolean
        'This routine is the main routine of the goal seek.

        If g_st_solver.v_adjust_method < 0 Then Return True
        If g_st_solver.v_target_method < 0 Then Return True

        'Ensure there is at least 1 target 
        If g_st_solver.v_n_targetAirways = 0 Then Return True

        'Check the first and last target airways are valid
        If g_st_solver.v_targetAirways(0) < 0 Or g_st_solver.v_targetAirways(g_st_solver.v_n_targetAirways - 1) >= g_n_airways Then Return True

        'Run as many iterations as the user requires 
        For counter = 1 To g_st_solver.v_goal_seek_runs
            runSingleSimulation()
            ' An aborted pass skips the remaining passes and is the only way this returns False;
            ' the early exits above return True without running anything.
            If simulation_aborted Then Return False
        Next counter
        Return True

    End Function
    Public Sub runSingleSimulation()
        ' Mode 0 runs Santes and mode 1 runs Sinclair; any other mode runs neither, but the
        ' success code is still copied below.
        Select Case g_st_solver.v_targetMode
            Case 0
                'This forces Santes algorithm as it runs (or tries to) every time 
                singleSimulation.runGoalSeekSantes()
            Case 1
                'it forces the new Sinclair method every time.
                singleSimulation.runGoalSeekSinclair()
            Case Else
                DebugAssert(False)
        End Select
        ' Copied after every pass, so g_success_code reflects the most recent pass.
        g_success_code = singleSimulation.success_code
    End Sub

    Public Sub SetParametersForGoalSeek(theAdjusterMethod As Integer, theTargetMethod As Integer, adjustedAirways As List(Of Integer), targetAirway As Integer, target As Double)
        Me.change_adjustment_method_to(theAdjusterMethod)
        Me.change_target_method_to(theTargetMethod)
        Me.saveAdjustedValues(adjustedAirways, target)
        Call Me.ChangeTargets(targetAirway, target)
        ' Call this before seekTarget, RunSimulation or any property below, because they all work
        ' through singleSimulation.
        singleSimulation = DuplicateAirSimulation()
    End Sub
    Public Overrides Function RunSimulation() As Boolean
        ' Runs the duplicated simulation rather than the base AirSimulation of this instance.
        Return singleSimulation.RunSimulation()
    End Function
    'v_adjustment_method and v_target_method hold the actual selected method
    'which also allow for satisfying a value of zero in one airway if another airway
    'has a value of 3.  In this case v_adjusa.v_air_resv_adjustment = 0
    'a_goal_adjustment_applied holds the actual value applied to an adjustable airway
    '(where this value may differ from g_adjust_values for an adjustable airway
    'markedly when it is the case mentioned above)  The adjustment applied to other
    'adjustable airways is equal to g_adjust_values * a.v_air_resv_adjustment / first_aa.v_air_resv_adjustment
    'this along with a.v_air_resv_original allows a user who only changes g_adjust_values
    'to avoid setting another value to zero to handle the special case of a value of 0
    Public ReadOnly Property returnAdjustmentValue As Double
        Get
            Return singleSimulation.a_current_adjustment
        End Get
    End Property
    Public Property previousTargetValue As Double
        Get
            ' Keyed by the airway index of the current target, not by its position in the target
            ' list.
            Return singleSimulation.finalTargets(gs.v_targetAirways(gs.current_target))
        End Get
        Set(value As Double)
            singleSimulation.finalTargets(gs.v_targetAirways(gs.current_target)) = value
        End Set
    End Property

    Public Property previousAdjustmentValue As Double
        Get
            ' The adjuster index comes from this instance, but the value is read from the copy.
            Return singleSimulation.returnAirResistanceAdjustment(Me.current_adjust)
        End Get
        Set(value As Double)
            Call singleSimulation.changeAirResistanceAdjustment(Me.current_adjust, value)
        End Set
    End Property
    Public Sub revertToSavedValues(Optional alsoRevertToOriginalTypes As Boolean = True)
        singleSimulation.revertToSavedValues(alsoRevertToOriginalTypes)
        ' The methods are reloaded from g_st_solver after the copy reverts, undoing any method
        ' change made during the seek.
        v_adjust_method = g_st_solver.v_adjust_method
        v_target_method = g_st_solver.v_target_method
    End Sub
    Public Sub updateSavedValues()
        singleSimulation.updateSavedValues()
    End Sub
    Default Public Property adjusterValue(i As Integer) As Double
        Get
            Return singleSimulation.a_goal_adjustments(i)
        End Get
        Set(value As Double)
            singleSimulation.a_goal_adjustments(i) = value
        End Set
    End Property
    Public ReadOnly Property targetValue(Optional i As Integer = -1) As Double
        Get
            Return singleSimulation.v_headings_prev(gs.v_targetAirways(If(i = -1, gs.current_target, i)))
        End Get
    End Property
End Class
