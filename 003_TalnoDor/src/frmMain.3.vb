Imports MaterialSkin

Partial Public Class frmMain
    Inherits MaterialSkin.Controls.MaterialForm

    Private Delegate Sub ThreadAction()

    ''' <summary>
    ''' Starts the shared-password sync in the background only for a signed-in, authenticated user.
    ''' Otherwise the click does nothing and shows no message.
    ''' </summary>
    Private Shared Sub OnLaunchThreadClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If AppContext._currentUser IsNot Nothing Then
            If AppContext._currentUser.IsAuthenticated() Then

                Dim ThreadUpdate As New Threading.Thread(AddressOf SharedData.SyncDeployedPasswords)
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
        AppContext._status.WriteOutput("Trigger:EditSharedPasswordsToolStripMenuItem_Click()", StringTable.ResolveString(-1111938079), String.Empty)

        If AppContext._currentUser IsNot Nothing Then
            If AppContext._currentUser.IsAuthenticated() Then
                'check to see if we have items that can be shared
                If SharedData._deployedPasswords.Count = 0 Then
                    DialogHelper.ShowMessageBox(Me, "No Shared Passwords to edit", String.Empty, True, UiResources.dialog_error)
                    AppContext._status.WriteOutput("Trigger:EditSharedPasswordsToolStripMenuItem_Click(No Shared Passwords to edit)", StringTable.ResolveString(-1111938079), String.Empty)
                    Exit Sub
                End If


                ' After a successful unlock, Continue Do re-runs the check above, so the editor is
                ' only ever opened through that branch. A wrong password or a cancelled prompt
                ' leaves the loop.
                Do
                    If SharedData._decryptedVault <> String.Empty Then
                        AppContext._status.WriteOutput("Trigger:EditSharedPasswordsToolStripMenuItem_Click(MyPublicsharedPasswords.ownerUsername = {0})", StringTable.ResolveString(-1111938079), String.Empty)
                        Dim EditMySharedPasswords As New frmMySharedPasswords
                        EditMySharedPasswords.Owner = Me
                        EditMySharedPasswords.ShowDialog()
                        ' ShowDialog blocks, so the sync starts only after the editor has closed.
                        RunInStaThread()
                        Exit Do
                    End If

                    AppContext._status.WriteOutput("Trigger:EditSharedPasswordsToolStripMenuItem_Click(ask the owner password to edit the shared Password)", StringTable.ResolveString(-1111938079), String.Empty)
                    'ask the owner password to edit the shared Password
                    Dim AskPassword As New frmEnterPass
                    AskPassword.Owner = Me
                    AskPassword.Text = "Please enter your username password"
                    AskPassword.AdvancedButton.Visible = False
                    ' Cancelling the prompt exits silently. Only a rejected password shows an
                    ' error.
                    If AskPassword.ShowDialog = DialogResult.OK Then
                        If SharedData.TryUnlock(AskPassword.PasswordBox.Text) = True Then
                            Continue Do
                        End If
                        DialogHelper.ShowMessageBox(Me, "Incorrect password.", String.Empty, True, UiResources.dialog_error)
                        AppContext._status.WriteOutput("Trigger:EditSharedPasswordsToolStripMenuItem_Click(Incorrect password.{0},{1})", StringTable.ResolveString(-1111938079), String.Empty)
                    End If
                    Exit Do
                Loop
            Else
                ' Only OK leads to the login flow. Any other answer is just logged.
                If DialogHelper.ShowMessageBox(Me, "You do not have access to this function. Please log in.", String.Empty, False, UiResources.dialog_key) = Windows.Forms.DialogResult.OK Then
                    AppContext._status.WriteOutput("Trigger:EditSharedPasswordsToolStripMenuItem_Click(Not Access)User Selected Login)", StringTable.ResolveString(-1111938079), String.Empty)

                    CheckFileSystemThenAskPassword()
                Else
                    AppContext._status.WriteOutput("Trigger:EditSharedPasswordsToolStripMenuItem_Click(Not Access)User Did Not Select Login)", StringTable.ResolveString(-1111938079), String.Empty)

                End If
            End If

        Else

            DialogHelper.ShowMessageBox(Me, "There isn't a file system currently loaded. Please login.", String.Empty, True, UiResources.dialog_error)
            AppContext._status.WriteOutput("Trigger:EditSharedPasswordsToolStripMenuItem_Click(No File System)", StringTable.ResolveString(-1111938079), String.Empty)

        End If
    End Sub

    ''' <summary>
    ''' Same background sync as the launch handler. It is not joined, so this returns at once and
    ''' the caller never waits for the sync.
    ''' </summary>
    Private Sub RunInStaThread()
        Dim ThreadUpdate As New Threading.Thread(AddressOf SharedData.SyncDeployedPasswords)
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
        AppContext._status.WriteOutput(StringTable.ResolveString(-1111938758), StringTable.ResolveString(-1111938079), String.Empty)

        If AppContext._currentUser IsNot Nothing Then
            If AppContext._currentUser.IsAuthenticated() Then
                ' Only the first selected row is used. Its text is the key passed to
                ' FindItemIndex.
                If ListView.SelectedItems.Count > 0 Then
                    Dim pos As Integer = VaultService.FindItemIndex(ListView.SelectedItems(0).Text)
                    Dim selectedpassword_form As frmDeployPassword
                    Dim selectedPassword As PasswordItem = VaultService.GetItems().Items(pos)
                    selectedpassword_form = New frmDeployPassword
                    selectedpassword_form.newfrmPasswordRecord.txtConfirmPassword.Text = "selected password"
                    selectedpassword_form.newfrmPasswordRecord.txtDescription.Text = selectedPassword.Description
                    selectedpassword_form.newfrmPasswordRecord.txtEmail.Text = selectedPassword.Email
                    selectedpassword_form.newfrmPasswordRecord.txtNotes.Text = selectedPassword.Notes
                    selectedpassword_form.newfrmPasswordRecord.txtPassword.Text = selectedPassword.Password
                    selectedpassword_form.newfrmPasswordRecord.txtWebsite.Text = selectedPassword.SiteName
                    selectedpassword_form.newfrmPasswordRecord.txtUsername.Text = selectedPassword.UserName
                    ' Owner is set before ShowDialog so the form stays above this window.
                    selectedpassword_form.Owner = Me

                    AppContext._status.WriteOutput("Trigger:EmailOrSendPasswordsToolStripMenuItem_Click() Found password to share", StringTable.ResolveString(-1111938079), String.Empty)

                    selectedpassword_form.ShowDialog()

                Else

                    AppContext._status.WriteOutput("Trigger:EmailOrSendPasswordsToolStripMenuItem_Click() No Password Selected", StringTable.ResolveString(-1111938079), String.Empty)

                    DialogHelper.ShowMessageBox(Me, "No password has been selected.", String.Empty, True, UiResources.dialog_error)
                End If
            Else
                If DialogHelper.ShowMessageBox(Me, "You do not have access to this function. Please log in.", String.Empty, False, UiResources.dialog_key) = Windows.Forms.DialogResult.OK Then
                    AppContext._status.WriteOutput("Trigger:EditSharedPasswordsToolStripMenuItem_Click(Not Access)User Selected Login)", StringTable.ResolveString(-1111938079), String.Empty)

                    CheckFileSystemThenAskPassword()
                Else
                    AppContext._status.WriteOutput("Trigger:EditSharedPasswordsToolStripMenuItem_Click(Not Access)User Did Not Select Login)", StringTable.ResolveString(-1111938079), String.Empty)

                End If
            End If

        Else

            DialogHelper.ShowMessageBox(Me, "There isn't a file system currently loaded. Please login.", String.Empty, True, UiResources.dialog_error)
            AppContext._status.WriteOutput("Trigger:EditSharedPasswordsToolStripMenuItem_Click(No File System)", StringTable.ResolveString(-1111938079), String.Empty)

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
