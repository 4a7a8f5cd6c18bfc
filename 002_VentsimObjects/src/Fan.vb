Imports QualaTro
Imports System.ComponentModel
Imports System.Drawing

''' <summary>
''' Instances of fans in models
''' </summary>
''' <remarks></remarks>
Public Class Fan
	Implements ICloneable

#Region "Declarations Fans"
    ''' <summary>
    ''' Holds the owning model passed to the constructor. Dim at class level makes this field
    ''' private.
    ''' </summary>
    Dim model As VentSimModel						' Backreference to owner

    ''' <summary>
    ''' The constructor sets this to 0, so every new fan has the same Id until the caller assigns
    ''' one.
    ''' </summary>
    Public Id As Integer							' Insitu fans ID
    Private mainName As String
    Dim useInSimulation As Boolean          ' Include in network/ do or do not solve
    Private dischargeQ As Single							' Discharge air quantity m³/s
    Private dischargeP As Single							' Discharge pressure kPa
    Dim typeOfFan As FanType					' Normal, jet fan, fixed flow or fixed pressure
    Dim fanSpeed As Single
    ''' <summary>
    ''' The constructor gives this a fresh Guid.NewGuid value, so each constructed fan gets its own
    ''' identifier.
    ''' </summary>
    Private fanGuid As Guid                    ' Unique identifier
    ''' <summary>
    ''' The constructor does not assign this field, unlike fanGuid.
    ''' </summary>
    Private fanMibeviaGuid As Guid				' MibeviaGuid different to Guid
    Private tagFan As Single								' Tag / Height
    Private staticDerivative As Single      ' Was not set is used to set static curve dp/dq

    Private readingsNotes As TypeStringFileSafe				' Open text notes including field readings
    Public fanImage As TypeFanImages
    Public group As Integer								' Group
    Private densityGas As Single						'Gas for measurements
    Private evasePMeasurement As Single						' Evase Diameter
    Private backP As Single							' Backwards pressure, pressure rise/drop across fan
    Private backQ As Single							' Backwards quantity
    Private backSum As Single
    Dim sortOrderList As Single								' List Box Sort Order
    Dim area As Single							' Area not generally specified
    Private baseResistance As Single
    Private basePressure As Single
    Private kPower As Single						' kW fan maximum motor power specified
    Dim dischargeDiameterFan As Single						' Could be different to model notional diameter
    Private fanIcon As Integer

    ' Cubic spline equations ends
    Public gradient As Single
    Public interpolationMethod As Integer
    ''' <summary>
    ''' These derivative arrays are declared without a size and the constructor does not create
    ''' them. They stay Nothing until assigned, so check for Nothing before indexing.
    ''' </summary>
    Public staticPressureDerive() As Single				' PolynomEndDerivative if set
    Public totalPressureDerive() As Single				' PolynomEndDerivative if set
    Public simPressureDerive() As Single
    Public totalEfficiencyDerive() As Single
    Public absorbedPowerDerive() As Single
    Public resistanceInstalationIn As Single			' Simple parallel resistance of installation
    Public resistanceInstalationOut As Single			' Simple parallel resistance of installation
    Public resQ1, resQ2, resP1, resP2, resS1, resS2 As Single ' Interpolate between curves, resP2 is the current pressure and S2 the current resistance

    ''' <summary>
    ''' The constructor creates all three lists empty. On a new fan they are not Nothing, but they
    ''' hold no points.
    ''' </summary>
    Private staticList As List(Of Double)		' Points defining the static characteristic
    Private totalList As List(Of Double)		' Points defining total and discharge characteristic
    Private simList As List(Of Double)		' Points defining simulation pressure
#End Region
    ''' <summary>
    ''' Browsable(False) hides the property from a PropertyGrid.
    ''' </summary>
    <Browsable(False)>
    Friend Property OwnerModel As VentSimModel
        Get
        End Get
        Set(ByVal value As VentSimModel)
        End Set
    End Property
