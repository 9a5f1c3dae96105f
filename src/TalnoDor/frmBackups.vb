''' <summary>
''' A window for browsing and restoring online backups of password entries, run mostly on worker
''' threads that update controls directly. After the form is shown, GetDBs fills the database combo
''' from DatabaseManager. FetchBackupsWorker then posts the selected database and date range and
''' caches the returned PasswordRecord list in records. The list view rows built from that cache
''' drive both restore paths: RestoreToLocal writes an entry's data to a local file, while
''' SetAsLatestVersionOnline hands the chosen entry ID to RestoreToOnline, which posts the data back
''' to a database named by the user.
''' </summary>
Public Class frmBackups

    ''' <summary>
    ''' Replaced on each successful fetch; ReturnBackupValues searches it by ID, so a restore only
    ''' works after a fetch has filled it.
    ''' </summary>
    Dim records As List(Of PasswordRecord) = Nothing
    ''' <summary>
    ''' The entry confirmed in SetAsLatestVersionOnline, set before RestoreToOnline starts.
    ''' </summary>
    Dim restoreEntryID As Integer

    Private Sub frmBackups_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Lets the worker threads below set control properties directly without cross-thread
        ' exceptions.
        Control.CheckForIllegalCrossThreadCalls = False
        SetTheme()
        dtTo.Value = Now()
        ' The default range covers the seven days before the moment the form loads.
        dtFrom.Value = dtTo.Value.AddDays(-7)
    End Sub

    Private Sub SetTheme()
        Me.Icon = My.Resources.AppIcon
        ' Theme setting 0 or 2 selects dark; any other value selects light.
        If My.Settings.Theme = 0 Or My.Settings.Theme = 2 Then
            Dim DarkManager As MaterialSkin.MaterialSkinManager = MaterialSkin.MaterialSkinManager.Instance
            DarkManager.AddFormToManage(Me)
            DarkManager.Theme = MaterialSkin.MaterialSkinManager.Themes.DARK
        Else
            Dim LightManager As MaterialSkin.MaterialSkinManager = MaterialSkin.MaterialSkinManager.Instance
            LightManager.AddFormToManage(Me)
            LightManager.Theme = MaterialSkin.MaterialSkinManager.Themes.LIGHT
        End If
    End Sub

    Private Sub ResetHintColor()
        Dim SkinManager As MaterialSkin.MaterialSkinManager = MaterialSkin.MaterialSkinManager.Instance
        If SkinManager.Theme = MaterialSkin.MaterialSkinManager.Themes.DARK Then
            ' In the dark theme the hint is reset to Transparent, otherwise to Black, clearing any
            ' red or green status colour left by an earlier call.
            lblHint.ForeColor = Color.Transparent
        Else
            lblHint.ForeColor = Color.Black
        End If
    End Sub

    Private Sub StartGetDBs()
        Dim GetDBsThread As New Threading.Thread(AddressOf GetDBs)
        ' The STA request is made before Start, as it must be; its Boolean result is ignored.
        GetDBsThread.TrySetApartmentState(Threading.ApartmentState.STA)
        GetDBsThread.Start()
    End Sub

    Private Sub GetDBs()
        ' The button is re-enabled only when at least one database is listed, so it stays disabled
        ' after an empty result or an error.
        btnViewBackups.Enabled = False
        ResetHintColor()
        lblHint.Text = "Starting call..."


        Dim ErrorText As String = String.Empty
        Dim ReturnValue As List(Of DatabaseListItem) = DatabaseManager.FetchRemoteDatabases(ErrorText)

        ' Clearing first keeps repeated calls from duplicating names.
        cmbDatabases.Items.Clear()

        If Not ReturnValue Is Nothing Then
            If ReturnValue.Count > 0 Then
                For Each row As DatabaseListItem In ReturnValue
                    cmbDatabases.Items.Add(row.GetName())
                Next
                ' Selecting the first database lets FetchBackups pass its SelectedIndex check without
                ' user action.
                cmbDatabases.SelectedIndex = 0
                btnViewBackups.Enabled = True
                lblHint.Text = "Syncs are one way only, please select the database to view the backups in..."
            Else
                lblHint.Text = "No databases found on your website, please create a database before attempting to view/restore backups."
            End If
        Else
            lblHint.Text = "Error getting database list: " & ErrorText
            lblHint.ForeColor = Color.Red
        End If
    End Sub

    Private Sub btnViewBackups_Click(sender As Object, e As EventArgs) Handles btnViewBackups.Click
        FetchBackups()
    End Sub

    Private Sub FetchBackups()
        ' Without a selected database the worker is not started and only the red hint is shown.
        If cmbDatabases.SelectedIndex >= 0 Then
            Dim FetchBackupsThread As New Threading.Thread(AddressOf FetchBackupsWorker)
            FetchBackupsThread.TrySetApartmentState(Threading.ApartmentState.STA)
            FetchBackupsThread.Start()
        Else
            Me.lblHint.Text = "No database selected, please sync a database first..."
            lblHint.ForeColor = Color.Red
        End If
    End Sub

    Private Sub FetchBackupsWorker()
        ResetHintColor()
        Me.lblHint.Text = "Fetching backups for entries last modified between..."
        btnViewBackups.Enabled = False
        lv1.Items.Clear()

        ' Both bounds pass through the same formatting, so the server receives them in one format.
        Dim DateStartString As String = DialogHelper.CutString(DialogHelper.FormatDate(dtFrom.Value))
        Dim DateEndString As String = DialogHelper.CutString(DialogHelper.FormatDate(dtTo.Value))


        Dim toSend As String = "username=" & My.Settings.OnlineSyncKey & "&databasename=" & cmbDatabases.Items(cmbDatabases.SelectedIndex) & "&end=" & DateEndString & "&start=" & DateStartString
        ' The same endpoint and error text are used by RestoreToOnline; the returned text is
        ' parsed below.
        Dim Response As String = CryptoService.PostRequest(StringResolver.ResolveString(-1111923968), toSend, "Aborting sync: Error contacting the online database.")

        If Response.StartsWith("Success: ") Then
            ' "Success: " is nine characters, so Mid from position 10 (1-based) keeps everything
            ' after the prefix as the JSON payload.
            Dim EncResponse As String = Mid(Response, 10)
            records = JsonHelper.Deserialize(Of List(Of PasswordRecord))(EncResponse)
            If Not records Is Nothing Then
                lv1.BeginUpdate()
                For Each row As PasswordRecord In records
                    ' The column order is ID, name, client date; RestoreToLocal and
                    ' SetAsLatestVersionOnline read SubItems(1) and SubItems(2) by that position.
                    Dim lvi As ListViewItem = lv1.Items.Add(CStr(row.RecordId))
                    lvi.SubItems.Add(row.RecordName)
                    lvi.SubItems.Add(CStr(row.RecordClientDate))
                Next
                lv1.EndUpdate()

                ' The count shown is the number of records deserialized, e.g. "Done: 3" for three
                ' rows.
                Me.lblHint.Text = "Done: " & records.Count

            Else
                Me.lblHint.Text = "Weird: Backup list from website was empty."
                lblHint.ForeColor = Color.Red
            End If
        Else
            Me.lblHint.Text = Response
            lblHint.ForeColor = Color.Red
        End If
        ' Reached on success and failure alike, so the button is always re-enabled when the worker
        ' finishes normally.
        btnViewBackups.Enabled = True
    End Sub

    Private Sub frmBackups_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        lv1.AutoResizeColumns(ColumnHeaderAutoResizeStyle.HeaderSize)
    End Sub

    Private Sub frmBackups_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        lv1.AutoResizeColumns(ColumnHeaderAutoResizeStyle.HeaderSize)
        ' The database list is loaded only once the form is visible, so its hints can be seen.
        StartGetDBs()
    End Sub

    Private Sub lv1_Resize(sender As Object, e As EventArgs) Handles lv1.Resize
        WindowHelper.ShowScrollBar(lv1.Handle, 0, False)
    End Sub

    Private Sub RestoreToLocalToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RestoreToLocalToolStripMenuItem.Click
        Try
            RestoreToLocal()
        Catch exx As Exception
            ' Errors thrown inside RestoreToLocal surface here as a dialog rather than escaping
            ' the click, for example from converting row text or writing the file.
            DialogHelper.ShowMessage(Me, exx.Message, "Error", True, Nothing)
        End Try
    End Sub

    Private Sub RestoreToLocal()
        If lv1.SelectedItems.Count > 0 Then
            ' The ID and date are converted implicitly from the row text, so text that does not
            ' convert throws to the handler above.
            Dim entryId As Integer = lv1.SelectedItems(0).Text
            Dim entryName As String = lv1.SelectedItems(0).SubItems(1).Text
            Dim S As Date = lv1.SelectedItems(0).SubItems(2).Text

            ' For an entry named "Main", the suggestion is "Main-" followed by the client date in
            ' the pattern year-month-day-hour-minute-second.
            Dim DefaultName As String = entryName & "-" & DialogHelper.FormatDate(S, "yyyy-MM-dd-HH-mm-ss")
            Dim ReturnValue As DialogResult
            Dim suggestion As String = DialogHelper.ShowInputDialog(Me, "Restore Path Suggestion:", String.Empty, DefaultName, ReturnValue)

            If ReturnValue = DialogResult.OK Then
                If suggestion <> String.Empty Then
                    ' If no cached record matches the ID, an empty string is returned and an empty
                    ' file is still written.
                    Dim Vals As String = ReturnBackupValues(entryId)
                    ' WriteAllText replaces any existing file at that path.
                    System.IO.File.WriteAllText(PathHelper.GetNamedDataFile(suggestion), Vals)
                    DialogHelper.ShowMessage(Me, "Backup successfully downloaded to your local TPM saves folder.", String.Empty, True, Nothing)
                Else
                    DialogHelper.ShowMessage(Me, "Restore aborted: Please specify a filename.", String.Empty, True, Nothing)
                End If
            End If
        Else
            DialogHelper.ShowMessage(Me, "Restore to Local requires one entry to be selected before it can be performed.", String.Empty, True, Nothing)
        End If
    End Sub

    Private Sub SetAsLatestVersionOnlineToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SetAsLatestVersionOnlineToolStripMenuItem.Click
        SetAsLatestVersionOnline()
    End Sub

    Private Sub SetAsLatestVersionOnline()
        If lv1.SelectedItems.Count > 0 Then
            Dim entryId As Integer = lv1.SelectedItems(0).Text
            Dim entryName As String = lv1.SelectedItems(0).SubItems(1).Text
            Dim S As Date = lv1.SelectedItems(0).SubItems(2).Text

            Dim ReturnValue As DialogResult
            ' The dialog is prefilled with the entry name; whatever text the user confirms becomes
            ' the target database name.
            Dim databaseName As String = DialogHelper.ShowInputDialog(Me, "Please confirm you wish to restore the database.", String.Empty, entryName, ReturnValue)

            If ReturnValue = DialogResult.OK Then
                restoreEntryID = entryId
                Dim BackupStarter As New Threading.Thread(AddressOf RestoreToOnline)
                BackupStarter.TrySetApartmentState(Threading.ApartmentState.STA)
                ' The name is passed to Start as the thread argument; RestoreToOnline rejects an
                ' empty one.
                BackupStarter.Start(databaseName)
            End If
        Else
            DialogHelper.ShowMessage(Me, "Restore to Local requires one entry to be selected before it can be performed.", String.Empty, True, Nothing)
        End If
    End Sub

    Private Sub RestoreToOnline(databaseName As String)
        ResetHintColor()
        Me.lblHint.Text = "Setting entry as 'Latest...'"
        ' Both restore menu items stay disabled until this thread finishes, so a second restore
        ' cannot start meanwhile.
        Me.RestoreToLocalToolStripMenuItem.Enabled = False
        Me.SetAsLatestVersionOnlineToolStripMenuItem.Enabled = False
        If databaseName <> String.Empty Then
            ' The entry selected when the dialog was confirmed, whatever is selected now.
            Dim EntryID As Integer = restoreEntryID
            Dim backupData As String = ReturnBackupValues(EntryID)
            ' The backup parameter carries the current time, formatted the same way as the dates
            ' used for fetching.
            Dim toSend As String = "username=" & My.Settings.OnlineSyncKey & "&databasename=" & databaseName & "&data=" & backupData & "&backup=" & DialogHelper.FormatDate(Now)
            Dim Response As String = CryptoService.PostRequest(StringResolver.ResolveString(-1111923968), toSend, "Aborting sync: Error contacting the online database.")

            ' Success here needs the exact reply "Success", unlike the prefix check used when
            ' fetching.
            If Response = "Success" Then
                lblHint.Text = "Entry " & EntryID & " successfully set as latest version on your database " & databaseName & "."
                Me.lblHint.ForeColor = Color.Green
            Else
                Me.lblHint.Text = Response
                Me.lblHint.ForeColor = Color.Red
            End If
        Else
            Me.lblHint.Text = "Empty Databasename: Online synchronisation process error."
            Me.lblHint.ForeColor = Color.Red
        End If
        Me.RestoreToLocalToolStripMenuItem.Enabled = True
        Me.SetAsLatestVersionOnlineToolStripMenuItem.Enabled = True
    End Sub

    Private Function ReturnBackupValues(ID As Integer) As String
        For Each row As PasswordRecord In records
            If row.RecordId = ID Then
                ' Every space in the stored data is turned into '+' before it is returned; the
                ' first record whose ID matches wins.
                Return row.PasswordData.Replace(" "c, "+"c)
            End If
        Next
        Return String.Empty
    End Function

End Class
