Imports System.Drawing
''' <summary>
''' Contains a 3-way relationship between an icon's position (time)
''' the icon's type (detailed at global level)
''' the icon's colour (essential for 3D ablation)
''' </summary>
<Serializable()>
Public Structure IconList
    ''' <summary>
    ''' Being a Structure, an entry read from a List is a copy, so setting its fields leaves the
    ''' stored entry unchanged.
    ''' </summary>
    Public iType As iconTypes
    Public colour As Color
    Public position As Single
    Public Sub New(_iType As iconTypes, _colour As Color, _position As Single)
        iType = _iType
        colour = _colour
        position = _position
    End Sub
End Structure
