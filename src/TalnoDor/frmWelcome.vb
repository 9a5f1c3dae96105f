' First-run welcome form where the user picks local or online storage and the choice is saved in
' My.Settings. The confirm button either saves the local choice, saves an online choice for an
' existing setup (MaterialCheckBox1), or validates the email and starts RegisterUser on a worker
' thread. RegisterUser posts the encoded email to a remote service and makes every control change
' through DialogHelper.OnFormThread. UpdateLocalGUI runs from all three CheckedChanged handlers,
' so a control is enabled only when its input will be used.
Imports System.Threading
Imports System.Threading.Thread
Imports MaterialSkin

Public Class frmWelcome

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

    End Sub

#Region "Load"
    Private Sub frmWelcome_load(sender As Object, e As EventArgs) Handles MyBase.Load
        SetTheme()
        ' Underlining marks this label as clickable; lblPP_Click opens its page.
        lblPP.Font = New Font(lblPP.Font, FontStyle.Underline)
        AppState._status.Log("hint underlined", "try", String.Empty)
    End Sub

    Sub SetTheme()
        Me.Icon = My.Resources.AppIcon
        ' Theme values 0 and 2 both give the dark skin, and any other value gives the light one.
        ' The form is registered with the manager before the theme is set so the form takes on the
        ' skin.
        If My.Settings.Theme = 0 Or My.Settings.Theme = 2 Then
            With MaterialSkinManager.Instance
                .AddFormToManage(Me)
                .Theme = MaterialSkinManager.Themes.DARK
            End With
        Else
            With MaterialSkinManager.Instance
                .AddFormToManage(Me)
                .Theme = MaterialSkinManager.Themes.LIGHT
            End With
        End If

        lblHint.Font = New Font(lblHint.Font, FontStyle.Italic)
    End Sub
