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
        ' RegisterUser changes controls from a worker thread, and this turns off the check that
        ' would otherwise throw on those calls.
        CheckForIllegalCrossThreadCalls = False
        Load1()
        lblPP.Font = New Font(lblPP.Font, FontStyle.Underline)
        AppContext.DBM.log("hint underlined", "try", String.Empty)
    End Sub

    Sub Load1()
        Me.Icon = UiResources.get_icon()
        ' Theme values 0 and 2 give the dark skin, and any other value gives light.
        If Preferences.Settings.Theme = 0 Or Preferences.Settings.Theme = 2 Then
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

    Private Sub btnConfirm_Click(sender As Object, e As EventArgs) Handles btnConfirm.Click
        ' Only the online paths set DialogResult.Yes, which lets a caller tell them from the local
        ' choice.
        If rbLocal.Checked = True Then
            Preferences.Settings.WelcomeShown = True
            Preferences.Settings.DefaultStorage = 0
            Preferences.Settings.Save()
            AppContext.DBM.log("Using local storage", "try", String.Empty)
            Close()
        ElseIf MaterialCheckBox1.Checked Then
            Preferences.Settings.WelcomeShown = True
            Preferences.Settings.OnlineAccountRequested = True
            Preferences.Settings.DefaultStorage = 1
            Preferences.Settings.Save()
            AppContext.DBM.log("Using online storage", "try", String.Empty)
            DialogResult = DialogResult.Yes
            Close()
        Else
            CreateOnlineAccount()
        End If
    End Sub

#Region "Online account creation"
    Private Sub UpdateCOLUMNLblStatusLocal()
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

    Private Sub UpdateLocalGUI()
        ' The e-mail field and its label stay enabled only when online storage is chosen and no
        ' existing passphrase is claimed.
        MaterialCheckBox1.Enabled = rbOnline.Checked
        MaterialLabel3.Enabled = rbOnline.Checked And Not MaterialCheckBox1.Checked
        txtEmail.Enabled = rbOnline.Checked And Not MaterialCheckBox1.Checked
    End Sub

    Private Sub CreateOnlineAccount()
        AppContext.DBM.log("Create account", "try", String.Empty)
        If txtEmail.Text <> String.Empty And txtEmail.Text.Contains("@") And txtEmail.Text.Contains(".") And txtEmail.Text.Length > 5 Then
            If DialogHelper.Splash(Me, "Create account?" & Chr(10) & txtEmail.Text, String.Empty, False, Nothing) = DialogResult.OK Then
                ' Registration runs on its own thread so the HTTP call does not freeze the form.
                Dim NewUser As New Thread(AddressOf RegisterUser)
                NewUser.TrySetApartmentState(System.Threading.ApartmentState.STA)
                NewUser.Start()
            Else
                AppContext.DBM.log("Aborting account creation", "try", String.Empty)
            End If
            Exit Sub
        Else
            lblHint.Text = "Username is incorrect"
            lblHint.ForeColor = Color.Red
            AppContext.DBM.log("PasswordSet incorrect", "try", String.Empty)
            Exit Sub
        End If
    End Sub

    Private Delegate Sub ShowMessageDelegate()
    Private Sub RegisterUser()
        AppContext.DBM.log("running account creation", "try", String.Empty)
        ' Disabled during the request so another click cannot start a second registration thread.
        btnConfirm.Enabled = False
        lblHint.Text = "Preparing..."
        UpdateCOLUMNLblStatusLocal()
        Dim username = "username=" & txtEmail.Text
        Dim registered As String = CryptoService.HTTPAction(registrationScript, username, HTTPHooks)

        ' Any other reply is shown as the hint and logged, and the button is enabled again for a
        ' retry.
        If registered = ok Then
            lblHint.Text = "Success! Check out your inbox"
            lblHint.ForeColor = Color.Green
            ' The confirmation splash goes through Invoke because this method runs on the worker
            ' thread.
            If Me.InvokeRequired Then
                Me.Invoke(New ShowMessageDelegate(AddressOf enabledbutton))
            Else
                enabledbutton()
            End If
            Preferences.Settings.OnlineAccountRequested = True
            Preferences.Settings.WelcomeShown = True
            Preferences.Settings.DefaultStorage = 1
            Preferences.Settings.Save()
            AppContext.DBM.log("Account created!", "try", String.Empty)
            DialogResult = DialogResult.Yes
            Close()
        Else
            lblHint.Text = registered
            lblHint.ForeColor = Color.Red
            btnConfirm.Enabled = True
            AppContext.DBM.log("Account creation failed!", "try", registered)
        End If
    End Sub

    Private Sub enabledbutton()
        DialogHelper.Splash(Me, "Confirmation email was sent to" & Chr(10) & txtEmail.Text & Chr(10) & Chr(10) &
               "Please confirm account creation by following instructions in the email.", String.Empty, True, Nothing)
    End Sub

    Private Sub MaterialCheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles MaterialCheckBox1.CheckedChanged
        UpdateLocalGUI()
    End Sub

    Private Sub lblPP_Click(sender As Object, e As EventArgs) Handles lblPP.Click
        Process.Start("https://www.example/passphrase")
    End Sub
#End Region

End Class
