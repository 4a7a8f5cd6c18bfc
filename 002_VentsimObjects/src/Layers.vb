' Declares the plain data classes of a ventilation-style model: primary, secondary and air-type
' layers, simulation stages, fluid types, elevation levels, tunnel profiles and rooms. Each
' property's getter returns a fixed value (0, True or Nothing) and its setter keeps nothing, so
' its private field is never read or written through it. State is actually held only by the public
' fields and the auto-properties Model, Offset and StageBits. FluidType is the one class that
' needs an argument to construct, a VentSimModel; nothing else depends on call order.
Option Strict On
Option Explicit On

Imports QualaTro

Public Class PrimaryLayer

#Region "Properties"
    ''' <summary>
    ''' Reads 0 for every layer, whatever was assigned, so ordering layers by this value leaves them
    ''' all equal.
    ''' </summary>
    Public Property PrimarySort() As Single
        Get
            Return 0
        End Get
        Set(ByVal value As Single)

        End Set
    End Property
    Public Property PrimaryColor() As Integer
        Get
            Return 0
        End Get
        Set(ByVal value As Integer)

        End Set
    End Property
    ''' <summary>
    ''' Reads True for every instance, even after False is assigned.
    ''' </summary>
    Public Property PrimarySet() As Boolean
        Get
            Return True
        End Get
        Set(ByVal value As Boolean)

        End Set
    End Property
    Public Property Name() As String
        Get
            Return Nothing
        End Get
        Set(ByVal value As String)

        End Set
    End Property
#End Region

    ''' <summary>
    ''' Public field kept apart from the Name property; assigning one leaves the other unchanged,
    ''' and Name still reads Nothing.
    ''' </summary>
    Public primaryName As String
    ''' <summary>
    ''' Single, not Integer, so the field can hold fractional sort positions.
    ''' </summary>
    Private primartySortOrder As Single
    Private m_primaryColor As Integer
    Private m_primarySet As Boolean

End Class
''' <summary>
''' Same shape as PrimaryLayer: sort, colour and set flag, plus a name kept in a public field
''' separate from the Name property.
''' </summary>
Public Class SecondaryLayer

#Region "Properties"
    Public Property SecondarySort() As Single
        Get
            Return 0
        End Get
        Set(ByVal value As Single)

        End Set
    End Property
    Public Property SecondaryColor() As Integer
        Get
            Return 0
        End Get
        Set(ByVal value As Integer)

        End Set
    End Property
    Public Property SecondarySet() As Boolean
        Get
            Return True
        End Get
        Set(ByVal value As Boolean)

        End Set
    End Property
    Public Property Name() As String
        Get
            Return Nothing
        End Get
        Set(ByVal value As String)

        End Set
    End Property
#End Region


    Public secondaryName As String
    Private secondarySortOrder As Single
    Private m_secondaryColor As Integer
    Private m_secondarySet As Boolean

End Class
''' <summary>
''' Follows the same pattern as the other layers and adds FlowExponent as a Double.
''' </summary>
Public Class AirTypeLayer

#Region "Properties"
    Public Property AirTypeSort() As Single
        Get
            Return 0
        End Get
        Set(ByVal value As Single)

        End Set
    End Property
    Public Property AirTypeSet() As Boolean
        Get
            Return True
        End Get
        Set(ByVal value As Boolean)

        End Set
    End Property
    Public Property AirTypeColor() As Integer
        Get
            Return 0
        End Get
        Set(ByVal value As Integer)

        End Set
    End Property
    ''' <summary>
    ''' Double, unlike the Single sort value, yet it still reads 0.
    ''' </summary>
    Public Property FlowExponent() As Double
        Get
            Return 0
        End Get
        Set(ByVal value As Double)

        End Set
    End Property
    Public Property Name() As String
        Get
            Return Nothing
        End Get
        Set(ByVal value As String)

        End Set
    End Property
