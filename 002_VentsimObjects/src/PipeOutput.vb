''' <summary>
''' pipe(airway) output values
''' </summary>
Public Class PipeOutput

    ''' <summary>
    ''' TrueP0 and TrueP1 share one declaration and type. They are separate from the derived P0
    ''' and P1 in PipeDesign.
    ''' </summary>
    Public TrueP0, TrueP1 As QualaTro.vectordbl3

    Public Flow As Flow
    Public Pressure As Pressure

    ''' <summary>
    ''' output
    ''' </summary>
    Public Sub New(ByRef pipe As Pipes)
        ' Flow and Pressure receive the pipe itself, not this output object, so they reach the
        ' pipe directly.
        Me.Flow = New Flow(pipe)
        Me.Pressure = New Pressure(pipe)
        Me.Parent = pipe
    End Sub

    Friend Property Parent As Pipes

End Class
