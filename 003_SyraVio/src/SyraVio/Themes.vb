Namespace SyraVio
    Public Class Themes
        Public Shared r As New Themes
        Public CustomDefinitionType As String

        Public Shared Sub SetCustomDefinitionScheme()
        End Sub
    End Class
End Namespace