#End Region


    ''' <summary>
    ''' Only this field and the other public members keep a value; the properties above do not.
    ''' </summary>
    Public airTypeName As String
    Private airTypeSortOrder As Single
    Private m_flowExponent As Double
    Private m_airTypeSet As Boolean
    Private m_airTypeColor As Integer

End Class
''' <summary>
''' Stage record; the names, GUID and description go through properties, while the simulation
''' settings sit in public fields.
''' </summary>
Public Class StageLayer

#Region "Properties"
    Public Property Name() As String
        Get
            Return Nothing
        End Get
        Set(ByVal Value As String)

        End Set
    End Property
    ''' <summary>
    ''' Read-only in effect: reads Nothing, so callers must guard before dereferencing it.
    ''' </summary>
    Public Property NameDescription As TypeStringFileSafe
        Get
            Return Nothing
        End Get
        Set(ByVal value As TypeStringFileSafe)

        End Set
    End Property
    Public Property Guid() As System.Guid
        Get
            Return Nothing
        End Get
        Set(ByVal value As System.Guid)

        End Set
    End Property
#End Region


    Private stageName As String            'Stage name
    Private m_NameDescription As TypeStringFileSafe
    Public simAir As Integer           'Simulated airways
    Public simHeat As Integer          'Simulated heat
    ''' <summary>
    ''' Stored as a Point, so the label index has two integer components rather than one.
    ''' </summary>
    Public nameSim As Point 'Layout-label text string index
    Public wb As Single            'Wet bulb temperature
    Public db As Single            'Dry bulb temperature
    Public simYear As Single          'Simulation year
    ''' <summary>
    ''' The start and end dates share a single PointF, so both are stored as Single numbers, not as
    ''' Date values.
    ''' </summary>
    Public currentStageDates As PointF   'Current start and end stage dates 
    Private m_Guid As System.Guid


End Class
Public Class FluidType
#Region "Properties"
    ''' <summary>
    ''' Friend, so only code in the same assembly can read or replace the model; the constructor is
    ''' where it is set.
    ''' </summary>
    Friend Property Model As VentSimModel

    Public Property fluidTypeName() As String
        Get
            Return Nothing
        End Get
        Set(ByVal Value As String)

        End Set
    End Property
    Public Property fluidTypeColor() As Integer
        Get
            Return 0
        End Get
        Set(ByVal Value As Integer)

        End Set
    End Property
    ''' <summary>
    ''' No setter, and it reads Nothing, so any use of it needs a Nothing check.
    ''' </summary>
    Public ReadOnly Property ViscosityModel As TypeViscosityModel
        Get
            Return Nothing
        End Get
    End Property
    Public Property fluidDensity() As Single
        Get
            Return 0
        End Get
        Set(ByVal Value As Single)

        End Set
    End Property
    Public Property powerLaw() As Single
        Get
            Return 0
        End Get
        Set(ByVal Value As Single)

        End Set
    End Property
    Public Property rigidity() As Single
        Get
            Return 0
        End Get
        Set(ByVal Value As Single)

        End Set
    End Property
    Public Property fluidYieldStress() As Single
        Get
            Return 0
        End Get
        Set(ByVal Value As Single)

        End Set
    End Property
    Public Property fluidViscosity() As Single
        Get
            Return 0
        End Get
        Set(ByVal Value As Single)

        End Set
    End Property
    ''' <summary>
    ''' Independent of the public IsLiquid field, which nothing here keeps in sync, so both can be
    ''' True at once.
    ''' </summary>
    Public Property IsGases() As Boolean
        Get
            Return True
        End Get
        Set(ByVal Value As Boolean)

        End Set
    End Property
    Public Property fluidTypeSet() As Boolean
        Get
            Return True
        End Get
        Set(ByVal Value As Boolean)

        End Set
    End Property
