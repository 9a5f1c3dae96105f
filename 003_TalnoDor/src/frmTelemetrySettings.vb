Imports MaterialSkin
Public Class frmTelemetrySettings


    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
    End Sub

    Private Sub Form_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Control.CheckForIllegalCrossThreadCalls = False

        Form_ThemeChanged()
        FormatText()

        lblGUID.Text = Preferences.Instance.InstanceID

        AppContext.Logger.WriteToLog("Form Load - Success!", "frmTelemetrySettings", String.Empty)


    End Sub

    ''' <summary>
    ''' Each new font keeps the label's designer family and size and only changes the style.
    ''' </summary>
    Private Sub FormatText()
        lblTitle1.Font = New Font(lblTitle1.Font, FontStyle.Bold)
        lblTitle2.Font = New Font(lblTitle2.Font, FontStyle.Bold)
        lblInfo1.Font = New Font(lblInfo1.Font, FontStyle.Italic)
        lblInfo2.Font = New Font(lblInfo2.Font, FontStyle.Italic)
    End Sub

    Private Sub Form_ThemeChanged()
        Me.Icon = UiResources.ProgramIcon

        ' Theme values 0 and 2 both select the dark skin, and every other value selects light. The
        ' form is registered with the shared skin manager before the theme is set.
        If Preferences.Instance.Theme = 0 Or Preferences.Instance.Theme = 2 Then
            Dim skinManager As MaterialSkin.MaterialSkinManager = MaterialSkin.MaterialSkinManager.Instance
            skinManager.AddFormToManage(Me)
            skinManager.Theme = MaterialSkin.MaterialSkinManager.Themes.DARK
        Else
            Dim skinManager As MaterialSkin.MaterialSkinManager = MaterialSkin.MaterialSkinManager.Instance
            skinManager.AddFormToManage(Me)
            skinManager.Theme = MaterialSkin.MaterialSkinManager.Themes.LIGHT
        End If
    End Sub


    Private Sub MaterialFlatButton1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MaterialFlatButton1.Click
        Dim test As DialogResult

        test = DialogHelper.Show(Me, "Do you want to send your log to the developer?  This can be used to help with troubleshooting bugs.", "", False, UiResources.UserLoginBitmap)

        ' Only OK sends; any other dialog result leaves things unchanged.
        If test = DialogResult.OK Then

            ' The report is written only when AppContext.Crypto is set. Its ReadFromFile result
            ' goes in as the third WriteToLog argument.
            If AppContext.Crypto IsNot Nothing = True Then

                AppContext.Logger.WriteToLog("Sending Error & Usage Report", "frmTelemetrySettings", AppContext.Crypto.ReadFromFile)

                DialogHelper.Show(Me, "Sent Error & Usage Report Successfully!", "", True, Nothing)
            Else
                DialogHelper.Show(Me, "There is no log file to send.", "", True, UiResources.ErrorBitmap)
            End If

        End If

    End Sub

    Private Sub lblInfo1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblInfo2.Click

    End Sub

    Private Sub MaterialFlatButton19_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MaterialFlatButton19.Click
        Dim test As DialogResult

        test = DialogHelper.Show(Me, "This action will completely change your guid to a new & unique one.  Would you like to continue?", "", False, UiResources.UserLoginBitmap)

        If test = DialogResult.OK Then

            ' The new value is the 36-character hyphenated form (8-4-4-4-12 hex digits). It is
            ' saved at once so the change survives a restart. The label then re-reads it from
            ' Preferences.
            Preferences.Instance.InstanceID = Guid.NewGuid.ToString
            Preferences.Instance.Save()
            lblGUID.Text = Preferences.Instance.InstanceID

            DialogHelper.Show(Me, "Changing the InstanceID has been completed.", "", True, Nothing)

        End If
    End Sub
End Class
