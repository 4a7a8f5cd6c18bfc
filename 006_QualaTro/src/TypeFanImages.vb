' Stores, for a fan, a curve picture together with the rectangles and min/max limits that relate
' regions of that picture to curve data, and flags logQ, logP, logEff and logPower for logarithmic
' scaling. All state is public fields, and light_noduct is one Shared instance reachable without
' an object.
Imports System.Drawing
Imports System
Imports System.Math
Imports System.Runtime.CompilerServices

#Region "set additionally required if fan defined"
<Serializable()> _
Public Class TypeFanImages
    Public imagePointerID As Integer
    Public curvePicture As Image
    Public curvePictureParameters As RectangleF
    Public curvePictureParametersPower As RectangleF
    Public curvePictureParametersEfficiency As RectangleF
    Public croppedFraction As RectangleF
    Public selectedFraction As RectangleF
    Public curveDataLimitsMax As Point4F
    Public curveDataLimitsMin As Point4F
    Public logQ As Boolean
    Public logP As Boolean
    Public logEff As Boolean
    Public logPower As Boolean
    Public Shared light_noduct As TypeFanImages
    Public Function toDataString() As String

    End Function
    Public Sub FromFileString(fileString() As String)

    End Sub

End Class
#End Region
