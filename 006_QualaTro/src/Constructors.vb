''' <summary>
''' Holds display settings as plain data. colorConstructor is a value-type color scale with ranges,
''' colors and a low/high pair. displayGlobalStructure is a serializable set of global display
''' toggles, and displayWindowStructure a serializable set of per-window visibility flags. Because
''' colorConstructor is copied on assignment, Clone gives the copy its own arrays so that replacing
''' an array slot on one side leaves the other unchanged. The window class groups its nine icon
''' flags so HideIcons and ShowIcons switch them together and GetIconState tests them together.
''' </summary>
Public Structure colorConstructor
    Public ranges() As System.Drawing.PointF
    Public colors() As colorArray

    ' default range
    Private _low As Integer
    Private _high As Integer

    Public hideRange As Boolean
    Public makeStaticFlag As Boolean
    Public spreadMethod As Integer

    ''' <summary>
    ''' Returns a copy with its own ranges and colors arrays; the colorArray entries are shared.
    ''' </summary>
    Public Function Clone() As colorConstructor
        ' Assigning Me to a local copies every field of the structure, the array references
        ' included, so until the next two lines run both values still point at the same ranges and
        ' colors arrays.
        Dim copy As colorConstructor = Me
        ' The null-conditional call leaves the array as Nothing when the source has none instead
        ' of throwing, and ToArray builds a new array of the same length; the same applies to
        ' colors below.
        copy.ranges = ranges?.ToArray
        copy.colors = colors?.ToArray
        Return copy
    End Function


    ''' <summary>
    ''' low and high are plain accessors over their private fields; nothing checks that low stays at
    ''' or below high.
    ''' </summary>
    Public Property low() As Integer
        Get
            Return _low
        End Get
        Set(ByVal value As Integer)
            _low = value
        End Set
    End Property
    Public Property high() As Integer
        Get
            Return _high
        End Get
        Set(ByVal value As Integer)
            _high = value
        End Set
    End Property
    ''' <summary>
    ''' Returns False regardless of low, high or hideRange, and highHide below does the same.
    ''' </summary>
    Public ReadOnly Property lowHide() As Boolean
        Get
            Return False
        End Get
    End Property
    Public ReadOnly Property highHide() As Boolean
        Get
            Return False
        End Get
    End Property

