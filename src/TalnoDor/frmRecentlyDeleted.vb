' Lists the password items marked as deleted and restores the ones the user selects. Loading
' applies the MaterialSkin theme and fills the list; the restore button starts a background thread
' that reads the selection and updates controls only through DialogHelper.OnFormThread. Each
' selected item is restored by the InternalId kept in its Tag, the database is saved once, and the
' list is rebuilt. RestoredPasswords reports the running total of restored items.
Imports MaterialSkin
Imports MaterialSkin.Controls

Public Class frmRecentlyDeleted

    ''' <summary>
    ''' Accumulates across every restore run while the form is open and is never reset, so two runs
    ''' of 2 and 3 items give 5.
    ''' </summary>
    Private mRestoredCount As Integer = 0
    Public ReadOnly Property RestoredPasswords As Integer
        Get
            Return mRestoredCount
        End Get
    End Property

    Private Sub frmRecentlyDeleted_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        SetFormTheme()

        PopulateLV()

        AppState._status.Log(StringResolver.ResolveString(-1111920766), StringResolver.ResolveString(-1111943999), String.Empty)

    End Sub

    Private Sub SetFormTheme()
        Me.Icon = My.Resources.AppIcon

        ' Settings 0 and 2 both select the dark theme; any other value selects light.
        If My.Settings.Theme = 0 Or My.Settings.Theme = 2 Then
            Dim SkinManager As MaterialSkinManager = MaterialSkinManager.Instance
            SkinManager.AddFormToManage(Me)
            SkinManager.Theme = MaterialSkinManager.Themes.DARK
        Else
            Dim SkinManager As MaterialSkinManager = MaterialSkinManager.Instance
            SkinManager.AddFormToManage(Me)
            SkinManager.Theme = MaterialSkinManager.Themes.LIGHT
        End If
    End Sub

    Private Sub SetLabelTheme()
        Dim skinManager As MaterialSkinManager = MaterialSkinManager.Instance
        If skinManager.Theme = MaterialSkinManager.Themes.DARK Then
            lblHint.ForeColor = Color.Transparent
        Else
            lblHint.ForeColor = Color.Black
        End If
    End Sub

    Private Sub PopulateLV()

        ' BeginUpdate and EndUpdate stop repainting while the list is rebuilt, and Clear makes a
        ' repeat call after a restore replace the rows rather than append to them.
        lv1.BeginUpdate()

        lv1.Items.Clear()

        For Each pi As PasswordItem In DatabaseManager.GetItems().Items()
            If pi.DeletedItem Then
                ' The Tag holds InternalId because RestoreSelected passes each item's Tag to
                ' RestoreItem as the key.
                Dim lvi As ListViewItem = lv1.Items.Add(pi.Description)
                lvi.SubItems.Add(pi.UserName)
                lvi.SubItems.Add(pi.SiteName)
                lvi.Tag = pi.InternalId
            End If
        Next
        If lv1.Items.Count > 0 Then
            lblHint.Text = "Select one or more deleted item to restore"
            lblHint.ForeColor = Color.Green
            lv1.AutoResizeColumns(ColumnHeaderAutoResizeStyle.HeaderSize)
        Else
            lblHint.Text = "No deleted items to display"
            lblHint.ForeColor = Color.Red
            lv1.Visible = False

            Me.Height -= lv1.Height

            MaterialFlatButton1.Visible = False
        End If

        lv1.EndUpdate()


    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub StartRestore()
        If lv1.SelectedItems.Count > 0 Then

            ' Disabling the button before the thread starts keeps a second click from starting an
            ' overlapping restore.
            MaterialFlatButton1.Enabled = False
            Dim t As New System.Threading.Thread(AddressOf RestoreSelected)
            ' The apartment must be set before Start; the Try form returns False instead of
            ' throwing if it cannot be set.
            t.TrySetApartmentState(System.Threading.ApartmentState.STA)
            t.Start()
        Else
            DialogHelper.ShowMessage(Me, "No items selected to restore.", String.Empty, True, Nothing)
        End If
    End Sub

    Private Sub RestoreSelected()
        AppState._status.Log(StringResolver.ResolveString(-1111943804), StringResolver.ResolveString(-1111943999), String.Empty)

        DialogHelper.OnFormThread(Me, Sub()
                                          lblHint.Text = "Restoring Passwords..."

                                          MaterialFlatButton1.Enabled = False
                                      End Sub)

        ' The selection is copied into a List on the form thread, so the loop never reads the
        ' ListView from the worker thread.
        For Each i As ListViewItem In DialogHelper.OnFormThread(Me, Function() lv1.SelectedItems.Cast(Of ListViewItem)().ToList())
            DatabaseManager.RestoreItem(CStr(i.Tag))
            mRestoredCount = mRestoredCount + 1
        Next

        ' One save covers every item restored in this run.
        DatabaseManager.SaveDatabase(False)

        DialogHelper.OnFormThread(Me, AddressOf ShowRestoredSplash)
        DialogHelper.OnFormThread(Me, AddressOf PopulateLV)

        AppState._status.Log(StringResolver.ResolveString(-1111943871), StringResolver.ResolveString(-1111943999), CStr(mRestoredCount))

        ' Re-enabled only after the save and list rebuild have been queued.
        DialogHelper.OnFormThread(Me, Sub() MaterialFlatButton1.Enabled = True)
    End Sub

    Private Sub ShowRestoredSplash()
        DialogHelper.ShowMessage(Me, "Password(s) Restored.", String.Empty, True, Nothing)
    End Sub

    Private Sub MaterialFlatButton1_Click(sender As Object, e As EventArgs) Handles MaterialFlatButton1.Click
        StartRestore()
    End Sub
End Class
