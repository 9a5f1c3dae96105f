' Confirms and deletes a named database: a local data file, or, when Online is set, the server
' copy plus its local sync file. The caller sets DBName and Online before showing the form, and
' Load builds the warning text from them. Delete is enabled only when the typed name matches
' DBName. The work runs on a separate thread that sends every UI change back through
' DialogHelper.OnFormThread. Success closes with OK, while failure keeps the dialog open with the
' error in red.
Imports System.IO
Imports MaterialSkin

Public Class frmDeleteDB

    ''' <summary>
    ''' Must be set before the form loads; it appears in the prompt, is compared with the typed text
    ''' and builds the file path or server payload.
    ''' </summary>
    Public DBName As String = String.Empty
    ''' <summary>
    ''' Selects server deletion with sync-file removal instead of plain local file deletion.
    ''' </summary>
    Public Online As Boolean = False

    Private Sub frmDeleteDB_Load(sender As Object, e As EventArgs) Handles Me.Load
        CustomizeMaterial()
        If Online Then
            MaterialLabel1.Text = "This action can not be undone. This will permanantly delete the specified database from your machine, server and all clients." & vbNewLine & vbNewLine & "Type the database name below to confirm the deletion of '" & DBName & "'."
        Else
            MaterialLabel1.Text = "This action can not be undone. This will permanantly delete the specified database from your client machine. " & vbNewLine & vbNewLine & "Type the database name below to confirm the deletion of '" & DBName & "'."
        End If

    End Sub
    Private Sub CustomizeMaterial()

        Me.Icon = My.Resources.AppIcon

        ' Theme values 0 and 2 both select dark; any other value selects light.
        Select Case My.Settings.Theme
            Case 0, 2
                Dim skinManager As MaterialSkinManager = MaterialSkinManager.Instance
                skinManager.AddFormToManage(Me)
                skinManager.Theme = MaterialSkinManager.Themes.DARK
            Case Else
                Dim skinManager As MaterialSkinManager = MaterialSkinManager.Instance
                skinManager.AddFormToManage(Me)
                skinManager.Theme = MaterialSkinManager.Themes.LIGHT
        End Select

        Me.lblHint.Font = New Font(Me.lblHint.Font, FontStyle.Italic)
    End Sub
    ''' <summary>
    ''' Resets the hint colour for the theme, clearing the red left by an earlier failed attempt.
    ''' </summary>
    Private Sub SetControlColor()
        Dim skinManager As MaterialSkinManager = MaterialSkinManager.Instance

        If skinManager.Theme = MaterialSkinManager.Themes.DARK Then
            Me.lblHint.ForeColor = Color.Transparent
        Else
            Me.lblHint.ForeColor = Color.Black
        End If

    End Sub
    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub txtDBName_TextChanged(sender As Object, e As EventArgs) Handles txtDBName.TextChanged
        ' The match is exact and case-sensitive, so typing "sales" does not unlock "Sales"; an
        ' empty DBName never enables the button.
        If txtDBName.Text = DBName And txtDBName.Text <> String.Empty Then
            btnDelete.Enabled = True
        Else
            btnDelete.Enabled = False
        End If
    End Sub

    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        BeginDelete()
    End Sub
    Private Sub BeginDelete()
        ' Disabled first so a second click cannot start a parallel delete.
        btnDelete.Enabled = False

        SetControlColor()
        lblHint.Text = "Deleting..."
        ' Runs off the UI thread so the network request or file delete does not freeze the form.
        Dim DBT As New Threading.Thread(AddressOf StartDelete)
        DBT.TrySetApartmentState(Threading.ApartmentState.STA)
        DBT.Start()

    End Sub

    Private Sub StartDelete()
        Try
            If Online Then
                OnlineDelete()
                ' Leaves the Try so the local data-file deletion is skipped, since OnlineDelete
                ' closes the form or reports the error itself.
                Exit Try
            End If

            Dim File As String = PathHelper.GetNamedDataFile(DBName)

            IO.File.Delete(File)
            DialogHelper.OnFormThread(Me, Sub()
                                              Me.DialogResult = DialogResult.OK
                                              Me.Close()
                                          End Sub)
        Catch ex As Exception
            DialogHelper.OnFormThread(Me, Sub()
                                              lblHint.Text = "An error has occured deleting this database: " & ex.Message
                                              lblHint.ForeColor = Color.Red
                                          End Sub)
        End Try
        ' Runs after both success and failure, so the user can retry after an error.
        DialogHelper.OnFormThread(Me, Sub() btnDelete.Enabled = True)

    End Sub

    Private Sub OnlineDelete()
        Dim Payload As String = "OnlineKey=" & My.Settings.OnlineSyncKey & "&DBName=" & DBName
        Dim Result As String = CryptoService.PostRequest("https://sync.example/deletedb", Payload, "An error has occured deleting this database: ")
        ' Only the exact reply "Success" counts; any other reply is shown as is in the hint label.
        If Result = "Success" Then
            Dim LocalFile As String = PathHelper.GetSyncFilePath(DBName)
            ' The sync copy may not exist on this machine, so it is removed only if present.
            If File.Exists(LocalFile) Then
                File.Delete(LocalFile)
            End If

            DialogHelper.OnFormThread(Me, Sub()
                                              DialogResult = Windows.Forms.DialogResult.OK
                                              Close()
                                          End Sub)
        Else
            DialogHelper.OnFormThread(Me, Sub()
                                              lblHint.Text = Result
                                              lblHint.ForeColor = Color.Red
                                          End Sub)
        End If

    End Sub
End Class