#End Region

    ''' <summary>
    ''' The local branch stores DefaultStorage 0 and closes with the default DialogResult. The
    ''' checkbox branch stores 1 and returns Yes so the caller can tell online was chosen. The last
    ''' branch saves nothing until registration succeeds.
    ''' </summary>
    Private Sub btnConfirm_Click(sender As Object, e As EventArgs) Handles btnConfirm.Click
        If rbLocal.Checked = True Then
            My.Settings.WelcomeShown = True
            My.Settings.DefaultStorage = 0
            My.Settings.Save()
            AppState._status.Log("Using local storage", "try", String.Empty)
            Close()
        ElseIf MaterialCheckBox1.Checked Then
            My.Settings.WelcomeShown = True
            My.Settings.OnlineAccountRequested = True
            My.Settings.DefaultStorage = 1
            My.Settings.Save()
            AppState._status.Log("Using online storage", "try", String.Empty)
            DialogResult = DialogResult.Yes
            Close()
        Else
            CreateOnlineAccount()
        End If
    End Sub

#Region "Online account creation"
    ''' <summary>
    ''' Restores the hint colour for the current skin after a red error or a green success.
    ''' </summary>
    Private Sub ResetHintColor()
        With MaterialSkinManager.Instance
            If .Theme = MaterialSkinManager.Themes.DARK Then
                lblHint.ForeColor = Color.Transparent
            Else
                lblHint.ForeColor = Color.Black
            End If
        End With
    End Sub

    Private Sub rbLocal_CheckChanged() Handles rbLocal.CheckedChanged
        UpdateLocalGUI()
    End Sub

    Private Sub rbOnline_CheckChanged() Handles rbOnline.CheckedChanged
        UpdateLocalGUI()
    End Sub

    ''' <summary>
    ''' The email field and its label are enabled only when online is selected and the checkbox is
    ''' clear, which is the only case where CreateOnlineAccount reads the email.
    ''' </summary>
    Private Sub UpdateLocalGUI()
        MaterialCheckBox1.Enabled = rbOnline.Checked
        MaterialLabel3.Enabled = rbOnline.Checked And Not MaterialCheckBox1.Checked
        txtEmail.Enabled = rbOnline.Checked And Not MaterialCheckBox1.Checked
    End Sub

    Private Sub CreateOnlineAccount()
        AppState._status.Log("Create account", "try", String.Empty)
        If txtEmail.Text <> String.Empty And txtEmail.Text.Contains("@") And txtEmail.Text.Contains(".") And txtEmail.Text.Length > 5 Then
            If DialogHelper.ShowMessage(Me, "Create account?" & Chr(10) & txtEmail.Text, String.Empty, False, Nothing) = DialogResult.OK Then
                ' Registration runs on its own thread so the HTTP call does not freeze the form.
                ' Disabled before the thread starts so a quick second click cannot start a second
                ' registration.
                btnConfirm.Enabled = False
                Dim NewUser As New Thread(AddressOf RegisterUser)
                ' The apartment state can only be requested before Start.
                NewUser.TrySetApartmentState(System.Threading.ApartmentState.STA)
                NewUser.Start()
            Else
                AppState._status.Log("Aborting account creation", "try", String.Empty)
            End If
            Exit Sub
        Else
            lblHint.Text = "Username is incorrect"
            lblHint.ForeColor = Color.Red
            AppState._status.Log("PasswordSet incorrect", "try", String.Empty)
            Exit Sub
        End If
    End Sub
    Private Sub RegisterUser()
        AppState._status.Log("running account creation", "try", String.Empty)
        ' Runs on the worker thread: the controls are read and changed on the UI thread through
        ' Invoke. Disabled during the request so another click cannot start a second registration
        ' thread.
        DialogHelper.OnFormThread(Me, Sub()
                                          btnConfirm.Enabled = False
                                          lblHint.Text = "Preparing..."
                                          ResetHintColor()
                                      End Sub)
        ' The email is read through OnFormThread because this runs off the UI thread. URL-encoding
        ' makes characters such as @ safe in the form-encoded body.
        Dim username = "username=" & Net.WebUtility.UrlEncode(DialogHelper.OnFormThread(Me, Function() txtEmail.Text))
        Dim registered As String = CryptoService.PostRequest(StringResolver.ResolveString(-1111923968), username, String.Empty)

        ' Registration counts as successful only when the reply exactly equals the resolved
        ' string. Any other reply is shown as the hint and re-enables the button so the user can
        ' retry.
        If registered = StringResolver.ResolveString(-1111924432) Then
            DialogHelper.OnFormThread(Me, Sub()
                                              lblHint.Text = "Success! Check out your inbox"
                                              lblHint.ForeColor = Color.Green
                                          End Sub)
            DialogHelper.OnFormThread(Me, AddressOf ShowConfirmationSent)
            ' These settings are written only after a successful reply, so a failed attempt leaves
            ' the welcome flow to run again.
            My.Settings.OnlineAccountRequested = True
            My.Settings.WelcomeShown = True
            My.Settings.DefaultStorage = 1
            My.Settings.Save()
            AppState._status.Log("Account created!", "try", String.Empty)
            DialogHelper.OnFormThread(Me, Sub()
                                              DialogResult = DialogResult.Yes
                                              Close()
                                          End Sub)
        Else
            DialogHelper.OnFormThread(Me, Sub()
                                              lblHint.Text = registered
                                              lblHint.ForeColor = Color.Red
                                              btnConfirm.Enabled = True
                                          End Sub)
            AppState._status.Log("Account creation failed!", "try", registered)
        End If
    End Sub

    ''' <summary>
    ''' This reads txtEmail.Text, so it must run on the UI thread, which RegisterUser ensures by
    ''' calling it through OnFormThread.
    ''' </summary>
    Private Sub ShowConfirmationSent()
        DialogHelper.ShowMessage(Me, "Confirmation email was sent to" & Chr(10) & txtEmail.Text & Chr(10) & Chr(10) &
               "Please confirm account creation by following instructions in the email.", String.Empty, True, Nothing)
    End Sub

    Private Sub MaterialCheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles MaterialCheckBox1.CheckedChanged
        UpdateLocalGUI()
    End Sub

    Private Sub lblPP_Click(sender As Object, e As EventArgs) Handles lblPP.Click
        ' Process.Start opens the address with the system's default handler.
        Process.Start("https://www.example/passphrase")
    End Sub
#End Region

End Class
