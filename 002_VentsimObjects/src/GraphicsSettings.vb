' Declares plain graphics settings holders with no logic of their own. GraphicsSettings groups six
' sub-setting objects as public fields beside boolean flags, integers and colours that carry
' defaults. ColorSettings and BackgroundSettings hold colour values and a few options. Option
' Strict On applies to this whole file, so a value assigned to an Int32, Single or Color member
' here needs an explicit conversion when it would narrow.
Option Strict On
Imports QualaTro
Imports System.Drawing
Public Class GraphicsSettings

    ''' <summary>
    ''' These six are public fields, not properties. Background and Colors are class references and
    ''' stay Nothing until a caller assigns them.
    ''' </summary>
    Public Background As BackgroundSettings
    Public Colors As ColorSettings
    Public Rendering As RenderSettings
    Public Size As SizeSettings
    Public Text As TextSettings
    Public Icons As IconSettings

    Public Property TransparencyFlag As Boolean = True

    Public Property TransparencyOpaque As Int32 = 0

    Public Property ShowAllTextData As Boolean = True

    Public Property SaveMenuVertical As Boolean = True

    Public Property SaveMenuLockTarget As Boolean = True

    Public Property SaveMenuIntercept As Boolean = True

    Public Property ShowAllNodeData As Boolean = True

    Public Property ShowAllArrowData As Boolean = True

    Public Property SaveMenuNoFlow As Boolean = True

    Public Property menuNoFlowR As Boolean = True

    Public Property SaveMenuSelectTransparency As Boolean = True

    Public Property SaveMenuReferenceLock As Boolean = True

    Public Property SaveMenuExclude As Boolean = True

    Public Property DrawMethod As Int32 = 0

    Public Property ShowAllLiveData As Boolean = True

    Public Property DisplayLimit As Boolean = True

    ''' <summary>
    ''' Colour properties without an initializer start as the default Color structure, Color.Empty.
    ''' The booleans above instead start True.
    ''' </summary>
    Public Property VentlogBackColour As System.Drawing.Color

    Public Property VentlogTextColour As System.Drawing.Color

    Public Property LiveViewBackColour As System.Drawing.Color

    Public Property LiveViewTextColour As System.Drawing.Color

    Public Property LabelColorGradient As Boolean = True

    Public Property AnimationSpeed As Int32 = 0
End Class

Public Class ColorSettings
    Public Property GridColour As System.Drawing.Color

    Public Property DataboxColourFront As System.Drawing.Color

    Public Property DataboxColourBack As System.Drawing.Color

    Public Property GridSheet As System.Drawing.Color

    Public Property ColourTextData As System.Drawing.Color

    Public Property ColourTextBackground As System.Drawing.Color

    Public Property ColourTextAirway As System.Drawing.Color

    Public Property ColourTextNode As System.Drawing.Color

    Public Property SelectionColour As System.Drawing.Color

    Public Property Brightness As Single

    ''' <summary>
    ''' Brightness starts at 0 and this flag starts False, unlike the True defaults in
    ''' GraphicsSettings.
    ''' </summary>
    Public Property PrintWhiteBackground As Boolean
End Class

Public Class BackgroundSettings

    Public Property BackgroundColourBottom As Color

    Public Property BackgroundColourTop As Color

    ''' <summary>
    ''' With no initializer, this holds the EnumTexture member whose value is zero.
    ''' </summary>
    Public Property BackgroundPictureType As EnumTexture

    Public Property BackgroundPictureTinting As Boolean = True

End Class
