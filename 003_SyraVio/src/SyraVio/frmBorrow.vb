' Dialog that maps the checked radio button to a numeric TimerValue and closes with OK, or closes
' with Cancel without touching the value, so callers read TimerValue only after an OK result.
Namespace SyraVio
Public Class frmBorrow
    ''' <summary>
    ''' Keeps the Single default of zero until OK is first pressed, and Cancel never changes it.
    ''' </summary>
    Public TimerValue As Single
    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged

    End Sub

    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged

    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' The buttons are tested in order from one to five. If none of them is checked, the final
        ' branch sets 1095.001.
        If Me.RadioButton1.Checked Then

            TimerValue = 1.002738

        ElseIf Me.RadioButton2.Checked Then
            TimerValue = 7.01917

        ElseIf Me.RadioButton3.Checked Then
            TimerValue = 30.38

        ElseIf Me.RadioButton4.Checked Then
            TimerValue = 3.0

        ElseIf Me.RadioButton5.Checked Then
            TimerValue = 365.38

        Else
            TimerValue = 1095.001

        End If
        ' Setting DialogResult before closing lets a ShowDialog caller tell OK from Cancel.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()

    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

End Class
End Namespace
