Imports MaterialSkin

Partial Public Class frmMain
    Inherits MaterialSkin.Controls.MaterialForm

    Private Delegate Sub ThreadAction()

    ''' <summary>
    ''' Starts the shared-password sync in the background only for a signed-in, authenticated user.
    ''' Otherwise the click does nothing and shows no message.
    ''' </summary>
    Private Shared Sub OnLaunchThreadClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If AppState._currentUser IsNot Nothing Then
            If AppState._currentUser.IsAuthenticated() Then

                Dim ThreadUpdate As New Threading.Thread(AddressOf DeployedPasswordStore.SyncDeployedPasswords)
                ' The apartment state can only be set before Start. The Boolean result is ignored,
                ' so the thread still starts if STA cannot be set.
                ThreadUpdate.TrySetApartmentState(System.Threading.ApartmentState.STA)
                ThreadUpdate.Start()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens the shared-password editor, first asking for the vault password if the vault is not
    ''' yet decrypted. Without a user it shows an error. Without authentication it offers to log in.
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


                ' After a successful unlock, Continue Do re-runs the check above, so the editor is
                ' only ever opened through that branch. A wrong password or a cancelled prompt
                ' leaves the loop.
                Do
                    If DeployedPasswordStore._decryptedVault <> String.Empty Then
                        AppState._status.Log("Trigger:EditSharedPasswordsToolStripMenuItem_Click(MyPublicsharedPasswords.ownerUsername = {0})", StringResolver.ResolveString(-1111938079), String.Empty)
                        Dim EditMySharedPasswords As New frmMySharedPasswords
                        EditMySharedPasswords.Owner = Me
                        EditMySharedPasswords.ShowDialog()
                        ' ShowDialog blocks, so the sync starts only after the editor has closed.
                        RunInStaThread()
                        Exit Do
                    End If

                    AppState._status.Log("Trigger:EditSharedPasswordsToolStripMenuItem_Click(ask the owner password to edit the shared Password)", StringResolver.ResolveString(-1111938079), String.Empty)
                    'ask the owner password to edit the shared Password
                    Dim AskPassword As New frmEnterPass
                    AskPassword.Owner = Me
                    AskPassword.Text = "Please enter your username password"
                    AskPassword.AdvancedButton.Visible = False
                    ' Cancelling the prompt exits silently. Only a rejected password shows an
                    ' error.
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
                ' Only OK leads to the login flow. Any other answer is just logged.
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

    ''' <summary>
    ''' Same background sync as the launch handler. It is not joined, so this returns at once and
    ''' the caller never waits for the sync.
    ''' </summary>
    Private Sub RunInStaThread()
        Dim ThreadUpdate As New Threading.Thread(AddressOf DeployedPasswordStore.SyncDeployedPasswords)
        ThreadUpdate.TrySetApartmentState(System.Threading.ApartmentState.STA)
        ThreadUpdate.Start()
    End Sub

    Private Sub OnOpenSharedPasswordsClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        OpenSharedPasswords()
    End Sub

    Private Sub OnEditPasswordClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        EditSelectedPassword()
    End Sub

    ''' <summary>
    ''' Fills the deploy form from the selected entry and shows it modally. It has the same user and
    ''' authentication checks as OpenSharedPasswords.
    ''' </summary>
    Private Sub EditSelectedPassword()
        AppState._status.Log(StringResolver.ResolveString(-1111938758), StringResolver.ResolveString(-1111938079), String.Empty)

        If AppState._currentUser IsNot Nothing Then
            If AppState._currentUser.IsAuthenticated() Then
                ' Only the first selected row is used. Its text is the key passed to
                ' FindItemIndex.
                If ListView.SelectedItems.Count > 0 Then
                    Dim pos As Integer = DatabaseManager.FindItemIndex(ListView.SelectedItems(0).Text)
                    Dim selectedpassword_form As frmDeployPassword
                    Dim selectedPassword As PasswordItem = DatabaseManager.GetItems().Items(pos)
                    selectedpassword_form = New frmDeployPassword
                    selectedpassword_form.newfrmPasswordRecord.TxtId.Text = "selected password"
                    selectedpassword_form.newfrmPasswordRecord.txtDescription.Text = selectedPassword.Description
                    selectedpassword_form.newfrmPasswordRecord.txtEmail.Text = selectedPassword.Email
                    selectedpassword_form.newfrmPasswordRecord.txtNotes.Text = selectedPassword.Notes
                    selectedpassword_form.newfrmPasswordRecord.txtPassword.Text = selectedPassword.Password
                    selectedpassword_form.newfrmPasswordRecord.TxtUrl.Text = selectedPassword.SiteName
                    selectedpassword_form.newfrmPasswordRecord.txtUsername.Text = selectedPassword.UserName
                    ' Owner is set before ShowDialog so the form stays above this window.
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

    Private Sub OnTelemetrySettingsClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim TelemetrySettings As New frmTelemetrySettings
        TelemetrySettings.Owner = Me
        TelemetrySettings.ShowDialog()
    End Sub


    Private Sub OnOpenWebsiteClick(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' Process.Start with a URL opens it in the default browser.
        System.Diagnostics.Process.Start("https://vault.example/project")

    End Sub


    Private Sub OnOpenSupportPageClick(ByVal sender As System.Object, ByVal e As System.EventArgs)

        System.Diagnostics.Process.Start("https://vault.example/project/issues")

    End Sub

    Private Sub OnOpenHelpPageClick(ByVal sender As System.Object, ByVal e As System.EventArgs)

        System.Diagnostics.Process.Start("https://vault.example/project")

    End Sub
End Class
