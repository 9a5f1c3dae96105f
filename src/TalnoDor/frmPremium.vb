' Shows a premium upgrade window that applies the saved theme, logs the visit and sends the buy
' and code buttons to further dialogs, but only for a logged-in user. SetPremiumButtons hides the
' trial link when the current licence is a trial, or when a personal purchase dialog reports a
' trial was activated. Hiding the link shrinks the form by the link's height and moves the buttons
' by the same amount.
Imports MaterialSkin
Public Class frmPremium

#Region "Routines"

    Private Sub Form_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        InitialiseForm()
        lblTrial.Font = New System.Drawing.Font(lblTrial.Font, FontStyle.Underline)

        ' Passing False hides the trial link only when a licence exists and reports itself as a
        ' trial.
        SetPremiumButtons(False)

        AppState._status.Log("frmPremium", "Price", String.Empty)
    End Sub

    Private Sub SetPremiumButtons(ByVal blnForceHide As Boolean)
        ' Short-circuiting keeps GetIsTrial off a missing licence. With no licence and False, the
        ' first group is False and AndAlso stops. With True, OrElse stops before GetIsTrial.
        If (AppState.PremiumLicence IsNot Nothing Or blnForceHide) AndAlso (blnForceHide OrElse AppState.PremiumLicence.GetIsTrial()) Then
            lblTrial.Visible = False
            Me.Height -= lblTrial.Height
            btnGet.Top += lblTrial.Height
            btnClose.Top = btnGet.Top
            btnCode.Top = btnGet.Top
        End If
    End Sub

    Private Sub InitialiseForm()
        Me.Icon = My.Resources.AppIcon
        ' Theme 0 or 2 selects the dark theme, and any other value selects light.
        If My.Settings.Theme = 0 Or My.Settings.Theme = 2 Then
            With MaterialSkinManager.Instance
                .AddFormToManage(Me)
                .Theme = MaterialSkinManager.Themes.DARK
            End With
        Else
            With MaterialSkinManager.Instance
                .AddFormToManage(Me)
                .Theme = MaterialSkinManager.Themes.LIGHT
            End With
        End If
    End Sub

#End Region

#Region "Events"

    ''' <summary>
    ''' Runs on every resize, so the bars are hidden again each time the list changes size.
    ''' </summary>
    Private Sub lv1_Resize(sender As Object, e As System.EventArgs) Handles lv1.Resize
        ' Hides the list's scroll bars.
        WindowHelper.ShowScrollBar(lv1.Handle, 3, False)
    End Sub

    Private Sub btnClose_Click(sender As Object, e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Wired to btnCode despite its name.
    ''' </summary>
    Private Sub btnApply_Click(sender As Object, e As System.EventArgs) Handles btnCode.Click
        If AppState._isLoggedIn Then
            Dim frmPremiumCode As New frmPremiumCodeActivation
            frmPremiumCode.Owner = Me
            frmPremiumCode.ShowDialog()
        Else
            DialogHelper.ShowMessage(Me, "Please log in before entering a premium code.", String.Empty, True, Nothing)
        End If
    End Sub

    Private Sub btnBuy_Click(sender As Object, e As EventArgs) Handles btnGet.Click
        If AppState._isLoggedIn Then
            Dim frmPremBuySelect As New frmPremiumBuySelect
            frmPremBuySelect.Owner = Me
            Dim dr As DialogResult = frmPremBuySelect.ShowDialog()

            ' Any result other than OK, such as a cancel, ends the flow without opening a purchase
            ' form.
            If dr = Windows.Forms.DialogResult.OK Then
                If frmPremBuySelect.PersonalRadioButton.Checked Then
                    Dim frmUpgradeP As New frmPremiumBuyPersonal
                    frmUpgradeP.Owner = Me
                    frmUpgradeP.ShowDialog()
                    If frmUpgradeP.blnTrialActivated Then SetPremiumButtons(True)
                ElseIf frmPremBuySelect.CompanyRadioButton.Checked Then
                    Dim frmUpgradeC As New frmPremiumBuyCompany
                    frmUpgradeC.Owner = Me
                    frmUpgradeC.ShowDialog()
                End If
            End If
        Else
            DialogHelper.ShowMessage(Me, "Please log in before buying premium.", String.Empty, True, Nothing)
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Opens the personal purchase form directly, with no login check.
    ''' </summary>
    Private Sub lblTrial_Click(sender As Object, e As EventArgs) Handles lblTrial.Click
        'Trial
        'Add audit log
        AppState._status.Log("frmPremium", "Price", String.Empty)

        Dim frmUpgradeP As New frmPremiumBuyPersonal
        frmUpgradeP.Owner = Me
        frmUpgradeP.ShowDialog()
        If frmUpgradeP.blnTrialActivated Then SetPremiumButtons(True)
    End Sub
End Class
