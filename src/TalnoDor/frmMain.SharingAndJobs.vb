' Handles the main window's shared-password and sharing commands, several links and dialog
' buttons, and jobs that other threads run against the window. Both sharing commands check first
' that AppState._currentUser exists and then that it is authenticated. If the user is not
' authenticated, they offer a login through CheckFileSystemThenAskPassword. Editing shared
' passwords also needs DeployedPasswordStore._decryptedVault to be non-empty; TryUnlock fills it,
' and the sync then runs on a fresh STA thread that nobody waits for. Methods meant for worker
' threads reach the controls only through Invoke with a ThreadAction. The idle timer, key handler
' and settings buttons share _idleSeconds and My.Settings.
Imports MaterialSkin

Partial Public Class frmMain
    Inherits MaterialSkin.Controls.MaterialForm

    ''' <summary>
    ''' Invoke takes a Delegate, so method groups and lambdas with no arguments are wrapped in this
    ''' type before being marshalled to the UI thread.
    ''' </summary>
    Private Delegate Sub ThreadAction()

    ''' <summary>
    ''' Starts the shared-password sync in the background only for a signed-in, authenticated user.
    ''' Otherwise the tick does nothing and shows no message.
    ''' </summary>
    Private Shared Sub OnDeploymentRefreshTick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrDeploymentRefresh.Tick
        ' The Nothing check comes first because IsAuthenticated is called on the same object; the
        ' nested Ifs keep that order.
        If AppState._currentUser IsNot Nothing Then
            If AppState._currentUser.IsAuthenticated() Then

                ' Each qualifying tick creates a new thread, and nothing waits for or checks the
                ' thread from an earlier tick.
                Dim ThreadUpdate As New Threading.Thread(AddressOf DeployedPasswordStore.SyncDeployedPasswords)
                ' The apartment state can only be set before Start; TrySetApartmentState returns
                ' False instead of throwing if it cannot be applied.
                ThreadUpdate.TrySetApartmentState(System.Threading.ApartmentState.STA)
                ThreadUpdate.Start()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Checks run in a fixed order: a user exists, the user is authenticated, shared passwords
    ''' exist, and the vault is unlocked. Only then does it open frmMySharedPasswords, followed by a
    ''' background sync.
    ''' </summary>
    Private Sub OpenSharedPasswords()
        AppState._status.Log("Trigger:EditSharedPasswordsToolStripMenuItem_Click()", StringResolver.ResolveString(-1111938079), String.Empty)

        If AppState._currentUser IsNot Nothing Then
            If AppState._currentUser.IsAuthenticated() Then
                'check to see if we have items that can be shared
                If DeployedPasswordStore._deployedPasswords.Count = 0 Then
                    DialogHelper.ShowMessage(Me, "No Shared Passwords to edit", String.Empty, True, My.Resources.dialog_error)
                    AppState._status.Log("Trigger:EditSharedPasswordsToolStripMenuItem_Click(No Shared Passwords to edit)", StringResolver.ResolveString(-1111938079), String.Empty)
                    Exit Sub
                End If


                ' The loop repeats only when TryUnlock returns True. For example, with a locked
                ' vault: pass one asks for the password, the unlock succeeds, and pass two finds
                ' the vault filled, shows the editor and exits. A wrong password or Cancel ends it
                ' at Exit Do.
                Do
                    If DeployedPasswordStore._decryptedVault <> String.Empty Then
                        AppState._status.Log("Trigger:EditSharedPasswordsToolStripMenuItem_Click(MyPublicsharedPasswords.ownerUsername = {0})", StringResolver.ResolveString(-1111938079), String.Empty)
                        Dim EditMySharedPasswords As New frmMySharedPasswords
                        EditMySharedPasswords.Owner = Me
                        EditMySharedPasswords.ShowDialog()
                        ' The sync starts only after the modal editor has closed.
                        StartDeployedPasswordSync()
                        Exit Do
                    End If

                    AppState._status.Log("Trigger:EditSharedPasswordsToolStripMenuItem_Click(ask the owner password to edit the shared Password)", StringResolver.ResolveString(-1111938079), String.Empty)
                    'ask the owner password to edit the shared Password
                    Dim AskPassword As New frmEnterPass
                    AskPassword.Owner = Me
                    AskPassword.Text = "Please enter your username password"
                    AskPassword.AdvancedButton.Visible = False
                    ' Cancel skips both the check and the error and falls through to Exit Do.
                    If AskPassword.ShowDialog = DialogResult.OK Then
                        If DeployedPasswordStore.TryUnlock(AskPassword.PasswordBox.Text) = True Then
                            Continue Do
                        End If
                        DialogHelper.ShowMessage(Me, "Incorrect password.", String.Empty, True, My.Resources.dialog_error)
                        AppState._status.Log("Trigger:EditSharedPasswordsToolStripMenuItem_Click(Incorrect password.{0},{1})", StringResolver.ResolveString(-1111938079), String.Empty)
                    End If
                    Exit Do
                Loop
            Else
                ' ShowMessage returns the button pressed; OK is taken as the user choosing to log
                ' in.
                If DialogHelper.ShowMessage(Me, "You do not have access to this function. Please log in.", String.Empty, False, My.Resources.dialog_key) = Windows.Forms.DialogResult.OK Then
                    AppState._status.Log("Trigger:EditSharedPasswordsToolStripMenuItem_Click(Not Access)User Selected Login)", StringResolver.ResolveString(-1111938079), String.Empty)

                    CheckFileSystemThenAskPassword()
                Else
                    AppState._status.Log("Trigger:EditSharedPasswordsToolStripMenuItem_Click(Not Access)User Did Not Select Login)", StringResolver.ResolveString(-1111938079), String.Empty)

                End If
            End If

        Else

            ' A missing user object is reported as no file system being loaded.
            DialogHelper.ShowMessage(Me, "There isn't a file system currently loaded. Please login.", String.Empty, True, My.Resources.dialog_error)
            AppState._status.Log("Trigger:EditSharedPasswordsToolStripMenuItem_Click(No File System)", StringResolver.ResolveString(-1111938079), String.Empty)

        End If
    End Sub

    ''' <summary>
    ''' Same background sync as the refresh tick. It is not joined, so this returns at once and
    ''' the caller never waits for the sync.
    ''' </summary>
    Private Sub StartDeployedPasswordSync()
        Dim ThreadUpdate As New Threading.Thread(AddressOf DeployedPasswordStore.SyncDeployedPasswords)
        ThreadUpdate.TrySetApartmentState(System.Threading.ApartmentState.STA)
        ThreadUpdate.Start()
    End Sub

    Private Sub OnOpenSharedPasswordsClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem10.Click
        OpenSharedPasswords()
    End Sub

    Private Sub OnShareSelectedClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem11.Click
        ShareSelectedPassword()
    End Sub

    ''' <summary>
    ''' Uses the same user and authentication gating as OpenSharedPasswords. Only the first selected
    ''' row is used; its stored fields are copied into the record form inside frmDeployPassword.
    ''' </summary>
    Private Sub ShareSelectedPassword()
        AppState._status.Log(StringResolver.ResolveString(-1111938758), StringResolver.ResolveString(-1111938079), String.Empty)

        If AppState._currentUser IsNot Nothing Then
            If AppState._currentUser.IsAuthenticated() Then
                If ListView.SelectedItems.Count > 0 Then
                    ' The row's Text is the lookup key, and the index found is then used directly
                    ' on DatabaseManager.GetItems().Items.
                    Dim pos As Integer = DatabaseManager.FindItemIndex(ListView.SelectedItems(0).Text)
                    Dim selectedpassword_form As frmDeployPassword
                    Dim selectedPassword As PasswordItem = DatabaseManager.GetItems().Items(pos)
                    selectedpassword_form = New frmDeployPassword
                    ' The Id box gets fixed text, not the item's own identifier.
                    selectedpassword_form.newfrmPasswordRecord.TxtId.Text = "selected password"
                    selectedpassword_form.newfrmPasswordRecord.txtDescription.Text = selectedPassword.Description
                    selectedpassword_form.newfrmPasswordRecord.txtEmail.Text = selectedPassword.Email
                    selectedpassword_form.newfrmPasswordRecord.txtNotes.Text = selectedPassword.Notes
                    selectedpassword_form.newfrmPasswordRecord.txtPassword.Text = selectedPassword.Password
                    ' SiteName is placed in the URL box.
                    selectedpassword_form.newfrmPasswordRecord.TxtUrl.Text = selectedPassword.SiteName
                    selectedpassword_form.newfrmPasswordRecord.txtUsername.Text = selectedPassword.UserName
                    selectedpassword_form.Owner = Me

                    AppState._status.Log("Trigger:EmailOrSendPasswordsToolStripMenuItem_Click() Found password to share", StringResolver.ResolveString(-1111938079), String.Empty)

                    selectedpassword_form.ShowDialog()

                Else

                    AppState._status.Log("Trigger:EmailOrSendPasswordsToolStripMenuItem_Click() No Password Selected", StringResolver.ResolveString(-1111938079), String.Empty)

                    DialogHelper.ShowMessage(Me, "No password has been selected.", String.Empty, True, My.Resources.dialog_error)
                End If
            Else
                If DialogHelper.ShowMessage(Me, "You do not have access to this function. Please log in.", String.Empty, False, My.Resources.dialog_key) = Windows.Forms.DialogResult.OK Then
                    AppState._status.Log("Trigger:EditSharedPasswordsToolStripMenuItem_Click(Not Access)User Selected Login)", StringResolver.ResolveString(-1111938079), String.Empty)

                    CheckFileSystemThenAskPassword()
                Else
                    AppState._status.Log("Trigger:EditSharedPasswordsToolStripMenuItem_Click(Not Access)User Did Not Select Login)", StringResolver.ResolveString(-1111938079), String.Empty)

                End If
            End If

        Else

            DialogHelper.ShowMessage(Me, "There isn't a file system currently loaded. Please login.", String.Empty, True, My.Resources.dialog_error)
            AppState._status.Log("Trigger:EditSharedPasswordsToolStripMenuItem_Click(No File System)", StringResolver.ResolveString(-1111938079), String.Empty)

        End If
    End Sub

    Private Sub OnTelemetrySettingsClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FlatButton6.Click
        Dim TelemetrySettings As New frmTelemetrySettings
        TelemetrySettings.Owner = Me
        TelemetrySettings.ShowDialog()
    End Sub


    Private Sub OnOpenWebsiteClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWebsite.Click

        ' Passing a URL string to Process.Start hands it to the shell, which opens it in the
        ' default browser. The Website and Help buttons open the same address.
        System.Diagnostics.Process.Start("https://vault.example/project")

    End Sub


    Private Sub OnOpenSupportPageClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSupport.Click

        System.Diagnostics.Process.Start("https://vault.example/project/issues")

    End Sub

    Private Sub OnOpenHelpPageClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.Click

        System.Diagnostics.Process.Start("https://vault.example/project")

    End Sub

#Region " Jobs joined to the window "

    ''' <summary>
    ''' Refreshes the password list from a worker thread, through Invoke.
    ''' </summary>
    Private Sub fnLoadPasswords()
        ' Invoke is synchronous, so the calling worker thread blocks until RefreshPasswordList has
        ' finished on the UI thread.
        Invoke(New ThreadAction(AddressOf RefreshPasswordList))
    End Sub

    ''' <summary>
    ''' Starts over: closes the database when reset is True, then asks to open one again. It runs
    ''' on its own thread, so the window is reached through Invoke.
    ''' </summary>
    Private Sub CloseAndReopenDatabase(ByVal reset As Object)
        ' reset is typed Object so the method fits a parameterized thread start, and CBool unboxes
        ' it. Because Invoke waits, CloseDatabase always completes before OpenDatabase begins.
        If CBool(reset) Then Invoke(New ThreadAction(AddressOf CloseDatabase))
        Invoke(New ThreadAction(AddressOf OpenDatabase))
    End Sub

    Private Sub OnLockClicked() Handles LockApplicationToolStripMenuItem.Click
        RunOnStaThread(True)
    End Sub

    Private Sub ImportFromBrowsers() Handles MenuItem8.Click
        Dim ImportPasswords As New frmImportPasswords
        ImportPasswords.Owner = Me
        ' The list is rebuilt only when the import dialog returns OK.
        If ImportPasswords.ShowDialog() = DialogResult.OK Then RefreshPasswordList()
    End Sub

    ''' <summary>
    ''' Asks for the API key of the online account, then shows the sync panel to match.
    ''' </summary>
    Private Sub AskApiKey() Handles RaisedButton1.Click
        Dim EnterApiKey As New frmEnterApiKey
        EnterApiKey.Owner = Me
        EnterApiKey.ShowDialog()
        ' The sync panel is updated whatever the API key dialog returned.
        UpdateSyncPanelVisibility()
    End Sub

    ''' <summary>
    ''' Auto-type: gives the focus back to the window that had it, then types the user name, Tab
    ''' and the password there. It runs on its own thread.
    ''' </summary>
    Private Sub AutoType(ByVal item As Object)
        ' item is an Object so it can be a thread start argument; CType throws if it is not a
        ' PasswordItem.
        Dim selectedItem As PasswordItem = CType(item, PasswordItem)
        ' Minimizing must happen on the UI thread, so it goes through Invoke; minimizing lets the
        ' window that had focus before take it back.
        Invoke(New ThreadAction(Sub() WindowState = FormWindowState.Minimized))
        ' The half-second pause gives the window switch time to finish before any keystrokes are
        ' sent.
        Threading.Thread.Sleep(500)
        ' SendWait waits until the keys are processed. For example, user "a+b" and password "x{y"
        ' are sent as "a{+}b{TAB}x{{}y".
        SendKeys.SendWait(EscapeSendKeys(selectedItem.UserName) & "{TAB}" & EscapeSendKeys(selectedItem.Password))
    End Sub

    ''' <summary>
    ''' Encloses the characters that SendKeys reads as commands in braces.
    ''' </summary>
    Private Shared Function EscapeSendKeys(ByVal text As String) As String
        ' The character class covers + ^ % ~ ( ) { } [ ], and $0 is the whole match, so "50%"
        ' becomes "50{%}". Regex.Replace throws on a Nothing input.
        Return System.Text.RegularExpressions.Regex.Replace(text, "[+^%~(){}\[\]]", "{$0}")
    End Function

    ''' <summary>
    ''' Without a signed-in user, says so; otherwise asks the password that unlocks the shared vault.
    ''' </summary>
    Private Sub CheckFileSystemThenAskPassword()
        ' Only the presence of a user is checked here, not whether they are authenticated.
        If AppState._currentUser Is Nothing Then
            DialogHelper.ShowMessage(Me, "There isn't a file system currently loaded. Please login.", String.Empty, True, My.Resources.dialog_error)
            Exit Sub
        End If
        Dim AskPassword As New frmEnterPass
        AskPassword.Owner = Me
        AskPassword.AdvancedButton.Visible = False
        ' Because of AndAlso, TryUnlock runs only after OK. Cancel and a successful unlock both
        ' return without a message.
        If AskPassword.ShowDialog() = DialogResult.OK AndAlso Not DeployedPasswordStore.TryUnlock(AskPassword.PasswordBox.Text) Then
            DialogHelper.ShowMessage(Me, "Incorrect password.", String.Empty, True, My.Resources.dialog_error)
        End If
    End Sub

    ''' <summary>
    ''' Counts idle seconds while a database is open and closes it after AutoDBCloseTime minutes.
    ''' </summary>
    Private Sub OnIdleTick() Handles Timer1.Tick
        ' The limit is AutoDBCloseTime times 60 ticks: a setting of 5 gives 300, and a setting of
        ' 0 closes on the first tick.
        _idleSeconds += 1
        If _idleSeconds >= My.Settings.AutoDBCloseTime * 60 Then CloseDatabase()
    End Sub

    Private Sub OnKeyActivity() Handles Me.KeyDown
        ' Key presses are the only activity that resets the count in this file.
        _idleSeconds = 0
    End Sub

    Private Sub OnListDoubleClick() Handles ListView.DoubleClick
        ' A value of 0 copies the password and any other value edits the entry; OnSettingClicked
        ' writes 1 when RadioButton4 is checked.
        If My.Settings.DoubleClickAction = 0 Then
            CopyPasswordToClipboard()
        Else
            EditSelectedPassword()
        End If
    End Sub

    ''' <summary>
    ''' Saves the storage, double-click, algorithm and update choices; each pair is in its own panel.
    ''' </summary>
    Private Sub OnSettingClicked() Handles RadioButton1.Click, RadioButton2.Click, RadioButton4.Click, RadioButton5.Click, RadioButton6.Click, RadioButton7.Click, RadioButton8.Click, RadioButton9.Click
        ' Every click rewrites all four settings from the buttons' current states, so clicking any
        ' one button saves the whole set. RadioButton1 stores 1 and its partner stores 0.
        My.Settings.DefaultStorage = If(RadioButton1.Checked, 1, 0)
        My.Settings.DoubleClickAction = If(RadioButton4.Checked, 1, 0)
        ' Any state other than RadioButton6 checked stores "AES + Feistel".
        My.Settings.CryptoAlgorithm = If(RadioButton6.Checked, "Rijndael", "AES + Feistel")
        My.Settings.AutoUpdateEnabled = RadioButton8.Checked
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' CheckedChanged is raised both when the button is checked and when it is unchecked. Theme 2
    ''' is one of the values frmMessageBox shows as dark.
    ''' </summary>
    Private Sub OnDarkRedThemeClicked() Handles RadioButton3.CheckedChanged
        MaterialSkinManager.Instance.AddFormToManage(Me)
        MaterialSkinManager.Instance.Theme = MaterialSkinManager.Themes.DARK
        My.Settings.Theme = 2
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' The start: the welcome on the first run (Yes means the online account), then the prompt to
    ''' open a database.
    ''' </summary>
    Private Sub OnFormShown() Handles Me.Shown
        ' WelcomeShown is only read here, never set.
        If Not My.Settings.WelcomeShown Then
            Dim Welcome As New frmWelcome
            Welcome.Owner = Me
            ' Only Yes leads to the API key prompt. OpenDatabase runs next in every case.
            If Welcome.ShowDialog() = DialogResult.Yes Then AskApiKey()
        End If
        OpenDatabase()
    End Sub

    ''' <summary>
    ''' Opens the dialog that belongs to the button or menu item clicked.
    ''' </summary>
    Private Sub OnOpenFormClicked(sender As Object, e As EventArgs) Handles MenuItem1.Click, MenuItem9.Click, FlatButton3.Click, btnBackups.Click, btnMigrateToCloud.Click, FlatButton11.Click, FlatButton12.Click, FlatButton1.Click, btnBuyPremium.Click, btnCheckForUpdates.Click, FlatButton2.Click
        ' Senders are matched by reference with Is. The final Else covers FlatButton2 and any
        ' other sender.
        Dim dialog As Form
        If sender Is MenuItem1 Then
            dialog = New frmChangeDBPassword
        ElseIf sender Is MenuItem9 Then
            dialog = New frmRecentlyDeleted
        ElseIf sender Is FlatButton3 Then
            dialog = New frmRandomPasswordSettings
        ElseIf sender Is btnBackups Then
            dialog = New frmBackups
        ElseIf sender Is btnMigrateToCloud Then
            dialog = New frmMigrateToCloud
        ElseIf sender Is FlatButton11 Then
            dialog = New frmEnableDeployment
        ElseIf sender Is FlatButton12 Then
            dialog = New frmDeploymentControl
        ElseIf sender Is FlatButton1 Then
            dialog = New frmResetSyncKey
        ElseIf sender Is btnBuyPremium Then
            dialog = New frmPremium
        ElseIf sender Is btnCheckForUpdates Then
            dialog = New frmUpdate
        Else
            dialog = New frmImportPlugin
        End If
        dialog.Owner = Me
        dialog.ShowDialog()
        ' The refresh is skipped when GetItems returns Nothing.
        If DatabaseManager.GetItems() IsNot Nothing Then RefreshPasswordList()
    End Sub

#End Region

End Class