End Structure
''' <summary>
''' Marked Serializable, so its public Boolean fields carry its stored state; none of the properties
''' in this class has a backing field of its own.
''' </summary>
<Serializable()> _
Public Class displayGlobalStructure
    Public nodeT As Boolean
    Public trackT As Boolean
    Public arrowsT As Boolean
    Public gridT As Boolean
    Public iconContaminantT, iconradonT, iconFanT, iconGasT, iconHeatT, iconOrificeT, iconOtherT, iconResistanceT, iconShockT As Boolean
    Public ReferencesT As Boolean
    Public AllLevelsT As Boolean

    Public textDataT As Boolean
    Public textNodeT As Boolean
    Public textGridT As Boolean
    Public textBoxLogT As Boolean
    Public textBoxLiveT As Boolean
    Public textBoxDataT As Boolean
    Public textBoxMessageT As Boolean
    Public textAirwayT As Boolean

    Public solidT As Boolean
    Public wireT As Boolean

    Public LayersPT As Boolean
    Public LayersST As Boolean
    Public airTypeT As Boolean
    Public LevelsT As Boolean


    Public ZeroFlow, Excluded, fence, guide3D, opaque, background, section As Boolean
    Public menuExclude As Boolean
    ''' <summary>
    ''' True only when lockState equals 1; the setter stores nothing.
    ''' </summary>
    Public Property verticalLock() As Boolean
        Get
            Return lockState = 1
        End Get
        Set(ByVal value As Boolean)

        End Set
    End Property

    Public Property lockState() As Integer
        Get

        End Get
        Set(value As Integer)

        End Set
    End Property

    Public Property menuLockTargetR() As Boolean
        Get
            Return False
        End Get
        Set(ByVal value As Boolean)

        End Set
    End Property


    Public Property menuInterceptR() As Boolean
        Get
            Return False
        End Get
        Set(ByVal value As Boolean)

        End Set
    End Property


    Public Property menuSelectTransparencyR() As Boolean
        Get
            Return False
        End Get
        Set(ByVal value As Boolean)

        End Set
    End Property


    Public Property menuReferenceLockR() As Boolean
        Get
            Return False
        End Get
        Set(ByVal value As Boolean)

        End Set
    End Property


    Public Property menuNoFlowR() As Boolean
        Get
            Return False
        End Get
        Set(ByVal value As Boolean)

        End Set
    End Property
    Public Property menuDataPos() As Integer
        Get
            Return 0
        End Get
        Set(ByVal value As Integer)

        End Set
    End Property

    Public Sub IconSet()


    End Sub
    Public Sub IconReset()


    End Sub
End Class
''' <summary>
''' Per-window counterpart of the global flags; AllLevels is an Integer here, while the global class
''' keeps AllLevelsT as a Boolean.
''' </summary>
<Serializable()> _
Public Class displayWindowStructure

    Public nodes, arrows, grid, reference, solid, wire As Boolean
    Public textData, textNode, textGrid, textAirway As Boolean
    Public tracks As Boolean
    Public WireRooms, SolidRooms, FloorPlanRooms As Boolean

    Public textBoxData, textBoxMessage, textBoxVentlog As Boolean

    Public textBoxLiveView As Boolean

    Public iconFan, iconResistance, iconOrifice, iconShock, iconHeat, iconGas, iconContaminant, iconRadon, iconOther As Boolean

    Public AllLevels As Integer
    Public LayersP, LayersS, airType, Levels As Boolean

    ''' <summary>
    ''' Read only by GetTextState, which hands its value back unchanged.
    ''' </summary>
    Private showBoxDataVar As Boolean

    ''' <summary>
    ''' These four fields are Public and also wrapped by the ShowAll properties below, so both
    ''' routes read and write the same value.
    ''' </summary>
    Public _ShowAllArrowData As Boolean
    Public _ShowAllTextData As Boolean
    Public _ShowAllNodeData As Boolean
    Public _ShowAllLiveData As Boolean
    ''' <summary>
    ''' IconStore sets this to 1 and IconRestore sets it back to 0; neither call copies or restores
    ''' any icon flag.
    ''' </summary>
    Private visible As Integer


    Public Function BoxData() As Boolean
        Return False
    End Function
    Public Property Limit() As Boolean
        Get

        End Get
        Set(ByVal value As Boolean)

        End Set
    End Property

    Public Property ShowAllArrowData() As Boolean
        Get
            Return _ShowAllArrowData
        End Get
        Set(ByVal value As Boolean)
            _ShowAllArrowData = value
        End Set
    End Property

    Public Property ShowAllTextData() As Boolean
        Get
            Return _ShowAllTextData
        End Get
        Set(ByVal value As Boolean)
            _ShowAllTextData = value
        End Set
    End Property

    Public Property ShowAllNodeData() As Boolean
        Get
            Return _ShowAllNodeData
        End Get
        Set(ByVal value As Boolean)
            _ShowAllNodeData = value
        End Set
    End Property
    Public Property ShowAllLiveData() As Boolean
        Get
            Return _ShowAllLiveData
        End Get
        Set(ByVal value As Boolean)
            _ShowAllLiveData = value
        End Set
    End Property

    ''' <summary>
    ''' Same result as returning showBoxDataVar directly.
    ''' </summary>
    Public Function GetTextState() As Boolean

        If showBoxDataVar Then
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' True only when every icon flag is on, iconShock included.
    ''' </summary>
    Public Function GetIconState() As Boolean

        ' Uses And rather than AndAlso, so every flag is read. For example, eight flags True and
        ' iconOther False gives False.
        Return iconFan And iconResistance And iconOrifice And iconShock And iconHeat And iconGas And iconContaminant And iconRadon And iconOther

    End Function
    Public Sub IconStore()

        visible = 1

    End Sub
    Public Sub IconRestore()

        visible = 0

    End Sub

    ''' <summary>
    ''' Leaves the flags in the same state as ShowIcons(False).
    ''' </summary>
    Public Sub HideIcons()

        iconFan = False
        iconResistance = False
        iconOrifice = False
        iconShock = False
        iconHeat = False
        iconGas = False
        iconContaminant = False
        iconRadon = False
        iconOther = False

    End Sub

    ''' <summary>
    ''' Copies one value into all nine icon flags. With no argument every flag turns on, and passing
    ''' False matches HideIcons.
    ''' </summary>
    Public Sub ShowIcons(Optional ByVal all As Boolean = True)

        iconFan = all
        iconResistance = all
        iconOrifice = all
        iconShock = all
        iconHeat = all
        iconGas = all
        iconContaminant = all
        iconRadon = all
        iconOther = all


    End Sub

End Class
