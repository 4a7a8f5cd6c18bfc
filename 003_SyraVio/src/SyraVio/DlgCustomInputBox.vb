' Handlers for a custom input dialog's OK and Cancel clicks, bound by Handles, and a checkbox
' change handler. The checkbox handler has no Handles clause, so it runs only if attached with
' AddHandler. All three bodies are empty.
Namespace SyraVio
Public Class DlgCustomInputBox

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click

    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click

    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
End Class
End Namespace
