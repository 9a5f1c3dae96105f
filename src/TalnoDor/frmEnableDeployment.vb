' Collects a password for enabling online sync. It checks that the two entries match and scores
' their strength. On confirmation it generates a key pair off the UI thread and posts the public
' key plus the password-encrypted private key to a remote endpoint. The inputs stay locked while
' the worker runs, and the worker makes every UI change through DialogHelper.OnFormThread. The
' form height depends on whether the info label is shown, so Load and the title toggle must change
' both together.
Imports MaterialSkin
Imports System.Threading
Imports MaterialSkin.Controls
Imports NorsaLor

Public Class frmEnableDeployment
    Inherits MaterialForm

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub frmEnableDeployment_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        SetTheme()
        TitleLabel.Font = New Font(TitleLabel.Font, FontStyle.Bold)
        TitleLabel.ForeColor = Color.Green
        MaterialLabel2.ForeColor = Color.Green

        ' The info label starts hidden and the form shrinks by its height. TitleLabel_Click relies
        ' on this starting state so each toggle adds or removes exactly that height.
        MaterialLabel2.Visible = False
        Me.Height = Me.Height - MaterialLabel2.Height

        PassField.UseSystemPasswordChar = True
        ConfirmPassField.UseSystemPasswordChar = True

        AppState._status.Log("Enable Online Sync", "FORM", String.Empty)
    End Sub

    Private Sub SetTheme()
        Icon = My.Resources.AppIcon
        ' Theme settings 0 and 2 both select the dark theme; any other value gets light.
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

        HintLabel.Font = New Font(HintLabel.Font, FontStyle.Italic)
    End Sub

    Private Sub CancelButton_Click(sender As Object, e As EventArgs) Handles CancelButton.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub TitleLabel_Click(sender As Object, e As EventArgs) Handles TitleLabel.Click
        If MaterialLabel2.Visible = True Then
            Me.Height = Me.Height - MaterialLabel2.Height
            MaterialLabel2.Visible = False
            TitleLabel.Text = "  Click here for more info"
        Else
            Me.Height = Me.Height + MaterialLabel2.Height
            MaterialLabel2.Visible = True
            TitleLabel.Text = "  Click here to hide the info"
        End If

    End Sub

    Private Sub ConfirmButton_Click(sender As Object, e As EventArgs) Handles ConfirmButton.Click
        EnableDeployment()
    End Sub

    Private Sub EnableDeployment()

        ' Disabled before the thread starts so a second click cannot launch a parallel request;
        ' only the failure path of CreatePackage turns them back on.
        ConfirmButton.Enabled = False
        PassField.Enabled = False
        ConfirmPassField.Enabled = False

        Dim objThread As New System.Threading.Thread(AddressOf CreatePackage)
        ' TrySetApartmentState returns False instead of throwing if the single-threaded apartment
        ' cannot be applied, and that result is not checked.
        objThread.TrySetApartmentState(ApartmentState.STA)
        objThread.Start()
    End Sub

    ''' <summary>
    ''' Runs on the worker thread, so controls, including the password field, are read and changed
    ''' only inside OnFormThread callbacks.
    ''' </summary>
    Private Sub CreatePackage()
        AppState._status.Log("Connect To Online Sync", "FORM", String.Empty)

        Dim pass As String = String.Empty
        DialogHelper.OnFormThread(Me, Sub()
                                          DialogHelper.ClearValidationMsg(HintLabel)
                                          HintLabel.Text = "Connecting..."
                                          pass = PassField.Text
                                      End Sub)

        ' Only the public key is sent as-is. The CryptoAlgorithm setting chooses which of two
        ' branches encrypts the private key with the typed password.
        Dim objKeypair As Keypair = Keypair.Generate(Keypair.KeySize.Secret_4096_Bits)
        Dim strPackage As String = objKeypair.PublicKeyData
        Dim strEncryptedPass As String = String.Empty
        Dim strPostData As String

        If My.Settings.CryptoAlgorithm = "AES + Feistel" Then
            ' Set on the shared CryptoSettings before the cryptor is built, so this round count
            ' applies to this encryption and stays set afterwards.
            CryptoSettings.FeistelRounds = 24
            Dim objCryptor As New StringCryptor(pass, AppConstants.Salt, AppConstants.LargeSalt, 50000)
            strEncryptedPass = objCryptor.EncryptString(objKeypair.PrivateKey)
        Else
            Dim objAES As New AesCipher
            strEncryptedPass = objAES.Encrypt(objKeypair.PrivateKey, pass)
        End If

        '  POST the keys over SSL to get validated
        strPostData = "Action=CreateUser&PublicKeyID=" & strPackage & "&PrivateKeyID=" & strEncryptedPass & "&AccessCode=" & My.Settings.OnlineSyncKey
        Dim strResponse As String = CryptoService.PostRequest(StringResolver.ResolveString(-1111923968), strPostData, String.Empty)

        'Reset form after response
        If strResponse = "Success" Then
            DialogHelper.OnFormThread(Me, Sub()
                                              HintLabel.ForeColor = Color.Green
                                              HintLabel.Text = "Success! Online Sync is now enabled."

                                              CancelButton.Text = "CLOSE"
                                          End Sub)

            AppState._status.Log("Connect To Online Sync - SUCCESS", "FORM", String.Empty)

        Else
            DialogHelper.OnFormThread(Me, Sub()
                                              HintLabel.ForeColor = Color.Red
                                              HintLabel.Text = strResponse

                                              ConfirmButton.Enabled = True
                                              PassField.Enabled = True
                                              ConfirmPassField.Enabled = True
                                          End Sub)

            AppState._status.Log("Connect To Online Sync - FAILED", "FORM", strResponse)
        End If

    End Sub

    Private Sub ConfirmPassField_Changed(sender As Object, e As EventArgs) Handles ConfirmPassField.TextChanged
        PasswordChanged()
    End Sub

    ''' <summary>
    ''' Both text fields' TextChanged handlers call this, so it re-runs whenever either entry
    ''' changes. Confirm is enabled only when the first field is non-empty and both entries match.
    ''' </summary>
    Private Sub PasswordChanged()
        If PassField.Text <> String.Empty Then
            If PassField.Text = ConfirmPassField.Text Then

                Dim strScore As String
                Dim objStrength As PasswordAnalyzer.PasswordScore

                objStrength = PasswordAnalyzer.PasswordStrength(PassField.Text)
                ' Scales the enum's integer value to a percentage of 5. A value of 3 gives 3 / 5 *
                ' 100 = 60, which is above 20 and shown in the neutral color. A value of 1 gives
                ' 20, which is not above 20 and turns red.
                strScore = (CInt(objStrength) / 5 * 100)

                If strScore > 20 Then
                    If MaterialSkinManager.Instance.Theme = MaterialSkinManager.Themes.DARK Then
                        HintLabel.ForeColor = Color.Transparent
                    Else
                        HintLabel.ForeColor = Color.Black
                    End If
                Else
                    HintLabel.ForeColor = Color.Red
                End If

                HintLabel.Text = "Password meter: " & strScore & "%"

                ConfirmButton.Enabled = True
            Else
                HintLabel.Text = "Passwords don't match"
                HintLabel.ForeColor = Color.Red
                ConfirmButton.Enabled = False
            End If
        Else
            HintLabel.Text = "Enter a password to connect"
            HintLabel.ForeColor = Color.Red
            ConfirmButton.Enabled = False
        End If
    End Sub

    Private Sub PasswordChanged(sender As Object, e As EventArgs) Handles PassField.TextChanged
        PasswordChanged()
    End Sub
End Class