#End Region

    Private fluidTypeNameString As String
    Private fluidTypeColorVal As Integer
    ''' <summary>
    ''' Public and without a property wrapper, so its value persists, unlike the property-backed
    ''' constants below.
    ''' </summary>
    Public gasSpecificConstant As Single
    Private powerLawconst As Single
    Private rigidityconst As Single
    Private fluidDensityconst As Single
    Private fluidYieldStressconst As Single
    Private fluidViscosityconst As Single
    Public minimumVelocity As Single
    Public maximumVelocity As Single
    Public IsLiquid As Boolean
    Public specificHeat As Single
    ''' <summary>
    ''' The underscore makes this a separate name from the fluidTypeSet property, which still reads
    ''' True however this field is set.
    ''' </summary>
    Public _fluidtypeSet As Boolean
    Public primarySim As Boolean 'ventsim latest
    Public secondarySim As Boolean 'ventsim latest

    ''' <summary>
    ''' ByRef lets the callee replace the caller's variable, but this body only stores the reference
    ''' it receives.
    ''' </summary>
    Public Sub New(ByRef model As VentSimModel)
        Me.Model = model
    End Sub

    ''' <summary>
    ''' A method apart from the fluidTypeName property; it returns Nothing on every call.
    ''' </summary>
    Public Function name() As String
        Return Nothing
    End Function
End Class
Public Class Level

#Region "Properties"
    ''' <summary>
    ''' Nothing checks that MinRL is at most MaxRL; both read 0.
    ''' </summary>
    Public Property MinRL() As Single
        Get
            Return 0
        End Get
        Set(ByVal Value As Single)

        End Set


    End Property
    Public Property MaxRL() As Single
        Get
            Return 0
        End Get
        Set(ByVal Value As Single)

        End Set
    End Property
    Public Property Name() As String
        Get
            Return Nothing
        End Get
        Set(ByVal Value As String)

        End Set
    End Property
#End Region

    Public levelName As String
    Private m_minRL As Single
    Private m_maxRL As Single

    ''' <summary>
    ''' Returns Nothing rather than a copy, so callers must handle a Nothing result.
    ''' </summary>
    Public Function Clone() As Level
        Return Nothing
    End Function

End Class
''' <summary>
''' Tunnel cross-section record; size, shape and friction are exposed as properties, plus a profile
''' API made of four methods.
''' </summary>
Public Class Tunnel

#Region "Properties"
    Public Property Name() As String
        Get
            Return Nothing
        End Get
        Set(ByVal value As String)

        End Set
    End Property
    Public Property SortOrder() As Integer
        Get
            Return 0
        End Get
        Set(ByVal value As Integer)

        End Set
    End Property
    Public Property Height() As Single
        Get
            Return 0
        End Get
        Set(ByVal value As Single)

        End Set
    End Property
    Public Property Width() As Single
        Get
            Return 0
        End Get
        Set(ByVal value As Single)

        End Set
    End Property
    ''' <summary>
    ''' Area and Perimeter are not computed from Height and Width; each reads 0 on its own.
    ''' </summary>
    Public Property Area() As Single
        Get
            Return 0
        End Get
        Set(ByVal value As Single)

        End Set
    End Property
    Public Property Perimeter() As Single
        Get
            Return 0
        End Get
        Set(ByVal value As Single)

        End Set
    End Property
    Public Property RockPerimeterOverride() As Single
        Get
            Return 0
        End Get
        Set(ByVal value As Single)

        End Set
    End Property
    ''' <summary>
    ''' No setter; the only members here that take a shape are SetDefaultProfile, whose body is
    ''' empty, and the unused m_Shape field.
    ''' </summary>
    Public ReadOnly Property Shape() As DRIVESHAPE
        Get
            Return Nothing
        End Get
    End Property
    Public Property FrictionType() As Short
        Get
            Return 0
        End Get
        Set(ByVal value As Short)

        End Set
    End Property
    Public Property Velocity() As Single
        Get
            Return 0
        End Get
        Set(ByVal value As Single)

        End Set
    End Property
    Public Property Guid() As System.Guid
        Get
            Return Nothing
        End Get
        Set(ByVal value As System.Guid)

        End Set
    End Property
