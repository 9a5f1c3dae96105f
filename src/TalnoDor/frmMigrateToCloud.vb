' Lets the user pick a local database, name it, and upload its file to a cloud sync service on a
' background thread. On load the form applies the theme and fills the combo box, and choosing an
' entry copies its name into NameField. Confirm runs a premium check and then starts
' MigrateDatabase on a new thread. That method reads each control through
' DialogHelper.OnFormThread, reads the file, posts it, and reports the result in HintLabel.
' Success hides the confirm button, while each failure re-enables it and shows red text.
Imports MaterialSkin

Imports System.IO

Public Class frmMigrateToCloud

    Private Sub frmMigrateToCloud_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        SetTheme()

        LoadDatabases()

    End Sub

    Private Sub SetTheme()

        Me.Icon = My.Resources.AppIcon

        Dim skinManager As MaterialSkinManager = MaterialSkinManager.Instance
        skinManager.AddFormToManage(Me)

        ' A setting of 0 or 2 selects the dark theme, and any other value, such as 1, selects
        ' light.
        If My.Settings.Theme = 0 Or My.Settings.Theme = 2 Then
            'Dark
            skinManager.Theme = MaterialSkinManager.Themes.DARK
        Else
            'Light
            skinManager.Theme = MaterialSkinManager.Themes.LIGHT
        End If

    End Sub

    ''' <summary>
    ''' Called only inside an OnFormThread lambda, so HintLabel is changed on the UI thread. It
    ''' resets the hint color to suit the theme after an earlier failure turned it red.
    ''' </summary>
    Private Sub SetThemeColors()

        Dim skinManager As MaterialSkinManager = MaterialSkinManager.Instance
        If skinManager.Theme = MaterialSkinManager.Themes.DARK Then
            Me.HintLabel.ForeColor = Color.Transparent
        Else
            Me.HintLabel.ForeColor = Color.Black
        End If

    End Sub

    Private Sub LoadDatabases()

        ' Cleared first so that loading again does not add duplicate entries.
        Me.DatabasesComboBox.Items.Clear()

        Dim databases As List(Of DatabaseItem) = DatabaseManager.GetDatabaseList().GetItems()
        ' With no databases the combo stays empty with SelectedIndex -1, which MigrateDatabase
        ' reports as having nothing to migrate.
        If databases.Count > 0 Then

            For Each db As DatabaseItem In databases

                ' Only names are stored here, and MigrateDatabase maps the selected name back to a
                ' file through PathHelper.GetNamedDataFile.
                Me.DatabasesComboBox.Items.Add(db.GetName())

            Next

            ' Setting the index raises SelectedIndexChanged, so NameField opens prefilled with the
            ' first database name.
            Me.DatabasesComboBox.SelectedIndex = 0

        End If

    End Sub

    Private Sub ConfirmButton_Click(sender As Object, e As EventArgs) Handles ConfirmButton.Click

        PromptForMigrate()

    End Sub

    Private Sub PromptForMigrate()

        Dim backgroundThread As Threading.Thread

        ' The premium check runs only when a user is logged in, and with no current user the
        ' upload starts at once.
        If Not AppState._currentUser Is Nothing Then

            If Not DialogHelper.IsPremium(AppState._currentUser) Then

                'Must be premium
                Dim dlgResult As DialogResult = DialogHelper.ShowMessage(Me, "Cloud Sync is only available for premium users.", String.Empty, False, Nothing)
                ' The upload is skipped only when the message dialog returns something other than
                ' OK.
                If dlgResult <> DialogResult.OK Then
                    Exit Sub
                End If

            End If

        End If

        ' Disabled before the thread starts so a quick second click cannot start another upload.
        Me.ConfirmButton.Enabled = False
        backgroundThread = New Threading.Thread(AddressOf MigrateDatabase)
        ' Must be called before Start, and it returns False instead of throwing if the apartment
        ' state cannot be set.
        backgroundThread.TrySetApartmentState(Threading.ApartmentState.STA)
        backgroundThread.Start()

    End Sub

    Private Sub MigrateDatabase()

        AppState._status.Log("begin", "MigrateDatabase", String.Empty)

        ' Disabled while the upload runs so a second click cannot start another thread; every
        ' failure branch re-enables it. Controls are changed on the UI thread.
        DialogHelper.OnFormThread(Me, Sub()
                                          Me.ConfirmButton.Enabled = False
                                          Me.HintLabel.Text = "Migrating..."

                                          SetThemeColors()
                                      End Sub)

        ' Each control read goes through OnFormThread and returns its value, so the worker thread
        ' never reads WinForms controls directly.
        If DialogHelper.OnFormThread(Me, Function() Me.DatabasesComboBox.SelectedIndex) >= 0 Then

            Dim dbName As String = DialogHelper.OnFormThread(Me, Function() Me.NameField.Text)
            ' The typed name, not the file name, becomes db_name on the server, and an empty name
            ' stops the upload here.
            If dbName <> String.Empty Then

                Dim dbFile As String = DialogHelper.OnFormThread(Me, Function() Me.DatabasesComboBox.Items(Me.DatabasesComboBox.SelectedIndex))
                Dim dbFullPath As String = PathHelper.GetNamedDataFile(dbFile)

                ' A file that cannot be read is shown as the error, as a failed upload is.
                Dim encryptedDatabaseString As String
                Try
                    ' The file's text is sent unchanged as the contents field.
                    encryptedDatabaseString = File.ReadAllText(dbFullPath)
                Catch ex As Exception
                    DialogHelper.OnFormThread(Me, Sub()
                                                      Me.ConfirmButton.Enabled = True
                                                      Me.HintLabel.ForeColor = Color.Red
                                                      Me.HintLabel.Text = ex.Message
                                                  End Sub)

                    AppState._status.Log("Confirmation error", "MigrateDatabase", ex.Message)
                    Exit Sub
                End Try

                ' Each value is URL-encoded so that an & or = inside the key, name or contents
                ' cannot split the form body; a name "A&B", for example, is sent as "A%26B". The
                ' last_modified value is the current local time as formatted by
                ' DialogHelper.FormatDate.
                Dim params As String = "a=create_database&user_key=" & Net.WebUtility.UrlEncode(My.Settings.OnlineSyncKey) & "&db_name=" & Net.WebUtility.UrlEncode(dbName) & "&contents=" & Net.WebUtility.UrlEncode(encryptedDatabaseString) & "&last_modified=" & Net.WebUtility.UrlEncode(DialogHelper.FormatDate(Now))
                Dim response As String = CryptoService.PostRequest("https://sync.example/api", params, "PasswordManager")

                ' Success is recognised only by this exact reply text, and any other reply,
                ' including an empty one, is shown word for word as the error.
                If response = "Database created." Then

                    DialogHelper.OnFormThread(Me, Sub()
                                                      ' Hiding the button instead of re-enabling it stops
                                                      ' the same database from being uploaded twice from
                                                      ' this form.
                                                      Me.ConfirmButton.Visible = False
                                                      Me.HintLabel.Text = "Migrated!"
                                                      Me.HintLabel.ForeColor = Color.Green
                                                      Me.CancelButton.Text = "Finish"
                                                  End Sub)

                    AppState._status.Log("Migrated", "MigrateDatabase", String.Empty)

                Else
                    DialogHelper.OnFormThread(Me, Sub()
                                                      Me.ConfirmButton.Enabled = True
                                                      Me.HintLabel.ForeColor = Color.Red
                                                      Me.HintLabel.Text = response
                                                  End Sub)

                    AppState._status.Log("Confirmation error", "MigrateDatabase", response)

                End If

            Else
                DialogHelper.OnFormThread(Me, Sub()
                                                  Me.ConfirmButton.Enabled = True
                                                  Me.HintLabel.ForeColor = Color.Red
                                                  Me.HintLabel.Text = "Please specify a name."
                                              End Sub)

                AppState._status.Log("Confirmation error", "MigrateDatabase", "No name")

            End If

        Else
            DialogHelper.OnFormThread(Me, Sub()
                                              Me.ConfirmButton.Enabled = True
                                              Me.HintLabel.ForeColor = Color.Red
                                              Me.HintLabel.Text = "No database available to migrate."
                                          End Sub)

            AppState._status.Log("Confirmation error", "MigrateDatabase", "No selection")

        End If

    End Sub

    Private Sub CancelButton_Click(sender As Object, e As EventArgs) Handles CancelButton.Click

        ' Cancel is the result both when the user aborts and when they leave through "Finish"
        ' after a successful migration.
        Me.DialogResult = DialogResult.Cancel
        Me.Close()

    End Sub

    Private Sub DatabasesComboBox_SelectedIndexChanged(sender As Object, e As EventArgs) Handles DatabasesComboBox.SelectedIndexChanged

        ' Copies the chosen name as the default cloud name, which the user can still edit before
        ' confirming.
        Me.NameField.Text = Me.DatabasesComboBox.Items(Me.DatabasesComboBox.SelectedIndex)

    End Sub

End Class
