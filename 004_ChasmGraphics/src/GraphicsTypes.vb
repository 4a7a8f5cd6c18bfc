' Graphics records that the manager and render windows hold; they are declared here without
' members.
Public Class GraphicsContext
End Class
Public Class Track
End Class
Public Class Arrow
End Class
Public Class Grid
End Class
