Imports MaterialSkin
Imports System.Threading

Public Class frmEnterApiKey

    ''' <summary>
    ''' Holds the outcome of the last key test. The worker thread writes it, and KeyFailed reads it
    ''' on the UI thread to build its message; "OK" marks a pass, and anything else is the raw
    ''' response text.
    ''' </summary>
    Private TestResult As String = String.Empty

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles CancelButton.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub frmEnterApiKey_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Prefills the box with the saved key, so reopening the dialog shows the key that
        ' KeyWorked last stored.
        ApiKeyTextBox.Text = My.Settings.OnlineSyncKey

        SetupForm()
    End Sub

    Private Sub SetupForm()
        Me.Icon = My.Resources.AppIcon


        ' Both the Dark and Telbeza themes use the MaterialSkin dark theme; every other theme uses
        ' light.
        If My.Settings.Theme = 0 Or My.Settings.Theme = 2 Then
            Dim skinManager As MaterialSkinManager = MaterialSkinManager.Instance
            skinManager.AddFormToManage(Me)
            skinManager.Theme = MaterialSkinManager.Themes.DARK
        Else
            Dim skinManager As MaterialSkinManager = MaterialSkinManager.Instance
            skinManager.AddFormToManage(Me)
            skinManager.Theme = MaterialSkinManager.Themes.LIGHT
        End If

        HintLabel.Font = New Font(HintLabel.Font, FontStyle.Italic)

        AppState._status.Log("Enter Api Key {New}", "frmEnterApiKey", String.Empty)
    End Sub

    Private Sub SetLabelColor()
        Dim skinManager As MaterialSkinManager = MaterialSkinManager.Instance
        If skinManager.Theme = MaterialSkinManager.Themes.DARK Then
            HintLabel.ForeColor = Color.Transparent
        Else
            HintLabel.ForeColor = Color.Black
        End If

    End Sub

    Private Sub btnConfirm_Click(sender As Object, e As EventArgs) Handles btnConfirm.Click
        ValidateKey()
    End Sub

    Private Sub ValidateKey()
        ' Runs the network check on a new STA thread so the form stays responsive while the
        ' request is in flight.
        Dim t As New Thread(AddressOf ValidateKeyWorker)
        t.TrySetApartmentState(ApartmentState.STA)
        t.Start()
    End Sub

    ''' <summary>
    ''' Runs off the UI thread, so every control access goes through DialogHelper.OnFormThread. The
    ''' inputs are disabled first so the key cannot be edited or resubmitted while TestAPIKey runs.
    ''' </summary>
    Private Sub ValidateKeyWorker()

        AppState._status.Log("Enter Api Key {VK}", "frmEnterApiKey", String.Empty)

        DialogHelper.OnFormThread(Me, Sub()
                                          btnConfirm.Enabled = False
                                          HintLabel.Text = "Syncing..."
                                          ApiKeyTextBox.Enabled = False
                                          MaterialLabel1.Enabled = False
                                      End Sub)

        'Validate api key
        TestResult = TestAPIKey()

        ' An exact match with the "OK" value from TestAPIKey picks the success path; any other
        ' text, including an empty response, goes to KeyFailed.
        If TestResult = "OK" Then

            DialogHelper.OnFormThread(Me, AddressOf KeyWorked)

            AppState._status.Log("Enter Api Key {VK} Key Test Passed", "frmEnterApiKey", String.Empty)
        Else
            DialogHelper.OnFormThread(Me, AddressOf KeyFailed)

            AppState._status.Log("Enter Api Key {VK} Key Test Passed:=", "frmEnterApiKey", TestResult)
        End If

    End Sub

    ''' <summary>
    ''' Runs on the UI thread after a passed test. Only then is the key persisted. The dialog closes
    ''' with OK so the caller can tell a confirmed key from a cancel.
    ''' </summary>
    Private Sub KeyWorked()
        My.Settings.OnlineSyncKey = ApiKeyTextBox.Text
        My.Settings.Save()

        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub KeyFailed()
        ' The controls that ValidateKeyWorker disables are only enabled again here, after the message has been
        ' shown.
        DialogHelper.ShowMessage(Me, "There was a problem testing your Api Key: " & TestResult, "", True, Nothing)


        btnConfirm.Enabled = True
        HintLabel.Text = "Enter your existing Api Key. It might look like this:"
        ApiKeyTextBox.Enabled = True
        MaterialLabel1.Enabled = True
    End Sub

    ''' <summary>
    ''' Opens the key request form modally with this dialog as owner; nothing here copies a key back
    ''' into ApiKeyTextBox.
    ''' </summary>
    Private Sub btnGetKey_Click(sender As Object, e As EventArgs) Handles GetKeyButton.Click

        Dim frm As New frmGetApiKey
        frm.Owner = Me
        frm.ShowDialog()


    End Sub

    Private Function TestAPIKey() As String
        ' The textbox is read through OnFormThread because this runs on the worker thread; the key
        ' is appended to the query string exactly as typed.
        Dim url As String = "https://api.sync.example/sync/apicheck?apiKey=" & DialogHelper.OnFormThread(Me, Function() ApiKeyTextBox.Text)
        Dim res As String = CryptoService.GetRequest(url, String.Empty)

        ' A response counts as a pass when its body begins with {"Success, for example
        ' {"Success":...}; otherwise the whole body is returned as the error text.
        If res.StartsWith("{""Success") Then
            Return "OK"
        Else
            Return res
        End If

    End Function

End Class
