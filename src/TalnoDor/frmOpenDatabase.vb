Imports System.Threading
Imports MaterialSkin

''' <summary>
''' Form to open an existing database, both locally and online.
''' </summary>
Public Class frmOpenDatabase
    Inherits MaterialSkin.Controls.MaterialForm

    'Defaults
    Dim iv As String = AppConstants.LargeSalt
    ''' <summary>
    ''' iv, salt and iterations start at the defaults and are replaced by the prompt's values on
    ''' every confirmed open.
    ''' </summary>
    Dim salt As String = AppConstants.Salt
    Dim iterations As Integer = AppConstants.Iterations

    ''' <summary>
    ''' Holds the master password from frmEnterPass. It is set just before the decryption thread
    ''' starts and read there by openDbThreaded.
    ''' </summary>
    Dim dbPassword As String = String.Empty
    'Form loading
    Dim fLoading As Boolean = True
    ''' <summary>
    ''' True only when refreshListThreaded got a fetch error, so loadDBListOnline shows the download
    ''' hint instead of "Loading list..".
    ''' </summary>
    Dim loadingOnline As Boolean = False

    'Database List cache
    Dim dbList As List(Of DatabaseListItem)

    'Form init
    Sub New()
        'Initialize form components
        InitializeComponent()
    End Sub

    'Form load
    Private Sub frmOpenDatabase_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Check for illegal cross thread calls (And allow them)
        CheckForIllegalCrossThreadCalls = False
        'Load form elements
        loadFrmElements()
        'Enable the online option if available
        enableBtnEnableIfOnline()
        'Populate database list
        If My.Settings.DefaultStorage = 0 Then
            loadDBList()
        Else
            ' Online storage is used only when logged in or a sync key is stored. Otherwise the
            ' local list loads even if online is the default.
            If (AppState._isLoggedIn) Or (My.Settings.OnlineSyncKey <> String.Empty) Then
                OnlineRadioButton.Checked = True
                refreshList()
            Else
                loadDBList()
            End If
        End If
        ' fLoading stays True until here, so checking OnlineRadioButton above does not start a
        ' second refresh through rbOnline_CheckedChanged.
        fLoading = False

        'Log event
        AppState._status.Log("Open database form was loaded", "openDB", String.Empty)
    End Sub

    Private Sub enableBtnEnableIfOnline()
        ' Uses the same condition as the Load check. The enable-online button is visible exactly
        ' when the Online option is not available.
        OnlineRadioButton.Enabled = (AppState._isLoggedIn) Or (My.Settings.OnlineSyncKey <> String.Empty)
        EnableOnlineButton.Visible = Not OnlineRadioButton.Enabled
    End Sub

    Private Sub loadFrmElements()
        'Set icon
        Me.Icon = My.Resources.AppIcon

        'set theme
        If My.Settings.Theme = 0 Or My.Settings.Theme = 2 Then
            ' Theme 0 and 2 use the dark skin; every other value uses light.
            Dim skinManager As MaterialSkinManager = MaterialSkinManager.Instance
            skinManager.AddFormToManage(Me)
            skinManager.Theme = MaterialSkinManager.Themes.DARK
        Else
            Dim skinManager As MaterialSkinManager = MaterialSkinManager.Instance
            skinManager.AddFormToManage(Me)
            skinManager.Theme = MaterialSkinManager.Themes.LIGHT
        End If

        'Set italic font for HintLabel
        HintLabel.Font = New Font(HintLabel.Font, FontStyle.Italic)
    End Sub

    'Open button clicked
    Private Sub btnOpen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OpenButton.Click
        openSelected()
    End Sub

    'Open the database - Password prompt
    Private Sub openSelected()
        'Is the database already being decrypted?
        If (HintLabel.Text <> "Database is being decrypted, please wait..") Then
            'Reset text color
            clrHintNormal()
            'Check if database is selected
            Dim dbName As String = String.Empty
            ' With no selection, the red hint is the only feedback and nothing else changes.
            If (DatabaseListView.SelectedItems.Count > 0) Then
                dbName = DatabaseListView.SelectedItems(0).Text
            Else
                HintLabel.ForeColor = System.Drawing.Color.Red
                Return
            End If

            'Disable buttons
            OpenButton.Enabled = False
            ' Locking the storage choice keeps OnlineRadioButton.Checked fixed while the thread
            ' passes it to LoadDatabase.
            LocalRadioButton.Enabled = False
            OnlineRadioButton.Enabled = False

            'Get encryption IV & Salt from password prompt
            Dim frm As New frmEnterPass
            frm.Owner = Me
            If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
                'Encryption variables
                iv = frm.InitVector
                salt = frm.salt
                iterations = frm.iterations
                dbPassword = frm.PasswordBox.Text

                'Start decryption thread
                Dim thdDecryptDB As New Thread(AddressOf openDbThreaded)
                thdDecryptDB.TrySetApartmentState(ApartmentState.STA)
                ' The thread reads iv, salt, iterations and dbPassword from the fields assigned above,
                ' so they must be set before Start.
                thdDecryptDB.Start(dbName)
            Else
                ' If the prompt is cancelled, Online is re-enabled only if it is still available.
                OpenButton.Enabled = True
                LocalRadioButton.Enabled = True

                enableBtnEnableIfOnline()
            End If
        End If
    End Sub

    'Open the database - Thread
    Private Sub openDbThreaded(ByVal dbName As String)
        'Log event
        AppState._status.Log("Opening database", "openDB", String.Empty)
        Me.HintLabel.Cursor = Cursors.Arrow
        ' openSelected compares against this exact text to refuse a second open while
        ' decrypting, so both strings must match.
        Me.HintLabel.Text = "Database is being decrypted, please wait.."
        clrHintNormal()
        Dim result As String = DatabaseManager.LoadDatabase(dbName, dbPassword, iv, salt, iterations, OnlineRadioButton.Checked, False)

        'Check result
        If result = StringResolver.ResolveString(-1111924432) Then
            'Log event
            AppState._status.Log("Database opened successfully", "openDB", String.Empty)

            ' OK tells the caller a database is now loaded.
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        ElseIf result.StartsWith(StringResolver.ResolveString(-1111926394)) Then
            ' Results with this prefix carry a message after it. The prefix is stripped and the
            ' rest is shown.
            HintLabel.Text = result.Replace(StringResolver.ResolveString(-1111926394), String.Empty)
            HintLabel.ForeColor = System.Drawing.Color.Red
            'Log event
            AppState._status.Log("No database is opened", "openDB", result.Replace(StringResolver.ResolveString(-1111926394), String.Empty))
        Else
            ' Any other result is reported as a wrong password or IV.
            HintLabel.Text = "Incorrect password or IV!"
            HintLabel.ForeColor = System.Drawing.Color.Red
            'Log event
            AppState._status.Log("No database is opened", "openDB", StringResolver.ResolveString(-1111933652))
        End If
        ' Re-enables the controls so another attempt can be made.
        OpenButton.Enabled = True
        LocalRadioButton.Enabled = True
        enableBtnEnableIfOnline()
    End Sub

    Private Sub clrHintNormal()
        Dim skin As MaterialSkinManager = MaterialSkinManager.Instance
        If skin.Theme = MaterialSkinManager.Themes.DARK Then
            ' The normal hint colour is Transparent in the dark theme and Black in the light one.
            HintLabel.ForeColor = System.Drawing.Color.Transparent
        Else
            HintLabel.ForeColor = System.Drawing.Color.Black
        End If
    End Sub


    'User cancels
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelButton.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub loadDBList()
        'Get database list
        Dim dbl As DatabaseList = DatabaseManager.GetDatabaseList()

        'Add list items to listview
        DatabaseListView.Items.Clear()
        DatabaseListView.BeginUpdate()
        For Each dbi As DatabaseItem In dbl.GetItems()
            ' Sub-items follow column order: the modified date goes in the second column, the
            ' created date in the third.
            Dim lvi As ListViewItem = DatabaseListView.Items.Add(dbi.GetName())
            lvi.SubItems.Add(CStr(dbi.GetModifiedDate()))
            lvi.SubItems.Add(CStr(dbi.GetCreatedDate()))
        Next
        DatabaseListView.EndUpdate()

        'Autoresize column width
        DatabaseListView.AutoResizeColumns(ColumnHeaderAutoResizeStyle.HeaderSize)

        'Clear hint text
        clrHintNormal()
        HintLabel.Text = String.Empty
    End Sub

    Private Sub loadDBListOnline()
        'Add list items to listview
        DatabaseListView.Items.Clear()
        DatabaseListView.BeginUpdate()
        ' dbList is Nothing until an online fetch has run; in that case the list is only cleared.
        If dbList IsNot Nothing Then
            For Each dbi As DatabaseListItem In dbList
                Dim lvi As ListViewItem = DatabaseListView.Items.Add(dbi.GetName())
                lvi.SubItems.Add(CStr(dbi.GetModificationDate()))
                lvi.SubItems.Add(CStr(dbi.GetCreatedDate()))
            Next
        End If
        DatabaseListView.EndUpdate()

        'Autoresize column width
        DatabaseListView.AutoResizeColumns(ColumnHeaderAutoResizeStyle.HeaderSize)

        'Clear hint text
        clrHintNormal()
        If loadingOnline Then
            HintLabel.Text = "List is being downloaded.."
        Else
            HintLabel.Text = "Loading list.."
        End If

    End Sub

    Private Sub DatabaseListView_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DatabaseListView.DoubleClick
        If DatabaseListView.SelectedItems.Count > 0 Then
            openSelected()
        End If
    End Sub

    Private Sub DatabaseListView_ItemSelectionChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.ListViewItemSelectionChangedEventArgs) Handles DatabaseListView.ItemSelectionChanged
        If DatabaseListView.SelectedItems.Count > 0 Then
            OpenButton.Enabled = True
        Else
            OpenButton.Enabled = False
        End If
    End Sub

    Private Sub DeleteDatabaseToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DeleteDatabaseMenuItem.Click
        'Check if database is selected
        If (DatabaseListView.SelectedItems.Count > 0) Then
            Dim frm As New frmDeleteDB
            frm.Owner = Me
            frm.Online = OnlineRadioButton.Checked
            frm.DBName = DatabaseListView.SelectedItems(0).Text
            If frm.ShowDialog() = DialogResult.OK Then
                ' Reloads the list for the storage the database was deleted from.
                If OnlineRadioButton.Checked Then
                    Me.HintLabel.Text = "List is being downloaded.."
                    dbList = DatabaseManager.FetchRemoteDatabases(String.Empty)
                    DialogHelper.OnFormThread(Me, AddressOf loadDBListOnline)
                Else
                    DialogHelper.OnFormThread(Me, AddressOf loadDBList)
                End If
                ' Nothing is selected after the reload, so Open stays off until a new selection.
                OpenButton.Enabled = False
            End If
        End If
    End Sub

    Private Sub rbLocal_CheckedChanged(sender As Object, e As EventArgs) Handles LocalRadioButton.CheckedChanged
        ' A switch fires both handlers; only the one whose button became checked refreshes.
        If (Not fLoading) And LocalRadioButton.Checked Then
            refreshList()
        End If
    End Sub

    Private Sub rbOnline_CheckedChanged(sender As Object, e As EventArgs) Handles OnlineRadioButton.CheckedChanged
        If (Not fLoading) And OnlineRadioButton.Checked Then
            refreshList()
        End If
    End Sub

    Private Sub refreshList()
        ' The list loads on its own thread so a slow download does not freeze the dialog. List
        ' updates go through Invoke when called off the UI thread.
        Dim thdRefresh As New Thread(AddressOf refreshListThreaded)
        thdRefresh.TrySetApartmentState(ApartmentState.STA)
        thdRefresh.Start()
    End Sub

    Private Sub refreshListThreaded()
        ' Prevents the radio handlers from starting another refresh while this one runs.
        fLoading = True
        LocalRadioButton.Enabled = False
        OnlineRadioButton.Enabled = False

        Me.loadingOnline = False

        If LocalRadioButton.Checked Then 'Show local database list
            DialogHelper.OnFormThread(Me, AddressOf loadDBList)
        Else ' Show online list
            HintLabel.Text = "List is being downloaded.."

            'Load online list
            Dim fetchError As String = String.Empty
            dbList = DatabaseManager.FetchRemoteDatabases(fetchError)

            ' After a fetch error, dbList is replaced by ListLocalDatabases and the
            ' download hint is shown.
            If fetchError <> String.Empty Then
                dbList = DatabaseManager.ListLocalDatabases(String.Empty)
                Me.loadingOnline = True
                AppState._status.Log("Parsed existing API key", "openDB", String.Empty)
            End If

            DialogHelper.OnFormThread(Me, AddressOf loadDBListOnline)
        End If

        LocalRadioButton.Enabled = True
        OnlineRadioButton.Enabled = True

        fLoading = False
    End Sub

    Private Sub DatabaseListView_Resize(sender As Object, e As EventArgs) Handles DatabaseListView.Resize
    End Sub

    Private Sub btnNewDB_Click(sender As Object, e As EventArgs) Handles NewDatabaseButton.Click
        ' Retry tells the caller to start creating a new database instead.
        Me.DialogResult = DialogResult.Retry
        Me.Close()
    End Sub

    Private Sub btnEnableOnline_Click(sender As Object, e As EventArgs) Handles EnableOnlineButton.Click
        ' Ignore tells the caller to turn on online sync.
        Me.DialogResult = DialogResult.Ignore
        Me.Close()
    End Sub
End Class
