Imports System.IO
Imports System.Reflection
Imports System.Windows.Forms
Imports SyraVio
Imports SyraVio.Licensing

' Part 003: the start at the licence gate (P1), the activation dialog (P2-P5), the borrow dialog
' (P6) and the licence manager's edition and date checks (P7). The dialog tests drive the real
' forms on the test thread; a timer on that thread answers each message box they open.
<CollectionDefinition("Part003 forms", DisableParallelization:=True)>
Public Class Part003Forms
End Class

Friend Module Part003Driver
    ''' <summary>Runs act and returns the text of each message box it opened (each is closed).</summary>
    Function Answered(act As Action) As List(Of String)
        Dim said As New List(Of String)
        ' A Windows Forms timer ticks on this thread only while a message loop runs. So it fires
        ' inside the modal loop of any message box that act opens, closes that box and lets act go
        ' on. Disposing the timer at End Using stops further ticks.
        Using t As New Timer With {.Interval = 50}
            AddHandler t.Tick, Sub()
                                   ' ToList takes a snapshot because closing a form removes it
                                   ' from Application.OpenForms during the loop. The Modal filter
                                   ' leaves the non-modal dialog under test open.
                                   For Each box In Application.OpenForms.OfType(Of Form).Where(Function(f) f.Modal).ToList()
                                       box.Close()
                                       ' The text is read from the private msgbox_text field by
                                       ' reflection. A modal form without that field adds Nothing
                                       ' to the list.
                                       said.Add(CStr(box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)?.GetValue(box)))
                                   Next
                               End Sub
            ' The timer starts before act, so the first box act opens is already covered; if act
            ' opens none, the list comes back empty.
            t.Start()
            act()
        End Using
        Return said
    End Function

    ''' <summary>
    ''' Show rather than ShowDialog returns at once, so the test can set fields and click buttons on
    ''' the live form; the caller's Using disposes it.
    ''' </summary>
    Function ShownDialog() As dlgUsbLicenseRequest
        Dim dlg As New dlgUsbLicenseRequest()
        dlg.Show()
        Return dlg
    End Function
End Module

''' <summary>
''' The collection disables parallel runs, so these classes do not overlap on the clipboard, the
''' open-forms list or the file in the base folder.
''' </summary>
<Collection("Part003 forms")>
Public Class Part003_Start
    <Fact>
    Sub StartRefusesAbsentOrAnyLicenceTextAndOpensActivation()
        Dim licenceFile = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "ventsim.dat")
        Try
            ' There are two cases: Nothing means no file at all, and the other writes a key-shaped
            ' line plus a new GUID, so the text differs on every run.
            For Each content In {Nothing, "A1B2-C3D4-E5F6-0789" & vbCrLf & Guid.NewGuid().ToString()}
                If content Is Nothing Then File.Delete(licenceFile) Else File.WriteAllText(licenceFile, content)
                Dim opened As Form = Nothing
                Using t As New Timer With {.Interval = 50}
                    ' In a single-line If, both statements after Then run only when a form is
                    ' open. The first open form is recorded and closed so that Main can return.
                    AddHandler t.Tick, Sub()
                                           Dim f = Application.OpenForms.OfType(Of Form).FirstOrDefault()
                                           If f IsNot Nothing Then opened = f : f.Close()
                                       End Sub
                    t.Start()
                    ' Main runs on this thread, so the timer only ticks while the form Main shows
                    ' runs its message loop.
                    Startup.StartupInitializer.Main()
                End Using
                Assert.IsType(Of dlgUsbLicenseRequest)(opened)
                Assert.False(Globals.AppState.LicenseManager.LocalLicenseRead())
            Next
        Finally
            ' Removing the file in Finally keeps a failed case from leaving it for later tests.
            File.Delete(licenceFile)
        End Try
    End Sub
End Class

<Collection("Part003 forms")>
Public Class Part003_ActivationDialog
    <Fact>
    Sub EveryControlIsOnTheFormAndInsideItsGroup()
        Using dlg = ShownDialog()
            Assert.True(dlg.OK_Button.Visible)
            Assert.Same(dlg, dlg.OK_Button.FindForm())
            For Each c As Control In {dlg.btnActivate, dlg.txtWriteBox, dlg.txtEmail, dlg.lblEmail, dlg.LinkLabel1}
                ' Bottom is in the parent's coordinates, so with GroupBox2 as parent this checks
                ' that the control is not cut off at the group's lower edge; the name labels a
                ' failure.
                Assert.True(c.Bottom <= dlg.GroupBox2.ClientSize.Height, c.Name)
            Next
        End Using
    End Sub

    <Fact>
    Sub RequestActivationShowsAndCopiesRequestOfCodeProductVersionDisk()
        Using dlg = ShownDialog()
            dlg.txtBoxCode.Text = "CODE-7"
            Dim said = Answered(AddressOf dlg.btnRequest.PerformClick)
            Dim version = GetType(dlgUsbLicenseRequest).Assembly.GetName().Version.ToString()
            ' The expected text comes from the same library call with the code, the fixed edition
            ' and product strings, the disk id and the assembly version. The test therefore checks
            ' the dialog's inputs and their order, not the request format.
            Dim expected = NewDLL.Activation.CreateProductionRequest("CODE-7", "Production", "SyraVio", GetHDD_ID(), version)
            Assert.Equal(expected, dlg.txtWriteBox.Text)
            Assert.Equal(expected, Clipboard.GetText())
            Assert.Equal(1, said.Count)
        End Using
    End Sub

    <Fact>
    Sub UsbLinkFillsRequestFromDiskIdAndLicenceNumber()
        Using dlg = ShownDialog()
            dlg.nmLicNumber.Value = 20000123
            ' OnLinkClicked is protected, so reflection raises LinkClicked for the first link as a
            ' user click would.
            GetType(LinkLabel).GetMethod("OnLinkClicked", BindingFlags.NonPublic Or BindingFlags.Instance).
                Invoke(dlg.LinkLabel1, {New LinkLabelLinkClickedEventArgs(dlg.LinkLabel1.Links(0))})
            Assert.Equal(NewDLL.Activation.CreateUsbRequest(GetHDD_ID(), 20000123D, ""), dlg.TxtBoxActivation.Text)
        End Using
    End Sub

    <Fact>
    Sub ActivateShowsTheServersRefusal()
        Using dlg = ShownDialog()
            ' A non-empty address gets past the email check, so the click goes on to the
            ' activation request; the refusal is expected as the only message.
            dlg.txtEmail.Text = "user@site"
            Dim said = Answered(AddressOf dlg.btnActivate.PerformClick)
            Assert.Equal({"Cannot authorize now, most likely because the activation server is down for maintenance.  Please try again later"}, said)
        End Using
    End Sub

    <Fact>
    Sub ActivateRefusesEmptyEmail()
        Using dlg = ShownDialog()
            dlg.txtEmail.Text = ""
            Dim said = Answered(AddressOf dlg.btnActivate.PerformClick)
            Assert.Equal({"Please enter your email address in the Email address box."}, said)
        End Using
    End Sub

    <Theory>
    <InlineData("REQUEST 1")>
    <InlineData("")>
    Sub CloseCopiesRequestBoxShowsMessageAndCloses(request As String)
        Using dlg = ShownDialog()
            dlg.TxtBoxActivation.Text = request
            Dim said = Answered(AddressOf dlg.OK_Button.PerformClick)
            Assert.Equal(request, Clipboard.GetText())
            Assert.Equal({"Please send the activation request file to Priveno Systems to obtain your activation code"}, said)
            Assert.False(dlg.Visible)
        End Using
    End Sub
End Class

<Collection("Part003 forms")>
Public Class Part003_BorrowDialog
    ''' <summary>Shows the dialog, picks a period, clicks a button; a dialog still open after
    ''' that is ended with Abort so that the test fails instead of hanging.</summary>
    Private Shared Function Borrow(pick As Integer, cancel As Boolean, ByRef days As Single) As DialogResult
        Using f As New frmBorrow(), t As New Timer With {.Interval = 50}
            Dim ticks = 0
            AddHandler t.Tick, Sub()
                                   ticks += 1
                                   ' Setting DialogResult on a modal form closes it. Return skips
                                   ' the picking and clicking on every tick after the first.
                                   If ticks > 1 Then f.DialogResult = DialogResult.Abort : Return
                                   ' The radio is found by name among the form's direct controls,
                                   ' e.g. pick 3 looks up RadioButton3; pick 0 keeps the default
                                   ' choice.
                                   If pick > 0 Then CType(f.Controls("RadioButton" & pick), RadioButton).Checked = True
                                   If cancel Then f.Cancel_Button.PerformClick() Else f.OK_Button.PerformClick()
                               End Sub
            t.Start()
            Dim result = f.ShowDialog()
            ' TimerValue is read after the form closes but before the Using disposes it.
            days = f.TimerValue
            Return result
        End Using
    End Function

    <Theory>
    <InlineData(1, 1.002738)>
    <InlineData(2, 7.01917)>
    <InlineData(3, 30.38)>
    <InlineData(4, 3.0)>
    <InlineData(5, 365.38)>
    <InlineData(6, 1095.001)>
    Sub BorrowSetsDaysOfPeriodAndReturnsOK(pick As Integer, expected As Double)
        Dim days As Single
        Assert.Equal(DialogResult.OK, Borrow(pick, False, days))
        ' Values are compared at four decimal places, so the Single result and the Double
        ' expectation are both rounded: 1.002738 and its Single value both round to 1.0027.
        Assert.Equal(expected, days, 4)
    End Sub

    <Fact>
    Sub CancelReturnsCancel()
        ' A literal passed ByRef goes in as a temporary, so the days value is dropped and only the
        ' result is checked.
        Assert.Equal(DialogResult.Cancel, Borrow(2, True, 0))
    End Sub

    <Fact>
    Sub InputBoxIsReleasedWhenDisposed()
        Dim box As New DlgCustomInputBox
        box.Dispose()
        Assert.True(box.IsDisposed)
    End Sub
End Class

Public Class Part003_LicenceManager
    Private Shared Function Manager(type As String, Optional version As String = Nothing) As ClsLicenseManager
        Dim m As New ClsLicenseManager("owner", "", 1, 9)
        m.CurrentLicense = New License With {.LicenseType = type, .VersionType = version}
        Return m
    End Function

    <Fact>
    Sub ChecksReadTheLicenceTheCallerFills()
        Dim m = Manager("EDUCATIONAL", "DEMO_STANDARD")
        m.CurrentLicense.SiteName = "North shaft"
        m.CurrentLicense.MaintenancePeriod = 365
        ' The licence was issued 100 days ago with a 365-day period, so DaysToGo is 365 - 100 =
        ' 265.
        m.CurrentLicense.ChasmIssueDate = Date.UtcNow.AddDays(-100)
        ' Day 10 exists in every month, so this date and the expected expiry stay valid. With days
        ' left, the expected expiry is 13 months after DateIssued, the 10th of next month.
        m.DateIssued = New Date(Date.Now.Year - 1, Date.Now.Month, 10)
        Assert.True(m.isEducational)
        Assert.False(m.isResearch)
        Assert.Equal(versionTypes.DEMO_STANDARD, m.LicenseVersion)
        Assert.False(m.IsViewOnly())
        Assert.True(Manager("EDUCATIONAL", "viewer").IsViewOnly())
        Assert.Equal("North shaft", m.SiteInternet)
        Assert.Equal(265, m.DaysToGo())
        Assert.Equal(New Date(Date.Now.Year, Date.Now.Month, 10).AddMonths(1), m.DateExpiry())
        Assert.False(m.Cancelled)
        m.Cancelled = True
        Assert.True(m.Cancelled)
        m.Cancelled = False
        Assert.False(m.Cancelled)
    End Sub

    <Theory>
    <InlineData("MULTIFLUX", licenseTypes.MULTIFLUX)>
    <InlineData("control_room", licenseTypes.CONTROL_ROOM)>
    <InlineData("10", licenseTypes.FULL_LICENSE)>
    <InlineData("no such type", licenseTypes.DONTKNOW)>
    <InlineData("RESEARCH, DLL", licenseTypes.DONTKNOW)>
    <InlineData("99", licenseTypes.DONTKNOW)>
    Sub LicenceTypeTextMapsToEdition(text As String, expected As licenseTypes)
        ' The cases show the mapping: names match regardless of case and the number 10 maps to
        ' FULL_LICENSE. Unknown names, undefined numbers and comma-joined names give DONTKNOW.
        Dim m = Manager(text)
        Assert.Equal(expected, m.licenseTypeName())
        ' The edition predicates must agree with the mapping in every case.
        Assert.Equal(expected = licenseTypes.MULTIFLUX, m.IsMultiFlux())
        Assert.Equal(expected = licenseTypes.CONTROL_ROOM, m.IsControlRoom())
    End Sub

    <Fact>
    Sub DemonstrationAndResearchCoverTheirTypes()
        Assert.True(Manager("VENTSIM_MINE_SETUP").isDemonstration)
        Assert.True(Manager("SERVER_RESEARCH").isResearch)
        Assert.False(Manager("FULL_LICENSE").isDemonstration)
    End Sub

    <Theory>
    <InlineData(versionTypes.VOLTSIM_DEMO_ADVANCED)>
    Sub LicenseVersionRoundTrips(version As versionTypes)
        Dim m = Manager("FULL_LICENSE")
        m.LicenseVersion = version
        Assert.Equal(version, m.LicenseVersion)
    End Sub

    <Fact>
    Sub DateExpiryIsNowAndDaysToGoZeroPastTheirPeriods()
        Dim m = Manager("FULL_LICENSE", "FULL_STANDARD")
        m.CurrentLicense.MaintenancePeriod = 365
        ' This is 400 days after issue with a 365-day period. DaysToGo stops at 0 instead of -35,
        ' and DateExpiry falls back to the current time, checked within a minute.
        m.CurrentLicense.ChasmIssueDate = Date.UtcNow.AddDays(-400)
        Assert.Equal(0, m.DaysToGo())
        Assert.InRange(m.DateExpiry(), Date.UtcNow.AddMinutes(-1), Date.UtcNow.AddMinutes(1))
    End Sub
End Class
