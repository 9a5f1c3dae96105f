' Lets the user create a new encrypted database, either local or synced online, and optionally
' open it straight away. The password boxes drive UpdateStrength, which enables the Create button
' only for a matching, non-empty password. The encryption values in the fields can be replaced
' through the advanced dialog before creation. Create reads the form's values on the UI thread and
' then runs creation, plus the optional load, on a separate STA thread. That thread reports back
' by closing the form with OK, or by showing the error in the hint label.
Imports System.IO
Imports System.Threading

Public Class frmNewDatabase
#Region "   VARIABLES   "
    ''' <summary>
    ''' These three values are handed unchanged to DatabaseManager for both creation and loading.
    ''' They start from the AppConstants defaults and change only when the advanced dialog is
    ''' confirmed with OK.
    ''' </summary>
    Private saltValue As String = AppConstants.LargeSalt
    Private passPhrase As String = AppConstants.Salt
    Private iterations As Integer = AppConstants.Iterations
#End Region
    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub frmNewDatabase_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        SetupTheme()
        txtPass.UseSystemPasswordChar = True
        txtPassConfirm.UseSystemPasswordChar = True
        ' Online storage is preselected only if it is the saved default and a login exists;
        ' otherwise the designer's default choice stays.
        If My.Settings.DefaultStorage = 1 And AppState._isLoggedIn Then
            rbOnline.Checked = True
        End If
        DisplayAPIWarning()
        AppState._status.Log("New Database form OnLoad", StringResolver.ResolveString(-1111932328), String.Empty)
    End Sub

    Private Sub DisplayAPIWarning()
        ' The online option can only be chosen while logged in. While it is not, the timer keeps
        ' calling this method, so the option becomes available once the login state changes.
        rbOnline.Enabled = AppState._isLoggedIn
        If Not AppState._isLoggedIn Then
            tmrAPI.Enabled = True
        Else
            tmrAPI.Enabled = False
        End If
        ' The enable-online shortcut shows only when online is unavailable and no sync key has
        ' been saved yet.
        btnEnableOnline.Visible = Not rbOnline.Enabled And My.Settings.OnlineSyncKey = String.Empty
    End Sub

    Private Sub SetupTheme()
        Me.Icon = My.Resources.AppIcon
        Dim mtrlSkinMngr As MaterialSkin.MaterialSkinManager = MaterialSkin.MaterialSkinManager.Instance

        ' Theme settings 0 and 2 both map to dark; every other value gives light.
        If My.Settings.Theme = 0 Or My.Settings.Theme = 2 Then
            mtrlSkinMngr.AddFormToManage(Me)
            mtrlSkinMngr.Theme = MaterialSkin.MaterialSkinManager.Themes.DARK
        Else
            mtrlSkinMngr.AddFormToManage(Me)
            mtrlSkinMngr.Theme = MaterialSkin.MaterialSkinManager.Themes.LIGHT
        End If

        lblHint.Font = New Font(lblHint.Font, FontStyle.Italic)
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCancel.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub btnCreate_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCreate.Click
        StartCreateDatabase()
    End Sub


    Private Sub StartCreateDatabase()
        ' The hint label doubles as a busy flag. Once it holds the in-progress text set below,
        ' further clicks return until the worker replaces that text with a result or closes the
        ' form.
        If lblHint.Text = StringResolver.ResolveString(-1111933115) Then Return

        FormatHint()

        lblHint.Text = StringResolver.ResolveString(-1111933115)
        btnCreate.Enabled = False

        Dim createThread As New Thread(AddressOf CreateDatabaseThreaded)
        ' The apartment state must be set before Start, because it cannot be changed on a thread
        ' that is already running.
        createThread.TrySetApartmentState(ApartmentState.STA)
        createThread.Start()

    End Sub

    ''' <summary>
    ''' Runs on the worker thread. The control values are read, and the controls changed, on the
    ''' UI thread through Invoke.
    ''' </summary>
    Private Sub CreateDatabaseThreaded()
        AppState._status.Log(StringResolver.ResolveString(-1111933080), StringResolver.ResolveString(-1111932328), String.Empty)

        Dim dbPath As String = String.Empty
        Dim dbPass As String = String.Empty
        Dim isLocal As Boolean = False
        Dim isOnline As Boolean = False
        Dim openAfter As Boolean = False
        ' The control values are copied into locals, so the rest of the worker never touches the
        ' controls directly.
        DialogHelper.OnFormThread(Me, Sub()
                                          dbPath = txtPath.Text
                                          dbPass = txtPass.Text
                                          isLocal = rbLocal.Checked
                                          isOnline = rbOnline.Checked
                                          openAfter = MaterialCheckBox1.Checked
                                      End Sub)

        ' Creation goes ahead only if the target file for the chosen mode is absent: the named
        ' data file for local, or the sync file for online. If neither option is checked, the
        ' condition is false and the "already exists" error path runs.
        If isLocal And Not File.Exists(PathHelper.GetNamedDataFile(dbPath)) Or isOnline And Not File.Exists(PathHelper.GetSyncFilePath(dbPath)) Then
            Dim result As String = DatabaseManager.CreateDatabase(dbPath, dbPass, saltValue, passPhrase, iterations, isOnline)

            ' Success is signalled by the result matching one fixed resolved string. Any other
            ' result is treated as an error message and shown in red.
            If result = StringResolver.ResolveString(-1111924432) Then
                If openAfter Then
                    Dim offline As Boolean = False
                    ' Loading reuses the same path, password and encryption values that were just
                    ' used to create the file.
                    result = DatabaseManager.LoadDatabase(dbPath, dbPass, saltValue, passPhrase, iterations, isOnline, offline)
                    If result = StringResolver.ResolveString(-1111924432) Then
                        AppState._status.Log(StringResolver.ResolveString(-1111933172), StringResolver.ResolveString(-1111932328), String.Empty)
                        DialogHelper.OnFormThread(Me, Sub()
                                                          Me.DialogResult = DialogResult.OK
                                                          Me.Close()
                                                      End Sub)
                    Else
                        DialogHelper.OnFormThread(Me, Sub()
                                                          lblHint.Text = result
                                                          lblHint.ForeColor = Color.Red
                                                      End Sub)
                        AppState._status.Log(StringResolver.ResolveString(-1111933136), StringResolver.ResolveString(-1111932328), result)
                    End If
                Else
                    AppState._status.Log(StringResolver.ResolveString(-1111933172), StringResolver.ResolveString(-1111932328), String.Empty)
                    DialogHelper.OnFormThread(Me, Sub()
                                                      Me.DialogResult = DialogResult.OK
                                                      Me.Close()
                                                  End Sub)
                End If
            Else
                DialogHelper.OnFormThread(Me, Sub()
                                                  lblHint.Text = result
                                                  lblHint.ForeColor = Color.Red
                                              End Sub)
                AppState._status.Log(StringResolver.ResolveString(-1111933745), StringResolver.ResolveString(-1111932328), result)
            End If

            ' Create is re-enabled on every path that leaves the form open, so the user can
            ' correct input and retry.
            DialogHelper.OnFormThread(Me, Sub() btnCreate.Enabled = True)
        Else
            DialogHelper.OnFormThread(Me, Sub()
                                              btnCreate.Enabled = True
                                              lblHint.Text = StringResolver.ResolveString(-1111933707)
                                              lblHint.ForeColor = Color.Red
                                          End Sub)
            AppState._status.Log(StringResolver.ResolveString(-1111933745), StringResolver.ResolveString(-1111932328), StringResolver.ResolveString(-1111933823))
        End If
    End Sub

    Private Sub FormatHint()
        Dim currentSkinManager As MaterialSkin.MaterialSkinManager = MaterialSkin.MaterialSkinManager.Instance
        If currentSkinManager.Theme = MaterialSkin.MaterialSkinManager.Themes.DARK Then
            ' In the dark theme the hint goes transparent rather than black, which would be hard
            ' to read on a dark background.
            lblHint.ForeColor = Color.Transparent
        Else
            lblHint.ForeColor = Color.Black
        End If
    End Sub

    Private Sub UpdateStrength()
        ' Create stays disabled unless the password is non-empty and matches the confirmation, so
        ' every keystroke in either box re-checks both.
        btnCreate.Enabled = False

        If txtPass.Text <> String.Empty Then
            If txtPass.Text = txtPassConfirm.Text Then
                Dim strength As String
                Dim score As PasswordAnalyzer.PasswordScore = PasswordAnalyzer.PasswordStrength(txtPass.Text)
                ' The score is taken as a share of 5. For example, an enum value of 2 gives 2 / 5
                ' * 100 = "40". This is above 20, so the hint keeps the theme colour; a value of 1
                ' gives "20" and turns the hint red.
                strength = CStr(CInt(score) / 5 * 100)
                If strength > 20.0 Then
                    FormatHint()
                Else
                    lblHint.ForeColor = Color.Red
                End If

                lblHint.Text = "New password strength: " & strength & "%"
                btnCreate.Enabled = True
            Else
                lblHint.Text = "Passwords do not match"
                lblHint.ForeColor = Color.Red
            End If
        Else
            lblHint.Text = "Please type password"
            lblHint.ForeColor = Color.Red
        End If
    End Sub

    Private Sub txtPass_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtPass.TextChanged
        UpdateStrength()
    End Sub

    Private Sub txtPassConfirmTextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtPassConfirm.TextChanged
        UpdateStrength()
    End Sub

    Private Sub btnAdvancedConnection_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MaterialRaisedButton1.Click
        Dim advEncryption As New frmAdvancedEncryptionParams
        advEncryption.Owner = Me
        ' The IV box shows saltValue and the Salt box shows passPhrase, and they are read back
        ' into the same fields.
        advEncryption.IterationsTextBox.Text = iterations
        advEncryption.IvTextBox.Text = saltValue
        advEncryption.SaltTextBox.Text = passPhrase

        ' The values are copied back only on OK, so cancelling keeps the previous values. The
        ' iterations text is converted implicitly to an Integer.
        If advEncryption.ShowDialog() = DialogResult.OK Then
            saltValue = advEncryption.IvTextBox.Text
            passPhrase = advEncryption.SaltTextBox.Text
            iterations = advEncryption.IterationsTextBox.Text
        End If
    End Sub

    Private Sub tmrAPI_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles tmrAPI.Tick
        DisplayAPIWarning()
    End Sub

    Private Sub btnEnableOnline_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnEnableOnline.Click
        ' Ignore is returned instead of OK or Cancel, so the caller can tell that the user chose
        ' to enable online sync.
        Me.DialogResult = DialogResult.Ignore
        Me.Close()
    End Sub

    Private Sub txtPassConfirm_Click(ByVal sender As Object, ByVal e As EventArgs) Handles txtPassConfirm.Click
    End Sub
End Class
