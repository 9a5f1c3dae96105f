Imports System.IO
Imports Xunit
Imports Settings = TalnoDor.My.MySettings

''' <summary>
''' The dialogs opened from the main window: welcome, update, telemetry, plug-in download, premium
''' pages and the message box. Their confirmations are answered with OK; the servers they call
''' cannot be had here, so their requests end in their own error paths.
''' </summary>
Public Class DialogTests

    ''' <summary>
    ''' Shared answer for confirmations: setting DialogResult to OK closes a shown modal dialog with
    ''' that result.
    ''' </summary>
    Private Shared Sub Confirm(ByVal dialog As Form)
        dialog.DialogResult = DialogResult.OK
    End Sub

    <Fact>
    Public Sub WelcomeLocalChoiceIsSaved()
        ' Starts from an unshown welcome and storage 1, so both changes made by the local choice
        ' can be seen.
        Settings.Default.WelcomeShown = False
        Settings.Default.DefaultStorage = 1
        Dim welcome As New frmWelcome
        welcome.Show()
        welcome.rbLocal.PerformClick()
        welcome.btnConfirm.PerformClick()
        Assert.True(Settings.Default.WelcomeShown)
        Assert.Equal(0, Settings.Default.DefaultStorage)
        ' Confirm closes and disposes the form by itself.
        Assert.True(welcome.IsDisposed)
    End Sub

    <Fact>
    Public Sub WelcomeRegistrationFailsWithTheRequestMessage()
        Settings.Default.WelcomeShown = False
        ' The check is switched on once the confirmation (whose Load switches it off) is up, so the
        ' registration thread runs with it.
        Dialogs.Answer(Sub(dialog)
                           Control.CheckForIllegalCrossThreadCalls = True
                           Confirm(dialog)
                       End Sub)
        Try
            Using welcome As New frmWelcome
                welcome.Show()
                welcome.rbOnline.PerformClick()
                welcome.txtEmail.Text = "bob@example.org"
                welcome.btnConfirm.PerformClick()
                WaitFor(Function() welcome.lblHint.ForeColor = Color.Red AndAlso welcome.btnConfirm.Enabled)
                ' The expected text comes from sending the same request, with the email
                ' form-encoded, so the check holds whatever the request returns here.
                Assert.Equal(CryptoService.PostRequest(StringResolver.ResolveString(-1111923968), "username=bob%40example.org", String.Empty), welcome.lblHint.Text)
                ' A failed registration leaves the welcome unmarked.
                Assert.False(Settings.Default.WelcomeShown)
            End Using
        Finally
            Control.CheckForIllegalCrossThreadCalls = False
            ' Restores the plain Confirm handler so the check-switching lambda does not run in
            ' later tests.
            Dialogs.Handler = AddressOf Confirm
        End Try
    End Sub

    <Fact>
    Public Sub TelemetryChangeSavesANewInstanceID()
        ' Seeded with a known value so both the label and the change can be observed.
        Settings.Default.InstanceID = "old"
        Dialogs.Answer(AddressOf Confirm)
        Using telemetry As New frmTelemetrySettings
            telemetry.Show()
            Assert.Equal("old", telemetry.lblGUID.Text)
            telemetry.ChangeGuidButton.PerformClick()
            ' The new id must parse as a Guid, and the label must refresh to it.
            Assert.True(Guid.TryParse(Settings.Default.InstanceID, Nothing))
            Assert.Equal(Settings.Default.InstanceID, telemetry.lblGUID.Text)
        End Using
    End Sub

    <Fact>
    Public Sub TelemetryReportWritesTheLogText()
        ' Writes a line first so the log has text. The report must then append its heading
        ' followed by the earlier log text.
        AppState._status.Log("before the report", "test", String.Empty)
        Dim before As String = AppState._status.ReadFromFile()
        Dialogs.Answer(AddressOf Confirm)
        Using telemetry As New frmTelemetrySettings
            telemetry.Show()
            telemetry.MaterialFlatButton1.PerformClick()
        End Using
        Dim after As String = AppState._status.ReadFromFile()
        Assert.Contains("Sending Error & Usage Report " & before, after)
    End Sub

    <Fact>
    Public Sub PremiumBuyCompanyMailArrivesInThePickupFolder()
        ' Files already in the pickup folder are recorded so that only the new message is found.
        ' Single fails if none or several appear.
        Dim folder As String = "/tmp/TalnoDor-mail"
        Dim known As New List(Of String)
        If Directory.Exists(folder) Then known.AddRange(Directory.GetFiles(folder))
        Using company As New frmPremiumBuyCompany
            ' Showing the form is enough to send the message.
            company.Show()
        End Using
        Dim mail As String = Directory.GetFiles(folder).Except(known).Single()
        Dim text As String = File.ReadAllText(mail)
        Assert.Contains("To: errors@vendor.example", text)
        Assert.Contains("From: talnodor@localhost", text)
        Assert.Contains("Subject: Buy Premium Accessed", text)
    End Sub

    <Fact>
    Public Sub PremiumStaysOffThroughTheBuyPages()
        ' Logged in, so Get continues to the buy pages instead of asking for a login. Finally
        ' resets the flag.
        AppState._isLoggedIn = True
        Dialogs.Answer(Sub(dialog)
                           If TypeOf dialog Is frmPremiumBuySelect Then
                               DirectCast(dialog, frmPremiumBuySelect).CompanyRadioButton.Checked = True
                               DirectCast(dialog, frmPremiumBuySelect).ConfirmButton.PerformClick()
                           Else
                               ' Every other dialog on the way is cancelled.
                               Dialogs.Cancel(dialog)
                           End If
                       End Sub)
        Try
            Using premium As New frmPremium
                premium.Show()
                premium.btnGet.PerformClick()
                ' The trial label is still shown after the buy pages.
                Assert.True(premium.lblTrial.Visible)
            End Using
        Finally
            AppState._isLoggedIn = False
        End Try
        ' No licence was granted, and the current user is not premium.
        Assert.Null(AppState.PremiumLicence)
        Assert.False(DialogHelper.IsPremium(AppState._currentUser))
    End Sub

    <Fact>
    Public Sub PremiumAsksForLoginFirst()
        Dim message As String = Nothing
        Dialogs.Answer(Sub(dialog)
                           ' Only a message box is expected here; its text is recorded before it
                           ' is confirmed.
                           message = DirectCast(dialog, frmMessageBox).MessageLabel.Text
                           Confirm(dialog)
                       End Sub)
        Using premium As New frmPremium
            premium.Show()
            premium.btnGet.PerformClick()
        End Using
        Assert.Equal("Please log in before buying premium.", message)
    End Sub

    <Fact>
    Public Sub UpdateShowsTheUpdaterError()
        Using update As New frmUpdate
            update.Show()
            ' The update thread runs with the cross-thread check on.
            Control.CheckForIllegalCrossThreadCalls = True
            Try
                update.btnUpdate.PerformClick()
                ' Waits for the red hint and the re-enabled button, which mark the end of the
                ' failed update.
                WaitFor(Function() update.lblHint.ForeColor = Color.Red AndAlso update.btnUpdate.Enabled)
            Finally
                Control.CheckForIllegalCrossThreadCalls = False
            End Try
            ' The hint shows the updater's last error text.
            Assert.Equal(AppUpdater.GetLastError(), update.lblHint.Text)
            Assert.StartsWith(StringResolver.ResolveString(-1111889769), update.lblHint.Text)
        End Using
    End Sub

    <Fact>
    Public Sub UpdateSkipCloses()
        Dim update As New frmUpdate
        update.Show()
        ' Skip closes the form with Cancel and disposes it.
        update.btnCancel.PerformClick()
        Assert.Equal(DialogResult.Cancel, update.DialogResult)
        Assert.True(update.IsDisposed)
    End Sub

    <Fact>
    Public Sub PluginDownloadNeedsTheAcknowledgement()
        Using plugin As New frmImportPlugin
            plugin.Show()
            ' Confirm without the checkbox is refused with a hint.
            plugin.ConfirmButton.PerformClick()
            Assert.Equal("Please accept MSI download!", plugin.HintLabel.Text)
        End Using
    End Sub

    <Fact>
    Public Sub PluginDownloadFailsWithItsMessage()
        Using plugin As New frmImportPlugin
            plugin.Show()
            plugin.ImportCheckBox.Checked = True
            ' The download thread runs with the cross-thread check on.
            Control.CheckForIllegalCrossThreadCalls = True
            Try
                plugin.ConfirmButton.PerformClick()
                WaitFor(Function() plugin.HintLabel.ForeColor = Color.Red)
            Finally
                Control.CheckForIllegalCrossThreadCalls = False
            End Try
            Assert.Equal("Plugin File is missing", plugin.HintLabel.Text)
            ' The failed download leaves no file at the data file path.
            Assert.False(File.Exists(PathHelper.GetDataFilePath()))
        End Using
    End Sub

    <Fact>
    Public Sub MessageBoxShowsTextTitleAndDefaultImage()
        Dim box As frmMessageBox = Nothing
        ' Starts as True, so the assertion passes only if the handler saw Cancel hidden.
        Dim cancelShown As Boolean = True
        Dialogs.Answer(Sub(dialog)
                           box = DirectCast(dialog, frmMessageBox)
                           cancelShown = box.BtnCancel.Visible
                           box.BtnConfirm.PerformClick()
                       End Sub)
        ' With the fourth argument True the box shows without Cancel, and a Nothing image falls
        ' back to a default icon, as the assertions below check.
        Assert.Equal(DialogResult.OK, DialogHelper.ShowMessage(Nothing, "Saved.", "Title", True, Nothing))
        Assert.False(cancelShown)
        Assert.Equal("Saved.", box.MessageLabel.Text)
        Assert.Equal("Title", box.Text)
        Assert.NotNull(box.IconPictureBox.Image)
    End Sub

End Class
