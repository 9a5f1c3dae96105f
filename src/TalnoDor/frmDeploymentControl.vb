''' <summary>
''' Manages the user's deployed (shared) passwords held in DeployedPasswordStore. On load it themes
''' the form, shows the count already in the store, and starts a background sync that redraws the
''' count when it finishes. Viewing passwords needs the store's decrypted vault to be non-empty;
''' otherwise the user is prompted for a password and TryUnlock runs before the shared-passwords
''' form opens, and another sync follows when it closes. Resetting asks for confirmation, then a
''' worker thread posts a delete-account command with the saved sync key. Work on other threads
''' changes controls only through DialogHelper.OnFormThread.
''' </summary>
Public Class frmDeploymentControl
    ''' <summary>
    ''' Holds the server's reply from a failed deletion. The worker thread writes it just before
    ''' queuing DeleteButtonClickActionAsyncFail, which reads it on the form thread to show the
    ''' message.
    ''' </summary>
    Dim AccountDeletionErrMessage As String = String.Empty

    Private Sub frmDeploymentControl_Load(sender As Object, e As EventArgs) Handles Me.Load
        InitTheme()

        TitleLabel.Font = New Font(TitleLabel.Font, FontStyle.Bold)
        SecondTitleLabel.Font = New Font(SecondTitleLabel.Font, FontStyle.Bold)
        ThirdTitleLabel.Font = New Font(ThirdTitleLabel.Font, FontStyle.Bold)

        ' The count is drawn first from whatever the store already holds, so the label is filled
        ' at once; ResyncPasswords then refreshes it after the background sync finishes.
        RedrawPasswordCount()
        ResyncPasswords()
        AppState._status.Log("#Deployment account manager launched", "Info", String.Empty)
    End Sub

    Private Sub InitTheme()
        Me.Icon = My.Resources.AppIcon
        ' Settings values 0 and 2 both map to the dark skin, and every other value gets the light
        ' skin; either way the form is registered with the single shared skin manager instance.
        If My.Settings.Theme = 0 Or My.Settings.Theme = 2 Then 'Dark and system themes use the dark skin.
            Dim SkinManager As MaterialSkin.MaterialSkinManager = MaterialSkin.MaterialSkinManager.Instance
            SkinManager.AddFormToManage(Me)
            SkinManager.Theme = MaterialSkin.MaterialSkinManager.Themes.DARK
        Else
            'Any other theme uses the light skin.
            Dim SkinManager As MaterialSkin.MaterialSkinManager = MaterialSkin.MaterialSkinManager.Instance
            SkinManager.AddFormToManage(Me)
            SkinManager.Theme = MaterialSkin.MaterialSkinManager.Themes.LIGHT
        End If
    End Sub

    Private Sub ResyncPasswords()
        Dim myThread2 As New System.Threading.Thread(AddressOf ResyncPasswordsAction)
        ' The sync runs off the UI thread so the form stays responsive. TrySetApartmentState
        ' returns False instead of throwing if the state cannot be set, and that result is ignored
        ' here.
        myThread2.TrySetApartmentState(System.Threading.ApartmentState.STA)
        myThread2.Start()
    End Sub

    Private Sub ResyncPasswordsAction()
        'Load all deployed passwords
        AppState._status.Log("#Import Password/Config files", "Info", String.Empty)
        ' Runs on the worker thread; the count redrawn next reflects whatever this sync left in
        ' _deployedPasswords.
        DeployedPasswordStore.SyncDeployedPasswords()
        ' The label is set on the UI thread.
        DialogHelper.OnFormThread(Me, Sub() RedrawPasswordCount())
        AppState._status.Log("#Completed Import Password/Config files", "Info", String.Empty)
    End Sub

