''' <summary>
''' Serialization writes every field, public and private. Adding a field whose type is not
''' serializable makes serializing this class throw, unless that field is marked NonSerialized.
''' </summary>
<Serializable>
Public Class TypeAirPyschro
    Implements ICloneable


    'if flag is positive it means it is a dynamic state
    'if flag is negative it means it is a steady state
    'if zero then do not know of few have not cared to find
    Public flag As Integer
    ''' <summary>
    ''' Both Boolean flags are False on a new instance until code sets them.
    ''' </summary>
    Public surfaceFlag As Boolean
    Public FlagBalanceOK As Boolean
    Public FlagHeatOK As HeatSimResult

    ''' <summary>
    ''' Backing fields start at zero on construction, so a property read before its value is
    ''' assigned or computed sees 0.
    ''' </summary>
    Private gasDensityFactorValue As Single

    Private wetBulbValue As Double
    Private dryBulbValue As Double

    Private pressureValue As Double

    Private twlValue As Double
    Private sValue As Double
    Private hValue As Double

    Private moistureValue As Double
    Private eSwbValue As Double
    Private eSdbValue As Double
    Private xsValue As Double

    Private rhValue As Double

    Private viscousValue As Double

    Private hwlValue As Double

    ''' <summary>
    ''' These public fields can be written directly, without going through the read-only pApparent
    ''' and pActual properties.
    ''' </summary>
    Public _pApparent As Double
    Public _pActual As Double

    ''' <summary>
    ''' These limits are Single, while wetBulb and dryBulb are Double. Assigning a Double here is a
    ''' narrowing conversion and needs CSng under Option Strict On.
    ''' </summary>
    Private wbLowValue As Single
    Private wbHighValue As Single

    Private dbLowValue As Single
    Private dbHighValue As Single

    Public Condensate As Double
    ''' <summary>
    ''' Named per kilogram of air. A per-cubic-metre figure is this value times the density in
    ''' kg/m3, e.g. 50 mg/kg at 1.2 kg/m3 gives 60 mg/m3.
    ''' </summary>
    Public fog_mg_kg As Double

    Public Property GasDensityFactor As Single
#Disable Warning BC42105 ' Function doesn't return a value on all code paths
        Get

        End Get
#Enable Warning BC42105 ' Function doesn't return a value on all code paths
        Set(value As Single)

        End Set
    End Property

    Public Property wbLow As Single
#Disable Warning BC42105 ' Function doesn't return a value on all code paths
        Get

        End Get
#Enable Warning BC42105 ' Function doesn't return a value on all code paths
        Set(value As Single)

        End Set
    End Property

    Public Property wbHigh As Single
#Disable Warning BC42105 ' Function doesn't return a value on all code paths
        Get

        End Get
#Enable Warning BC42105 ' Function doesn't return a value on all code paths
        Set(value As Single)

        End Set
    End Property

    Public Property dbLow As Single
#Disable Warning BC42105 ' Function doesn't return a value on all code paths
        Get

        End Get
#Enable Warning BC42105 ' Function doesn't return a value on all code paths
        Set(value As Single)

        End Set
    End Property
    Public Property dbHigh As Single
#Disable Warning BC42105 ' Function doesn't return a value on all code paths
        Get

        End Get
#Enable Warning BC42105 ' Function doesn't return a value on all code paths
        Set(value As Single)

        End Set
    End Property
    Public Sub ResetFlywheel()

    End Sub
    ReadOnly Property dbVary As Single
#Disable Warning BC42105 ' Function doesn't return a value on all code paths
        Get

        End Get
#Enable Warning BC42105 ' Function doesn't return a value on all code paths
    End Property
    ReadOnly Property wbVary As Single
#Disable Warning BC42105 ' Function doesn't return a value on all code paths
        Get

        End Get
#Enable Warning BC42105 ' Function doesn't return a value on all code paths
    End Property
    Public Sub New()


    End Sub
    ''' <summary>
    ''' ByRef lets this constructor reassign the caller's variable. When a property or an expression
    ''' is passed, VB passes a temporary instead, so any reassignment is lost.
    ''' </summary>
    Public Sub New(ByRef airState As TypeAirPyschro)

    End Sub
    ''' <summary>
    ''' Wet bulb comes before dry bulb here. Both are Double, so swapped arguments compile without
    ''' warning and describe a different air state.
    ''' </summary>
    Public Sub New(ByVal airWB As Double, ByVal airDB As Double, ByVal airP As Double, ByVal gasDensityFact As Single)


    End Sub
    ''' <summary>
    ''' RH is Single, so passing a Double needs CSng under Option Strict On. Because rh is
    ''' read-only, this is the only overload through which relative humidity is supplied.
    ''' </summary>
    Public Sub New(ByVal airDB As Double, ByVal airP As Double, ByVal RH As Single)


    End Sub
    ''' <summary>
    ''' A call with a single numeric argument, Integer included, resolves to this overload by
    ''' widening to Double.
    ''' </summary>
    Public Sub New(ByVal waterTemperature As Double)


    End Sub

    Public Sub resetPyschro()


    End Sub
    ''' <summary>
    ''' As the Default property, state(v) with one argument calls this one. coolingPowerACP must be
    ''' called by name.
    ''' </summary>
    Default Public ReadOnly Property coolingPowerTWL(ByVal velocity As Double) As Double
#Disable Warning BC42105 ' Function doesn't return a value on all code paths
        Get

        End Get
#Enable Warning BC42105 ' Function doesn't return a value on all code paths
    End Property
    ReadOnly Property coolingPowerACP(ByVal velocity As Double) As Double
#Disable Warning BC42105 ' Function doesn't return a value on all code paths
        Get

        End Get
#Enable Warning BC42105 ' Function doesn't return a value on all code paths
    End Property

    Public Function EffectiveTempNormal(ByVal velocity As Double) As Single


    End Function
    Public Function EffectiveTempBasic(ByVal Velocity As Double) As Single


    End Function

    ''' <summary>
    ''' ICloneable.Clone returns Object, so callers must cast the result with DirectCast to
    ''' TypeAirPyschro. The interface does not say whether the copy is deep or shallow.
    ''' </summary>
    Public Function Clone() As Object Implements ICloneable.Clone


    End Function
    ''' <summary>
    ''' Wet bulb depression
    ''' </summary>
    Public Property TWL As Double
