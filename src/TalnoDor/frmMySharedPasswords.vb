' Lists the shared passwords held in DeployedPasswordStore._deployedPasswords, shows the details
' of a single selected entry, and lets the user import selected or all entries into their own
' database or delete them from the online list. Each slow action runs on its own background
' thread. Workers read and write controls only through DialogHelper.OnFormThread. While a worker
' runs, IsSyncing and the disabled buttons stop selection-driven detail threads and further
' actions, and the worker clears both on the form thread when it ends. ListViewItem.Index is used
' as the store index, so rows must be added in the store's enumeration order.
Imports MaterialSkin
Imports MaterialSkin.Controls

Public Class frmMySharedPasswords

    ''' <summary>
    ''' Holds the most recent detail thread so that selection changes and the bulk actions can abort
    ''' it before starting their own work. This first instance is never started, so IsAlive stays
    ''' False until PopulateSelectedPassword replaces it.
    ''' </summary>
    Dim thShowDetails As New Threading.Thread(AddressOf ShowDetailsThread)
    ''' <summary>
    ''' Set on the UI thread when an import or delete starts, and cleared by the worker through
    ''' OnFormThread. While it is True, selection changes leave txtNotes alone so the progress text
    ''' stays visible.
    ''' </summary>
    Dim IsSyncing As Boolean = False

    Private Sub frmMySharedPasswords_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        SetupTheme()

        UpdateDisplay()

        AppState._status.Log("Opening Sync Manager (Passwords) Form.", "Sync Manager", String.Empty)

    End Sub

    Private Sub SetupTheme()

        Me.Icon = My.Resources.AppIcon

        ' Theme settings 0 and 2 both select the dark theme, and any other value selects light.
        ' For example, Theme = 1 gives txtNotes a white background with black text.
        If (My.Settings.Theme = 0) Or (My.Settings.Theme = 2) Then

            With MaterialSkinManager.Instance
                .AddFormToManage(Me)
                .Theme = MaterialSkinManager.Themes.DARK
            End With

            txtNotes.BackColor = Color.FromArgb(51, 51, 51)
            txtNotes.ForeColor = Color.White
        Else
            With MaterialSkinManager.Instance
                .AddFormToManage(Me)
                .Theme = MaterialSkinManager.Themes.LIGHT
            End With

            txtNotes.BackColor = Color.White
            txtNotes.ForeColor = Color.Black
        End If

        ' The font is set after either branch, so it applies to both themes.
        txtNotes.Font = SkinManager.ROBOTO_MEDIUM_11

    End Sub

    ''' <summary>
    ''' Rebuilds the list from the store in enumeration order, one row per entry with id, sender
    ''' email and deploy date. Because of that order, a row's Index matches the index
    ''' GetDeployedPassword expects. BeginUpdate/EndUpdate stop repainting for each added row.
    ''' </summary>
    Private Sub UpdateDisplay()

        lv1.Items.Clear()

        lv1.BeginUpdate()
        For Each _updatePassword As DeployedPassword In DeployedPasswordStore._deployedPasswords
            With lv1.Items.Add(CStr(_updatePassword.GetDeployedPasswordId()))
                .SubItems.Add(_updatePassword.GetSenderUserEmail())
                .SubItems.Add(CStr(_updatePassword.GetDeployDate()))
            End With
        Next
        lv1.EndUpdate()
        ' HeaderSize fits each column to the wider of its header and its contents.
        lv1.AutoResizeColumns(ColumnHeaderAutoResizeStyle.HeaderSize)

    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click

        ' Closing the form, return a result of Cancel.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()

    End Sub

    Private Sub lv1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lv1.SelectedIndexChanged

        ' During an import or delete the text box shows progress, so detail display is skipped.
        If IsSyncing Then

            Return
        End If

        ' Aborting first stops an older detail thread from overwriting the text chosen below.
        If thShowDetails.IsAlive Then thShowDetails.Abort()

        If lv1.SelectedItems.Count = 0 Then

            txtNotes.Text = "NO PASSWORD SELECTED..."

        ElseIf lv1.SelectedItems.Count = 1 Then

            ' Display the Selected Password.
            PopulateSelectedPassword()

        Else

            txtNotes.Text = "MULTIPLE PASSWORDS SELECTED..."

        End If

    End Sub

    ''' <summary>
    ''' Requires exactly the selection state checked by the caller, but guards against an empty
    ''' selection anyway. A started Thread cannot be restarted, so a new one is created on each call
    ''' and stored for later aborts.
    ''' </summary>
    Private Sub PopulateSelectedPassword()
        ' Use a thread to show the password details.
        If lv1.SelectedItems.Count <= 0 Then
            Exit Sub
        End If

        txtNotes.Text = "STANDBY..."

        thShowDetails = New Threading.Thread(AddressOf ShowDetailsThread)
        thShowDetails.TrySetApartmentState(Threading.ApartmentState.STA)
        thShowDetails.Start()

    End Sub

    ''' <summary>
    ''' Builds the detail text off the UI thread. Description is always shown, even when empty,
    ''' while the other fields appear only when non-empty. For example, an empty SiteName with
    ''' UserName "bob" gives the header, the DESCRIPTION line, "USERNAME: bob", a blank line, then
    ''' EMAIL and NOTES only if they are set.
    ''' </summary>
    Private Sub ShowDetailsThread()

        ' The selection may have changed between starting this thread and running it, so it is
        ' checked again. The worker threads read and change the controls on the UI thread through
        ' Invoke.
        If DialogHelper.OnFormThread(Me, Function() lv1.SelectedItems.Count) <= 0 Then
            Exit Sub
        End If

        ' The selected row's Index is read on the form thread and used directly as the store
        ' index.
        Dim _tempPassword As PasswordItem = DeployedPasswordStore.GetDeployedPassword(DialogHelper.OnFormThread(Me, Function() lv1.SelectedItems.Item(0).Index))
        ' An empty store entry has nothing to show; the imports skip such entries too.
        If _tempPassword Is Nothing Then
            Exit Sub
        End If

        Dim _displayText As String = "SHARED PASSWORD" & vbNewLine
        _displayText &= "DESCRIPTION: " & _tempPassword.Description & vbNewLine

        If _tempPassword.SiteName <> String.Empty Then
            _displayText &= "SITE: " & _tempPassword.SiteName & vbNewLine
        End If

        If _tempPassword.UserName <> String.Empty Then
            _displayText &= "USERNAME: " & _tempPassword.UserName & vbNewLine
        End If

        ' This blank line always separates the site/username block from email and notes, even when
        ' both groups are empty.
        _displayText &= vbNewLine

        If _tempPassword.Email <> String.Empty Then
            _displayText &= "EMAIL: " & _tempPassword.Email & vbNewLine
        End If

        If _tempPassword.Notes <> String.Empty Then
            _displayText &= "NOTES: " & _tempPassword.Notes & vbNewLine
        End If

        DialogHelper.OnFormThread(Me, Sub() txtNotes.Text = _displayText)

    End Sub

    Private Sub btnImportAll_Click(sender As Object, e As EventArgs) Handles btnImportAll.Click
        ImportAll()
    End Sub

    Private Sub ImportAll()

        ' A Nothing item list is treated as offline mode. A message is shown and nothing changes.
        If DatabaseManager.GetItems() Is Nothing Then
            DialogHelper.ShowMessage(Me, "This functionality is not available in Offline mode.", String.Empty, True, My.Resources.InfoIcon)
            Exit Sub
        End If

        ' The detail thread is aborted before IsSyncing is set, so no detail text can land on top
        ' of the import progress.
        If thShowDetails.IsAlive Then thShowDetails.Abort()

        ' Disable User Interface.
        IsSyncing = True
        EnableDisableUserInterface(False)

        Dim _t As New Threading.Thread(AddressOf ImportAllThread)
        _t.TrySetApartmentState(Threading.ApartmentState.STA)
        _t.Start()

    End Sub

    Private Sub EnableDisableUserInterface(ByVal State As Boolean)

        Me.btnImportAll.Enabled = State
        Me.btnDeleteAll.Enabled = State
        Me.btnImportSelected.Enabled = State
        Me.btnDeleteSelected.Enabled = State

    End Sub

    ''' <summary>
    ''' Walks every store index from 0 to Count - 1, skips Nothing entries and adds each remaining
    ''' entry to the user's database. An empty store leaves the count at 0, so there is no save, no
    ''' progress event, and the final message reports 0.
    ''' </summary>
    Private Sub ImportAllThread()

        AppState._status.Log("Importing all found online passwords.", "Sync Manager", String.Empty)

        DialogHelper.OnFormThread(Me, Sub() txtNotes.Text = "STANDBY....")
        Dim size_of_import As Integer = 0
        For row As Integer = 0 To DeployedPasswordStore._deployedPasswords.Count - 1

            Dim _tempPasswordItem As PasswordItem = DeployedPasswordStore.GetDeployedPassword(row)
            If Not _tempPasswordItem Is Nothing Then

                ' Import this Item to the user's own database.
                DatabaseManager.AddExistingItem(_tempPasswordItem, True)

                size_of_import = size_of_import + 1
            End If
        Next

        ' Save all the changes ONE time at the end instead of after each new password.
        If size_of_import > 0 Then
            DatabaseManager.SaveDatabase(False)
            DatabaseManager.RaiseProgress(size_of_import)
        End If

        ' The message, the IsSyncing reset and the button re-enable all run in one form-thread
        ' call, so the buttons come back only after the result is shown.
        DialogHelper.OnFormThread(Me, Sub()
                                          txtNotes.Text = "IMPORT COMPLETE. " & size_of_import & " PASSWORDS ADDED TO YOUR SHARED DATABASE: " & DatabaseManager.GetCurrentFile() & vbNewLine & vbNewLine & "PLEASE CLOSE AND RE-OPEN TALNODOR TO SEE UPDATED INFORMATION."

                                          IsSyncing = False
                                          EnableDisableUserInterface(True)
                                      End Sub)

        AppState._status.Log("Import complete. Password(s) added:", "Sync Manager", CStr(size_of_import))

    End Sub

    Private Sub btnImportSelected_Click(sender As Object, e As EventArgs) Handles btnImportSelected.Click
        ImportSelected()
    End Sub

    Private Sub ImportSelected()

        If DatabaseManager.GetItems() Is Nothing Then
            DialogHelper.ShowMessage(Me, "This functionality is not available in Offline mode.", String.Empty, True, My.Resources.InfoIcon)
            Exit Sub
        End If

        ' Import needs at least one selected row; otherwise the user is told and no thread starts.
        If lv1.SelectedItems.Count > 0 Then

            ' Disable User Interface.
            IsSyncing = True

            EnableDisableUserInterface(False)

            If thShowDetails.IsAlive Then thShowDetails.Abort()

            Dim _imp As New Threading.Thread(AddressOf ImportSelectedThread)
            _imp.TrySetApartmentState(Threading.ApartmentState.STA)
            _imp.Start()

        Else
            DialogHelper.ShowMessage(Me, "There are no items to import.", String.Empty, True, My.Resources.InfoIcon)

            Exit Sub

        End If

    End Sub

    ''' <summary>
    ''' Imports only the selected rows. Their row indices map to store entries in the same way as in
    ''' ShowDetailsThread.
    ''' </summary>
    Private Sub ImportSelectedThread()

        AppState._status.Log("Importing Selected Passwords.", "Sync Manager", String.Empty)

        DialogHelper.OnFormThread(Me, Sub() txtNotes.Text = "STANDBY....")
        Dim _row As ListViewItem
        Dim _qty_imported As Integer = 0
        ' The selected items are copied into a list on the form thread, so the loop never
        ' enumerates the live selection from the worker.
        For Each _row In DialogHelper.OnFormThread(Me, Function() lv1.SelectedItems.Cast(Of ListViewItem)().ToList())

            Dim _tPass As PasswordItem = DeployedPasswordStore.GetDeployedPassword(_row.Index)
            If Not _tPass Is Nothing Then

                ' Import this selected password.
                DatabaseManager.AddExistingItem(_tPass, True)

                _qty_imported = _qty_imported + 1

            End If
        Next

        ' Saving and progress happen once for the whole batch and are skipped when nothing was
        ' imported.
        If _qty_imported > 0 Then
            DatabaseManager.SaveDatabase(False)
            DatabaseManager.RaiseProgress(_qty_imported)
        End If

        DialogHelper.OnFormThread(Me, Sub() txtNotes.Text = "IMPORT COMPLETE. " & _qty_imported & " PASSWORDS ADDED TO YOUR SHARED DATABASE: " & DatabaseManager.GetCurrentFile() & vbNewLine & vbNewLine & "PLEASE CLOSE AND RE-OPEN TALNODOR TO SEE UPDATED INFORMATION.")

        AppState._status.Log("Import complete. Passwords added:", "Sync Manager", CStr(_qty_imported))

        ' Here the controls are re-enabled only after the completion message and the log entry.
        DialogHelper.OnFormThread(Me, Sub()
                                          IsSyncing = False
                                          EnableDisableUserInterface(True)
                                      End Sub)

    End Sub

    Private Sub btnDeleteSelected_Click(sender As Object, e As EventArgs) Handles btnDeleteSelected.Click
        DeleteSelected()
    End Sub

    Private Sub DeleteSelected()

        ' Deletion of selected rows needs a selection, and then only an OK answer to the
        ' confirmation continues.
        If lv1.SelectedItems.Count <= 0 Then
            DialogHelper.ShowMessage(Me, "There are no items to delete.", String.Empty, True, My.Resources.InfoIcon)
            Exit Sub
        End If
        Dim _result As DialogResult = DialogHelper.ShowMessage(Me, "This will delete the selected passwords from your Online Shared Passwords list. Online passwords cannot be recovered and you will need to reshare them." & vbNewLine & "Are you sure you want to continue?", String.Empty, False, My.Resources.QuestionIcon)
        If _result <> Windows.Forms.DialogResult.OK Then Exit Sub

        IsSyncing = True
        EnableDisableUserInterface(False)

        If thShowDetails.IsAlive Then thShowDetails.Abort()
        Dim _t As New Threading.Thread(AddressOf DeleteThread)
        _t.TrySetApartmentState(Threading.ApartmentState.STA)
        ' True tells DeleteThread to use only the selected rows.
        _t.Start(True)

    End Sub

    ''' <summary>
    ''' Deletes online entries one request at a time. When _Selected is True it uses the selected
    ''' rows, and when False it uses every row. Each row's text is converted to an Integer id and
    ''' posted with OnlineSyncKey. A reply equal to the resolved success string counts as passed,
    ''' and any other reply counts as failed. For example, with three rows where the second replies
    ''' X, the result is passed 2, failed 1, reason X.
    ''' </summary>
    Private Sub DeleteThread(ByVal _Selected As Boolean)

        AppState._status.Log("Deleting online password(s) from our online registry.", "Sync Manager", String.Empty)

        DialogHelper.OnFormThread(Me, Sub() txtNotes.Text = "DELETING...")
        Dim _quantity_passed As Integer = 0
        Dim _quantity_failed As Integer = 0
        Dim _failed_statuses As String = String.Empty

        If _Selected Then

            AppState._status.Log("Deleting selected password(s).", "Sync Manager", String.Empty)

            Dim id As Integer
            Dim temp_status As String
            For Each lvi As ListViewItem In DialogHelper.OnFormThread(Me, Function() lv1.SelectedItems.Cast(Of ListViewItem)().ToList())

                id = lvi.Text
                Dim _params As String = "password_id=" & My.Settings.OnlineSyncKey & "&to_delete=" & id
                temp_status = CryptoService.PostRequest(StringResolver.ResolveString(-1111923968), _params, String.Empty)
                If temp_status = StringResolver.ResolveString(-1111924432) Then

                    _quantity_passed = _quantity_passed + 1
                Else
                    _quantity_failed = _quantity_failed + 1
                    ' Only the latest failure reply is kept, so several failures report a single
                    ' reason.
                    _failed_statuses = temp_status
                End If
            Next
        Else

            AppState._status.Log("Deleting ALL online password(s).", "Sync Manager", String.Empty)

            Dim temp_status As String
            For Each lvi As ListViewItem In DialogHelper.OnFormThread(Me, Function() lv1.Items.Cast(Of ListViewItem)().ToList())

                Dim id As Integer = lvi.Text
                Dim _params As String = "password_id=" & My.Settings.OnlineSyncKey & "&to_delete=" & id
                temp_status = CryptoService.PostRequest(StringResolver.ResolveString(-1111923968), _params, String.Empty)
                If temp_status = StringResolver.ResolveString(-1111924432) Then
                    _quantity_passed = _quantity_passed + 1
                Else
                    _quantity_failed = _quantity_failed + 1
                    _failed_statuses = temp_status
                End If
            Next
        End If

        ' The store is resynced after all posts and before the list is rebuilt at the end, so
        ' UpdateDisplay shows the refreshed entries.
        DeployedPasswordStore.SyncDeployedPasswords()
        DialogHelper.OnFormThread(Me, Sub()
                                          txtNotes.Text = "DELETED " & _quantity_passed & " PASSWORD(S). PLEASE UPDATE YOUR ONLINE REGISTRY FROM WITHIN TALNODOR TO SEE THE UPDATE." & vbNewLine
                                          If _quantity_failed > 0 Then
                                              txtNotes.Text &= vbNewLine & "FAILED TO DELETE " & _quantity_failed & " PASSWORD(S)." & vbNewLine & "REASON FOR FAILURE: " & _failed_statuses
                                          End If
                                      End Sub)

        ' The summary is read back on the form thread so the log records exactly what the user
        ' saw.
        AppState._status.Log("Delete process complete.", "Sync Manager", DialogHelper.OnFormThread(Me, Function() txtNotes.Text))

        DialogHelper.OnFormThread(Me, Sub()
                                          IsSyncing = False
                                          EnableDisableUserInterface(True)
                                      End Sub)

        ' The rebuild runs last, after the buttons are re-enabled. Clearing the list raises
        ' selection changes, which are no longer ignored and so replace the summary text.
        DialogHelper.OnFormThread(Me, AddressOf UpdateDisplay)
    End Sub

    Private Sub btnDeleteAll_Click(sender As Object, e As EventArgs) Handles btnDeleteAll.Click
        DeleteAll()
    End Sub

    ''' <summary>
    ''' There is no empty-list check here. With no rows, the worker posts nothing and reports 0
    ''' deleted.
    ''' </summary>
    Private Sub DeleteAll()

        Dim _result As DialogResult = DialogHelper.ShowMessage(Me, "This process will delete ALL passwords from your Online Shared Password list." & vbNewLine & "Deleted items cannot be recovered and will have to be re-shared. " & vbNewLine & "Are you sure you want to continue?", String.Empty, False, My.Resources.QuestionIcon)
        If _result <> Windows.Forms.DialogResult.OK Then Exit Sub

        IsSyncing = True
        EnableDisableUserInterface(False)

        If thShowDetails.IsAlive Then thShowDetails.Abort()

        Dim _t As New Threading.Thread(AddressOf DeleteThread)
        _t.TrySetApartmentState(Threading.ApartmentState.STA)
        ' False makes DeleteThread go through every row in the list, not just the selection.
        _t.Start(False)

    End Sub

End Class
