' Declares the data types that a VentSimModel holds: colour spectrum state, escapeway and thermal
' flywheel settings, duct heat materials, heat scripts, preset heat sources, rock thermal
' properties and track attributes that group airways by stage. ColorManager and typeTrackAttribute
' both take a VentSimModel when constructed, and ColorManager keeps it in its private _parent
' field. Most properties here return a fixed value (0, True or Nothing), and their setters store
' nothing. State is kept in public fields, auto-implemented properties or private backing fields.
' Of the properties with explicit accessors, typePresetHeat.Guid is the only one that writes and
' reads its backing field.
#Region "Option Definitions"
Option Strict On
Option Explicit On
Option Infer On
#End Region

#Region "Imports Statements"
Imports QualaTro
Imports System.Runtime.InteropServices
Imports Microsoft.Win32
Imports System.ComponentModel
Imports SharpDX
Imports System.Drawing.Printing
Imports System.Drawing.Drawing2D
#End Region

''' <summary>
''' Holds per-model colouring state: the active spectrum, the hidden and displayed colour flags, and
''' the spectrum bounds.
''' </summary>
Public Class ColorManager
    ''' <summary>
    ''' Set only by the constructor. ByRef on the constructor parameter lets the callee reassign the
    ''' caller's variable, but only the reference is copied into this field.
    ''' </summary>
    Dim _parent As VentSimModel

    Dim _menuDataPos As Integer
    Dim _transparencyFlag As Boolean
    Dim _transparencyOpaque As Integer
    Public hideColour As ModifiedArray(Of Boolean)
    Public showOnDisplay As ModifiedArray(Of Integer)

    Public activeColorSpectrum() As System.Drawing.Point
    Public thisWindow As Integer

    Dim _minSpectrumVal As Integer
    Dim _maxSpectrumVal As Integer

    ''' <summary>
    ''' Binds the manager to its model. This is the only place _parent is assigned.
    ''' </summary>
    Public Sub New(ByRef model As VentSimModel)
        _parent = model
    End Sub
    ''' <summary>
    ''' The getter does not read _parent, so the model passed to New is reachable only inside the
    ''' class.
    ''' </summary>
    Public Property Parent As VentSimModel
        Get
            Return Nothing
        End Get
        Set(value As VentSimModel)
        End Set
    End Property

    Public Property menuDataPos() As Integer
        Get
            Return 0
        End Get
        Set(value As Integer)
        End Set
    End Property
    Public Property TransparencyFlag() As Boolean
        Get
            Return True
        End Get
        Set(value As Boolean)
        End Set
    End Property
    Public Property TransparencyOpaque() As Integer
        Get
            Return 0
        End Get
        Set(value As Integer)
        End Set
    End Property

    ''' <summary>
    ''' Returns Nothing, so callers that expect a copy must check for a null result before using it.
    ''' </summary>
    Function Clone() As ColorManager
        Return Nothing
    End Function
    Sub Reset()

    End Sub
    Public Property ColorIndex As Integer
        Get
            Return 0
        End Get
        Set(value As Integer)
        End Set
    End Property


    ''' <summary>
    ''' Returns Nothing for every colorIndex, so code that indexes the resulting Point array must
    ''' handle a null array.
    ''' </summary>
    Public Function MakeNewColorSpectrum(colorIndex As Integer) As System.Drawing.Point()
        Return Nothing
    End Function

    Private Function ColorFromValue(c As Double) As System.Drawing.Point
        Return Nothing
    End Function


    Private Function ColorFromSingle(c As Single) As System.Drawing.Point
        Return Nothing

    End Function

    ''' <summary>
    ''' The result is a Single array of Nothing. Callers reading elements from it need a null check.
    ''' </summary>
    Function ColorScaleBounded(low As Integer, high As Integer, ColorIndex As Integer) As Single()
        Return Nothing
    End Function


    Private Function GetColorIndexes() As QualaTro.ColorIndexes
        Return Nothing
    End Function


    Function RoomPaintColor(index As Integer) As System.Drawing.Point
        Return Nothing
    End Function

    ''' <summary>
    ''' The return type is Integer, so VB converts Nothing to 0. For example, GetActiveColour(3)
    ''' yields 0.
    ''' </summary>
    Function GetActiveColour(colourType As Integer) As Integer
        Return Nothing
    End Function


    ''' <summary>
    ''' Like RoomPaintColor, this returns the default Point for any index, because Nothing converts
    ''' to a Point with X = 0 and Y = 0.
    ''' </summary>
    Function AirwayPaintColor(index As Integer) As System.Drawing.Point
        Return Nothing
    End Function

End Class

''' <summary>
''' Parameter bundle for escapeway searches. Each property reads back as 0 whatever value was
''' assigned.
''' </summary>
Public Class EscapewaySettings
    Public Property SearchIterations As Integer
        Get
            Return 0
        End Get
        Set(value As Integer)
        End Set
    End Property
    Public Property STEL As Single
        Get
            Return 0
        End Get
        Set(value As Single)
        End Set
    End Property
    Public Property TWA As Single
        Get
            Return 0
        End Get
        Set(value As Single)
        End Set
    End Property
    Public Property SmokeFactor As Single
        Get
            Return 0
        End Get
        Set(value As Single)
        End Set
    End Property
    Public Property ClimbRate As Single
        Get
            Return 0
        End Get
        Set(value As Single)
        End Set
    End Property
    Public Property WalkRate As Single
        Get
            Return 0
        End Get
        Set(value As Single)
        End Set
    End Property
End Class

''' <summary>
''' Parameter bundle for the thermal flywheel settings. The Single properties read back as 0 and
''' CopyToStandard reads back as True.
''' </summary>
Public Class ThermalFlyWheelSettings
    Public Property flyDBMin As Single
        Get
            Return 0
        End Get
        Set(value As Single)
        End Set
    End Property
    Public Property flyWBMin As Single
        Get
            Return 0
        End Get
        Set(value As Single)
        End Set
    End Property
    Public Property flyDBMax As Single
        Get
            Return 0
        End Get
        Set(value As Single)
        End Set
    End Property
    Public Property flyWBMax As Single
        Get
            Return 0
        End Get
        Set(value As Single)
        End Set
    End Property
    Public Property AutoVariance As Single
        Get
            Return 0
        End Get
        Set(value As Single)
        End Set
    End Property
    Public Property CycleTime As Single
        Get
            Return 0
        End Get
        Set(value As Single)
        End Set
    End Property
    Public Property WarmestMonth As Months
        Get
            Return Nothing
        End Get
        Set(value As Months)
        End Set
    End Property
    Public Property CopyToStandard As Boolean
        Get
            Return True
        End Get
        Set(value As Boolean)
        End Set
    End Property
    Public Property WinterDB As Single
        Get
            Return 0
        End Get
        Set(value As Single)
        End Set
    End Property
    Public Property WinterWB As Single
        Get
            Return 0
        End Get
        Set(value As Single)
        End Set
    End Property
    Public Property SummerDB As Single
        Get
            Return 0
        End Get
        Set(value As Single)
        End Set
    End Property
    Public Property SummerWB As Single
        Get
            Return 0
        End Get
        Set(value As Single)
        End Set
    End Property

    ''' <summary>
    ''' Declared as Single, so the returned Nothing becomes 0.0. For example, seasonalTemperature(7,
    ''' 10, 30) returns 0, not a value between tMin and tMax.
    ''' </summary>
    Function seasonalTemperature(currentMonth As Integer, tMin As Single, tMax As Single) As Single
        Return Nothing
    End Function
End Class

''' <summary>
''' The layer values live in public fields, while Guid has accessors that neither read nor write
''' _guid.
''' </summary>
Public Class TypeDuctHeatMaterialProperties
    Private _guid As Guid
    Public Property Guid As Guid
        Get
            Return Nothing
        End Get
        Set(value As Guid)
        End Set
    End Property

    Public Name As String
    Public SortOrder As Single

    Public Thickness As Single
    Public ThermalConductivity As Single
    Public InsulationThickness As Single
    Public InsulationThermalConductivity As Single
End Class

''' <summary>
''' The Clone method below returns Object, so callers must cast it back to typeHeatScript.
''' </summary>
Public Class typeHeatScript
    Implements ICloneable

    Public name As String
    Public comment As QualaTro.TypeStringFileSafe
    Public sort As Single
    Public index As Integer

    Private _guid As Guid
    Dim _ventFireType As Integer
    Public Property Guid As Guid
        Get
            Return Nothing
        End Get
        Set(value As Guid)
        End Set
    End Property

    ''' <summary>
    ''' Leaves every field at its default: name is Nothing, sort is 0 and index is 0.
    ''' </summary>
    Public Sub New()
    End Sub

    ''' <summary>
    ''' The arguments are not copied into name or index, so this overload leaves the same state as
    ''' the parameterless one.
    ''' </summary>
    Public Sub New(ByVal newName As String, ByVal newIndex As Integer)
    End Sub

    Public Function eventNames() As String
        Return Nothing
    End Function

    Public Overrides Function ToString() As String
        Return Nothing
    End Function

    Public Function Clone() As Object Implements ICloneable.Clone
        Return Nothing
    End Function

    ''' <summary>
    ''' An auto-implemented property with real storage. It starts as Nothing until a list is
    ''' assigned, so add items only after setting it.
    ''' </summary>
    Public Property Events As List(Of typeHeatEvent)


    ''' <summary>
    ''' Returns 0 without reading _ventFireType.
    ''' </summary>
    Public ReadOnly Property ventFireType As Integer
        Get
            Return 0
        End Get
    End Property

    ''' <summary>
    ''' Pairs with BuildFromClipboard below. That method takes the string form and currently changes
    ''' no fields.
    ''' </summary>
    Public Function CopyToClipboard() As String
        Return Nothing
    End Function

