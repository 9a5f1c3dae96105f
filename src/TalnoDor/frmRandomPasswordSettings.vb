Public Class frmRandomPasswordSettings

  Private Sub frmRandomPasswordSettings_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    'Check the theme
    LoadTheme()

    'Get the defaults
    GetDefaults()

    'Register the event
    AppState._status.Log("Opened create new random password", "Users", String.Empty)


  End Sub

  Private Sub GetDefaults()

    'Update the form with the defaults
    txtLength.Text = CStr(My.Settings.DefaultRandomPasswordLength)
    MaterialCheckBox6.Checked = My.Settings.RandomPwdAlwaysAsk
    MaterialCheckBox1.Checked = My.Settings.RandomPwdLatinUppercase
    MaterialCheckBox2.Checked = My.Settings.RandomPwdLatinLowercase
    MaterialCheckBox3.Checked = My.Settings.RandomPwdNumbers
    MaterialCheckBox4.Checked = My.Settings.RandomPwdSpecialChars

    ' A stored empty string means custom characters are off.
    If Not My.Settings.RandomPwdOwnChars = String.Empty Then
      MaterialCheckBox5.Checked = True
      txtChars.Text = My.Settings.RandomPwdOwnChars
    Else
      ' The designer starts this box checked, so unchecking it raises CheckedChanged, which
      ' disables and empties txtChars.
      MaterialCheckBox5.Checked = False
    End If

  End Sub

  Private Sub LoadTheme()

    'Check the theme - we want the icon
    Me.Icon = My.Resources.AppIcon

    ' Theme values 0 and 2 both select dark; any other value gives light.
    If My.Settings.Theme = 0 Or My.Settings.Theme = 2 Then
      'Dark theme
      Dim skinManager As MaterialSkin.MaterialSkinManager = MaterialSkin.MaterialSkinManager.Instance
      ' The skin manager is one shared instance, so setting Theme here affects every form it
      ' manages.
      skinManager.AddFormToManage(Me)
      skinManager.Theme = MaterialSkin.MaterialSkinManager.Themes.DARK
    Else
      'Light theme
      Dim skinManager As MaterialSkin.MaterialSkinManager = MaterialSkin.MaterialSkinManager.Instance
      skinManager.AddFormToManage(Me)
      skinManager.Theme = MaterialSkin.MaterialSkinManager.Themes.LIGHT
    End If

  End Sub

  Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
    Me.DialogResult = Windows.Forms.DialogResult.Cancel
    Me.Close()
  End Sub

  Private Sub btnConfirm_Click(sender As Object, e As EventArgs) Handles btnConfirm.Click
    'Check that we have a valid length
    If IsNumeric(txtLength.Text) Then
      Dim intLength As Integer = CInt(txtLength.Text)
      ' IsNumeric accepts decimals and CInt rounds them, so "0.4" becomes 0 and is rejected, while
      ' "2.5" becomes 2 and is accepted.
      If Not intLength <= 0 Then
        'Make sure we have at least one option
        If CheckValidOptions() Then
          'Write the required settings to the option store
          My.Settings.RandomPwdAlwaysAsk = MaterialCheckBox6.Checked

          My.Settings.Save()

          'Close the form and continue
          Me.DialogResult = Windows.Forms.DialogResult.OK
          Me.Close()
        Else
          DialogHelper.ShowMessage(Me, "You must tell me what characters to use in the password", String.Empty, True, Nothing)
        End If
      Else
        DialogHelper.ShowMessage(Me, "Please enter a valid password length", String.Empty, True, Nothing)
      End If
    Else
      DialogHelper.ShowMessage(Me, "Please enter a valid password length", String.Empty, True, Nothing)
    End If
  End Sub

  Private Function CheckValidOptions() As Boolean

    'In order for this to be valid, we need at least one option checked
    If MaterialCheckBox1.Checked Or MaterialCheckBox2.Checked Or MaterialCheckBox3.Checked Or MaterialCheckBox4.Checked Then
      Return True
    ElseIf MaterialCheckBox5.Checked Then
      If Not txtChars.Text = String.Empty Then
        Return True
      Else
        Return False
      End If
    Else
      Return False
    End If

  End Function

  Private Sub MaterialCheckBox5_CheckedChanged(sender As Object, e As EventArgs) Handles MaterialCheckBox5.CheckedChanged
    txtChars.Enabled = MaterialCheckBox5.Checked

    ' Unchecking drops the custom characters so a disabled box never holds text.
    If MaterialCheckBox5.Checked = False Then
      txtChars.Text = String.Empty
    End If

  End Sub
End Class
