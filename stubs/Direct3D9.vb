' Stand-in for SharpDX.Direct3D9 (a renderer and device that is not served here): a plain
' declaration of only the members the parts call; it draws nothing.
Namespace SharpDX.Direct3D9
    Public Class Device
    End Class
    Public Class Texture
    End Class
    Public Enum VertexFormat
        None
    End Enum
End Namespace
