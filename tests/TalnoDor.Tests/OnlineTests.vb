Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports Xunit
Imports Settings = TalnoDor.My.MySettings

''' <summary>
''' The online jobs against the stand-in server, started here on a free port of 127.0.0.1 with
''' CryptoService.ServerAddress pointing at it. The forms run their own code; the tests wait for
''' their worker threads while pumping messages.
''' </summary>
Public Class OnlineTests

    ''' <summary>
    ''' A Shared ReadOnly initializer runs once, before the class first uses StandIn, so every test
    ''' in the class shares one server and one ServerAddress.
    ''' </summary>
    Private Shared ReadOnly StandIn As StandInServer.Server = StartStandIn()

    Private Shared Function StartStandIn() As StandInServer.Server
        ' Binding port 0 lets the operating system pick a free loopback port. The probe is stopped
        ' so that the server can bind that same port.
        Dim probe As New TcpListener(IPAddress.Loopback, 0)
        probe.Start()
        Dim port As Integer = CType(probe.LocalEndpoint, IPEndPoint).Port
        probe.Stop()
        ' Server files live under ApplicationData. UserFolder(key) later gives each sync key's
        ' folder, where the tests check what arrived.
        Dim server As New StandInServer.Server(port, Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "StandInServer"))
        server.Start()
        ' Points CryptoService at the local server over plain http, so requests made by the forms
        ' reach it.
        CryptoService.ServerAddress = "http://127.0.0.1:" & port
        Return server
    End Function

    <Fact>
    Public Sub PostBodyArrivesAtTheServer()
        ' The URL passed is not the local server's, yet the reply is expected from it, so
        ' PostRequest is expected to send to ServerAddress. The contents field "abc" must end up
        ' as the file "Body" in the key's folder.
        Dim reply As String = CryptoService.PostRequest("https://sync.example/api", "a=create_database&user_key=post-key&db_name=Body&contents=abc&last_modified=2024-01-02 03:04:05", "Error: ")
        Assert.Equal("Database created.", reply)
        Assert.Equal("abc", File.ReadAllText(Path.Combine(StandIn.UserFolder("post-key"), "Body")))
    End Sub

    <Fact>
    Public Sub HiddenAddressFailsWithTheCallersPrefix()
        ' Only the prefix is checked, so any failure text after the caller's "Error: " passes.
        Dim reply As String = CryptoService.PostRequest(StringResolver.ResolveString(-1111923968), "a=1", "Error: ")
        Assert.StartsWith("Error: ", reply)
    End Sub

    <Fact>
    Public Sub WellFormedApiKeyIsSaved()
        ' The key is cleared first, so only a successful check can set it.
        Settings.Default.OnlineSyncKey = String.Empty
        Using form As New frmEnterApiKey
            form.Show()
            ' The key check thread runs with the cross-thread check on.
            Control.CheckForIllegalCrossThreadCalls = True
            Try
                form.ApiKeyTextBox.Text = "A1b2-C3d4"
                form.btnConfirm.PerformClick()
                ' WaitFor pumps messages so the worker's results can reach the form. A
                ' DialogResult of OK is the sign that the key passed.
                WaitFor(Function() form.DialogResult = DialogResult.OK)
            Finally
                ' The check is process-wide, so Finally turns it off even if WaitFor's assertion
                ' fails; otherwise later tests would run with it on.
                Control.CheckForIllegalCrossThreadCalls = False
            End Try
        End Using
        Assert.Equal("A1b2-C3d4", Settings.Default.OnlineSyncKey)
    End Sub

    <Fact>
    Public Sub WrongApiKeyIsRefused()
        Settings.Default.OnlineSyncKey = String.Empty
        Dim message As String = Nothing
        ' The handler copies the text of the message box the form opens, then closes the box with
        ' OK. Until the box appears, message stays Nothing.
        Dialogs.Answer(Sub(box)
                           message = CType(box, frmMessageBox).MessageLabel.Text
                           box.DialogResult = DialogResult.OK
                       End Sub)
        Using form As New frmEnterApiKey
            form.Show()
            form.ApiKeyTextBox.Text = "not a key!"
            form.btnConfirm.PerformClick()
            ' Waiting for btnConfirm to be enabled again as well ensures the form's attempt has
            ' finished before it is disposed.
            WaitFor(Function() message IsNot Nothing AndAlso form.btnConfirm.Enabled)
        End Using
        Assert.StartsWith("There was a problem testing your Api Key: ", message)
        Assert.Contains("Invalid API key", message)
        ' A refused key must leave the saved key empty.
        Assert.Equal(String.Empty, Settings.Default.OnlineSyncKey)
    End Sub

    <Fact>
    Public Sub LocalDatabaseIsMigratedToTheCloud()
        Settings.Default.OnlineSyncKey = "migrate-key"
        ' The local database file is created before the form is shown, so the combo box can offer
        ' it.
        DatabaseManager.CreateDatabase("ToCloud", "pw", AppConstants.LargeSalt, AppConstants.Salt, AppConstants.Iterations, False)
        Using form As New frmMigrateToCloud
            form.Show()
            form.DatabasesComboBox.SelectedItem = "ToCloud"
            form.NameField.Text = "Cloud copy"
            form.ConfirmButton.PerformClick()
            ' The wait ends on success (ConfirmButton hidden) or on failure (HintLabel red), and
            ' the assertion then tells the two apart.
            WaitFor(Function() Not form.ConfirmButton.Visible OrElse form.HintLabel.ForeColor = Drawing.Color.Red)
            Assert.Equal("Migrated!", form.HintLabel.Text)
        End Using
        ' A form body carries "+" as a space, as the program's downloads expect.
        Dim stored As String = File.ReadAllText(Path.Combine(StandIn.UserFolder("migrate-key"), "Cloud copy"))
        Assert.Equal(File.ReadAllText(PathHelper.GetNamedDataFile("ToCloud")), stored.Replace(" "c, "+"c))
    End Sub

    <Fact>
    Public Sub MigratedContentsAndNameArriveUnchangedFromTheUiThread()
        Settings.Default.OnlineSyncKey = "signs-key"
        DatabaseManager.CreateDatabase("Signs", "pw", AppConstants.LargeSalt, AppConstants.Salt, AppConstants.Iterations, False)
        ' The contents are overwritten with "+", "/" and "=", and the name below holds "&" and a
        ' space. All of these carry meaning in a form body, and the test expects them to arrive
        ' unchanged.
        File.WriteAllText(PathHelper.GetNamedDataFile("Signs"), "a+b/c==")
        ' The check is turned on before the form is created, so it covers Load as well as the
        ' migrate thread.
        Control.CheckForIllegalCrossThreadCalls = True
        Try
            Using form As New frmMigrateToCloud
                form.Show()
                form.DatabasesComboBox.SelectedItem = "Signs"
                form.NameField.Text = "Home & work"
                form.ConfirmButton.PerformClick()
                WaitFor(Function() Not form.ConfirmButton.Visible OrElse form.HintLabel.ForeColor = Drawing.Color.Red)
                Assert.Equal("Migrated!", form.HintLabel.Text)
            End Using
        Finally
            Control.CheckForIllegalCrossThreadCalls = False
        End Try
        Assert.Equal("a+b/c==", File.ReadAllText(Path.Combine(StandIn.UserFolder("signs-key"), "Home & work")))
    End Sub

    <Fact>
    Public Sub MigrationOfAMissingFileShowsTheError()
        Settings.Default.OnlineSyncKey = "missing-key"
        DatabaseManager.CreateDatabase("Gone", "pw", AppConstants.LargeSalt, AppConstants.Salt, AppConstants.Iterations, False)
        Using form As New frmMigrateToCloud
            form.Show()
            form.DatabasesComboBox.SelectedItem = "Gone"
            ' The file is deleted after the form has loaded and the name is selected, so the
            ' failure arises during migration itself.
            File.Delete(PathHelper.GetNamedDataFile("Gone"))
            form.ConfirmButton.PerformClick()
            WaitFor(Function() form.ConfirmButton.Enabled AndAlso form.HintLabel.ForeColor = Drawing.Color.Red)
            Assert.NotEqual("Migrating...", form.HintLabel.Text)
        End Using
        ' The key's folder must not exist, so nothing may have reached the server.
        Assert.False(Directory.Exists(StandIn.UserFolder("missing-key")))
    End Sub

    <Fact>
    Public Sub SharedPasswordWithAnEmptyEntryShowsNoDetails()
        ' The store's fields are set directly: an empty vault and one DeployedPassword with
        ' default fields.
        DeployedPasswordStore._decryptedVault = String.Empty
        DeployedPasswordStore._deployedPasswords = New List(Of DeployedPassword) From {New DeployedPassword}
        Try
            Using form As New frmMySharedPasswords
                form.Show()
                ' The detail thread runs with the cross-thread check on (set after Load).
                Control.CheckForIllegalCrossThreadCalls = True
                form.lv1.Items(0).Selected = True
                Dim shown As Date = Now
                ' Here WaitFor serves only as a one-second message pump. After it, txtNotes must
                ' still read "STANDBY...", so the empty entry filled in no details.
                WaitFor(Function() Now > shown.AddSeconds(1))
                Assert.Equal("STANDBY...", form.txtNotes.Text)
            End Using
        Finally
            Control.CheckForIllegalCrossThreadCalls = False
            ' The list is replaced in Finally so that later tests do not see the empty entry.
            DeployedPasswordStore._deployedPasswords = New List(Of DeployedPassword)
        End Try
    End Sub

    <Fact>
    Public Sub DeploymentAccountIsDeleted()
        Settings.Default.OnlineSyncKey = "delete-key"
        ' The folder is created first, so the deletion can be observed through its absence.
        Directory.CreateDirectory(StandIn.UserFolder("delete-key"))
        ' The message box turns the cross-thread check off as it loads, so it is turned on as the
        ' box is answered and the delete thread runs with it.
        Dialogs.Answer(Sub(box)
                           Control.CheckForIllegalCrossThreadCalls = True
                           box.DialogResult = DialogResult.OK
                       End Sub)
        Using form As New frmDeploymentControl
            form.Show()
            Try
                form.ResetButton.PerformClick()
                ' The wait ends on either outcome colour; the text assertion then requires
                ' success.
                WaitFor(Function() form.lblResetHint.ForeColor = Drawing.Color.Green OrElse form.lblResetHint.ForeColor = Drawing.Color.Red)
            Finally
                Control.CheckForIllegalCrossThreadCalls = False
            End Try
            Assert.Equal("Your local account data has been successfully erased from our servers...", form.lblResetHint.Text)
        End Using
        Assert.False(Directory.Exists(StandIn.UserFolder("delete-key")))
    End Sub

    <Fact>
    Public Sub PremiumCodeIsRefusedAsUnpaid()
        Using form As New frmPremiumCodeActivation
            form.Show()
            form.txtPremiumCode.Text = "CODE-1234"
            form.btnConfirm.PerformClick()
            ' The test waits for both the re-enabled button and the red hint, so the form's
            ' attempt is complete before the text and visibility are checked.
            WaitFor(Function() form.btnConfirm.Enabled AndAlso form.lblHint.ForeColor = Drawing.Color.Red)
            Assert.Equal("This premium code has not been paid for.", form.lblHint.Text)
            Assert.True(form.btnConfirm.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub TrialIsRefused()
        Using form As New frmPremiumBuyPersonal
            form.Show()
            ' The trial thread runs with the cross-thread check on.
            Control.CheckForIllegalCrossThreadCalls = True
            Try
                form.ConfirmButton.PerformClick()
                WaitFor(Function() form.HintLabel.ForeColor = Drawing.Color.Red)
            Finally
                Control.CheckForIllegalCrossThreadCalls = False
            End Try
            Assert.Equal("The trial cannot be activated: no licence can be issued.", form.HintLabel.Text)
            ' A refused trial must leave blnTrialActivated False.
            Assert.False(form.blnTrialActivated)
        End Using
    End Sub

End Class
