''' <summary>
''' Lets the user validate a password string, fill in a password record and upload it, running the
''' validation and the upload on background STA threads. The Validate button starts
''' ValidatePasswordStringAsync, which passes the entered string to
''' DeployedPasswordStore.ResetSyncKey. On success it keeps the returned key in pwBase64 and enables
''' Edit and Deploy. Edit opens the shared newfrmPasswordRecord dialog, and Deploy builds a
''' PasswordItem from that dialog's fields and sends it, with the string and key, to
''' DeployedPasswordStore.UploadPassword. Failures from either worker go through the errorMessage
''' field to a method on the form's thread that shows them and re-enables the controls.
''' </summary>
Public Class frmDeployPassword

    ''' <summary>
    ''' Carries a failure text from a worker thread to SetTempValidationState or SetDeployState,
    ''' which are invoked with no arguments.
    ''' </summary>
    Private errorMessage As String = String.Empty
    ''' <summary>
    ''' Key returned by a successful validation and sent with every upload; emptied when the user
    ''' starts over.
    ''' </summary>
    Private pwBase64 As String = String.Empty
    ''' <summary>
    ''' One record form kept for the life of this form, so entered fields survive between Edit
    ''' clicks and are what DeployPasswordAsync reads.
    ''' </summary>
    Public newfrmPasswordRecord As New frmPasswordRecord

    Private Sub frmDeployPassword_Load(sender As Object, e As EventArgs) Handles Me.Load
        ApplyTheme()
        Me.TitleLabel1.Font = New Font(Me.TitleLabel1.Font, FontStyle.Bold)
        Me.TitleLabel2.Font = New Font(Me.TitleLabel2.Font, FontStyle.Bold)
        Me.TitleLabel3.Font = New Font(Me.TitleLabel3.Font, FontStyle.Bold)


        AppState._status.Log(My.Resources.ActiveUser, My.Resources.Dev, String.Empty)
    End Sub

    Private Sub ApplyTheme()
        'Set form icon
        Me.Icon = My.Resources.AppIcon

        'Set theme
        Dim skinManager As MaterialSkin.MaterialSkinManager = MaterialSkin.MaterialSkinManager.Instance
        skinManager.AddFormToManage(Me)

        ' Theme values 0 and 2 give the dark theme; every other value gives light.
        If My.Settings.Theme = 0 Or My.Settings.Theme = 2 Then
            'Dark theme setting
            skinManager.Theme = MaterialSkin.MaterialSkinManager.Themes.DARK
        Else
            'Light theme setting
            skinManager.Theme = MaterialSkin.MaterialSkinManager.Themes.LIGHT
        End If
    End Sub

    Private Sub ValidateButton_Click(sender As Object, e As EventArgs) Handles ValidateButton.Click
        ValidatePasswordString()
    End Sub

    Private Sub ValidatePasswordString()
        DialogHelper.ClearValidationMsg(ValidationLabel)

        ' The button caption doubles as the mode flag: after a successful validation it reads
        ' CreateNew, so the next click resets the form for a new string instead of validating.
        If ValidateButton.Text = My.Resources.CreateNew Then
            ' Drops the key from the previous validation; the text box keeps its old text for the
            ' user to edit.
            pwBase64 = String.Empty
            ValidateButton.Text = "Validate"

            EditButton.Enabled = False
            DeployButton.Enabled = False

            ValidateButton.Enabled = True

            RecipientTextBox.Visible = True

            ValidationLabel.Text = "Password String:"
            RecipientTextBox.Enabled = True

            AppState._status.Log(My.Resources.CreatingNew, My.Resources.Dev, String.Empty)
            Return
        End If

        'If not creating new password ask for password string
        If Not RecipientTextBox.Text = String.Empty And RecipientTextBox.Text.Contains("#") And RecipientTextBox.Text.Contains("|") Then
            ' Controls stay locked while the worker runs and are only unlocked again by the
            ' worker's success or failure branch.
            ValidateButton.Enabled = False
            RecipientTextBox.Enabled = False
            RecipientTextBox.Visible = False
            ValidationLabel.Text = "Validating Password String"

            Dim workerThread As New Threading.Thread(AddressOf ValidatePasswordStringAsync)
            workerThread.TrySetApartmentState(Threading.ApartmentState.STA)
            workerThread.Start()
        Else
            'Verify we have a password string
            DialogHelper.ShowMessage(Me, My.Resources.PasswordStringCannotBeEmpty, String.Empty, True, My.Resources.AppLogo)
            AppState._status.Log(My.Resources.InvalidPasswordStringEntered, My.Resources.Dev, String.Empty)
        End If
    End Sub

    Private Sub ValidatePasswordStringAsync()

        AppState._status.Log(My.Resources.Validating, My.Resources.Dev, String.Empty)

        ' The text box is read on the form's thread through DialogHelper.OnFormThread, as are all
        ' control reads and writes in this worker.
        Dim validationResult As String = DeployedPasswordStore.ResetSyncKey(DialogHelper.OnFormThread(Me, Function() RecipientTextBox.Text))

        ' A result that begins with the Lock resource counts as success, and everything after its
        ' first three characters is kept as the key; any other result is treated as the error text
        ' itself.
        If validationResult.StartsWith(My.Resources.Lock) Then

            pwBase64 = validationResult.Substring(3)

            DialogHelper.OnFormThread(Me, Sub()
                                              'Enable the edit and deploy buttons
                                              EditButton.Enabled = True
                                              DeployButton.Enabled = True

                                              ValidateButton.Text = My.Resources.CreateNew
                                              ValidationLabel.Text = My.Resources.PasswordString & RecipientTextBox.Text
                                              ValidateButton.Enabled = True

                                              'Set font to green
                                              ValidationLabel.ForeColor = Color.Green

                                              ' If the record form already holds a description
                                              ' from an earlier edit, the hint turns green at
                                              ' once.
                                              If newfrmPasswordRecord.TxtDescription.Text <> String.Empty Then
                                                  EditHintLabel.ForeColor = Color.Green
                                              End If
                                          End Sub)

            AppState._status.Log(My.Resources.ValidPWString, My.Resources.Dev, String.Empty)
        Else

            errorMessage = validationResult
            DialogHelper.OnFormThread(Me, AddressOf SetTempValidationState)

            AppState._status.Log(My.Resources.InvalidPWString, My.Resources.Dev, errorMessage)
        End If
    End Sub

    Private Sub SetTempValidationState()
        DialogHelper.ShowMessage(Me, errorMessage, String.Empty, True, My.Resources.AppLogo)
        RecipientTextBox.Visible = True
        RecipientTextBox.Enabled = True
        ValidationLabel.Text = "Password String:"
        ValidateButton.Enabled = True
    End Sub

    Private Sub EditButton_Click(sender As Object, e As EventArgs) Handles EditButton.Click

        'Open a form to edit password information
        newfrmPasswordRecord.Owner = Me
        newfrmPasswordRecord.TxtId.Text = "Password Information"

        ' Only an OK result marks the hint green; cancelling leaves whatever the record form
        ' already holds.
        If newfrmPasswordRecord.ShowDialog = Windows.Forms.DialogResult.OK Then
            EditHintLabel.ForeColor = Color.Green
        End If
    End Sub

    Private Sub DeployButton_Click(sender As Object, e As EventArgs) Handles DeployButton.Click
        DeployPassword()
    End Sub

    Private Sub DeployPassword()

        Me.DeployStatusLabel.Text = "Deploying Password"

        'Disable buttons
        DeployButton.Enabled = False
        EditButton.Enabled = False
        ValidateButton.Enabled = False

        'Start the deployment in another thread
        Dim workerThread As New Threading.Thread(AddressOf DeployPasswordAsync)
        workerThread.TrySetApartmentState(Threading.ApartmentState.STA)
        workerThread.Start()
    End Sub

    Private Sub DeployPasswordAsync()

        AppState._status.Log(My.Resources.BeginPasswordDeployment, My.Resources.Dev, String.Empty)

        'Create temp password item
        Dim ItemTemp As New PasswordItem
        ' Fields are copied from the record form on the form's thread; InternalId is the same
        ' fixed text that EditButton_Click puts in TxtId.
        DialogHelper.OnFormThread(Me, Sub()
                                          ItemTemp.DateAdded(Now)
                                          ItemTemp.DateModified(Now)
                                          ItemTemp.Description(newfrmPasswordRecord.TxtDescription.Text)
                                          ItemTemp.Email(newfrmPasswordRecord.TxtEmail.Text)
                                          ItemTemp.InternalId("Password Information")
                                          ItemTemp.Password(newfrmPasswordRecord.TxtPassword.Text)
                                          ItemTemp.SiteName(newfrmPasswordRecord.TxtUrl.Text)
                                          ItemTemp.UserName(newfrmPasswordRecord.TxtUsername.Text)
                                          ItemTemp.Notes = newfrmPasswordRecord.TxtNotes.Text
                                          ItemTemp.DeletedItem = False
                                      End Sub)

        'Attempt to deploy to the server
        Dim deployVerf As String = DeployedPasswordStore.UploadPassword(DialogHelper.OnFormThread(Me, Function() RecipientTextBox.Text), pwBase64, ItemTemp)

        ' Success needs an exact match with the DeloySuccess resource, and any other reply is
        ' shown as the error. After success the three buttons stay disabled, since only
        ' SetDeployState turns them back on.
        If deployVerf = My.Resources.DeloySuccess Then
            'Set Deployment Status 
            DialogHelper.OnFormThread(Me, Sub()
                                              Me.DeployStatusLabel.Text = "Password Deployed Successfully."
                                              Me.DeployStatusLabel.ForeColor = Color.Green
                                          End Sub)
            AppState._status.Log(My.Resources.PasswordDeployed, My.Resources.Dev, String.Empty)
        Else
            'Set error message
            errorMessage = deployVerf
            DialogHelper.OnFormThread(Me, AddressOf SetDeployState)
            AppState._status.Log(My.Resources.ErrorDeployingPW, My.Resources.Dev, deployVerf)
        End If
    End Sub

    ''' <summary>
    ''' Runs on the form's thread after a failed upload and restores the buttons so the user can
    ''' edit and retry.
    ''' </summary>
    Private Sub SetDeployState()
        DialogHelper.ShowMessage(Me, errorMessage, String.Empty, True, My.Resources.AppLogo)
        Me.DeployStatusLabel.Text = "Password deployment failed."
        Me.DeployButton.Enabled = True
        Me.EditButton.Enabled = True
        Me.ValidateButton.Enabled = True
        Me.DeployStatusLabel.ForeColor = Color.Red
    End Sub
End Class
