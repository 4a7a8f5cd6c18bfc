''' <summary>
''' PipeWidget object
''' </summary>
Public Class Pipes

    Public Parent As VentSimModel
    Public Design As PipeDesign
    Public Output As PipeOutput

    ''' <summary>
    ''' link (pipe) widget
    ''' </summary>
    ''' <param name="model"></param>
    Public Sub New(ByRef model As VentSimModel)
        ' Parent is set before Design and Output are built, and both receive this pipe, so
        ' every part is tied to the same owner.
        Parent = model
        Design = New PipeDesign(Me)
        Output = New PipeOutput(Me)
    End Sub

End Class
