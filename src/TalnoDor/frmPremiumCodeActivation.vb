' Collects a premium code and a domain in a themed dialog and checks them by posting to a remote
' service on a worker thread. Typing a code of the expected length and prefix reveals the domain
' field, prefilled by DialogHelper. Confirming starts the worker, which updates the hint label and
' buttons directly from that thread. A "SUCCESS" reply hides Confirm and relabels Cancel as OK,
' while any other reply is shown in red and Confirm is re-enabled for another try.
Imports System.Threading
Imports MaterialSkin

Public Class frmPremiumCodeActivation

    Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub frmPremiumCodeActivation_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        ' The worker thread in CheckCredentialsAsync writes to controls, so this must be set
        ' before Confirm is clicked or those writes would throw when the check is active.
        CheckForIllegalCrossThreadCalls = False
        SetTheme()
        AppState._status.Log("Premium code activation form launched.", "VERBOSE", String.Empty)
    End Sub

    Private Sub SetTheme()
        Me.Icon = My.Resources.AppIcon

        'Set the theme
        If My.Settings.Theme = 0 Or My.Settings.Theme = 2 Then
            'Eclipse or TDark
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

    ''' <summary>
    ''' Resets the hint colour per theme before each attempt, since earlier results leave it green
    ''' or red.
    ''' </summary>
    Private Sub ToggleLabelForeground()
        Dim skinManager As MaterialSkinManager = MaterialSkinManager.Instance
        If skinManager.Theme = MaterialSkinManager.Themes.DARK Then
            lblHint.ForeColor = Color.Transparent
        Else
            lblHint.ForeColor = Color.Black
        End If
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        ' Closing through this button always returns Cancel, even after success when it reads OK.
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub btnConfirm_Click(sender As Object, e As EventArgs) Handles btnConfirm.Click
        ValidateCredentials()
    End Sub

    Private Sub ValidateCredentials()
        ' The post blocks, so it runs off the UI thread to keep the form responsive.
        Dim workerThread As New Thread(New ThreadStart(AddressOf CheckCredentialsAsync))
        workerThread.TrySetApartmentState(ApartmentState.STA)
        workerThread.Start()
    End Sub

    Private Sub CheckCredentialsAsync()
        AppState._status.Log("Attempting to validate premium code and domain...", "VERBOSE", String.Empty)
        ToggleLabelForeground()
        lblHint.Text = "Validating premium code..."
        ' Prevents overlapping requests while one is in flight; only the failure path turns it
        ' back on.
        btnConfirm.Enabled = False
        Dim result As String = CryptoService.PostRequest("https://www.premium-check.example/PremiumAccess.php", "t=" & My.Settings.OnlineSyncKey & "&pcode=" & txtPremiumCode.Text & "&domain=" & txtDomain.Text, "OPTION_PLACEHOLDER")
        ' Only the exact reply "SUCCESS" counts; any other text is treated as the error message.
        If result = "SUCCESS" Then
            lblHint.Text = "Premium code confirmed."
            lblHint.ForeColor = Color.Green
            btnConfirm.Visible = False
            btnCancel.Text = "OK"
            AppState._status.Log("Premium code validation successful!", "VERBOSE", String.Empty)
        Else
            lblHint.Text = result
            lblHint.ForeColor = Color.Red
            btnConfirm.Enabled = True
            AppState._status.Log("Premium code validation failed. Failed with the following: ", "VERBOSE", result)
        End If
    End Sub

    Private Sub txtPremiumCode_TextChanged(sender As Object, e As EventArgs) Handles txtPremiumCode.TextChanged
        ' A 29-character entry with the expected prefix shows the domain field, and deleting one
        ' character (28) hides and clears it again.
        If (Me.txtPremiumCode.Text.Length = 29) And txtPremiumCode.Text.StartsWith("2oy8") Then
            'Premium code format successfully validated, reveal domain text field
            lblDomain.Visible = True
            txtDomain.Visible = True
            txtDomain.Text = DialogHelper.Get365Domain(_currentUser.GetSharedKey())
        Else
            'Premium code format not validated, revert changes
            lblDomain.Visible = False
            txtDomain.Visible = False
            txtDomain.Text = String.Empty
        End If
    End Sub
End Class