#Disable Warning BC42105 ' Function doesn't return a value on all code paths
        Get

        End Get
#Enable Warning BC42105 ' Function doesn't return a value on all code paths
        Set(value As Double)

        End Set
    End Property

    ''' <summary>
    ''' Wet bulb temp
    ''' </summary>
    Public Property wetBulb As Double
#Disable Warning BC42105 ' Function doesn't return a value on all code paths
        Get

        End Get
#Enable Warning BC42105 ' Function doesn't return a value on all code paths
        Set(value As Double)

        End Set
    End Property

    ReadOnly Property viscous As Double
#Disable Warning BC42105 ' Function doesn't return a value on all code paths
        Get

        End Get
#Enable Warning BC42105 ' Function doesn't return a value on all code paths
    End Property

    Public Property dryBulb As Double
#Disable Warning BC42105 ' Function doesn't return a value on all code paths
        Get

        End Get
#Enable Warning BC42105 ' Function doesn't return a value on all code paths
        Set(value As Double)

        End Set
    End Property
    ''' <summary>
    ''' barometric pressure
    ''' </summary>
    Public Property bPressure As Double
#Disable Warning BC42105 ' Function doesn't return a value on all code paths
        Get

        End Get
#Enable Warning BC42105 ' Function doesn't return a value on all code paths
        Set(value As Double)

        End Set
    End Property


    ReadOnly Property eSwb As Double
#Disable Warning BC42105 ' Function doesn't return a value on all code paths
        Get

        End Get
#Enable Warning BC42105 ' Function doesn't return a value on all code paths
    End Property


    ReadOnly Property Xs As Double
#Disable Warning BC42105 ' Function doesn't return a value on all code paths
        Get

        End Get
#Enable Warning BC42105 ' Function doesn't return a value on all code paths
    End Property
    ReadOnly Property eSdb As Double
#Disable Warning BC42105 ' Function doesn't return a value on all code paths
        Get

        End Get
#Enable Warning BC42105 ' Function doesn't return a value on all code paths
    End Property

    ''' <summary>
    ''' Wet bulb depression
    ''' </summary>
    ReadOnly Property HWL As Double
#Disable Warning BC42105 ' Function doesn't return a value on all code paths
        Get

        End Get
#Enable Warning BC42105 ' Function doesn't return a value on all code paths
    End Property
    ''' <summary>
    ''' enthalpy
    ''' </summary>
    Public Property S As Double
#Disable Warning BC42105 ' Function doesn't return a value on all code paths
        Get

        End Get
#Enable Warning BC42105 ' Function doesn't return a value on all code paths
        Set(value As Double)

        End Set
    End Property
    ''' <summary>
    ''' sigma heat transfer coefficient
    ''' </summary>
    ReadOnly Property kSigma As Double
#Disable Warning BC42105 ' Function doesn't return a value on all code paths
        Get

        End Get
#Enable Warning BC42105 ' Function doesn't return a value on all code paths
    End Property
    ''' <summary>
    ''' latent heat transfer coefficient
    ''' </summary>
    ReadOnly Property kLatent As Double
