''' <summary>
''' These settings classes are plain property bags with no defaults. Numbers start at 0, Booleans at
''' False, and strings at Nothing until loaded.
''' </summary>
Public Class IconSettings
    Public Property CustomResistanceShow As String

    Public Property IconTransparency As Boolean
End Class

Public Class SizeSettings

    Public Property ScaleAirway() As Single

    Public Property ConvertContourTolerance() As Single

    Public Property SizeDataText() As Single

    Public Property SizeNodeText() As Single

    Public Property CursorScaleSize() As Single

    Public Property ViewScale() As Single 'use this across the program when scaling ventsim objects against the screen.

    'Font sizes
    Public Property SizeAirwayText() As Single 'size of the airway labels when displayed in the plan view

    Public Property SizeGridSectionText() As Single

    Public Property SizeNodes() As Single

    ''' <summary>
    ''' This is a count, unlike the other Single size values here.
    ''' </summary>
    Public Property MaximumNodes() As Integer

    Public Property SizeIcons() As Single

    Public Property SizeArrows() As Single

    Public Property BoxedTextSizeFactor As Single

End Class

Public Class TextSettings
    Public Property IconResistanceText As Boolean

    Public Property ShowHeatTextWithAirwayText As Boolean

    Public Property IconFanText As Boolean

    ''' <summary>
    ''' Adjust text size and rotate to screen
    ''' </summary>
    Public Property TextScaleRelative As Boolean

    ''' <summary>
    ''' Displays all text in front of other objects
    ''' </summary>
    Public Property TextInFront As Single

    ''' <summary>
    ''' Makes text transparent
    ''' </summary>
    Public Property TextTransparent As Boolean

    ''' <summary>
    ''' This sets the default font used to display text in the plan
    ''' </summary>
    Public Property FontText As String

    Public Property LabelTextToFront As Boolean

End Class

''' <summary>
''' 3D view options. AntiAliasing and View3D_Type take their types from QualaTro.
''' </summary>
Public Class RenderSettings

    Public Property AntiAliasing As QualaTro.TypeAntiAlias
    Public Property TextureExtend As Boolean
    Public Property View3D_Type As QualaTro.TypeView3D
    Public Property PointOfFocusCursor As Boolean
    ''' <summary>
    ''' Separate frame rate caps apply while active and while inactive.
    ''' </summary>
    Public Property MaximumFrameRateActive As Integer
    Public Property MaximumFrameRateInActive As Integer
    Public Property ShowThickLines As Boolean
    Public Property TransparencyDimming As Single
    Public Property BackFaceCulling As Boolean
    Public Property RotationInertia As Boolean
    Public Property RotationDampingAmount As Single
    Public Property HideTextWhileRotating As Boolean


End Class
