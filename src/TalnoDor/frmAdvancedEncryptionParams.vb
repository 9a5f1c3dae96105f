' Collects an IV, a salt and an iteration count in a MaterialSkin-themed dialog. On load it picks
' a dark or light theme from the saved settings. The OK button returns DialogResult.OK only after
' all three fields are filled and the iteration count parses as an Integer; otherwise it shows a
' red status message and stays open.
Imports MaterialSkin
Imports MaterialSkin.Controls

Public Class frmAdvancedEncryptionParams

    Private Sub frmAdvancedEncryptionParams_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load

        ApplyTheme()

    End Sub

    Private Sub ApplyTheme()

        Me.Icon = My.Resources.AppIcon

        ' Settings values 0 and 2 both select dark; any other value selects light.
        If My.Settings.Theme = 0 Or My.Settings.Theme = 2 Then
            ' DARK THEME
            Dim skinManager As MaterialSkinManager = MaterialSkinManager.Instance
            skinManager.AddFormToManage(Me)
            skinManager.Theme = MaterialSkinManager.Themes.DARK
        Else
            ' LIGHT THEME
            Dim skinManager As MaterialSkinManager = MaterialSkinManager.Instance
            skinManager.AddFormToManage(Me)
            skinManager.Theme = MaterialSkinManager.Themes.LIGHT
        End If

    End Sub

    Private Sub MaterialFlatButton3_Click(sender As Object, e As EventArgs) Handles MaterialFlatButton3.Click

        Me.DialogResult = DialogResult.Cancel
        Me.Close()

    End Sub

    Private Sub OkButton_Click(sender As Object, e As EventArgs) Handles OkButton.Click

        ' Whitespace-only text is not empty, so it passes this check.
        If IvTextBox.Text = String.Empty Or SaltTextBox.Text = String.Empty Or IterationsTextBox.Text = String.Empty Then
            StatusLabel.Text = "All fields are required."
            StatusLabel.ForeColor = Color.Red
            Exit Sub
        End If

        Dim res As Integer
        ' TryParse still accepts zero or negative counts such as "-5", but rejects "1e3" and
        ' values beyond Integer range.
        If Not Integer.TryParse(IterationsTextBox.Text, res) Then
            StatusLabel.Text = "Iterations must be a numeric value."
            StatusLabel.ForeColor = Color.Red
            Exit Sub
        End If

        Me.DialogResult = DialogResult.OK
        Me.Close()

    End Sub
End Class
