' Shows a themed confirm and cancel dialog. On load it sets the app icon and picks a dark or light
' MaterialSkin theme from My.Settings.Theme. Each button sets DialogResult and closes, so callers
' of ShowDialog get OK or Cancel.
Imports MaterialSkin

Public Class frmMessageBox

    Private Sub frmMessageBox_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' This property is Shared, so it applies to every control in the process, not just this
        ' form.
        System.Windows.Forms.Control.CheckForIllegalCrossThreadCalls = False

        ApplyTheme()
    End Sub

    Private Sub ApplyTheme()
        Me.Icon = My.Resources.AppIcon
        ' Theme 0 or 2 gives the dark theme; any other value gives light.
        If My.Settings.Theme = 0 Or My.Settings.Theme = 2 Then
            Dim skinManager As MaterialSkinManager = MaterialSkinManager.Instance
            skinManager.AddFormToManage(Me)
            skinManager.Theme = MaterialSkinManager.Themes.DARK

        Else
            Dim skinManager As MaterialSkinManager = MaterialSkinManager.Instance
            skinManager.AddFormToManage(Me)
            skinManager.Theme = MaterialSkinManager.Themes.LIGHT

        End If
    End Sub


    Private Sub btnConfirm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnConfirm.Click
        ' DialogResult is set before Close so that ShowDialog returns it to the caller.
        Me.DialogResult = DialogResult.OK
        Me.Close()

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancel.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

End Class
