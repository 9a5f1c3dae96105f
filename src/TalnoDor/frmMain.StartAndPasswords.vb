Imports MaterialSkin
Imports MaterialSkin.Controls

Partial Public Class frmMain
    Inherits MaterialForm

    Friend WithEvents ShareSelectedMenuItem As ToolStripMenuItem
    Friend WithEvents MenuSeparator As ToolStripSeparator
    Friend WithEvents FlatButton19 As MaterialFlatButton
    Friend WithEvents InfoLabel As MaterialLabel
    Friend WithEvents FlatButton20 As MaterialFlatButton
    Friend WithEvents ExportButton As MaterialFlatButton
    Friend WithEvents CloseButton As MaterialFlatButton

    ' UNIVERSAL VARIABLES FOR ENTIRE FORM
    Private Shared WithEvents DeploymentRefreshTimer As Timer


    ''' <summary>
    ''' The Load handler only delegates; all start-up work is in LoadMainForm.
    ''' </summary>
    Private Sub OnFormLoad(sender As Object, e As EventArgs) Handles MyBase.Load
        LoadMainForm()
    End Sub

    Private Sub LoadMainForm()
        ' One Try covers every start-up step, so the first failure skips the rest, including the
        ' timer start and _isInitialized, and is shown and logged instead.
        Try

            AppState._status.Log("Form Loading", "Load", String.Empty)
            Me.Icon = My.Resources.AppIcon
            ' This shared setting turns off, for every control in the process, the exception
            ' raised when a control is touched from a thread other than the one that created it.
            Control.CheckForIllegalCrossThreadCalls = False

            ' ==== CHECKS ====
            RunRequestedAutoUpdate()
            AppState._status.Log(StringResolver.ResolveString(-1111928725), "Load", String.Empty)
            ' With the check-self flag, My.Settings.Upgrade pulls saved user settings into the
            ' current store, and the install flag also turns on automatic updates, before a single
            ' Save.
            If AppUpdater.HasCheckSelfFlag Then
                My.Settings.Upgrade()
                If AppUpdater.HasInstallFlag Then
                    My.Settings.AutoUpdateEnabled = True
                End If
                My.Settings.Save()
                AppState._status.Log(StringResolver.ResolveString(-1111928820), "Load", String.Empty)
            Else
                AppState._status.Log(StringResolver.ResolveString(-1111928780), "Load", String.Empty)
            End If

            ' ==== CONFIG ====
            AppState._status.Log(StringResolver.ResolveString(-1111928372), "Load", String.Empty)
            ' Setting the theme radio buttons here raises their CheckedChanged handlers, which
            ' apply the skin and save the theme again; the other pairs only have Click handlers,
            ' so loading them saves nothing.
            LoadSettingsToUi()
            AppState._status.Log(StringResolver.ResolveString(-1111928336), "Load", String.Empty)
            ShowProductInfo()
            ResizeListColumns()
            UpdateSyncPanelVisibility()
            lblStatus.Font = New Font(lblStatus.Font, FontStyle.Bold)
            AppState._status.Log(StringResolver.ResolveString(-1111928424), "Load", String.Empty)
            ApplyLicenseSettings()
            AppState._status.Log("Adding event handlers for the form.", "Load", String.Empty)
            RegisterCallbacks()
            AppState._status.Log(StringResolver.ResolveString(-1111928498), "Load", String.Empty)
            ' The deployment refresh fires every 60000 ms, which is one minute; its handler only
            ' starts a sync for an authenticated user.
            tmrDeploymentRefresh.Interval = 60000
            tmrDeploymentRefresh.Start()
            ' Reached only when every step above has succeeded.
            _isInitialized = True
            AppState._status.Log(StringResolver.ResolveString(-1111928466), "Load", String.Empty)
        Catch ex As Exception
            ' Failures are both shown to the user and logged with the exception message.
            DialogHelper.ShowMessage(Me, ex.Message, StringResolver.ResolveString(-1111928551), True, Nothing)
            AppState._status.Log(StringResolver.ResolveString(-1111928551), "Load", ex.Message)
        End Try
    End Sub

    Private Sub RunRequestedAutoUpdate()

        ' Once the auto-update flag is set, the process always ends in this block, whether the
        ' updater launched, failed to launch, found no update or the service was unhealthy;
        ' without the flag, loading goes on.
        If AppUpdater.HasAutoUpdateFlag Then
            AppState._status.Log(StringResolver.ResolveString(-1111928573), StringResolver.ResolveString(-1111925025), StringResolver.ResolveString(-1111925039))
            If AppUpdater.IsServiceHealthy Then
                If AppUpdater.CheckForUpdate Then
                    ' On a successful launch the process ends right after logging; a False result
                    ' logs and then reaches the End below.
                    If AppUpdater.LaunchUpdater(True) Then
                        AppState._status.Log(StringResolver.ResolveString(-1111924999), StringResolver.ResolveString(-1111925025), StringResolver.ResolveString(-1111925039))
                        End
                    Else
                        AppState._status.Log(StringResolver.ResolveString(-1111925089), StringResolver.ResolveString(-1111925025), StringResolver.ResolveString(-1111925039))
                    End If
                Else
                    AppState._status.Log(StringResolver.ResolveString(-1111925118), StringResolver.ResolveString(-1111925025), StringResolver.ResolveString(-1111925039))
                End If
            Else
                AppState._status.Log(StringResolver.ResolveString(-1111925084), StringResolver.ResolveString(-1111925025), StringResolver.ResolveString(-1111925039))
            End If
            End
        End If
    End Sub
    ''' <summary>
    ''' Assigns fixed owner and key strings to NorsaLor.License once per load, before the callbacks
    ''' are registered.
    ''' </summary>
    Private Sub ApplyLicenseSettings()
        NorsaLor.License.LicenseOwner = "Example Licensee"
        NorsaLor.License.LicenseKey = "YOUR-LICENSE-KEY"
    End Sub
    ''' <summary>
    ''' With no sync key stored, the label invites the user to create an account; once a key exists,
    ''' RaisedButton1, which opens AskApiKey, is hidden, and nothing here shows it again.
    ''' </summary>
    Private Sub UpdateSyncPanelVisibility()
        If My.Settings.OnlineSyncKey = String.Empty Then
            lblAPIStatus.Text = "Click to create your cloud account."
        Else
            RaisedButton1.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Start(reset) boxes the Boolean as the thread's Object argument, which CloseAndReopenDatabase
    ''' reads back with CBool; the caller returns at once without waiting.
    ''' </summary>
    Private Sub RunOnStaThread(reset As Boolean)
        Dim StartProceduresThread As New Threading.Thread(AddressOf CloseAndReopenDatabase)
        StartProceduresThread.TrySetApartmentState(Threading.ApartmentState.STA)
        StartProceduresThread.Start(reset)
    End Sub

    ''' <summary>
    ''' Runs once from LoadMainForm; calling it again would add second handlers, so each event would
    ''' update the form twice.
    ''' </summary>
    Private Sub RegisterCallbacks()
        ClipboardCleaner.SetCallback(AddressOf ShowCurrentDatabase)
        AddHandler DatabaseManager.StatusChanged, AddressOf ShowStatusMessage
        AddHandler DatabaseManager.ProgressChanged, AddressOf OnListChanged
    End Sub

    ''' <summary>
    ''' The progress value is ignored: any report rebuilds the whole list, on the UI thread through
    ''' Invoke when it is raised from another thread.
    ''' </summary>
    Private Sub OnListChanged(value As Integer)
        If InvokeRequired Then
            Invoke(New ThreadAction(AddressOf RefreshPasswordList))
        Else
            RefreshPasswordList()
        End If

    End Sub

    Private Sub ShowStatusMessage(status As String)
        ' The sync worker raises this; BeginInvoke hands it to the UI thread without waiting on it,
        ' while the window is there to take it.
        If IsHandleCreated AndAlso InvokeRequired Then
            BeginInvoke(New DatabaseManager.StatusHandler(AddressOf ShowStatusMessage), status)
            Return
        End If
        ' A leading <b> marks a fatal status. Mid from position 4 drops those three characters, so
        ' <b>Sync failed leaves Sync failed for the sync label, while the main label shows the
        ' fatal text and the database is closed and reopened on a worker thread.
        If status.StartsWith("<b>") Then
            status = Mid(status, 4)
            lblStatus.Text = "FATAL ERROR HAS OCCURED!!!"
            lblStatus.ForeColor = Color.Red
            RunOnStaThread(True)

        Else
            DialogHelper.ClearValidationMsg(lblStatus)
            lblStatus.Text = status
        End If
        ' The sync label gets the message in both branches, without its prefix when the status is
        ' fatal.
        lblDBSyncStatus.Text = status
    End Sub

    ''' <summary>
    ''' Writes the same current-file text that RefreshPasswordList sets, for ClipboardCleaner to
    ''' call back.
    ''' </summary>
    Private Sub ShowCurrentDatabase()
        lblStatus.Text = StringResolver.ResolveString(-1111926457) & DatabaseManager.GetCurrentFile()
    End Sub


    ''' <summary>
    ''' Theme 0 checks rbDark, 1 checks rbLight and any other value, such as 2, checks RadioButton3.
    ''' Each setting below checks exactly one button of its pair, so OnSettingClicked can read the
    ''' values back from the Checked states.
    ''' </summary>
    Private Sub LoadSettingsToUi()
        ' THEME
        If My.Settings.Theme = 0 Then
            rbDark.Checked = True
        ElseIf My.Settings.Theme = 1 Then
            rbLight.Checked = True
        Else
            RadioButton3.Checked = True
        End If

        ' DEFAULT DATABASE
        If My.Settings.DefaultStorage = 0 Then
            RadioButton2.Checked = True
        Else
            RadioButton1.Checked = True
        End If

        ' DOUBLE CLICK / DIRECT ACTION
        If My.Settings.DoubleClickAction = 0 Then
            RadioButton5.Checked = True
        Else
            RadioButton4.Checked = True
        End If

        ' ENCRYPTION ALGORITHM
        If My.Settings.CryptoAlgorithm = "Rijndael" Then
            RadioButton6.Checked = True
        Else
            RadioButton7.Checked = True
        End If

        ' AUTOMATICALLY CHECK FOR UPDATES
        If My.Settings.AutoUpdateEnabled Then
            RadioButton8.Checked = True
        Else
            RadioButton9.Checked = True
        End If

        ' CLIPBOARD CLEAR TIME
        Label5.Text = "Clipboard clear time: " & My.Settings.ClipboardClearTime & " seconds"
        ' AutoDBCloseTime is in minutes; OnIdleTick compares it, times 60, with its idle count, so
        ' a value of 5 closes the database after 300 counted ticks.
        Label7.Text = "The password given for administrative purposes is currently: " & My.Settings.AutoDBCloseTime & " minutes"

    End Sub
    Private Sub ShowProductInfo()
        lblProductName.Text = My.Application.Info.ProductName
        lblVersion.Text = "Version: " & My.Application.Info.Version.ToString
        lblCopyright.Text = My.Application.Info.Copyright
    End Sub
    Private Sub ResizeListColumns()
        ListView.AutoResizeColumns(ColumnHeaderAutoResizeStyle.HeaderSize)

    End Sub
    ''' <summary>
    ''' Registers the form before changing the theme so the skin manager repaints it; the colour
    ''' scheme is the same one the light handler sets.
    ''' </summary>
    Private Sub OnDarkThemeClicked(sender As Object, e As EventArgs) Handles rbDark.CheckedChanged
        Dim SkinManager As MaterialSkinManager = MaterialSkinManager.Instance
        SkinManager.AddFormToManage(Me)

        SkinManager.Theme = MaterialSkinManager.Themes.DARK
        SkinManager.ColorScheme = New ColorScheme(Primary.BlueGrey800, Primary.BlueGrey900, Primary.BlueGrey500, Accent.LightBlue200, TextShade.WHITE)
        ' 0 is the stored value that LoadSettingsToUi maps back to rbDark.
        My.Settings.Theme = 0
        My.Settings.Save()

        ListView.AutoResizeColumns(ColumnHeaderAutoResizeStyle.HeaderSize)

    End Sub

    Private Sub OnLightThemeClicked(sender As Object, e As EventArgs) Handles rbLight.CheckedChanged
        Dim SkinManager As MaterialSkinManager = MaterialSkinManager.Instance
        SkinManager.AddFormToManage(Me)

        SkinManager.Theme = MaterialSkinManager.Themes.LIGHT
        SkinManager.ColorScheme = New ColorScheme(Primary.BlueGrey800, Primary.BlueGrey900, Primary.BlueGrey500, Accent.LightBlue200, TextShade.WHITE)
        ' 1 maps back to rbLight at the next load.
        My.Settings.Theme = 1
        My.Settings.Save()

        ListView.ForeColor = Color.White
        ListView.AutoResizeColumns(ColumnHeaderAutoResizeStyle.HeaderSize)
    End Sub

    Private Sub OnTabChanged(sender As Object, e As EventArgs) Handles TabControl.SelectedIndexChanged
        ' TabPage2 is the password list page that OpenDatabase switches to; its columns are
        ' refitted each time it is shown.
        If TabControl.SelectedTab Is TabPage2 Then
            RefreshListColumnWidths()
        End If
    End Sub
    Private Sub OnMouseActivity(sender As Object, e As MouseEventArgs) Handles Me.MouseMove, ListView.MouseMove
        ' Mouse movement, like a key press, resets the idle count that OnIdleTick uses to close
        ' the database.
        _idleSeconds = 0

    End Sub
    Private Sub OnWindowStateChanged(sender As Object, e As EventArgs) Handles Me.SizeChanged

        ' SizeChanged fires on every resize; comparing with the last window state refits the
        ' columns only when the form is minimised, maximised or restored.
        If Me.WindowState <> _lastWindowState Then
            RefreshListColumnWidths()
            _lastWindowState = Me.WindowState
        End If
    End Sub
    Private Sub RefreshListColumnWidths()

        ListView.AutoResizeColumns(ColumnHeaderAutoResizeStyle.HeaderSize)
    End Sub
    Private Sub OnOpenDatabaseClicked(sender As Object, e As EventArgs) Handles btnOpenDatabase.Click
        OpenDatabase()
    End Sub

    ''' <summary>
    ''' Shows the open dialog and acts on its result: OK loads the list, Retry creates a database
    ''' instead, Ignore asks for the API key, and any other result does nothing.
    ''' </summary>
    Private Sub OpenDatabase()
        ' This function will allow users to open databases

        ' Show the main window of that database to be opened
        AppState._status.Log("Calling the form to open a database.", "Open Database", String.Empty)

        'Declare needed variables
        Dim res As DialogResult
        Dim DBOOpenDatabase As New frmOpenDatabase

        DBOOpenDatabase.Owner = Me

        res = DBOOpenDatabase.ShowDialog()

        If res = DialogResult.OK Then
            ' DB IS SUCCESSFULLY OPENED
            RefreshPasswordList()

            TabControl.SelectedTab = TabPage2
            ' Starts the idle timer; CloseDatabase stops it again.
            Timer1.Enabled = True
            ' The browser import is offered only once: the flag is set and saved whatever the
            ' answer, so later opens skip this.
            If My.Settings.BrowserImportOffered = False Then
                ' Ask the user if they want to import password from browsers
                Dim res1 As DialogResult = DialogHelper.ShowMessage(Me, "You may import passwords from browsers such as " & vbCrLf & "- Microsoft Edge, " & vbCrLf & "- Google Chrome," & vbCrLf & "- Mozilla Firefox." & vbCrLf & "Would you like also like to import players from these browsers.", String.Empty, False, Nothing)

                ' Only OK starts the import; ImportFromBrowsers refreshes the list itself when its
                ' dialog returns OK.
                If res1 = DialogResult.OK Then
                    AppState._status.Log("The user has opted to let the software handling to logins from browsers.", "Open Database", String.Empty)
                    ImportFromBrowsers()
                End If
                My.Settings.BrowserImportOffered = True
                My.Settings.Save()

            End If   ' END IMPORT BROWSER PASSWORDS THE FIRST TIME
        ElseIf res = DialogResult.Retry Then
            ' Try to create a new database
            CreateDatabase()

        ElseIf res = DialogResult.Ignore Then
            ' The user does not want to open a database.
            AskApiKey()
        End If

    End Sub


    ''' <summary>
    ''' Rebuilds the list from DatabaseManager.GetItems() without checking it for Nothing, so a
    ''' database must be open. Each row's text is the item's InternalId, the key that FindItemIndex,
    ''' DeleteItem and GetItemPassword take, and the subitem order puts the user name at index 2 and
    ''' the site at 5, which the copy and open handlers read.
    ''' </summary>
    Private Sub RefreshPasswordList()
        Dim CurrentItem As PasswordItem

        ' Do a few things before we add items to the list
        ListView.Items.Clear()
        ' _cachedItems is rebuilt with the same rows as the list.
        _cachedItems.Clear()
        ' Between BeginUpdate and EndUpdate the list does not repaint for each added row.
        ListView.BeginUpdate()

        ' Fill the items list with values
        For Each CurrentItem In DatabaseManager.GetItems().Items
            ' Items flagged as deleted stay in the data but get no row.
            If Not CurrentItem.DeletedItem Then


                Dim row As ListViewItem = ListView.Items.Add(CurrentItem.InternalId)
                row.SubItems.Add(CurrentItem.Description)
                row.SubItems.Add(CurrentItem.UserName)
                ' The real password is never put in the list; CopyPasswordToClipboard fetches it
                ' by id.
                row.SubItems.Add("HIDDEN")
                row.SubItems.Add(CurrentItem.Email)
                row.SubItems.Add(CurrentItem.SiteName)
                ' CStr formats the dates with the current culture.
                row.SubItems.Add(CStr(CurrentItem.DateModified))
                row.SubItems.Add(CStr(CurrentItem.DateAdded))
                _cachedItems.Add(row)

            End If
        Next

        ' Display everything on the list view
        ListView.EndUpdate()

        ' Resize column headers
        ListView.AutoResizeColumns(ColumnHeaderAutoResizeStyle.HeaderSize)

        ' Return output to the user about what just happened
        lblStatus.Text = StringResolver.ResolveString(-1111926457) & DatabaseManager.GetCurrentFile()
        ' Adding is enabled here and disabled again by CloseDatabase.
        btnAddPsw.Enabled = True
        DialogHelper.ClearValidationMsg(lblStatus)
        Me.Update()
    End Sub
    Private Sub OnNewDatabaseClicked(sender As Object, e As EventArgs) Handles btnNewDatabase.Click
        CreateDatabase()
    End Sub

    ''' <summary>
    ''' OK loads the list only when MaterialCheckBox1 is checked; Ignore asks for the API key, as in
    ''' OpenDatabase.
    ''' </summary>
    Private Sub CreateDatabase()
        'The function of this is to create a database
        'Declare needed variables
        Dim DBONewDatabase As New frmNewDatabase
        Dim res As DialogResult


        DBONewDatabase.Owner = Me
        res = DBONewDatabase.ShowDialog()

        If res = DialogResult.OK Then
            If DBONewDatabase.MaterialCheckBox1.Checked Then
                RefreshPasswordList()
                TabControl.SelectedTab = TabPage2
                Timer1.Enabled = True
            End If
        ElseIf res = DialogResult.Ignore Then
            AskApiKey()
        End If
    End Sub

    Private Sub OnCloseDatabaseClicked(sender As Object, e2 As EventArgs) Handles CloseButton.Click
        CloseDatabase()
    End Sub

    Private Sub CloseDatabase()
        ' Clearing the count and stopping Timer1 first keeps OnIdleTick from closing the database
        ' again.
        _idleSeconds = 0
        Timer1.Enabled = False
        ' Items are set to Nothing here; the add, delete, open and edit handlers test GetItems()
        ' against Nothing to tell whether a database is open.
        DatabaseManager.SetItems(Nothing)
        DatabaseManager.SetCurrentFile(String.Empty)
        DatabaseManager.SetEncrypted(False)
        lblStatus.Text = "No databases opened."
        btnAddPsw.Enabled = False

        ' Moves to TabPage1 only when the list page is showing.
        If TabControl.SelectedTab Is TabPage2 Then
            TabControl.SelectedTab = TabPage1
        End If

        DialogHelper.ClearValidationMsg(lblStatus)

        ListView.Items.Clear()
    End Sub

    Private Sub OnAddPasswordClicked(sender As Object, e As EventArgs) Handles btnAddPsw.Click
        AddPassword()
    End Sub

    Private Sub OnAddPasswordMenuClicked(sender As Object, e As EventArgs) Handles AddPasswordToolStripMenuItem.Click
        AddPassword()
    End Sub

    Private Sub AddPassword()
        ' Without a database only the status colour turns red; the label keeps its text, such as
        ' the one CloseDatabase writes.
        If DatabaseManager.GetItems() Is Nothing Then
            lblStatus.ForeColor = Color.Red
            Exit Sub
        End If

        Dim DBONewEntry As New frmPasswordRecord
        DBONewEntry.Owner = Me
        ' The list is rebuilt only when the entry form returns OK.
        If DBONewEntry.ShowDialog() = DialogResult.OK Then
            RefreshPasswordList()
        End If

    End Sub

    Private Sub OnDeleteClicked(sender As Object, e As EventArgs) Handles DeletePasswordToolStripMenuItem.Click
        DeleteSelectedPasswords()

    End Sub


    Private Sub DeleteSelectedPasswords()
        If ListView.SelectedItems.Count > 0 Then


            ' ShowMessage returning OK is taken as confirmation; any other answer deletes nothing.
            Dim res As DialogResult = DialogHelper.ShowMessage(Me, "Are you sure you want to delete the items selected.", String.Empty, False, Nothing)
            If res = DialogResult.OK Then

                Dim Items As Integer = ListView.SelectedItems.Count
                AppState._status.Log("You chose yes. Proceed with deleting selected lines. These lines total: ", "Deleting from the database", CStr(Items))

                Dim CurrentItem As ListViewItem
                Dim itemId As String

                ' The rows are rebuilt only after the loop, so SelectedItems is not changed while
                ' it is enumerated.
                For Each CurrentItem In ListView.SelectedItems

                    itemId = CurrentItem.Text
                    Dim result As String = DatabaseManager.DeleteItem(itemId)

                    ' A result other than the resolved success text is shown in red, but the loop
                    ' goes on with the next row, so the label keeps the last failure.
                    If result <> StringResolver.ResolveString(-1111924432) Then
                        lblStatus.Text = result

                        lblStatus.ForeColor = Color.Red

                    End If
                Next
                ' The database is saved once, after all deletions.
                DatabaseManager.SaveDatabase(False)
                RefreshPasswordList()


                AppState._status.Log("Report complete for deleting selected Items: ", "Deleting from the database", CStr(Items))

            End If
        Else
            ' This overrides the main command with "No entries have been selected for deletion."
            If DatabaseManager.GetItems() IsNot Nothing Then
                ' The text changes only when a database is open, but the colour turns red either
                ' way.
                lblStatus.Text = "No entries have been selected for deletion."
            End If
            lblStatus.ForeColor = Color.Red
        End If


    End Sub

    Private Sub OnOpenUrlClicked(sender As Object, e As EventArgs) Handles OpenSiteToolStripMenuItem.Click
        OpenSelectedUrl()
    End Sub

    Private Sub OpenSelectedUrl()
        If ListView.SelectedItems.Count > 0 Then
            ' Subitem 5 is the site column filled by RefreshPasswordList.
            Dim url As String = ListView.SelectedItems(0).SubItems(5).Text
            AppState._status.Log(StringResolver.ResolveString(-1111939137), StringResolver.ResolveString(-1111931912), String.Empty)
            Try
                ' And binds tighter than Or, so the URL is started as it stands when it has the
                ' first prefix, or when it both starts and ends with the second string.
                If url.StartsWith(StringResolver.ResolveString(-1111939163)) Or url.StartsWith(StringResolver.ResolveString(-1111939240)) And url.EndsWith(StringResolver.ResolveString(-1111939240)) Then
                    Process.Start(url)
                    AppState._status.Log(StringResolver.ResolveString(-1111939248), StringResolver.ResolveString(-1111931912), String.Empty)
                    Exit Sub
                End If

                Dim fileName As String
                Dim arguments As String = String.Empty
                ' Otherwise SplitCommand's result is the program to start, and arguments, which
                ' starts empty, is passed in beside it.
                fileName = DialogHelper.SplitCommand(url, arguments)
                Process.Start(fileName, arguments)
                AppState._status.Log(StringResolver.ResolveString(-1111939202), StringResolver.ResolveString(-1111931912), String.Empty)
            Catch ex As Exception
                ' A failure from either Process.Start is shown and logged with the exception
                ' message.
                DialogHelper.ShowMessage(Me, StringResolver.ResolveString(-1111939302), String.Empty, True, Nothing)
                AppState._status.Log(StringResolver.ResolveString(-1111939891), StringResolver.ResolveString(-1111931912), ex.Message)
            End Try
        Else
            If DatabaseManager.GetItems() IsNot Nothing Then
                lblStatus.Text = StringResolver.ResolveString(-1111939851)
            End If
            lblStatus.ForeColor = Color.Red
        End If
    End Sub

    Private Sub OnEditClicked(sender As Object, e As EventArgs) Handles EditPasswordToolStripMenuItem.Click
        EditSelectedPassword()
    End Sub

    Private Sub EditSelectedPassword()

        AppState._status.Log("Opening the form to modify the corresponding password item.", "Item Modification", String.Empty)

        If ListView.SelectedItems.Count > 0 Then
            ' CREATE MODIFY ITEM FORM AND SHOW IT
            Dim DBOModifyEntry As New frmPasswordRecord
            Dim res As DialogResult

            ' Assign Owner first for the dark modus
            DBOModifyEntry.Owner = Me

            ' Assign items
            Dim index As Integer
            ' The row text is the InternalId, which FindItemIndex turns into an index into Items.
            index = DatabaseManager.FindItemIndex(ListView.SelectedItems(0).Text)

            Dim selectedItem As PasswordItem
            selectedItem = DatabaseManager.GetItems().Items(index)

            ' Every field of the stored item is copied into the form, the password included.
            DBOModifyEntry.TxtId.Text = selectedItem.InternalId
            DBOModifyEntry.TxtUrl.Text = selectedItem.SiteName
            DBOModifyEntry.TxtUsername.Text = selectedItem.UserName
            DBOModifyEntry.txtPassword.Text = selectedItem.Password
            DBOModifyEntry.TxtEmail.Text = selectedItem.Email
            DBOModifyEntry.TxtDescription.Text = selectedItem.Description
            DBOModifyEntry.TxtNotes.Text = selectedItem.Notes

            ' Display the form
            res = DBOModifyEntry.ShowDialog()

            ' IF THE USER CLICKED OK
            If res = DialogResult.OK Then

                ' Refresh the form
                RefreshPasswordList()

                ' Record the event
                AppState._status.Log("The user has modified a password", "Item Modification", String.Empty)

            Else
                ' The user does not save information
                AppState._status.Log("The user does not want to changes to passwords being made.", "Item Modification", String.Empty)
            End If
        Else
            ' Without a selection the text changes only when a database is open; the red colour
            ' and the log entry happen either way.
            If DatabaseManager.GetItems() IsNot Nothing Then
                lblStatus.Text = StringResolver.ResolveString(-1111939988)
            End If
            lblStatus.ForeColor = Color.Red
            AppState._status.Log(StringResolver.ResolveString(-1111940081), "Item Modification", String.Empty)
        End If


    End Sub


    Private Sub OnCopyPasswordClicked(sender As Object, e As EventArgs) Handles CopyPasswordToolStripMenuItem.Click
        CopyPasswordToClipboard()
    End Sub

    Private Sub CopyPasswordToClipboard()
        ' Copying to clipboard the password of selection
        If ListView.SelectedItems.Count > 0 Then
            ' The password comes from DatabaseManager by id, since the list shows only HIDDEN;
            ' with no selection nothing happens and no message is shown.
            ClipboardCleaner.SetClipboardText(DatabaseManager.GetItemPassword(ListView.SelectedItems(0).Text))
            lblStatus.Text = "Successfully copied password to clipboard. You will have " & My.Settings.ClipboardClearTime & " seconds until it is deleted."
            AppState._status.Log(StringResolver.ResolveString(-1111939681), "Clpbrd  ReadWrite", String.Empty)
        End If

    End Sub
    Private Sub OnCopyUserNameClicked(sender As Object, e As EventArgs) Handles CopyUsernameToolStripMenuItem.Click
        ' Copying to clipboard the user name of selection
        If ListView.SelectedItems.Count > 0 Then
            ' The user name is read from the list, subitem 2, not from the stored item.
            ClipboardCleaner.SetClipboardText(ListView.SelectedItems.Item(0).SubItems(2).Text)
            lblStatus.Text = "Successfully copied username to clipboard. You will have " & My.Settings.ClipboardClearTime & " seconds until it is deleted."
            AppState._status.Log(StringResolver.ResolveString(-1111939718), "Clpbrd  ReadWrite", String.Empty)
        End If

    End Sub

    Private Sub OnCopyEmailClicked(sender As Object, e As EventArgs) Handles CopyEmailToolStripMenuItem.Click
        If ListView.SelectedItems.Count > 0 Then
            Dim index As Integer = DatabaseManager.FindItemIndex(ListView.SelectedItems(0).Text)

            ' The e-mail is read from the stored item found by id.
            Dim selectedItem As PasswordItem = DatabaseManager.GetItems().Items(index)
            ClipboardCleaner.SetClipboardText(selectedItem.Email)
            lblStatus.Text = StringResolver.ResolveString(-1111939740) & My.Settings.ClipboardClearTime & " seconds until it is deleted."
            AppState._status.Log(StringResolver.ResolveString(-1111939798), "Clpbrd  ReadWrite", String.Empty)
        End If

    End Sub

    Private Sub OnAutoTypeClicked(sender As Object, e As EventArgs) Handles AutoTypeToolStripMenuItem.Click
        AutoTypeSelectedPassword()
    End Sub

    Private Sub AutoTypeSelectedPassword()
        If ListView.SelectedItems.Count > 0 Then
            Dim index As Integer = DatabaseManager.FindItemIndex(ListView.SelectedItems(0).Text)

            Dim selectedItem As PasswordItem = DatabaseManager.GetItems().Items(index)

            ' The item goes to AutoType through Start's Object argument; the worker minimises the
            ' window, waits and types, while this method returns at once.
            Dim autoTypeThread As New Threading.Thread(AddressOf AutoType)
            autoTypeThread.TrySetApartmentState(Threading.ApartmentState.STA)
            autoTypeThread.Start(selectedItem)
        Else

            If DatabaseManager.GetItems() IsNot Nothing Then
                ' This <b> text is written straight to the label, not through ShowStatusMessage,
                ' so it does not start the fatal close and reopen.
                lblStatus.Text = "<b>You must select a line first.</b>"
            End If
            lblStatus.ForeColor = Color.Red

        End If
        ' The context menu is closed in both branches.
        MaterialContextMenuStrip1.Close()
    End Sub
End Class
