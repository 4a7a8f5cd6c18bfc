Imports System
Imports System.Math
Imports System.Drawing

#Region "heat structure"
''' <summary>
''' A heat event structure, specifying gas version and time and coordinates to apply heat.
''' Value data are stored as absolute quantities.
''' </summary>
''' <remarks></remarks>
Public Structure typeHeatEvent
    ''' <summary>
    ''' index of event - 0 based.
    ''' </summary>
    ''' <remarks></remarks>
    Dim index As Integer
    ''' <summary>
    ''' Unique id 
    ''' </summary>
    ''' <remarks></remarks>
    Dim unique As Integer
    ''' <summary>
    ''' The chosen name of the event
    ''' </summary>
    ''' <remarks></remarks>
    Dim eventName As String
    ''' <summary>
    ''' start time of event (seconds)
    ''' </summary>
    ''' <remarks></remarks>
    Dim startTime As Integer
    ''' <summary>
    ''' end time of event 
    ''' </summary>
    ''' <remarks></remarks>
    Dim endTime As Integer
    ''' <summary>
    ''' Preset name of common fire event
    ''' </summary>
    ''' <remarks></remarks>
    Dim presetHeat As Integer
    ''' <summary>
    ''' wet bulb temp at start of heating (Kelvin) (absolute)
    ''' </summary>
    ''' <remarks></remarks>
    Dim tempWBStart As Double
    ''' <summary>
    ''' wet bulb temp at end of heating (Kelvin) (absolute)
    ''' </summary>
    ''' <remarks></remarks>
    Dim tempWBEnd As Double
    ''' <summary>
    ''' dry bulb temp at start of heating (Kelvin) (absolute)
    ''' </summary>
    ''' <remarks></remarks>
    Dim tempDBStart As Double
    ''' <summary>
    ''' dry bulb temp at end of heating (Kelvin) (absolute)
    ''' </summary>
    ''' <remarks></remarks>
    Dim tempDBEnd As Double
    ''' <summary>
    ''' rate of energy development at start.
    ''' </summary>
    ''' <remarks></remarks>
    Dim fireStart As Double
    ''' <summary>
    ''' The portion of the max speed of the fan
    ''' </summary>
    ''' <remarks></remarks>
    Dim fanSpeed As Single
    ''' <summary>
    ''' These three flags are not written by ToFileString; only fanState and fanSpeed go to the
    ''' Fan line.
    ''' </summary>
    Dim fanOff As Boolean
    Dim fanOn As Boolean
    Dim fanRev As Boolean
    Dim fanState As Integer
    ''' <summary>
    ''' The amount by which the specified characteristic of the fan is fixed.
    ''' Enumeration of the possibilities is given by TypeFanStateFixed
    ''' </summary>
    ''' <remarks></remarks>
    Dim fixState As Integer
    ''' <summary>
    ''' The resistance type to be used (Should be listed in Const)
    ''' </summary>
    ''' <remarks></remarks>
    Dim resistanceType As Integer
    ''' <summary>
    ''' rate of energy development at end.
    ''' </summary>
    ''' <remarks></remarks>
    Dim fireEnd As Double
    ''' <summary>
    ''' If true, variable time start is dependent on the quantity as current mass
    ''' If false, dependent on the start volume
    ''' </summary>
    ''' <remarks></remarks>
    Dim useMassFlow As Boolean
    ''' <summary>
    ''' Metabolic gas diffusion rate at start.
    ''' </summary>
    ''' <remarks></remarks>
    Dim fixFlowStart As Single
    ''' <summary>
    ''' Metabolic gas diffusion rate at end.
    ''' </summary>
    ''' <remarks></remarks>
    Dim fixFlowEnd As Single
    ''' <summary>
    ''' Dust matter diffusion rate at start.
    ''' </summary>
    ''' <remarks></remarks>
    Dim fixDustStart As Single
    ''' <summary>
    ''' Dust matter diffusion rate at end.
    ''' </summary>
    ''' <remarks></remarks>
    Dim fixDustEnd As Single
    ''' <summary>
    ''' Smoke matter diffusion rate at start
    ''' </summary>
    ''' <remarks></remarks>
    Dim fixSmokeStart As Single
    ''' <summary>
    ''' Smoke matter diffusion rate at end
    ''' </summary>
    ''' <remarks></remarks>
    Dim fixSmokeEnd As Single
    ''' <summary>
    ''' un used pressure fix (not used)
    ''' </summary>
    ''' <remarks></remarks>
    Dim fixPresStart As Single
    ''' <summary>
    ''' un used pressure fix (not used)
    ''' </summary>
    ''' <remarks></remarks>
    Dim fixPresEnd As Single
    ''' <summary>
    ''' trigger for explosive state to store gas components 
    ''' </summary>
    ''' <remarks></remarks>
    Dim explosive As Single
    ''' <summary>
    ''' The only private field; every member declared with Dim in a Structure is public.
    ''' </summary>
    Private _powerTimeExp As Single
    Dim fuelType1 As Integer
    Dim fuelType2 As Integer
    Dim fuelType3 As Integer
    Dim fuelPortion1 As Single
    Dim fuelPortion2 As Single
    Dim fuelPortion3 As Single
    Dim oxygenConstrained As Boolean
    Dim logData As Boolean
    Dim logTime As Integer
    Dim gasType As Integer
    Dim gasLinear As Boolean
    Dim gasLinStart As Single
    Dim gasLinEnd As Single

    ''' <summary>
    ''' exponent of shape of time
    ''' </summary>
    ''' <remarks></remarks>
    Public Property powerTimeExp As Single
        Get
            Return _powerTimeExp
        End Get
        Set(ByVal value As Single)
            _powerTimeExp = value
        End Set
    End Property


    ''' <summary>
    ''' Returns 0 before startTime rather than fireStart. Otherwise a is the elapsed fraction
    ''' raised to powerTimeExp, blending fireStart toward fireEnd. Example: start 0, end 100,
    ''' time 25, exponent 2 give a = 0.0625, so fireStart 0 and fireEnd 10 yield 0.625. Past
    ''' endTime the fraction exceeds 1 and extrapolates. With powerTimeExp 0, a is 1 from
    ''' startTime on, so fireEnd is returned throughout.
    ''' </summary>
    Public Function GetBurnPoint(ByVal time As Integer) As Single
        If time < startTime Then Return 0
        Dim a As Single = ((time - startTime) / (endTime - startTime)) ^ powerTimeExp
        Dim b As Single = 1.0! - a
        Return fireStart * b + fireEnd * a

    End Function
    ''' <summary>
    ''' Call the burn point at a given time
    ''' </summary>
    ''' <param name="numberOfPoints"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GetBurnPoints(ByVal numberOfPoints As Integer) As PointF()
        ' Returns numberOfPoints + 1 points from startTime to endTime inclusive;
        ' numberOfPoints must be above 0. x is passed to GetBurnPoint as Integer with banker's
        ' rounding: start 0, end 10 and 4 points give x 0, 2.5, 5, 7.5, 10 but evaluate at 0,
        ' 2, 5, 8, 10.
        Dim i, dx As Single

        Dim point(numberOfPoints) As PointF
        For i = 0 To numberOfPoints
            dx = startTime + (Me.endTime - startTime) * i / numberOfPoints
            point(i) = New PointF(dx, GetBurnPoint(dx))
        Next
        Return point
    End Function

    ''' <summary>
    ''' Return as a simulation string
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function ToFileStringA() As String
        Return ToFileString(index, unique)
    End Function
    Public Overrides Function ToString() As String
        Return eventName
    End Function
    Public Function ToFileString(index As Integer, unique As Integer) As String
        ' Writes three CRLF-terminated lines, Fir, Gas and Fan, whose field positions readers
        ' depend on. Nothing is quoted, so a comma in eventName shifts every later field.
        ' Numbers take the current culture's format. CInt turns True into -1, while the Gas
        ' line writes gasLinear twice, as True/False text and as 1/0 through Convert.ToInt32.
        ToFileString = "Fir," & index & "," & unique & "," & eventName & "," & startTime & "," & endTime & "," & presetHeat & "," & tempDBStart & "," & tempDBEnd & "," & tempWBStart & "," & tempWBEnd & "," & fireStart & "," & fireEnd & "," & fixFlowStart & "," & fixFlowEnd & "," & fixDustStart & "," & fixDustEnd & "," & fixSmokeStart & "," & fixSmokeEnd & "," & fixPresStart & "," & fixPresEnd & "," & "0" & "," & powerTimeExp & "," & CInt(oxygenConstrained) & "," & CInt(logData) & "," & logTime & "," & 1 & "," & fuelType1 & "," & fuelType2 & "," & fuelType3 & "," & fuelPortion1 & "," & fuelPortion2 & "," & fuelPortion3
        ToFileString += vbCrLf
        ToFileString += "Gas," & startTime & "," & gasType & "," & gasLinStart & "," & gasLinear & "," & Convert.ToInt32(gasLinear) & "," & gasLinEnd
        ToFileString += vbCrLf
        ToFileString += "Fan," & startTime & "," & fanState & "," & "0" & "," & fanSpeed
        ToFileString += vbCrLf
    End Function

    ''' <summary>
    ''' As a Structure method this changes the instance it is called on; called on a copy, such
    ''' as one returned by a list indexer, the change is lost.
    ''' </summary>
    Public Sub FromFileString(returnvalue() As String)
        ' TryParse sets the field to 0 when text fails to parse, so a bad entry becomes 0
        ' rather than keeping its old value. At least 19 entries are needed. Fields not listed
        ' here keep their values.
        Double.TryParse(returnvalue(3), tempDBStart)
        Double.TryParse(returnvalue(4), tempDBEnd)
        Double.TryParse(returnvalue(5), tempWBStart)
        Double.TryParse(returnvalue(6), tempWBEnd)
        Integer.TryParse(returnvalue(7), startTime)
        Integer.TryParse(returnvalue(8), endTime)
        Double.TryParse(returnvalue(9), fireStart)
        Double.TryParse(returnvalue(10), fireEnd)
        Integer.TryParse(returnvalue(11), fixState)
        Single.TryParse(returnvalue(12), explosive)
        Single.TryParse(returnvalue(13), fuelPortion1)
        Single.TryParse(returnvalue(14), fuelPortion2)
        Single.TryParse(returnvalue(15), fuelPortion3)
        Integer.TryParse(returnvalue(16), fuelType1)
        Integer.TryParse(returnvalue(17), fuelType2)
        Integer.TryParse(returnvalue(18), fuelType3)
        ' Derived rather than read: true only when fuelType1 is 0.
        oxygenConstrained = (fuelType1 = 0)
    End Sub

    Public Sub FromClipBoardFormat(returnvalue() As String)
        ' Same positions and rules as FromFileString.
        Double.TryParse(returnvalue(3), tempDBStart)
        Double.TryParse(returnvalue(4), tempDBEnd)
        Double.TryParse(returnvalue(5), tempWBStart)
        Double.TryParse(returnvalue(6), tempWBEnd)
        Integer.TryParse(returnvalue(7), startTime)
        Integer.TryParse(returnvalue(8), endTime)
        Double.TryParse(returnvalue(9), fireStart)
        Double.TryParse(returnvalue(10), fireEnd)
        Integer.TryParse(returnvalue(11), fixState)
        Single.TryParse(returnvalue(12), explosive)
        Single.TryParse(returnvalue(13), fuelPortion1)
        Single.TryParse(returnvalue(14), fuelPortion2)
        Single.TryParse(returnvalue(15), fuelPortion3)
        Integer.TryParse(returnvalue(16), fuelType1)
        Integer.TryParse(returnvalue(17), fuelType2)
        Integer.TryParse(returnvalue(18), fuelType3)
        oxygenConstrained = (fuelType1 = 0)
    End Sub
#Region "typeHeatEvent isequal operator"
    Public Shared Operator =(ByVal c As typeHeatEvent, ByVal d As typeHeatEvent) As Boolean
        ' Only index, endTime and fireEnd within 0.01 are compared; eventName, startTime and
        ' every other field are ignored.
        Return (c.index = d.index AndAlso c.endTime = d.endTime AndAlso _
                Math.Abs(c.fireEnd - d.fireEnd) < 0.01)
    End Operator

    Public Shared Operator <>(ByVal c As typeHeatEvent, ByVal d As typeHeatEvent) As Boolean
        Return Not c = d
    End Operator
#End Region
End Structure
#End Region
