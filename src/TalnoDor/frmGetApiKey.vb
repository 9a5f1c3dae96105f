Imports MaterialSkin
''' <summary>
''' Dialog that asks for a token twice and, when both entries match, posts it as a bearer token to
''' the "upgrade" endpoint on a background thread, then records success in the settings.
''' </summary>
Public Class frmGetApiKey

    Private Sub frmGetApiKey_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Lets Confirm, which runs on a separate thread, set label and button properties directly
        ' without marshalling back to the UI thread.
        CheckForIllegalCrossThreadCalls = False
        SetUI()
        lblPP.Font = New Font(lblPP.Font, FontStyle.Underline)
        AppState._status.Log("Shown Get Api Key Dialog", "frmGetApiKey", String.Empty)
    End Sub
    Private Sub SetUI()
        Icon = My.Resources.AppIcon
        ' Theme settings 0 and 2 both give the dark skin, and any other value gives the light one.
        If My.Settings.Theme = 0 Or My.Settings.Theme = 2 Then
            Dim skinManager As MaterialSkinManager = MaterialSkinManager.Instance
            skinManager.AddFormToManage(Me)
            skinManager.Theme = MaterialSkinManager.Themes.DARK
        Else
            Dim skinManager As MaterialSkinManager = MaterialSkinManager.Instance
            skinManager.AddFormToManage(Me)
            skinManager.Theme = MaterialSkinManager.Themes.LIGHT
        End If
        lblHint.Font = New Font(lblHint.Font, FontStyle.Italic)
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        DialogResult = DialogResult.Cancel
        Close()
    End Sub

    Private Sub btnConfirm_Click(sender As Object, e As EventArgs) Handles btnConfirm.Click
        CheckPair()
    End Sub

    Private Sub CheckPair()
        ' The comparison is exact and case-sensitive, so two empty fields also count as a match
        ' and start the request.
        If MaterialSingleLineTextField1.Text = MaterialSingleLineTextField2.Text Then
            ' The request runs off the UI thread, so the dialog stays responsive while it waits on
            ' the server.
            Dim Th As New System.Threading.Thread(AddressOf Confirm)
            Th.TrySetApartmentState(System.Threading.ApartmentState.STA)
            Th.Start()
        Else
            lblHint.Text = "Tokens do not match"
            lblHint.ForeColor = Color.Red
            Exit Sub
        End If
    End Sub

    Private Sub Confirm()
        AppState._status.Log("Contacting server for upgrade to Online Account", "frmGetApiKey", String.Empty)
        ' Disabled so a second click cannot start another concurrent request; it is enabled again
        ' only on failure.
        btnConfirm.Enabled = False
        lblHint.Text = "Contacting server for upgrade"
        SetHintTransparency()

        Dim authToken As String = "Bearer " & MaterialSingleLineTextField1.Text
        Dim resp As String = CryptoService.PostRequest("upgrade", authToken, String.Empty)

        ' Only the exact string "success" counts as success, and any other response text is shown
        ' to the user as the error.
        If resp = "success" Then
            lblHint.Text = "Successfully Merged with Online Account !"
            lblHint.ForeColor = Color.Green
            ' Saving keeps the flag across runs; the dialog stays open with Confirm hidden, so the
            ' user leaves through the Cancel button, now labelled Close.
            My.Settings.OnlineAccountRequested = True
            My.Settings.Save()
            btnConfirm.Visible = False
            btnCancel.Text = "Close"
            AppState._status.Log("Upgrade completed", "frmGetApiKey", String.Empty)
            Exit Sub
        Else
            lblHint.Text = resp
            lblHint.ForeColor = Color.Red
            btnConfirm.Enabled = True
            AppState._status.Log("Failed to upgrade to Online Account", "frmGetApiKey", resp)
            Exit Sub
        End If
    End Sub

    Private Sub SetHintTransparency()
        Dim skinManager As MaterialSkinManager = MaterialSkinManager.Instance
        ' The dark theme gets a transparent hint colour, and every other theme gets black.
        If skinManager.Theme = MaterialSkinManager.Themes.DARK Then
            lblHint.ForeColor = Color.Transparent
        Else
            lblHint.ForeColor = Color.Black
        End If
    End Sub

    Private Sub lblPP_Click(sender As Object, e As EventArgs) Handles lblPP.Click
        System.Diagnostics.Process.Start("https://pass.example/signup")
    End Sub


End Class
