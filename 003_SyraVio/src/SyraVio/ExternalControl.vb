Namespace SyraVio
Public Class ExternalControl
    ''' <summary>
    ''' This class enables you to change the color scheme of a LicenseForm.
    ''' </summary>
    ''' <param name="uiString">Decorator Definition Scheme</param>
    Public Shared Sub ChangeUI(ByVal uiString As String)
        ' The custom scheme is set up before its definition type is assigned, and CustomScheme is
        ' raised last.
        Themes.SetCustomDefinitionScheme()
        Themes.Instance.CustomDefinitionType = uiString
        licensing.CustomScheme = True
    End Sub
End Class
End Namespace
