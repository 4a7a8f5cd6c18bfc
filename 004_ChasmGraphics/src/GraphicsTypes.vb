' Graphics records that the manager and render windows hold; the renderer that would fill them is
' not part of this library's jobs, so they carry no members.
Public Class GraphicsContext
End Class
Public Class Track
End Class
Public Class Arrow
End Class
Public Class Grid
End Class
