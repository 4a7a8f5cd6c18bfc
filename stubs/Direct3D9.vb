' Stand-in for SharpDX.Direct3D9 (a renderer and device that is not served here): a plain
' declaration of only the members the parts call; it draws nothing.
Namespace SharpDX.Direct3D9
    Public Class Device
    End Class
    Public Class Texture
        Implements IDisposable
        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class
    Public Class Direct3D
    End Class
    Public Class SwapChain
    End Class
    Public Class Surface
    End Class
    Public Class VertexBuffer
    End Class
    Public Class Material
    End Class
    Public Class Sprite
    End Class
    Public Class Font
    End Class
    <Flags()>
    Public Enum VertexFormat
        None = 0
        Position = 2
        Normal = 16
        Diffuse = 64
        Texture1 = 256
    End Enum
End Namespace
