' Lets the user type a new sync key twice and, when both entries match, passes it to
' DeployedPasswordStore.ResetSyncKey on a background thread. On load, the form applies the saved
' theme and writes a log entry. The worker shows progress and the outcome in HintLabel and logs
' each step. It closes the form with DialogResult.OK only when the reply equals the resolved
' success string.
Imports MaterialSkin

Public Class frmResetSyncKey

    Private Sub frmResetSyncKey_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        SetTheme()
        AppState._status.Log(StringResolver.ResolveString(-1111944556), StringResolver.ResolveString(-1111917324), String.Empty)
    End Sub

    Private Sub SetTheme()
        Me.Icon = My.Resources.AppIcon

        ' Theme values 0 and 2 both select dark. Any other value, such as 1, selects light.
        If My.Settings.Theme = 0 Or My.Settings.Theme = 2 Then
            Dim skinManager As MaterialSkinManager = MaterialSkinManager.Instance
            skinManager.AddFormToManage(Me)
            skinManager.Theme = MaterialSkinManager.Themes.DARK
        Else
            Dim skinManager As MaterialSkinManager = MaterialSkinManager.Instance
            skinManager.AddFormToManage(Me)
            skinManager.Theme = MaterialSkinManager.Themes.LIGHT
        End If

        HintLabel.Font = New Font(HintLabel.Font, FontStyle.Italic)
    End Sub

    ''' <summary>
    ''' Sets HintLabel's colour back from red or green to the current theme's default: Transparent
    ''' on dark, Black on light.
    ''' </summary>
    Private Sub DefaultSyncKeyLabel()
        Dim skinManager As MaterialSkinManager = MaterialSkinManager.Instance
        If skinManager.Theme = MaterialSkinManager.Themes.DARK Then
            HintLabel.ForeColor = Color.Transparent
        Else
            HintLabel.ForeColor = Color.Black
        End If
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles CancelButton.Click
        Close()
    End Sub

    Private Sub btnConfirm_Click(sender As Object, e As EventArgs) Handles ConfirmButton.Click
        CheckPassword()
    End Sub

    Private Sub CheckPassword()
        ' This is plain string equality, so two empty fields also count as matching and start a
        ' reset.
        If SyncKeyField.Text = ConfirmKeyField.Text Then
            Dim resetThread As New Threading.Thread(AddressOf ResetSyncKey)
            ' The apartment state must be set before Start. This way the UI thread stays free
            ' while the store call runs.
            resetThread.TrySetApartmentState(Threading.ApartmentState.STA)
            resetThread.Start()
        Else
            HintLabel.Text = "Password and confirmation do not match"
            HintLabel.ForeColor = Color.Red
        End If
    End Sub

    Private Sub ResetSyncKey()
        AppState._status.Log(StringResolver.ResolveString(-1111944524), StringResolver.ResolveString(-1111917324), String.Empty)
        ' Runs on the worker thread: the controls are read and changed on the UI thread through
        ' Invoke.
        DialogHelper.OnFormThread(Me, Sub()
                                          ' Disabling Confirm blocks a second reset while one is
                                          ' running. Only the failure branch turns it back on.
                                          ConfirmButton.Enabled = false
                                          HintLabel.Text = "Please wait..."
                                          DefaultSyncKeyLabel()
                                      End Sub)
        ' The Function overload of OnFormThread returns the field's text read on the UI thread.
        Dim response As String = DeployedPasswordStore.ResetSyncKey(DialogHelper.OnFormThread(Me, Function() SyncKeyField.Text))
        If response = StringResolver.ResolveString(-1111924432) Then
            DialogHelper.OnFormThread(Me, Sub()
                                              HintLabel.Text = "You have successfully changed your sync key."
                                              HintLabel.ForeColor = Color.Green
                                          End Sub)
            AppState._status.Log(StringResolver.ResolveString(-1111944691), StringResolver.ResolveString(-1111917324), String.Empty)
            DialogHelper.OnFormThread(Me, Sub()
                                              ' Setting OK before closing tells a caller using
                                              ' ShowDialog that the key was changed.
                                              Me.DialogResult = DialogResult.OK
                                              Me.Close()
                                          End Sub)
        Else
            DialogHelper.OnFormThread(Me, Sub()
                                              ' On failure, the store's reply is shown exactly as
                                              ' returned and is also logged below.
                                              HintLabel.Text = response
                                              HintLabel.ForeColor = Color.Red
                                              ConfirmButton.Enabled = true
                                          End Sub)
            AppState._status.Log(StringResolver.ResolveString(-1111944664), StringResolver.ResolveString(-1111917324), response)
        End If
    End Sub
End Class