#End Region

    Private m_Name As String            'Drive name
    Private m_SortOrder As Integer      '// Sort order index for drives
    Private m_Height As Single          'Height/diameter
    Private m_Width As Single           'Width
    Private m_Area As Single            'Airway area M2
    Private m_Perimeter As Single       '// Rock boundary perimeter M
    Private m_RockPerimeterOverride As Single 'override value
    ''' <summary>
    ''' Short, while the Shape property exposes QualaTro.DRIVESHAPE.
    ''' </summary>
    Private m_Shape As Short            'Airway shape
    Private m_FrictionType As Short
    Private m_Velocity As Single        'Velocity
    Private m_Guid As System.Guid
    Public TunnelTypeFlag As Integer
    ''' <summary>
    ''' Shared by all tunnels; being ReadOnly, it can be assigned only in its declaration or a
    ''' Shared constructor.
    ''' </summary>
    Public Shared ReadOnly TunnelTypeFlagCustomPreset As Integer

    Public Sub SetDefaultProfile(ByVal shape As QualaTro.DRIVESHAPE)

    End Sub
    Public Sub SetCustomProfile(ByVal index As Integer)

    End Sub
    ''' <summary>
    ''' Returns 0 whatever SetCustomProfile was given.
    ''' </summary>
    Public Function GetCustomProfileIndex() As Integer
        Return 0
    End Function
    Public Function GetProfileTag() As Integer
        Return 0
    End Function

End Class
Public Class Room

    Public Property Node As Integer
        Get
            Return 0
        End Get
        Set(ByVal value As Integer)

        End Set
    End Property

    ''' <summary>
    ''' Auto-property, so unlike its neighbours it really stores and returns the assigned vector.
    ''' </summary>
    Public Property Offset As SharpDX.Vector3

    ''' <summary>
    ''' Getter returns Nothing, so callers iterating the vertices must check for Nothing first.
    ''' </summary>
    Public Property Vertices() As List(Of System.Drawing.PointF)
        Get
            Return Nothing
        End Get
        Set(value As List(Of System.Drawing.PointF))

        End Set
    End Property

    Public Property Height As Single
        Get
            Return 0
        End Get
        Set(ByVal value As Single)

        End Set
    End Property

    ''' <summary>
    ''' UShort limits the value to 0..65535; it reads 0.
    ''' </summary>
    Public Property PrimaryLayer() As UShort
        Get
            Return 0
        End Get
        Set(ByVal value As UShort)

        End Set
    End Property

    Public Property SecondaryLayer() As UShort
        Get
            Return 0
        End Get
        Set(ByVal value As UShort)

        End Set
    End Property

    ''' <summary>
    ''' Private auto-property that holds a value, yet GetStageBits returns 0 rather than reading it.
    ''' </summary>
    Private Property StageBits As Integer

    Private m_Node As Integer

    Private m_verticies As List(Of System.Drawing.PointF)

    Private m_Height As Single      'Height/diameter
    Private m_PrimaryLayer As UShort
    Private m_SecondaryLayer As UShort

    Public Sub ClearStage()

    End Sub
    ''' <summary>
    ''' Returns True for any index, negative or out of range included.
    ''' </summary>
    Public Function IsInStage(ByVal stageIndex As Integer) As Boolean
        Return True
    End Function
    Public Sub SetStage(ByVal stageNumber As Integer, ByVal include As Boolean)

    End Sub
    Public Function GetStageBits() As Integer
        Return 0
    End Function
    ''' <summary>
    ''' VB names are case-insensitive, so the stageBits parameter hides the StageBits property
    ''' inside this method.
    ''' </summary>
    Public Sub SetStageBits(ByVal stageBits As Integer)

    End Sub
    ''' <summary>
    ''' Like IsInStage, it reports True for any stage number.
    ''' </summary>
    Public Function IsStaged(ByVal currentStage As Integer) As Boolean
        Return True
    End Function

End Class
