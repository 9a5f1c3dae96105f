' Loads password records from a PasswordSource on a background thread once the form is shown, then
' lists the record count, account count and account names. The worker fills _ReturnedDataTable and
' _Accounts and then raises ProcessFinished on the UI thread, where the handler reads those fields
' to choose the label text. Confirm starts a second worker that writes every loaded record into
' DatabaseManager, saves once, shows a count message and closes with OK. The caller can read
' ImportedPasswordsCount after the form closes.
Imports System.Threading

Public Class frmImportPasswords
    Private _LifterData As New PasswordSource

    ''' <summary>
    ''' Stays Nothing if GetAccountData throws, and ProcessFinishedProcedure uses that to detect the
    ''' failure.
    ''' </summary>
    Private _ReturnedDataTable As List(Of PasswordRecord2)
    Private _Accounts As List(Of String)


    ''' <summary>
    ''' Reset to zero at the start of every import, so it counts only the records added by the
    ''' latest run.
    ''' </summary>
    Public ImportedPasswordsCount As Integer = 0


    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    Private Sub frmImportPasswords_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        InitFrm()
    End Sub
    Private Sub InitFrm()
        Icon = My.Resources.AppIcon

        ' Theme settings 0 and 2 both select the dark skin; any other value selects the light
        ' skin.
        If My.Settings.Theme = 0 Or My.Settings.Theme = 2 Then
            Dim skinManager As MaterialSkin.MaterialSkinManager = MaterialSkin.MaterialSkinManager.Instance
            skinManager.AddFormToManage(Me)
            skinManager.Theme = MaterialSkin.MaterialSkinManager.Themes.DARK
        Else
            Dim skinManager As MaterialSkin.MaterialSkinManager = MaterialSkin.MaterialSkinManager.Instance
            skinManager.AddFormToManage(Me)
            skinManager.Theme = MaterialSkin.MaterialSkinManager.Themes.LIGHT
        End If

    End Sub
    ''' <summary>
    ''' Runs after InitFrm has set the skin theme, so it reads the theme chosen at load.
    ''' </summary>
    Private Sub CheckSkinTheme()

        Dim skinManager As MaterialSkin.MaterialSkinManager = MaterialSkin.MaterialSkinManager.Instance

        If skinManager.Theme = MaterialSkin.MaterialSkinManager.Themes.DARK Then
            lblHint.ForeColor = Color.Transparent
        Else
            lblHint.ForeColor = Color.Black
        End If

    End Sub
    Private Sub frmImportPasswords_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        LoadLifterData()
    End Sub
    Private Sub LoadLifterData()
        ' A separate thread lets Shown return and the form paint while GetAccountData blocks.
        Dim th As New Thread(AddressOf GetDataFromLifter)

        ' The apartment state can only be set before Start; the Boolean result of
        ' TrySetApartmentState is ignored.
        th.TrySetApartmentState(ApartmentState.STA)
        th.Start()
    End Sub
    Private Sub GetDataFromLifter()
        AppState._status.Log("frmImportPasswords - GetDataFromLifter - START", "GetDataFromLifter", String.Empty)

        ' Runs on the worker thread: the controls are changed on the UI thread through Invoke.
        DialogHelper.OnFormThread(Me, Sub()
                                          lblHint.Text = "Obtaining Passwords from You-Locked File" & vbNewLine & "Please Wait"
                                          CheckSkinTheme()
                                      End Sub)

        Try
            _ReturnedDataTable = _LifterData.GetAccountData()
            ' Only reached when GetAccountData returns, so _Accounts is Nothing whenever
            ' _ReturnedDataTable is.
            _Accounts = GroupedAccountNames(_ReturnedDataTable)

            AppState._status.Log("frmImportPasswords - GetDataFromLifter - END", "GetDataFromLifter", String.Empty)

        Catch ex As Exception
            DialogHelper.OnFormThread(Me, Sub()
                                              lblHint.Text = "Failed to Obtain Passwords from You-Locked File." & vbNewLine & "Do you have Lifter installed?"
                                              lblHint.ForeColor = Color.Red
                                              btnConfirm.Enabled = False
                                          End Sub)

            AppState._status.Log("frmImportPasswords - GetDataFromLifter - FAILED", "GetDataFromLifter", ex.Message)
        End Try

        ' Raised on the UI thread even after a failure; the handler sees _ReturnedDataTable still
        ' Nothing when GetAccountData threw.
        DialogHelper.OnFormThread(Me, Sub() RaiseEvent ProcessFinished())
    End Sub
    ''' <summary>
    ''' Keeps the first-seen order and drops repeats using default string equality, so accounts A,
    ''' B, A give [A, B].
    ''' </summary>
    Private Function GroupedAccountNames(ByVal passwords As List(Of PasswordRecord2)) As List(Of String)
        Dim returnList As New List(Of String)

        For Each passwordItem As PasswordRecord2 In passwords
            If Not returnList.Contains(passwordItem.Account) Then
                returnList.Add(passwordItem.Account)
            End If
        Next

        Return returnList
    End Function
    Private Event ProcessFinished As ImportCallback
    Private Sub ProcessFinishedProcedure() Handles Me.ProcessFinished
        ' The catch block already set this text, but the handler repeats it because the event is
        ' raised after failures too.
        If _ReturnedDataTable Is Nothing Then
            lblHint.Text = "Failed to Obtain Passwords from You-Locked File." & vbNewLine & "Do you have Lifter installed?"
            lblHint.ForeColor = Color.Red
            btnConfirm.Enabled = False
            Exit Sub
        End If

        ' The first figure counts records and the second counts distinct accounts: 3 records
        ' across 2 accounts show 3 and 2.
        If _ReturnedDataTable.Count > 0 Then
            lblHint.Text = "Total Accounts with Password " + CStr(_ReturnedDataTable.Count) + vbNewLine +
                            "Total Accounts " + CStr(_Accounts.Count) + vbNewLine + vbNewLine +
                            GetAccountString() + vbNewLine + vbNewLine
        Else
            lblHint.Text = "No Passwords Found." + vbNewLine + vbNewLine +
                "Can not load any Password from You-Locked File"

            btnConfirm.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Joins names with " , " in list order, so [A, B, C] gives "A , B , C", and an empty list
    ''' gives an empty string.
    ''' </summary>
    Private Function GetAccountString() As String
        Dim returnString As String = String.Empty

        For Each account As String In _Accounts
            If returnString = String.Empty Then
                returnString = account
            Else
                returnString = returnString & " , " & account
            End If
        Next

        Return returnString
    End Function
    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCancel.Click
        ' Cancel is disabled while an import runs, so it can only close the form before importing
        ' starts.
        DialogResult = Windows.Forms.DialogResult.Cancel

        Me.Close()
    End Sub
    Private Sub btnConfirm_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnConfirm.Click
        ImportPasswords()
    End Sub
    ''' <summary>
    ''' Confirm is disabled on every failure or empty-result path above, so the import only sees a
    ''' loaded, non-empty list.
    ''' </summary>
    Private Sub ImportPasswords()

        Dim th As New Thread(AddressOf ProcessImport)

        th.TrySetApartmentState(ApartmentState.STA)

        th.Start()
    End Sub
    Private Sub ProcessImport()
        AppState._status.Log("frmImportPasswords - ProcessImport - START", "GetDataFromLifter", String.Empty)

        ' Runs on the worker thread: the controls are changed on the UI thread through Invoke.
        DialogHelper.OnFormThread(Me, Sub()
                                          lblHint.Text = "Importing Passwords" & vbNewLine & "Please Wait"

                                          btnConfirm.Enabled = False
                                          btnCancel.Enabled = False
                                      End Sub)

        ImportedPasswordsCount = 0

        For Each row As PasswordRecord2 In _ReturnedDataTable
            ' Each record's account name, prefixed with "Imported - ", is passed in so imported
            ' items stay grouped by their source account.
            DatabaseManager.AddNewItem(row.Url, row.UserName, row.Password, String.Empty, row.Name, "Imported - " + row.Account, True)
            ImportedPasswordsCount = ImportedPasswordsCount + 1
        Next

        ' Saved once after all records are added, not once per record.
        DatabaseManager.SaveDatabase(False)

        ' The message is shown before DialogResult is set and the form is closed.
        DialogHelper.OnFormThread(Me, AddressOf ShowConfirmationDialog)

        AppState._status.Log("frmImportPasswords - ProcessImport - END", "GetDataFromLifter", CStr(ImportedPasswordsCount))

        DialogHelper.OnFormThread(Me, Sub()
                                          DialogResult = Windows.Forms.DialogResult.OK

                                          Me.Close()
                                      End Sub)
    End Sub
    Private Sub ShowConfirmationDialog()
        ' A count of 0 or 1 uses the singular wording, and 2 or more uses the plural.
        If ImportedPasswordsCount > 1 Then
            DialogHelper.ShowMessage(Me, CStr(ImportedPasswordsCount) + " Passwords Imported", String.Empty, True, Nothing)
        Else
            DialogHelper.ShowMessage(Me, CStr(ImportedPasswordsCount) + " Password Imported", String.Empty, True, Nothing)
        End If
    End Sub
    ''' <summary>
    ''' Sets the parameterless signature of the ProcessFinished event.
    ''' </summary>
    Private Delegate Sub ImportCallback()
End Class