#Region "New"
    ''' <summary>
    ''' ByRef on a class reference would let this constructor reassign the caller's variable. Here
    ''' the reference is only stored, so the caller keeps the same object either way.
    ''' </summary>
    Sub New(ByRef model As VentSimModel)

        Me.model = model
		Me.fanGuid = Guid.NewGuid
		Me.typeOfFan = FanType.normal
		Me.sortOrderList = 0
		Me.Id = 0
		' This goes through the Speed property rather than the fanSpeed field, so any logic in the
		' setter also applies to the default of 1600.
		Me.Speed = 1600

		Me.mainName = ""
		Me.fanImage = TypeFanImages.light_noduct
		Me.group = 1

		' Standard air density of 1.2 kg/m³, matching the Density summary.
		Me.densityGas = 1.2
		Me.evasePMeasurement = 0
		Me.readingsNotes = New TypeStringFileSafe
		' The default diameter of 1.4 and the default area of 1.54 belong together: pi × 0.7² ≈
		' 1.539 m². Changing one default without the other breaks that match.
		Me.dischargeDiameterFan = 1.4
		Me.backP = 0
		Me.backQ = 0
		Me.backSum = 0
		Me.area = 1.54

		Me.resistanceInstalationIn = 0
		Me.resistanceInstalationOut = 0

		' The lists start empty rather than Nothing, so points can be added to them without a null
		' check.
		Me.staticList = New List(Of Double)
		Me.simList = New List(Of Double)
		Me.totalList = New List(Of Double)
	End Sub
