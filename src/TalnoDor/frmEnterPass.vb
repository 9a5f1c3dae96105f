' Collects a password with a show/hide toggle and lets the user change the IV, salt and iteration
' count in a nested advanced dialog. The three public fields hold those parameters: the Advanced
' handler seeds the nested dialog from them and copies edits back only on OK. Confirm and Cancel
' set DialogResult before closing so the caller can tell which button ended the dialog.
Imports MaterialSkin

Public Class frmEnterPass
    ''' <summary>
    ''' Each dialog starts from the default key triple; the caller reads these three fields
    ''' after the dialog closes, whether or not Advanced was used.
    ''' </summary>
    Public InitVector As String = AppConstants.LargeSalt
    Public salt As String = AppConstants.Salt
    Public iterations As Integer = AppConstants.Iterations

    Private Sub frmEnterPass_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' This is a shared property of Control, so cross-thread checking is turned off for every
        ' form in the process, not only this one.
        CheckForIllegalCrossThreadCalls = False
        PasswordBox.UseSystemPasswordChar = True
        setThemes()
    End Sub
    Private Sub setThemes()
        Me.Icon = My.Resources.AppIcon
        ' Theme values 0 and 2 give the dark skin; any other value, such as 1, gives the light
        ' skin.
        If My.Settings.Theme = 0 Or My.Settings.Theme = 2 Then
            Dim materialSkinManager As MaterialSkinManager = MaterialSkinManager.Instance
            materialSkinManager.AddFormToManage(Me)
            materialSkinManager.Theme = MaterialSkinManager.Themes.DARK
        Else
            Dim materialSkinManager As MaterialSkinManager = MaterialSkinManager.Instance
            materialSkinManager.AddFormToManage(Me)
            materialSkinManager.Theme = MaterialSkinManager.Themes.LIGHT
        End If
    End Sub

    Private Sub ShowPasswordCheck_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowPasswordCheck.CheckedChanged
        PasswordBox.UseSystemPasswordChar = Not ShowPasswordCheck.Checked
    End Sub

    Private Sub AdvancedButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AdvancedButton.Click
        Dim adv As New frmAdvancedEncryptionParams
        adv.Owner = Me
        adv.IterationsTextBox.Text = CStr(iterations)
        adv.IvTextBox.Text = InitVector
        adv.SaltTextBox.Text = salt
        ' Any result other than OK leaves all three fields as they were.
        If adv.ShowDialog = Windows.Forms.DialogResult.OK Then
            InitVector = adv.IvTextBox.Text
            salt = adv.SaltTextBox.Text
            ' CInt runs after the IV and salt are stored, so non-integer text such as "abc" throws
            ' here with those two already updated.
            iterations = CInt(adv.IterationsTextBox.Text)
        End If
    End Sub

    Private Sub btnConfirm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConfirm.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub PasswordBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasswordBox.TextChanged
        ' Only an empty box disables Confirm; a password of just spaces still enables it.
        If PasswordBox.Text <> String.Empty Then
            Me.btnConfirm.Enabled = True
        Else
            Me.btnConfirm.Enabled = False
        End If
    End Sub
End Class