#Disable Warning BC42105 ' Function doesn't return a value on all code paths
        Get

        End Get
#Enable Warning BC42105 ' Function doesn't return a value on all code paths
    End Property
    ''' <summary>
    ''' enthalpy mass transfer coefficient
    ''' </summary>
    ReadOnly Property kH As Double
#Disable Warning BC42105 ' Function doesn't return a value on all code paths
        Get

        End Get
#Enable Warning BC42105 ' Function doesn't return a value on all code paths
    End Property
    ''' <summary>
    ''' Sensible heat transfer coefficient
    ''' </summary>
    ReadOnly Property kSensible As Double
#Disable Warning BC42105 ' Function doesn't return a value on all code paths
        Get

        End Get
#Enable Warning BC42105 ' Function doesn't return a value on all code paths
    End Property
    ReadOnly Property e As Double
#Disable Warning BC42105 ' Function doesn't return a value on all code paths
        Get

        End Get
#Enable Warning BC42105 ' Function doesn't return a value on all code paths
    End Property
    ReadOnly Property Lw As Double
#Disable Warning BC42105 ' Function doesn't return a value on all code paths
        Get

        End Get
#Enable Warning BC42105 ' Function doesn't return a value on all code paths
    End Property
    ReadOnly Property Lh As Double
#Disable Warning BC42105 ' Function doesn't return a value on all code paths
        Get

        End Get
#Enable Warning BC42105 ' Function doesn't return a value on all code paths
    End Property


    ''' <summary>
    '''Apparent partial pressure of water vapor in mm of Hg (100000 = 760 mm of Hg)
    ''' </summary>
    ReadOnly Property pApparent(Optional ByVal overRide As Boolean = False) As Double
#Disable Warning BC42105 ' Function doesn't return a value on all code paths
        Get

        End Get
#Enable Warning BC42105 ' Function doesn't return a value on all code paths
    End Property

    ''' <summary>
    ''' Omitting overRide passes False, as it does for pApparent. On the pApparent scale, where
    ''' 100000 equals 760 mm of Hg, 1 mm of Hg is 100000 / 760 ≈ 131.6, so 20 mm of Hg ≈ 2632.
    ''' </summary>
    ReadOnly Property pActual(Optional ByVal overRide As Boolean = False) As Double
#Disable Warning BC42105 ' Function doesn't return a value on all code paths
        Get

        End Get
#Enable Warning BC42105 ' Function doesn't return a value on all code paths
    End Property
    Public Property H As Double
#Disable Warning BC42105 ' Function doesn't return a value on all code paths
        Get

        End Get
#Enable Warning BC42105 ' Function doesn't return a value on all code paths
        Set(value As Double)

        End Set
    End Property

    ''' <summary>
    ''' Read-only, so relative humidity cannot be assigned here. The constructor taking airDB, airP
    ''' and RH is where it comes in.
    ''' </summary>
    ReadOnly Property rh As Double
#Disable Warning BC42105 ' Function doesn't return a value on all code paths
        Get

        End Get
#Enable Warning BC42105 ' Function doesn't return a value on all code paths
    End Property

    ReadOnly Property Fog_mg_m3 As Double
#Disable Warning BC42105 ' Function doesn't return a value on all code paths
        Get

        End Get
#Enable Warning BC42105 ' Function doesn't return a value on all code paths
    End Property
    Public Property Xmoist As Double
#Disable Warning BC42105 ' Function doesn't return a value on all code paths
        Get

        End Get
#Enable Warning BC42105 ' Function doesn't return a value on all code paths
        Set(value As Double)

        End Set
    End Property
    ReadOnly Property Rm As Double
#Disable Warning BC42105 ' Function doesn't return a value on all code paths
        Get

        End Get
#Enable Warning BC42105 ' Function doesn't return a value on all code paths
    End Property
    ReadOnly Property ka As Double
#Disable Warning BC42105 ' Function doesn't return a value on all code paths
        Get

        End Get
#Enable Warning BC42105 ' Function doesn't return a value on all code paths
    End Property
    ReadOnly Property kw As Double
#Disable Warning BC42105 ' Function doesn't return a value on all code paths
        Get

        End Get
#Enable Warning BC42105 ' Function doesn't return a value on all code paths
    End Property


    ReadOnly Property wbVaryFromSteady As Single
#Disable Warning BC42105 ' Function doesn't return a value on all code paths
        Get

        End Get
#Enable Warning BC42105 ' Function doesn't return a value on all code paths
    End Property


    ReadOnly Property dbVaryFromSteady As Single
#Disable Warning BC42105 ' Function doesn't return a value on all code paths
        Get

        End Get
#Enable Warning BC42105 ' Function doesn't return a value on all code paths
    End Property

End Class