#Region "Clipboard Copy"

    Public Sub BuildFromClipboard(ByVal clipVal As String)
    End Sub

#End Region

End Class

''' <summary>
''' The Serializable attribute lets binary formatters persist every field, including the private
''' backing fields below.
''' </summary>
<Serializable()>
Public Class typePresetHeat
    Private _name As String
    Private _Heat As TypeHeatSource
    Private _SortOrder As Single
    Private _Icon As Integer
    Private _Comment As String
    Private _guid As Guid

    Public Property Name() As String
        Get
            Return Nothing
        End Get
        Set(ByVal Value As String)
        End Set
    End Property

    Public Property Heat() As TypeHeatSource
        Get
            Return Nothing
        End Get
        Set(ByVal Value As TypeHeatSource)
        End Set
    End Property

    Public Property SortOrder() As Single
        Get
            Return 0
        End Get
        Set(ByVal Value As Single)
        End Set
    End Property

    Public Property Icon() As Integer
        Get
            Return 0
        End Get
        Set(ByVal Value As Integer)
        End Set
    End Property

    Public Property Comment() As String
        Get
            Return Nothing
        End Get
        Set(ByVal Value As String)
        End Set
    End Property

    ''' <summary>
    ''' The only property in this class with working storage: a value assigned here is returned
    ''' unchanged by the next get.
    ''' </summary>
    Public Property Guid As Guid
        Get
            Return _guid
        End Get
        Set(value As Guid)
            _guid = value
        End Set
    End Property

    ''' <summary>
    ''' Returns Nothing rather than the current instance.
    ''' </summary>
    Public ReadOnly Property myobject() As typePresetHeat
        Get
            Return Nothing
        End Get
    End Property

    Public Sub New()
    End Sub
End Class


''' <summary>
''' Holds one rock type's thermal inputs. Units are given by the Description attributes, which
''' property grids display through System.ComponentModel.
''' </summary>
Public Class TypeRockProperties
    Private _guid As Guid
    Public name As String
    Public mergeIndex As Short
    Public sortOrder As Integer

    Public Property Guid As Guid
        Get
            Return Nothing
        End Get
        Set(value As Guid)
        End Set
    End Property

    ''' <summary>
    ''' These public fields sit beside the properties of similar names. The properties below neither
    ''' read nor write them, so values set through one route are not seen through the other.
    ''' </summary>
    Public _kr As Double
    Public _gGrad As Double
    Public _gTemp As Double
    Public _Cr As Double
    Public _pr As Double

    <Description("density of rock kg/m3")> _
    Public Property Pr() As Double
        Get
            Return 0
        End Get
        Set(value As Double)
        End Set
    End Property

    ''' <summary>
    ''' Read-only and always 0. It takes no input from kr, Pr or Cr.
    ''' </summary>
    Public ReadOnly Property alpha() As Double
        Get
            Return 0
        End Get
    End Property

    <Description("specific heat rock J/kg K)")> _
    Public Property Cr() As Double
        Get
            Return 0
        End Get
        Set(value As Double)
        End Set
    End Property

    <Description("geothermal gradient C/m)")> _
    Public Property Geothermal() As Double
        Get
            Return 0
        End Get
        Set(value As Double)
        End Set
    End Property

    <Description("geothermal surface C)")> _
    Public Property GeoSurfaceTemp() As Double
        Get
            Return 0
        End Get
        Set(value As Double)
        End Set
    End Property

    <Description("thermal conductivity of rock W/(mC)")> _
    Public Property kr() As Double
        Get
            Return 0
        End Get
        Set(value As Double)
        End Set
    End Property

