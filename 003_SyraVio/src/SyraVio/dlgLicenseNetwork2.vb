' Declares one class whose only member, a private event-signature handler, has an empty body and
' so does nothing when called.
Namespace SyraVio
Public Class dlgLicenseNetwork2

    Private Sub Form_GotFocus(sender As Object, e As EventArgs)
    End Sub
End Class
End Namespace
