' Presents a plan choice that either opens a payment web page in the default browser or activates
' a free trial through a web service call. Load applies the skin and fills websiteList. For users
' flagged for the free trial process, Load also drops the first plan item and sets the index
' offset to zero. The confirm handler maps the selected plan index onto websiteList through
' intStartBtnConfirm, or hands off to btnStartTrial, which runs ActivateTrial on a separate
' thread. ActivateTrial routes its control changes through DialogHelper.OnFormThread and records
' success in blnTrialActivated.
Imports System.Threading

Public Class frmPremiumBuyPersonal
    ''' <summary>
    ''' Payment URLs in the same order as the paid plan items; confirm reads them by selected index
    ''' minus intStartBtnConfirm, so adding a plan needs a matching entry here at the same position.
    ''' </summary>
    Dim websiteList As New List(Of String)
    ''' <summary>
    ''' Index offset between PlanSelector and websiteList: 1 while item 0 is the trial entry, 0 once
    ''' Load removes it.
    ''' </summary>
    Dim intStartBtnConfirm As Integer = 1
    ''' <summary>
    ''' Set to True only after the web service replies exactly "Success"; it is public, so code
    ''' holding the form can read it after the form closes.
    ''' </summary>
    Public blnTrialActivated As Boolean = False

    Sub New()
        InitializeComponent()
    End Sub

    Private Sub frmPremiumBuyPersonal_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'check theme and set colors
        Form_CheckThemeSetColors()
        'adds items to the website list
        AddWebsitesToTheList()

        If AppState._currentUser IsNot Nothing AndAlso AppState._currentUser.PerformFreeTrialProcess = True Then
            ' Removing item 0 shifts every remaining plan up by one, which is why the offset drops
            ' to zero on the next line.
            PlanSelector.Items.RemoveAt(0)
            intStartBtnConfirm = 0
            ConfirmButton.Text = "Start trial"
        End If

        'Select an item from the list
        PlanSelector.SelectedIndex = 0

        AppState._status.Log("Payment", "Payment form was displayed.", String.Empty)
    End Sub

    ''' <summary>
    ''' add items to the website list
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub AddWebsitesToTheList()
        websiteList.Add("https://www.paypal.com/cgi-bin/webscr?cmd=_send-money&email=pay@vendor.example&item_name=Telbeza[P]&item_number=Telbeza[P]&currency_code=USD")
        websiteList.Add("https://www.alertpay.com/PayProcess.aspx?ap_purchasetype=item&ap_itemname=Telbeza[P]&ap_amount=35.99&ap_quantity=1&ap_merchant=pay@vendor.example&ap_currency=USD")
        websiteList.Add("https://select.alipay.com:8443/xfer/pay2bank.htm?sendFormName=form1&windowW=744&rcvrAcNme=Telbeza&rcvrAcNo=pay@vendor.example&amount=219.00&currency=RMB&remark=Telbeza[P]")
        websiteList.Add("https://www.moneybookers.com/app/send.pl?recipient=pay@vendor.example&amount=35.99&currency=USD&subject=Telbeza[P]")
        websiteList.Add("https://perfectmoney.is/sci/index.php")
    End Sub

    ''' <summary>
    ''' Check theme and set colors
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub Form_CheckThemeSetColors()
        Me.Icon = My.Resources.AppIcon
        'check set a material skin theme
        If My.Settings.Theme = 0 Or My.Settings.Theme = 2 Then
            'dark theme - skin
            Dim skinManager As MaterialSkin.MaterialSkinManager = MaterialSkin.MaterialSkinManager.Instance
            skinManager.AddFormToManage(Me)
            skinManager.Theme = MaterialSkin.MaterialSkinManager.Themes.DARK
        Else
            'light theme - skin
            Dim skinManager As MaterialSkin.MaterialSkinManager = MaterialSkin.MaterialSkinManager.Instance
            skinManager.AddFormToManage(Me)
            skinManager.Theme = MaterialSkin.MaterialSkinManager.Themes.LIGHT
        End If

        ' A new Font is built from the current one because a Font's style cannot be changed in
        ' place; only the style differs.
        HintLabel.Font = New Font(HintLabel.Font, FontStyle.Italic)
    End Sub

    Private Sub MaterialForm_CheckTheme()
        Dim skinManager As MaterialSkin.MaterialSkinManager = MaterialSkin.MaterialSkinManager.Instance
        ' Called from ActivateTrial before the progress text is shown; in the dark theme the hint
        ' colour is set to Transparent, otherwise to black.
        If skinManager.Theme = MaterialSkin.MaterialSkinManager.Themes.DARK Then
            HintLabel.ForeColor = Color.Transparent
        Else
            HintLabel.ForeColor = Color.Black
        End If
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles CancelButton.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        ' Setting DialogResult lets the caller tell a cancel apart from a completed payment
        ' redirect, which sets OK.
        Me.Close()
    End Sub

    Private Sub btnConfirm_Click(sender As Object, e As EventArgs) Handles ConfirmButton.Click
        'if an item is selected in the list, use that item's Url
        If PlanSelector.SelectedIndex > 0 Or intStartBtnConfirm = 0 Then
            ' Example: with the trial item present (offset 1), choosing index 2 opens
            ' websiteList(1); with offset 0, index 2 opens websiteList(2). With offset 0 the If
            ' above is always true, so the trial branch is reached only while the offset is 1.
            Dim urlIndex As Integer = PlanSelector.SelectedIndex - intStartBtnConfirm
            Dim strWebUrl As String = websiteList(urlIndex)

            'go the site
            Process.Start(strWebUrl)

            'close the form with positive result
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        Else
            ' Reached while the trial item is still listed and index 0 is selected, or when
            ' nothing is selected (index -1).
            btnStartTrial()
        End If
    End Sub

    ''' <summary>
    ''' starts the trial
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub btnStartTrial()
        'hide the other payment button
        OtherPaymentButton.Visible = False
        ' Disabled before the worker starts, so a quick second click cannot start another one.
        ConfirmButton.Enabled = False

        ' The web request blocks, so it runs on its own thread to keep the form responsive;
        ' TrySetApartmentState returns False rather than throwing if STA cannot be set before
        ' Start.
        Dim _worker As Thread = New Thread(AddressOf ActivateTrial)
        _worker.TrySetApartmentState(ApartmentState.STA)
        _worker.Start()
    End Sub

    ''' <summary>
    ''' activates the trial
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub ActivateTrial()
        ' Runs on the worker thread, so every control change is passed to
        ' DialogHelper.OnFormThread instead of touching controls directly.
        DialogHelper.OnFormThread(Me, Sub()
                                          'check theme and set the hint color
                                          MaterialForm_CheckTheme()

                                          'update interface
                                          HintLabel.Text = "Activating the trial, please wait..."
                                          ConfirmButton.Enabled = False
                                      End Sub)

        'webservice call
        Dim strURL As String = "https://sync.vendor.example/ActivateTrial?SyncKey=" + My.Settings.OnlineSyncKey
        ' The sync key is appended to the URL as it is; the reply text alone decides the outcome
        ' below.
        Dim strResponse As String = CryptoService.GetRequest(strURL, String.Empty)

        'analyze response
        If strResponse = "Success" Then
            ' Only an exact "Success" reply counts; the form is then left with just the Close
            ' button and a locked plan list.
            DialogHelper.OnFormThread(Me, Sub()
                                              HintLabel.Text = "Congratulations, the trial is now activated!"
                                              HintLabel.ForeColor = Color.Green
                                              ConfirmButton.Visible = False
                                              PlanSelector.Enabled = False
                                              CancelButton.Text = "Close"
                                          End Sub)
            ' Assigned on the worker thread, outside the form-thread block.
            blnTrialActivated = True
        Else
            ' Confirm and the other payment button come back, so the user can retry or pay.
            DialogHelper.OnFormThread(Me, Sub()
                                              ' Any other reply text is shown verbatim in red.
                                              HintLabel.Text = strResponse
                                              HintLabel.ForeColor = Color.Red
                                              ConfirmButton.Enabled = True
                                              OtherPaymentButton.Visible = True
                                          End Sub)
        End If
    End Sub

    Private Sub PlanSelector_SelectedIndexChanged(sender As Object, e As EventArgs) Handles PlanSelector.SelectedIndexChanged
        If AppState._currentUser IsNot Nothing Then
            ' With the trial item present, index 0 is the trial entry and the button reads Start
            ' trial; other indexes, and every index once the trial item is removed, lead to a
            ' payment page.
            If AppState._currentUser.PerformFreeTrialProcess = False Then
                If PlanSelector.SelectedIndex = 0 Then
                    ConfirmButton.Text = "Start trial"
                Else
                    ConfirmButton.Text = "Yes, view payment information"
                End If
            Else
                ConfirmButton.Text = "Yes, view payment information"
            End If
        End If
    End Sub

    Private Sub btnOtherPayment_Click(sender As Object, e As EventArgs) Handles OtherPaymentButton.Click
        ' Shows a message first, then opens the general payments page in the default browser.
        DialogHelper.ShowMessage(Me, "frmBrowser", String.Empty, True, Nothing)
        Process.Start("https://www.vendor.example/payments/")
    End Sub
End Class