#Region "Online"
    Private Sub RedrawPasswordCount() 'updates the count label if items are added/removed
        If DeployedPasswordStore._deployedPasswords.Count > 0 Then
            ' With 3 stored items, for example, the label reads "You have 3 uploaded passwords
            ' available to download"; a count of 0 takes the else branch with the same wording.
            MyPasswordsLabel.Text = "You have " + CType(DeployedPasswordStore._deployedPasswords.Count, String) + " uploaded passwords available to download"
        Else
            MyPasswordsLabel.Text = "You have 0 uploaded passwords available to download"
        End If
    End Sub

    Private Sub ResetButton_Click(sender As Object, e As EventArgs) Handles ResetButton.Click
        ResetButtonClickAction()
    End Sub

    Private Sub ResetButtonClickAction()
        Dim Dia As DialogResult = DialogHelper.ShowMessage(Me, "You are about to delete your local Telbeza account data..." + vbNewLine _
                                        + "If you sync with the cloud, you deleted local account data will permanently be deleted from our servers." + vbNewLine _
                                        + "You can reverse this event by resyncing with the cloud." + vbNewLine _
                                        + "Are you sure you wish to continue?", String.Empty, False, Nothing)

        ' Only an OK result starts the deletion; any other dialog result leaves the form as it
        ' was.
        If Dia = System.Windows.Forms.DialogResult.OK Then
            'Disable the button just in case of multi clicks.
            ResetButton.Enabled = False

            DialogHelper.ClearValidationMsg(lblResetHint)
            lblResetHint.Text = "Erasing your local password data..."

            'Go off on a new thread
            Dim myThread3 As New System.Threading.Thread(AddressOf DeleteButtonClickActionAsync)
            myThread3.TrySetApartmentState(System.Threading.ApartmentState.STA)
            myThread3.Start()

        End If
    End Sub

    Private Sub DeleteButtonClickActionAsync()
        AppState._status.Log("#Deleting local client data", "Info", String.Empty)

        'Delete user's account profile on the server
        Dim Request As String = "cmd=DelAcct&key=" + My.Settings.OnlineSyncKey
        ' The request carries the saved sync key to identify the account. A reply of exactly NONE
        ' is treated as success, and any other text, including an empty reply, is treated as an
        ' error and shown to the user.
        Dim Response As String = CryptoService.PostRequest("https://sync.example/write.php", Request, String.Empty)
        If Response = "NONE" Then
            'Set success label
            DialogHelper.OnFormThread(Me, Sub()
                                              lblResetHint.Text = "Your local account data has been successfully erased from our servers..."
                                              lblResetHint.ForeColor = Drawing.Color.Green
                                          End Sub)
            AppState._status.Log("#Deleted local client data", "Info", String.Empty)
        Else
            'Set fail label.
            AccountDeletionErrMessage = Response
            ' The error dialog is queued before the label update. The button is re-enabled only on
            ' this failure path, so after a successful deletion it stays disabled.
            DialogHelper.OnFormThread(Me, AddressOf DeleteButtonClickActionAsyncFail)

            DialogHelper.OnFormThread(Me, Sub()
                                              ResetButton.Enabled = True
                                              lblResetHint.Text = "ERROR: Problem deleting local account data..."
                                              lblResetHint.ForeColor = Drawing.Color.Red
                                          End Sub)
            ' The raw server reply goes in the log's third argument rather than in the message
            ' text.
            AppState._status.Log("#Account Deletion Err: ", "Info", Response)
        End If

    End Sub

    Private Sub DeleteButtonClickActionAsyncFail()
        DialogHelper.ShowMessage(Me, AccountDeletionErrMessage, String.Empty, True, My.Resources.AppLogo)
    End Sub

    ''' <summary>
    ''' ShowDialog blocks until the deploy form closes, and no resync or count redraw follows it
    ''' here.
    ''' </summary>
    Private Sub DeployPasswordButton_Click(sender As Object, e As EventArgs) Handles DeployPasswordButton.Click
        Dim deployForm As New frmDeployPassword()
        deployForm.Owner = Me
        deployForm.ShowDialog()
    End Sub

    Private Sub ViewPassButton_Click(sender As Object, e As EventArgs) Handles ViewPassButton.Click
        ' With an empty store there is nothing to view, so the password prompt is skipped
        ' entirely.
        If DeployedPasswordStore._deployedPasswords.Count = 0 Then
            DialogHelper.ShowMessage(Me, "You do not have any passwords to view", String.Empty, True, My.Resources.AppLogo)
            Exit Sub
        End If

        ' A successful unlock uses Continue Do to return here and re-check the vault, which then
        ' opens the shared-passwords form. A cancelled prompt or a failed unlock reaches Exit Do,
        ' so each click prompts once unless TryUnlock succeeds while the vault stays empty.
        Do
            If DeployedPasswordStore._decryptedVault <> String.Empty Then
                Dim Pass As New frmMySharedPasswords
                Pass.Owner = Me
                Pass.ShowDialog()
                ' After the shared-passwords dialog closes, the store is synced again in the
                ' background so the count reflects any changes.
                ResyncPasswords()
            Else
                'The shared passwords are locked; ask for the password first.
                Dim Pass2 As New frmEnterPass
                Pass2.Owner = Me
                Pass2.Text = "Enter your telbeza password to download your shared password"
                Pass2.AdvancedButton.Visible = False
                If Pass2.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                    ' The typed text is passed as is, so an empty box is still tried as a
                    ' password.
                    If DeployedPasswordStore.TryUnlock(Pass2.PasswordBox.Text) Then
                        Continue Do
                    End If
                    DialogHelper.ShowMessage(Me, "Invalid Deployment Account password. Unable to decrypt your data. Try again with a different password.", String.Empty, True, My.Resources.AppLogo)
                End If
            End If
            Exit Do
        Loop

    End Sub
#End Region
End Class
