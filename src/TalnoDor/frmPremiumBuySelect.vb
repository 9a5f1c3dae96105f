''' <summary>
''' A modal choice dialog that takes the app icon, a MaterialSkin dark or light theme from settings
''' and a log entry on load, and whose confirm and cancel buttons close it with OK or Cancel as the
''' ShowDialog result.
''' </summary>
Public Class frmPremiumBuySelect

    Private Sub frmPremiumBuySelect_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Form.CheckForIllegalCrossThreadCalls = False
        SetLookAndFeel()
        AppState._status.Log("USER", "frmPremBuySelect Loaded", String.Empty)
    End Sub

    Private Sub SetLookAndFeel()
        Me.Icon = My.Resources.AppIcon

        ' Theme values 0 and 2 both give dark and any other value gives light; the skin manager is
        ' a shared instance, so the theme set here reaches every form it manages.
        If My.Settings.Theme = 0 Or My.Settings.Theme = 2 Then
            With MaterialSkin.MaterialSkinManager.Instance
                .AddFormToManage(Me)
                .Theme = MaterialSkin.MaterialSkinManager.Themes.DARK
            End With
        Else
            With MaterialSkin.MaterialSkinManager.Instance
                .AddFormToManage(Me)
                .Theme = MaterialSkin.MaterialSkinManager.Themes.LIGHT
            End With
        End If
    End Sub

    Private Sub rbCompany_CheckedChanged(sender As Object, e As EventArgs) Handles CompanyRadioButton.CheckedChanged

    End Sub

    Private Sub btnConfirm_Click(sender As Object, e As EventArgs) Handles ConfirmButton.Click
        ' The caller reads OK from ShowDialog's return value.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles CancelButton.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
End Class