End Class


''' <summary>
''' The Serializable, IComparable and ICloneable implementations let instances be persisted, sorted
''' and copied.
''' </summary>
<Serializable()>
Public Class typeTrackAttribute
    Implements IComparable, ICloneable

    Dim _myModel As VentSimModel

    ''' <summary>
    ''' Browsable(False) hides the property from property grids, and Friend limits access to this
    ''' assembly.
    ''' </summary>
    <Browsable(False)>
    Friend Property myModel As VentSimModel
        Get
            Return Nothing
        End Get
        Set(value As VentSimModel)
        End Set
    End Property

    Dim _Guid As Guid
    Dim _name As String
    Public sortOrder As Single

    ''' <summary>
    ''' trackAirways holds object references, while trackAirwayGUID holds identifiers. This pairing
    ''' lets the track be rebuilt by Guid after loading.
    ''' </summary>
    Public trackPresets As List(Of typeTrackMachine)
    Public trackAirways As List(Of Airway)
    Public trackAirwayGUID As List(Of Guid)
    Public active As Boolean
    Public color As System.Drawing.Color

    Public countHeatTrackkW As Double
    Public moistureHeatTrack As Double
    Public countHeatTrackDieselkW As Double

    ''' <summary>
    ''' _stage is public, while _stageBits is private and exposed only through GetStageBits and
    ''' SetStageBits.
    ''' </summary>
    Public _stage As Integer
    Private _stageBits As Integer

    Public airwayIndexes As List(Of Integer)

    ''' <summary>
    ''' The model argument is not stored, so myModel stays unset until Bind or the property is used.
    ''' </summary>
    Public Sub New(ByRef model As VentSimModel)
    End Sub
    ''' <summary>
    ''' Nothing converts to 0, which reports every pair as equal. Sorting a list of these therefore
    ''' leaves their relative order unspecified.
    ''' </summary>
    Public Function CompareTo(ByVal obj As Object) As Integer Implements System.IComparable.CompareTo
        Return Nothing
    End Function

    Public Overloads Property Guid As Guid
        Get
            Return Nothing
        End Get
        Set(value As Guid)
        End Set
    End Property

    Public Overloads Property name() As String
        Get
            Return Nothing
        End Get
        Set(ByVal Value As String)
        End Set
    End Property

    Public Sub ClearStage()
    End Sub

    ''' <summary>
    ''' Returns True for any stageIndex, including negative values or values past the last stage.
    ''' </summary>
    Public Function IsInStage(ByVal stageIndex As Integer) As Boolean
        Return True
    End Function

    Public Sub SetStage(ByVal stageNumber As Integer, ByVal include As Boolean)
    End Sub

    ''' <summary>
    ''' result is passed ByRef, so the method may replace the caller's array reference as well as
    ''' read it.
    ''' </summary>
    Public Sub SetAllStages(ByRef result() As Integer)
    End Sub

    Public Function GetStageBits() As Integer
        Return Nothing
    End Function

    Public Sub SetStageBits(ByVal bits As Integer)
    End Sub

    Public Function IsStaged() As Boolean
        Return True
    End Function

    Public Property Selected As Boolean
        Get
            Return True
        End Get
        Set(value As Boolean)
        End Set
    End Property

    Public Sub Bind(ByVal om As VentSimModel)
    End Sub

    ''' <summary>
    ''' By default this covers only the current stage, and flush is False.
    ''' </summary>
    Public Function GetAirways(ByVal om As VentSimModel, Optional ByVal CurrentStageOnly As Boolean = True, Optional ByVal flush As Boolean = False) As List(Of Airway)
        Return Nothing
    End Function

    ''' <summary>
    ''' CurrentStageOnly defaults to True, matching GetAirways.
    ''' </summary>
    Public Sub ClearAirways(ByVal om As VentSimModel, Optional ByVal CurrentStageOnly As Boolean = True)
    End Sub

    Public Overrides Function ToString() As String
        Return Nothing
    End Function

    ''' <summary>
    ''' Returns Object per ICloneable. Here it is Nothing, so a DirectCast to typeTrackAttribute
    ''' yields Nothing rather than a copy.
    ''' </summary>
    Public Function Clone() As Object Implements ICloneable.Clone
        Return Nothing
    End Function
End Class
