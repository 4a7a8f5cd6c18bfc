Imports QualaTro

Public Class Part006_CoverageTests
    <Fact>
    Public Sub GetCodeThenSetCodeGivesBackTheSameSections()
        Dim saved As New TypeTemplate With {.Presets = True, .Fan = True, .Units = True, .IconPictures = True}
        Dim code As Long = saved.GetCode()
        ' Each section set adds its own power of two, so the four chosen here sum to one code.
        ' SetCode splits that code back without turning on any unset section.
        Assert.Equal(16384L + 1024L + 64L + 1L, code)
        Dim loaded As New TypeTemplate
        loaded.SetCode(code)
        Assert.True(loaded.Presets AndAlso loaded.Fan AndAlso loaded.Units AndAlso loaded.IconPictures)
        Assert.False(loaded.Layers OrElse loaded.Colour OrElse loaded.Sensors OrElse loaded.Coordinates)
    End Sub
End Class
