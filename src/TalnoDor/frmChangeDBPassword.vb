''' <summary>
''' A dialog that sets a new database password. It starts with key-derivation settings taken from
''' AppConstants, and the advanced dialog can replace them. Saving first checks whether the database
''' is encrypted. If it is, the user is prompted, and the change stops if sync has failed or nobody
''' is logged in. Otherwise ApplyNewPassword runs on a separate STA thread. That thread validates
''' both password fields and passes the password and the three settings to
''' DatabaseManager.Configure. Every control is touched through DialogHelper.OnFormThread. The
''' outcome is shown in lblHint.
''' </summary>
Public Class frmChangeDBPassword

    ''' <summary>
    ''' Form-wide settings passed to DatabaseManager.Configure. They hold the AppConstants values
    ''' until the advanced dialog returns OK with new ones.
    ''' </summary>
    Dim _Salt As String = AppConstants.LargeSalt
    Dim _Entropy As String = AppConstants.Salt
    Dim _iterations As Integer = AppConstants.Iterations

    Private Sub MaterialRaisedButton1_Click(sender As Object, e As EventArgs) Handles MaterialRaisedButton1.Click
        Dim advParam As New frmAdvancedEncryptionParams
        advParam.Owner = Me
        ' _Salt goes to the IV box and _Entropy to the salt box. They are read back with the same
        ' pairing, so each value returns to its own field.
        advParam.IterationsTextBox.Text = _iterations
        advParam.IvTextBox.Text = _Salt
        advParam.SaltTextBox.Text = _Entropy

        If advParam.ShowDialog() = Windows.Forms.DialogResult.OK Then
            _Salt = advParam.IvTextBox.Text
            _Entropy = advParam.SaltTextBox.Text
            ' The fields change only on OK, so Cancel keeps the earlier values.
            _iterations = advParam.IterationsTextBox.Text
        End If
    End Sub

    Private Sub SetFormStyle()
        Me.Icon = My.Resources.AppIcon

        ' Theme settings 0 and 2 give the dark skin; every other value gives the light one.
        If My.Settings.Theme = 0 Or My.Settings.Theme = 2 Then
            Dim MaterialSkin As Global.MaterialSkin.MaterialSkinManager = Global.MaterialSkin.MaterialSkinManager.Instance
            MaterialSkin.AddFormToManage(Me)
            MaterialSkin.Theme = Global.MaterialSkin.MaterialSkinManager.Themes.DARK
        Else
            Dim MaterialSkin As Global.MaterialSkin.MaterialSkinManager = Global.MaterialSkin.MaterialSkinManager.Instance
            MaterialSkin.AddFormToManage(Me)
            MaterialSkin.Theme = Global.MaterialSkin.MaterialSkinManager.Themes.LIGHT
        End If

        ' The new font copies lblHint's current font and only adds italic.
        lblHint.Font = New System.Drawing.Font(lblHint.Font, FontStyle.Italic)
    End Sub

    Private Sub ChangeHintLabel()
        Dim MaterialSkin As Global.MaterialSkin.MaterialSkinManager = Global.MaterialSkin.MaterialSkinManager.Instance
        ' The hint colour follows the shared skin manager's theme, which SetFormStyle has already
        ' set for this form.
        If MaterialSkin.Theme = Global.MaterialSkin.MaterialSkinManager.Themes.DARK Then
            lblHint.ForeColor = Color.Transparent
        Else
            lblHint.ForeColor = Color.Black
        End If
    End Sub

#Region "Form Events"
    Private Sub frmChangeDBPassword_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        SetFormStyle()

        txtPass.UseSystemPasswordChar = True
        txtPassConfirm.UseSystemPasswordChar = True

        AppState._status.Log("Changing DB Password", StringResolver.ResolveString(-1111920720), String.Empty)
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        ' The result is set before closing, so the caller's ShowDialog returns Cancel.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel

        Me.Close()
    End Sub

    Private Sub btnSaveChanges_Click(sender As Object, e As EventArgs) Handles btnConfirm.Click
        SaveChanges()
    End Sub

    ''' <summary>
    ''' Runs on the UI thread and decides whether ApplyNewPassword may start.
    ''' </summary>
    Private Sub SaveChanges()
        AppState._status.Log("Attempting to configure new password", StringResolver.ResolveString(-1111920720), String.Empty)

        ' OK is the default, so an unencrypted database skips the prompt and goes straight to the
        ' worker thread.
        Dim result As Windows.Forms.DialogResult = Windows.Forms.DialogResult.OK
        If DatabaseManager.IsEncrypted() = True Then
            AppState._status.Log("MFA detected", StringResolver.ResolveString(-1111920720), String.Empty)
            result = DialogHelper.ShowMessage(Me, "This database has MFA enabled." + vbNewLine + "Enter a MFA code to continue:", String.Empty, False, Nothing)
            ' Blocking depends on the sync state and the login flag. When not blocked, the
            ' prompt's result must still be OK below before the thread starts.
            If DatabaseManager.IsSyncFailed() = True Or (Not AppState._isLoggedIn) Then
                DialogHelper.ShowMessage(Me, "MFA is currently blocking this action", String.Empty, True, Nothing)
                Exit Sub
            Else
                AppState._status.Log("MFA verified", StringResolver.ResolveString(-1111920720), String.Empty)
            End If
        End If

        If result = Windows.Forms.DialogResult.OK Then

            Dim thread As New Threading.Thread(AddressOf ApplyNewPassword)
            ' Apartment state can only be requested before Start, so this call comes first.
            thread.TrySetApartmentState(Threading.ApartmentState.STA)
            thread.Start()
        End If
    End Sub
    ''' <summary>
    ''' Runs on the worker thread, so every control read or write goes through OnFormThread.
    ''' </summary>
    Private Sub ApplyNewPassword()
        AppState._status.Log("Applying New Password", StringResolver.ResolveString(-1111920720), String.Empty)

        ' Stops a second click starting another thread during the change; every path below turns
        ' it back on at the end. Controls are handled on the UI thread; the two fields are read
        ' there into locals.
        Dim pass As String = String.Empty
        Dim passConfirm As String = String.Empty
        ' The lambda writes the captured locals pass and passConfirm, and the checks below read
        ' them.
        DialogHelper.OnFormThread(Me, Sub()
                                          btnConfirm.Enabled = False

                                          lblHint.Text = "Working..."
                                          ChangeHintLabel()
                                          pass = txtPass.Text
                                          passConfirm = txtPassConfirm.Text
                                      End Sub)

        ' The checks run in order: empty, then mismatch, then Configure. For example, "abc" and
        ' "abd" pass the empty check but fail the match check.
        If pass <> String.Empty Then
            If pass = passConfirm Then

                ' Configure gets the password and the current settings. Only a result equal to the
                ' resolved string counts as success.
                Dim result As String = DatabaseManager.Configure(pass, _Salt, _Entropy, _iterations)
                If result = StringResolver.ResolveString(-1111924432) Then
                    DialogHelper.OnFormThread(Me, Sub()
                                                      lblHint.Text = "Database successfully changed"
                                                      lblHint.ForeColor = Color.Green
                                                      ' After a successful change the confirm button is
                                                      ' hidden and Cancel becomes the only way out,
                                                      ' labelled CLOSE.
                                                      btnConfirm.Visible = False
                                                      btnCancel.Text = "CLOSE"
                                                  End Sub)

                    AppState._status.Log("Database password successfully changed", StringResolver.ResolveString(-1111920720), String.Empty)

                Else
                    DialogHelper.OnFormThread(Me, Sub()
                                                      ' Any other string returned by Configure is shown as
                                                      ' the error text.
                                                      lblHint.Text = result
                                                      lblHint.ForeColor = Color.Red
                                                  End Sub)

                    AppState._status.Log(StringResolver.ResolveString(-1111921275), StringResolver.ResolveString(-1111920720), result)
                End If
            Else
                DialogHelper.OnFormThread(Me, Sub()
                                                  lblHint.Text = "Passwords do not match!"
                                                  lblHint.ForeColor = Color.Red
                                              End Sub)

                AppState._status.Log(StringResolver.ResolveString(-1111921275), StringResolver.ResolveString(-1111920720), StringResolver.ResolveString(-1111921339))
            End If
        Else
            DialogHelper.OnFormThread(Me, Sub()
                                              lblHint.Text = "Enter a password"
                                              lblHint.ForeColor = Color.Red
                                          End Sub)

            AppState._status.Log(StringResolver.ResolveString(-1111921275), StringResolver.ResolveString(-1111920720), StringResolver.ResolveString(-1111921398))
        End If

        ' The button is enabled again on every branch. On success it stays hidden.
        DialogHelper.OnFormThread(Me, Sub() btnConfirm.Enabled = True)
    End Sub
#End Region

End Class