#End Region
	''' <summary>
	''' Fan class should be able to specify acceleration of curve with
	''' time and also other complex or special jetfan features
	''' </summary>
	''' <value></value>
	''' <returns></returns>
	Public Property Jet() As Boolean
		Get
			Return True
		End Get
		Set(ByVal Value As Boolean)
		End Set
	End Property
	''' <summary>
	''' Discharge diameter of the fan
	''' </summary>
	Public Property DischargeDiameter() As Single  'Also read in
		Get
		End Get
		Set(ByVal value As Single)
		End Set
	End Property
	''' <summary>
	''' Fan speed for impeller
	''' </summary>
	Public Property Speed As Single
			Get
			End Get
			Set(value As Single)
			End Set
		End Property
	''' <summary>
	''' Getter setter for fan type
	''' </summary>
	Public Property Type As FanType
			Get

			End Get
			Set(value As FanType)
			End Set
		End Property
	''' <summary>
	''' Not currently used for fixed flow or fixed pressure simulator
	''' </summary>
	Public Property Fixed As Single
		Get
		End Get
		Set(ByVal Value As Single)
		End Set
	End Property
	''' <summary>
	''' Used to create unique identifier for fan that is inherited 
	''' and remains the same even when fan is copied 1.0.24 upwards
	''' </summary>
	Public Property Guid As Guid
			Get

			End Get
			Set(value As Guid)
			End Set
		End Property

	''' <summary>
	''' Id that should not change after one fan has been copied.
	''' </summary>
	Public Property MibeviaGuid As Guid
		Get

		End Get
		Set(value As Guid)
		End Set
	End Property
	''' <summary>
	''' Standard discharge density at 1.2
	''' </summary>
	''' <value></value>
	''' <returns></returns>
	Public Property Density As Single
			Get
			End Get
			Set(value As Single)
			End Set
		End Property
	''' <summary>
	''' Affects simulation
	''' </summary>
	Public Property EvaseDiameter As Single
		Get

		End Get
		Set(ByVal value As Single)

		End Set
	End Property
	''' <summary>
	''' Returns fan notes into a string.
	''' </summary>
	Public Property Notes As TypeStringFileSafe
		Get

		End Get
		Set(ByVal value As TypeStringFileSafe)
		End Set
	End Property
	''' <summary>
	''' Back pressure for two quadrant fans
	''' </summary>
	Public Property ReverseP As Single
		Get

		End Get
		Set(ByVal value As Single)

		End Set
	End Property
	''' <summary>
	''' Back quantity for two quadrant fans
	''' </summary>
	Public Property ReverseQ As Single
		Get

		End Get
		Set(ByVal value As Single)

		End Set
	End Property
	''' <summary>
	''' List sort order
	''' </summary>
	Public Property SortOrder As Single
		Get

		End Get
		Set(ByVal value As Single)

		End Set
	End Property
	''' <summary>
	''' Discharge area, not currently part of simulation
	''' </summary>
	Public Property DischargeArea As Single
		Get

		End Get
		Set(ByVal Value As Single)

		End Set
	End Property
	''' <summary>
	''' Setter and getter for the base R before fixed point resistance
	''' </summary>
	Public Property BaseR As Single
			Get
			End Get
			Set(ByVal value As Single)
			End Set
		End Property
	''' <summary>
	''' Set and get the base pressure before the fans starts
	''' </summary>
	Public Property BaseP As Single
			Get

			End Get
			Set(ByVal value As Single)

			End Set
		End Property
	''' <summary>
	''' Max motor power for fan. Used to simulate fans.
	''' </summary>
	''' <value></value>
	''' <returns></returns>
	Public Property MaxMotorPowerkW As Single
		Get
		End Get
		Set(ByVal Value As Single)
		End Set
	End Property
	''' <summary>
	''' Check the thrust for two str or tunnel fans
	''' </summary>
	Public Property Thrust As Single
		Get
		End Get
		Set(ByVal value As Single)
		End Set
	End Property
	Public Sub CalculateThrustForNonJetFan()

	End Sub
	Private Sub ProcessCurveLists(ByVal c As List(Of Single), ByVal d As List(Of Single), Optional ByVal g As Single = 2)

	End Sub
    ''' <summary>
    ''' Setter and getter for fan discharge velocity including swirl loss correction 
    ''' </summary>
    Public Property DischargeVelocity As Single
		Get
		End Get
		Set(ByVal value As Single)
		End Set
	End Property
    ''' <summary>
    ''' Setter and getter for jet power used in jet fans
    ''' </summary>
    Public Property JetPower As Single
		Get
		End Get
		Set(ByVal value As Single)
		End Set
	End Property
    ''' <summary>
    ''' Setter and getter for fan height (actually the just the fan tag)
    ''' </summary>
    Public Property Height As Single
		Get
		End Get
		Set(ByVal value As Single)
		End Set
	End Property


	''' <summary>
	''' Icon index for the fan, determined when main models are returned (12/7/13), used to draw the fan on the graph
	''' </summary>
	Public Property Icon() As Integer
		Get
			Return 0
		End Get
		Set(ByVal Value As Integer)
		End Set
	End Property

	''' <summary>
	''' Calculates the pressure drop across rising central portion of the static characteristic
	''' NB must be called after at least one simulation 
	''' </summary>
	''' <param name="diameter">specified discharge diameter used to standardize loss, not current fan diameter</param>
	Sub CalculateStatic(Optional ByVal diameter As Single = 0)

	End Sub
	''' <summary>
	''' Calculates the loss between the discharge and rising parts of the dynamic characterisic
	''' use the static method of querying the same collection. NBNB Do not 
	''' change this, could affect the simulation
	''' </summary>
	''' <param name="diameter">specified discharge diameter used to standardize loss, not current fan diameter</param>
	Sub CalculateTotal(Optional ByVal diameter As Single = 0)

	End Sub

	''' <summary>
	''' Specify if the fan has a particular type of data, Excludes interpolated data
	''' </summary>
	''' <param name="type"></param>
	''' <returns></returns>
	''' <remarks></remarks>
	Function ContainsValue(ByVal type As FanDataTypes) As Boolean
		Return True
	End Function

    ''' <summary>
    ''' This property is the name of the variant from the prototype fan name
    ''' </summary>
    <Browsable(False)>
    Public Property NameVariant() As String
        Get

        End Get
        Set(ByVal Value As String)

        End Set
    End Property
    ''' <summary>
    ''' This returns the name of the fan without brackets
    ''' </summary>
    <Browsable(False)>
    Public ReadOnly Property NameMain() As String
        Get

        End Get

    End Property
    ''' <summary>
    ''' Retrieves the first part of the fan name without brackets
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    Public Property Name() As TypeStringFileSafe
        Get

        End Get
        Set(ByVal Value As TypeStringFileSafe)

        End Set
    End Property
	
	Sub ClearFan()
	End Sub
    Sub partialClone(ByVal copyFan As Fan)

    End Sub

    Public Overloads Function structureSize() As Integer

    End Function


    Sub Clean(Optional ByVal all As Boolean = False)
        
    End Sub
	''' <summary>
	''' Used to find the minimum quantity across several different fan curves
	''' to set the default
	''' </summary>
	''' <remarks></remarks>
	Function MinQuantity() As Single

	End Function

    ''' <summary>
    ''' A call with no argument resolves to this overload with simOnly = False. MaxQuantity(type)
    ''' requires its argument and is not chosen.
    ''' </summary>
    Function MaxQuantity(Optional ByVal simOnly As Boolean = False) As Single

    End Function
    ''' <summary>
    ''' This overload works on one FanDataTypes curve. The parameterless MinQuantity above works
    ''' across several curves.
    ''' </summary>
    Function MinQuantity(ByVal type As FanDataTypes) As Single

    End Function

    Function MaxQuantity(ByVal type As FanDataTypes) As Single

    End Function
    Function MinValue(ByVal type As FanDataTypes) As Single

    End Function
    Function MaxValue(ByVal type As FanDataTypes) As Single

    End Function

    ''' <summary>
    ''' Default property, so fan(type) is shorthand for fan.FanCurve(type). Indexing a Fan therefore
    ''' reads and writes curve point arrays.
    ''' </summary>
    Default Public Property FanCurve(ByVal typeCurve As FanDataTypes) As PointF()
        Get

        End Get
        Set(ByVal Value As PointF())

        End Set
    End Property

    Sub CreateCubics()

    End Sub
    Private Function getDerived(ByVal c As PointF()) As Single()

    End Function

    Sub CreatePolynom(ByVal valueType As FanDataTypes)

    End Sub

    Function ReturnPolyCurve(ByVal valueType As FanDataTypes, Optional ByVal correctionQuantity As Single = 1,
    Optional ByVal correctionPressure As Single = 1, Optional ByVal twopointOnly As Boolean = False) As Collections.ArrayList

    End Function

    Function EvaluatePolynomialY(ByVal valueType As FanDataTypes, ByVal X As Single) As PointF

    End Function

    Function ReturnGraphPointsInterpolated(ByVal typeVal As FanDataTypes,
    ByVal numberPoints As Integer, ByVal XMult As Single, ByVal YMult As Single) As Collections.ArrayList

    End Function
    ''' <summary>
    ''' Retreives existing interpolated static
    ''' list is used to draw points on a chart and exists in fans and gasevents
    ''' </summary>
    <Browsable(False)>
    Public Property GetStaticList() As PointF()
        Get

        End Get
        Set(ByVal Value As PointF())

        End Set
    End Property
    ''' <summary>
    ''' Returns values in the format used to draw the total curve
    ''' </summary>
    <Browsable(False)>
    Public Property GetTotalList() As PointF()
        Get

        End Get
        Set(ByVal Value As PointF())

        End Set
    End Property
    ''' <summary>
    ''' Retreives the simulated static pressure from the simulation
    ''' </summary>
    <Browsable(False)>
    Public ReadOnly Property GetSimPressureList() As PointF()
        Get

        End Get

    End Property
    ''' <summary>
    ''' Retreives total efficiency as property
    ''' </summary>
    <Browsable(False)>
    Public Property GetEfficiencyList() As PointF()
        Get

        End Get
        Set(ByVal Value As PointF())

        End Set
    End Property
    ''' <summary>
    ''' Retreives Power
    ''' </summary>
    <Browsable(False)>
    Public Property GetPowerList() As PointF()
        Get

        End Get
        Set(ByVal Value As PointF())

        End Set
    End Property
    ''' <summary>
    ''' Returns the points required to draw the expanded list using linear interpolation between 
    ''' points, used to draw the expanded data.
    ''' </summary>
    ''' <param name="DataToEvaluate"></param>
    ''' <param name="XMult"></param>
    ''' <param name="YMult"></param>
    ''' <returns>Collection of points to plot</returns>
    ''' <remarks></remarks>
    Function ReturnGraphPointsLinear(ByVal DataToEvaluate As FanDataTypes,
    ByVal XMult As Single, ByVal YMult As Single) As Collections.ArrayList

    End Function
    ''' <summary>
    ''' Evaluate the total pressure curves of the fan
    ''' </summary>
    ''' <param name="DataToEvaluate">whether or not the data to evaluate is  total curve</param>
    ''' <param name="XValue">Quantity to evaluate at</param>
    ''' <param name="CalcSlope">Whether or not to calculate the gradient of the slope at the point. </param>
    ''' <param name="EvaluateOutOfCurve">Whether or not to use interpolation points that 
    ''' are used for interpolation and simulation but not displayed on the graph. 
    ''' 0 is not forced
    ''' 1 to use interpolation only points
    ''' 2 to fully expand the data
    ''' </param>
    ''' <returns>Pressure value</returns>
    ''' <remarks></remarks>
    Function Evaluate(ByVal DataToEvaluate As FanDataTypes,
        ByVal XValue As Single, Optional ByVal CalcSlope As Boolean = False, Optional ByVal EvaluateOutOfCurve As Integer = 0) As PointF

    End Function
    ''' <summary>
    ''' This function works out the linear interpolation between points
    ''' </summary>
    ''' <param name="DataToEvaluate">Which type of data to evaluate</param>
    ''' <param name="XValue">The quantity at which to get the point</param>
    ''' <param name="estimatePoint"></param>
    ''' <returns>The point including losses or not depending on what the data set is</returns>
    ''' <remarks></remarks>
    Function EvaluateLinearY(ByVal DataToEvaluate As FanDataTypes, ByVal XValue As Single, Optional ByVal estimatePoint As Integer = 0) As PointF

    End Function
    ''' <summary>
    ''' Returns a sorted array of the V3 files for optimization
    ''' </summary>
    ''' <returns>ordered array</returns>
    ''' <remarks></remarks>
    Function ReturnV3Points() As FanPointType()
        
    End Function
    ''' <summary>
    ''' Evaluated Cubic Y values
    ''' </summary>
    ''' <param name="DataToEvaluate"></param>
    ''' <param name="XValue"></param>
    ''' <param name="CalcSlope">Calculate the slope of the fan at the point</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Function EvaluateCubicY(ByVal DataToEvaluate As FanDataTypes, ByVal XValue As Single, Optional ByVal CalcSlope As Boolean = False, Optional ByVal estimatePoint As Integer = 0) As PointF

    End Function
    ''' <summary>
    ''' Returns a shallow copy of the object
    ''' </summary>
    Public Overloads Function Clone() As Object Implements ICloneable.Clone

    End Function
    ''' <summary>
    ''' Similar to returnGraph points, but is used to quicken clone efficiency
    ''' </summary>
    ''' <param name="typeVal"></param>
    ''' <param name="numberPoints"></param>
    ''' <param name="XMult"></param>
    ''' <param name="YMult"></param>
    ''' <returns>Points scaled to the chart</returns>
    Public Function ReturnGraphPointsInterpolatedDouble(ByVal typeVal As FanDataTypes, ByVal numberPoints As Integer, XMult As Single, YMult As Single) As List(Of Double())

    End Function
    ''' <summary>
    ''' Similar to returnGraph points, but is used to quicken clone efficiency
    ''' </summary>
    ''' <param name="DataToEvaluate"></param>
	''' <param name="XMult"></param>
	''' <param name="YMult"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function ReturnGraphPointsLinearDouble(ByVal DataToEvaluate As FanDataTypes, XMult As Single, YMult As Single) As List(Of Double())

    End Function

    ''' <summary>
    ''' Double counterpart of ReturnPolyCurve with the same parameter list and defaults. Keep the
    ''' two signatures in step so callers can switch between them.
    ''' </summary>
    Public Function ReturnPolyCurveDouble(ByVal valueType As FanDataTypes, Optional ByVal correctionQuantity As Single = 1,
    Optional ByVal correctionPressure As Single = 1, Optional ByVal twopointOnly As Boolean = False) As List(Of Double())

    End Function

    ''' <summary>
    ''' Members are numbered implicitly in order, from normal = 0 to fixedPressure = 3. Reordering
    ''' members, or inserting one before the end, changes the numbers of the members after it. The
    ''' constructor defaults to normal.
    ''' </summary>
    Public Enum FanType
        normal
        jet
        fixedFlow
        fixedPressure
    End Enum
End Class
