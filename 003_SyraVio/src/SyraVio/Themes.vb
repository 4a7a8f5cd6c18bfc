Namespace SyraVio
    Public Class Themes
        ''' <summary>
        ''' One shared instance, created with the type, so every caller reads the same
        ''' CustomDefinitionType.
        ''' </summary>
        Public Shared Instance As New Themes
        Public CustomDefinitionType As String

        Public Shared Sub SetCustomDefinitionScheme()
        End Sub
    End Class
End Namespace
