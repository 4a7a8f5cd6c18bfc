' Activation dialog with three paths. The link label fills the activation box with a USB request
' built from the drive ID and the chosen licence number. The request button builds a production
' request from the entered code and the assembly's product name and version, then copies it to the
' clipboard. The activate button sends the code and email to the activation service. A successful
' activation ends by running the OK handler, which copies the activation box text and closes the
' dialog.
Namespace SyraVio
Public Class dlgUsbLicenseRequest
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click

        Dim path As String
#If bUseDongle Then
        path = LicenseSettings.GetUSBRoot
#Else
        path = ""


#End If
        ' The clipboard is emptied first so a blank activation box leaves nothing stale behind,
        ' and SetText is reached only with non-empty text.
        Clipboard.Clear()
        If Me.TxtBoxActivation.Text <> "" Then Clipboard.SetText(Me.TxtBoxActivation.Text)

            MsgBox("Please send the activation request file to Priveno Systems to obtain your activation code")

        Me.Close()

    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object,
                                       ByVal e As System.EventArgs) Handles LinkLabel1.LinkClicked
        ' The request pairs the drive ID with the licence number picked in the numeric box. The
        ' result goes into the activation box, and the OK handler later copies it from there.
        Dim id As String = GetHDD_ID
        Me.TxtBoxActivation.Text =  NewDLL.Activation.CreateUsbRequest(id,
            nmLicNumber.Value, "")

    End Sub

    Private Sub btnRequest_Click(ByVal sender As System.Object,
                                 ByVal e As System.EventArgs) Handles btnRequest.Click
        Dim ms As String
        Dim path As String


        ms = Me.txtBoxCode.Text

#If bUseDongle Then
        path = LicenseSettings.GetUSBRoot
#Else
        path = ""
#End If

        Dim n As System.Reflection.AssemblyName
        n = System.Reflection.Assembly.GetExecutingAssembly().GetName

        ' Both values come from the assembly that holds this dialog: the version from its name,
        ' the product string from its AssemblyProductAttribute.
        Dim sVersion As String = n.Version.ToString

        Dim ver As String = CType(System.Reflection.AssemblyProductAttribute.
            GetCustomAttribute(System.Reflection.Assembly.GetExecutingAssembly, GetType(System.Reflection.AssemblyProductAttribute)), System.Reflection.AssemblyProductAttribute).Product

        Dim mesg As String = NewDLL.Activation.CreateProductionRequest(ms, "Production",
            ver,
            GetHDD_ID, sVersion)

        MsgBox("Please send the activation request to Priveno Systems to obtain your activation code",
               MsgBoxStyle.OkOnly Or MsgBoxStyle.Information)
        ' The request is both shown in the write box and put on the clipboard, so it can be pasted
        ' straight into a message.
        Me.txtWriteBox.Text = mesg
        Clipboard.Clear()
        Clipboard.SetText(mesg)


    End Sub

    Private Sub btnActivate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnActivate.Click
        Dim ms As String
        Dim path As String
        Dim email As String
        email = Me.txtEmail.Text
        ' Activation stops here until an email address is given, but the code box itself may still
        ' be empty.
        If email.Length = 0 Then
            MsgBox("Please enter your email address in the Email address box.", MsgBoxStyle.OkOnly Or MsgBoxStyle.Exclamation)

            Exit Sub
        End If
        ms = Me.txtBoxCode.Text

        Dim activationCode As String = ""

        ' Length is an Integer read as a Boolean, so any non-zero length gets trimmed. An empty
        ' box leaves activationCode as the empty string.
        If ms.Length Then activationCode = ms.Trim()

        Dim outcome As ActivationOutcomes
        Dim kWorked As Boolean = False
        kWorked = ActivationService.ActivateProduct(activationCode, outcome, "", email)

        ' Only ServerDown and Activated get their own messages, and every other outcome falls
        ' through to the generic failure text.
        If outcome = ActivationOutcomes.ServerDown Then
            MsgBox("Cannot authorize now, most likely because the activation server is down for maintenance.  Please try again later", MsgBoxStyle.OkOnly Or MsgBoxStyle.Exclamation)
        ElseIf outcome = ActivationOutcomes.Activated Then
            MsgBox("Product has been successfully activated.  You can re-start the application to use all of its licensed capabilities.", MsgBoxStyle.OkOnly Or MsgBoxStyle.Information)

            ' Reusing the OK handler with Nothing arguments copies the activation box text and
            ' closes the dialog. The handler never reads its arguments.
            Me.Button1_Click(Nothing, Nothing)
        Else
            MsgBox("Unrecognized input -could not activate product.  Please check your activation code.")
        End If

    End Sub

    Private Sub OptComputer_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OptComputer.CheckedChanged

    End Sub

    Private Sub optUSB_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optUSB.CheckedChanged

    End Sub

End Class
End Namespace
