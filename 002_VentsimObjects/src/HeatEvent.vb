Imports QualaTro
Imports VentSimConstants.VentSimProgramStates
''' <summary>
''' Heat events are the pop up box for heat events in ventsim 4.2 Path condition
''' </summary>
''' <remarks></remarks>
Public Class HeatEvent

    ''' <summary>
    ''' ToFileString takes parameters with the same names, index and unique. Inside that function
    ''' they shadow these fields.
    ''' </summary>
    Public index As Integer
    Public unique As Integer
    Private eventGuid As Guid

    Public eventName As String  'Variable name for heat event e.g. "Fridays weekend"
    Public startTime As Integer 'Start time of heat event in seconds from start of simulation
    Public endTime As Integer   'End time of heat event in seconds from start of simulation
    Public presetHeat As Integer    ' Preset or variable heat (normal in a single manual spall, ie. resistance ..0)
    'Entry conditions, tempWBStart is the heat, tempDBStart is the dust
    Public tempWBStart As Double    ' Start entry condition wet bulb
    Public tempWBEnd As Double      ' End entry condition wet bulb
    Public tempDBStart As Double    ' Dry bulb entry temperature start
    Public tempDBEnd As Double      ' End dry bulb entry temperature
    'Heat sources - fire
    Public fireStart As Double	 ' Fire initial power kW. if zero does not exist
    Public fanSpeed As Single    ' Vary fan speed
    Public fanOff As Boolean    ' This is a quick switch for turning off fans
    Public fanOn As Boolean
    Public fanRev As Boolean    ' Reverse fan
    Public resistanceType As Integer    ' 0 = shock
    'Heat sources - fire
    Public fireEnd As Double     ' Fire final power kW. if equal to initial gives simple heat source
    Public fixFlowStart As Single
    Public fixFlowEnd As Single
    Public fixDustStart As Single ' Fixed dust production End and starts used to vary dust production over time
    Public fixDustEnd As Single
    Public fixSmokeStart As Single
    Public fixSmokeEnd As Single
    Public fixPresStart As Single ' Fixed pressure start Start and end should be neg or positive. If start is zero then only apply quantity.
    Public fixPresEnd As Single
    Public explosive As Single  ' Pressure rise as part of an explosion
    Private kg As Single    ' proportion of energy released as kg of gas
    'Heat of combustion
    Public fuelType1 As Integer
    Public fuelType2 As Integer
    Public fuelType3 As Integer
    Public fuelPortion1 As Single
    Public fuelPortion2 As Single
    Public fuelPortion3 As Single
    Public oxygenConstrained As Boolean     ' Whether or not oxygen constrained.
    ' Logging
    Public logData As Boolean   ' Whether or not to log data if possible
    Public logTime As Integer   ' Time in minutes for logging
    ' Gases
    Public gasType As Integer   ' Number of gases to add in
    Public gasLinear As Boolean
    Public gasLinStart As Single
    Public gasLinEnd As Single
    Public Property Guid As Guid
        Get

        End Get
        Set(ByVal value As Guid)
        End Set
    End Property
    Public Sub New()
		Me.eventGuid = Guid.NewGuid
		' the following are set to true as events are generally created for fans and other fan specific events set to false
		Me.fanOn = True
		Me.fanOff = True
		Me.fanRev = True
		Me.eventName = ""
		Me.presetHeat = 0 ' init a variable heatsource starting from zero
		Me.startTime = 0
		' 60 × 60 × 24 = 86400 seconds, one day, counted from the start of the simulation. The
		' Integer arithmetic stays well within range.
		Me.endTime = 60 * 60 * 24  ' 24 hour default
		'start and end values of temperatures usually the same.
		Me.tempDBStart = 74
		Me.tempWBStart = 74
		Me.tempDBEnd = 74
		Me.tempWBEnd = 74

		Me.fireStart = 0
		' DEFAULT_FIRE comes from the imported VentSimProgramStates. By default the start and end
		' fire powers differ, 0 against that constant.
		Me.fireEnd = DEFAULT_FIRE
		Me.fixFlowStart = 0
		Me.fixFlowEnd = 0
		Me.fixDustStart = 0
		Me.fixDustEnd = 0
		Me.fixSmokeStart = 0
		Me.fixSmokeEnd = 0

		Me.fixPresStart = 0
		Me.fixPresEnd = 0
		Me.explosive = 0
		' The default of 1450 here differs from the 1600 that a new Fan gets.
		Me.fanSpeed = 1450  ' Default for heavy fan speed

		'Heats of combustion DEFAULTS
		Me.fuelType1 = 1
		Me.fuelType2 = 2
		Me.fuelType3 = 7
		' The default portions sum to 1.0 (0.5 + 0.5 + 0), so fuelType3 contributes nothing by
		' default.
		Me.fuelPortion1 = 0.5
		Me.fuelPortion2 = 0.5
		Me.fuelPortion3 = 0

		Me.oxygenConstrained = False
		'logging
		Me.logData = False
		' logTime is in minutes, so the default of 1 means one-minute logging.
		Me.logTime = 1
		'Gases
		Me.gasType = -1
		Me.gasLinear = True
		Me.gasLinStart = 0
		Me.gasLinEnd = 0.02
	End Sub


    Public Property powerTimeExp As Single    ' volume of power produced by combustion
        Get
        End Get
        Set(ByVal value As Single)
        End Set
    End Property

	Public Function ToFileStringA() As String
        Return Nothing
    End Function
    Public Overrides Function ToString() As String
        Return Nothing
    End Function

    ''' <summary>
    ''' Used to create a statement with the index number of the heat events for the model to reference
    ''' </summary>
    ''' <remarks></remarks>
    Public Function ToFileString(ByVal index As Integer, ByVal unique As Integer) As String
        Return Nothing
    End Function
    ''' <summary>
    ''' Used to parse and store the elements of an individual heat event statement. Dust input now accepts values in mg/m³ rather than ug/m³
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub FromFileString(ByVal returnvalue As String())
	End Sub

    ''' <summary>
    ''' Sets individual heat event field values from a tab delimited string (clipboard string)
    ''' </summary>
    ''' <param name="returnvalue"></param>
    ''' <remarks>Throws no errors or user warning if the string cannot be processed. Assumes string is passed from a ventsim in the correct format</remarks>
    Public Sub FromClipBoardFormat(ByVal returnvalue As String())
	End Sub

    ''' <summary>
    ''' Visual Basic requires = and &lt;&gt; to be declared as a pair. Changing one means keeping
    ''' the other consistent with it.
    ''' </summary>
    Public Shared Operator =(ByVal c As HeatEvent, ByVal d As HeatEvent) As Boolean
        ' Only index, endTime and fireEnd within 0.01 are compared; eventName, startTime and
        ' every other field are ignored.
        Return (c.index = d.index AndAlso c.endTime = d.endTime AndAlso _
                Math.Abs(c.fireEnd - d.fireEnd) < 0.01)
    End Operator
    Public Shared Operator <>(ByVal c As HeatEvent, ByVal d As HeatEvent) As Boolean
        Return Not c = d
    End Operator

End Class
