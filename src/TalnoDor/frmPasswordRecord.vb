' A dialog for adding or editing one stored credential. It themes itself from the saved setting,
' collects URL, username, password, email, description and notes, and saves them through
' DatabaseManager. Confirm disables its button and hands the work to a worker thread. That thread
' reads the fields on the UI thread and picks add, skip or update from the text in TxtId. It then
' reports back either by setting DialogResult and closing or by showing the returned text in red.
' Generate fills the password from PasswordGenerator and copies it to the clipboard, and the site
' button edits TxtUrl as either a URL or a quoted program path with arguments.
Imports MaterialSkin
Public Class frmPasswordRecord
    Private Sub frmPasswordRecord_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LoadForm()
    End Sub

    Private Sub LoadForm()
        Me.Icon = My.Resources.AppIcon
        ' The password starts hidden; CheckShowPassword flips this mask later.
        txtPassword.UseSystemPasswordChar = True
        LblHint.Font = New Font(LblHint.Font, FontStyle.Italic)

        ' Theme values 0 and 2 both select the dark theme; any other value gives light. TxtNotes
        ' colours are set by hand in each branch to match.
        If My.Settings.Theme = 0 Or My.Settings.Theme = 2 Then
            Dim manager As MaterialSkinManager = MaterialSkinManager.Instance
            manager.AddFormToManage(Me)
            manager.Theme = MaterialSkinManager.Themes.DARK
            TxtNotes.BackColor = Color.FromArgb(51, 51, 51)
            TxtNotes.ForeColor = Color.White
        Else
            Dim manager As MaterialSkinManager = MaterialSkinManager.Instance
            manager.AddFormToManage(Me)
            manager.Theme = MaterialSkinManager.Themes.LIGHT
            TxtNotes.BackColor = Color.White
            TxtNotes.ForeColor = Color.Black
        End If
        ' Applied after both branches, so the notes font is the same whatever theme is chosen.
        TxtNotes.Font = SkinManager.ROBOTO_MEDIUM_11
    End Sub

    Private Sub BtnCancel_Click(sender As Object, e As EventArgs) Handles BtnCancel.Click
        ' Setting DialogResult before Close makes the caller's ShowDialog return Cancel.
        DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub BtnConfirm_Click(sender As Object, e As EventArgs) Handles BtnConfirm.Click
        StartConfirm()
    End Sub
    Private Sub StartConfirm()
        ' The save runs on its own thread so the form stays responsive while the entry is
        ' encrypted and written.
        ' Disabled before the thread starts so a quick second click cannot start a second save.
        BtnConfirm.Enabled = False
        Dim myThread As New System.Threading.Thread(AddressOf btnConfirmTry)
        ' The apartment state can only be requested before Start. TrySetApartmentState reports
        ' failure by its return value, which is ignored here, so the thread still starts.
        myThread.TrySetApartmentState(System.Threading.ApartmentState.STA)
        myThread.Start()
    End Sub
    Private Sub btnConfirmTry()
        AppState._status.Log("Click confirm", "frmPasswordRecord", String.Empty)
        ' Runs on the worker thread: the fields are read, and the controls changed, on the UI
        ' thread through Invoke.
        Dim fields As String() = DialogHelper.OnFormThread(Me, Function() New String() {TxtId.Text, TxtUrl.Text, TxtUsername.Text, txtPassword.Text, TxtEmail.Text, TxtDescription.Text, TxtNotes.Text})
        ' "auto" in TxtId marks a new record. The id itself is not passed on, only fields 1 to 6
        ' and a False flag.
        If fields(0) = "auto" Then
            DialogHelper.OnFormThread(Me, Sub()
                                              BtnConfirm.Enabled = False
                                              LblHint.Text = "Encrypting and saving to database..."
                                          End Sub)
            Dim ValidateFeedback As String = DatabaseManager.AddNewItem(fields(1), fields(2), fields(3), fields(4), fields(5), fields(6), False)
            ' Only the success marker counts as success. Any other returned text is treated as
            ' an error message and shown in the hint label.
            If ValidateFeedback = StringResolver.ResolveString(-1111924432) Then
                AppState._status.Log("Validation OK", "frmPasswordRecord", String.Empty)
                DialogHelper.OnFormThread(Me, Sub()
                                                  Me.DialogResult = DialogResult.OK
                                                  Me.Close()
                                              End Sub)
            Else
                AppState._status.Log("Validation error: ", "frmPasswordRecord", ValidateFeedback)
                DialogHelper.OnFormThread(Me, Sub()
                                                  LblHint.Text = ValidateFeedback
                                                  LblHint.ForeColor = Color.Red
                                              End Sub)
            End If
            ' Runs after both outcomes, so after an error the user can correct the fields and
            ' confirm again.
            DialogHelper.OnFormThread(Me, Sub() BtnConfirm.Enabled = True)
        ElseIf fields(0) = "none" Then
            AppState._status.Log("ID OK", "frmPasswordRecord", "No changes")
            ' Re-enabled after the close too, as Confirm was disabled on the click; a caller may show
            ' this form again.
            DialogHelper.OnFormThread(Me, Sub()
                                              Me.DialogResult = DialogResult.OK
                                              Me.Close()
                                              BtnConfirm.Enabled = True
                                          End Sub)
        Else
            DialogHelper.OnFormThread(Me, Sub()
                                              BtnConfirm.Enabled = False
                                              LblHint.Text = "Encrypting and saving to database..."
                                          End Sub)
            Dim ValidateFeedback As String = DatabaseManager.UpdateItem(fields(0), fields(1), fields(2), fields(3), fields(4), fields(5), fields(6))
            If ValidateFeedback = StringResolver.ResolveString(-1111924432) Then
                AppState._status.Log("Validation OK", "frmPasswordRecord", ValidateFeedback)
                DialogHelper.OnFormThread(Me, Sub()
                                                  Me.DialogResult = DialogResult.OK
                                                  Me.Close()
                                              End Sub)
            Else
                DialogHelper.OnFormThread(Me, Sub()
                                                  LblHint.Text = ValidateFeedback
                                                  LblHint.ForeColor = Color.Red
                                              End Sub)
                AppState._status.Log("Validation error: ", "frmPasswordRecord", ValidateFeedback)
            End If
            DialogHelper.OnFormThread(Me, Sub() BtnConfirm.Enabled = True)
        End If
    End Sub

    Private Sub BtnGenerate_Click(sender As Object, e As EventArgs) Handles BtnGenerate.Click 'SELECT RANDOM PASSWORD
        ' When RandomPwdAlwaysAsk is on, the settings dialog is shown before every generation.
        ' Otherwise the saved settings are used directly.
        If My.Settings.RandomPwdAlwaysAsk = True Then
            Dim foptions As New frmRandomPasswordSettings
            foptions.Owner = Me
            foptions.Text = "Random password settings"
            foptions.btnConfirm.Text = "Generate"
            ' This box is made visible only from here. When it is checked, the chosen options are
            ' written to My.Settings and saved for later runs.
            foptions.MaterialCheckBox7.Visible = True
            If (foptions.ShowDialog = DialogResult.OK) Then
                If foptions.MaterialCheckBox7.Checked = True Then
                    My.Settings.RandomPwdLatinUppercase = foptions.MaterialCheckBox1.Checked
                    My.Settings.RandomPwdLatinLowercase = foptions.MaterialCheckBox2.Checked
                    My.Settings.RandomPwdNumbers = foptions.MaterialCheckBox3.Checked
                    My.Settings.RandomPwdSpecialChars = foptions.MaterialCheckBox4.Checked
                    ' Own characters are stored only when box 5 is checked and the text is
                    ' non-empty. Otherwise the setting is cleared, so stale characters do not
                    ' survive.
                    If foptions.MaterialCheckBox5.Checked = True And foptions.txtChars.Text <> String.Empty Then
                        My.Settings.RandomPwdOwnChars = foptions.txtChars.Text
                    Else
                        My.Settings.RandomPwdOwnChars = String.Empty
                    End If
                    My.Settings.DefaultRandomPasswordLength = CInt(foptions.txtLength.Text)
                    My.Settings.Save()
                End If
                ' The same length text saved above is parsed again here. If box 5 is unchecked, an
                ' empty character set is passed even when txtChars has content.
                txtPassword.Text = PasswordGenerator.GenerateCustomPassword(CInt(foptions.txtLength.Text), foptions.MaterialCheckBox1.Checked, foptions.MaterialCheckBox2.Checked, foptions.MaterialCheckBox3.Checked, foptions.MaterialCheckBox4.Checked, If(foptions.MaterialCheckBox5.Checked, foptions.txtChars.Text, String.Empty))
                ClipboardCleaner.SetClipboardText(txtPassword.Text)
            End If
        Else
            txtPassword.Text = PasswordGenerator.GenerateCustomPassword(My.Settings.DefaultRandomPasswordLength, My.Settings.RandomPwdLatinUppercase, My.Settings.RandomPwdLatinLowercase, My.Settings.RandomPwdNumbers, My.Settings.RandomPwdSpecialChars, My.Settings.RandomPwdOwnChars)
            ' The generated password is also put on the clipboard through ClipboardCleaner, in
            ' both branches.
            ClipboardCleaner.SetClipboardText(txtPassword.Text)
        End If

    End Sub

    Private Sub CheckShowPassword_CheckedChanged(sender As Object, e As EventArgs) Handles CheckShowPassword.CheckedChanged
        txtPassword.UseSystemPasswordChar = Not CheckShowPassword.Checked
    End Sub

    'SELECT URL
    Private Sub BtnSelectSite_Click(sender As Object, e As EventArgs) Handles BtnSelectSite.Click
        Dim fSelectSite As New frmSelectSite
        fSelectSite.Owner = Me
        Dim proto As String = TxtUrl.Text.ToLower()
        If proto.StartsWith("http://") Or proto.StartsWith("https://") Or proto.StartsWith("file://") Then
            fSelectSite.UrlTextField.Text = TxtUrl.Text
            fSelectSite.UrlRadioButton.Checked = True
        Else
            ' Any other non-empty text is treated as a command line. SplitCommand returns the
            ' program path and is given appArgs to receive the arguments. Empty text leaves the
            ' picker at its defaults.
            If TxtUrl.Text <> String.Empty Then
                Dim appArgs As String = String.Empty
                Dim appPath As String = DialogHelper.SplitCommand(TxtUrl.Text, appArgs)
                fSelectSite.AppRadioButton.Checked = True
                fSelectSite.AppPathTextField.Text = appPath
                fSelectSite.AppArgsTextField.Text = appArgs
            End If
        End If

        If (fSelectSite.ShowDialog = DialogResult.OK) Then
            If fSelectSite.UrlRadioButton.Checked = True Then
                TxtUrl.Text = fSelectSite.UrlTextField.Text
            Else
                ' The path is quoted and followed by a space and the arguments. For example,
                ' C:\Tools\app.exe with -x becomes "C:\Tools\app.exe" -x, and with no arguments a
                ' trailing space remains.
                TxtUrl.Text = """" & fSelectSite.AppPathTextField.Text & """ " & fSelectSite.AppArgsTextField.Text
            End If
        End If
    End Sub


End Class
