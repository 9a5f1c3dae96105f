' A settings form that shows the saved instance GUID, lets the user swap it for a newly generated
' one, and sends a usage report through the shared logger. On load it applies a dark or light skin
' based on the saved theme, restyles its labels, shows the GUID and logs that it loaded. Both
' buttons act only after the user confirms with OK.
Imports MaterialSkin
Public Class frmTelemetrySettings


    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
    End Sub

    Private Sub Form_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' This flag is shared, so turning it off here affects every control in the process, not
        ' just this form.
        Control.CheckForIllegalCrossThreadCalls = False

        SetTheme()
        FormatText()

        ' The label shows whatever was last saved; only ChangeGuidButton changes it afterwards.
        lblGUID.Text = My.Settings.InstanceID

        AppState._status.Log("Form Load - Success!", "frmTelemetrySettings", String.Empty)


    End Sub

    Private Sub FormatText()
        ' Font(prototype, style) sets the style exactly, so each label ends up bold or italic
        ' only, not combined with its designer style.
        lblTitle1.Font = New Font(lblTitle1.Font, FontStyle.Bold)
        lblTitle2.Font = New Font(lblTitle2.Font, FontStyle.Bold)
        lblInfo1.Font = New Font(lblInfo1.Font, FontStyle.Italic)
        lblInfo2.Font = New Font(lblInfo2.Font, FontStyle.Italic)
    End Sub

    Private Sub SetTheme()
        Me.Icon = My.Resources.AppIcon

        ' Theme 0 or 2 selects dark, and any other value, such as 1, selects light. Both branches
        ' register this form with the shared singleton manager before setting the theme.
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


    Private Sub MaterialFlatButton1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MaterialFlatButton1.Click
        If DialogHelper.ShowMessage(Me, "Do you want to send your log to the developer?  This can be used to help with troubleshooting bugs.", "", False, My.Resources.dialog_key) = DialogResult.OK Then

            ' The report is written only when the logger is set. Its ReadFromFile result
            ' goes in as the third Log argument.
            If AppState._status IsNot Nothing = True Then

                AppState._status.Log("Sending Error & Usage Report", "frmTelemetrySettings", AppState._status.ReadFromFile)

                DialogHelper.ShowMessage(Me, "Sent Error & Usage Report Successfully!", "", True, Nothing)
            Else
                DialogHelper.ShowMessage(Me, "There is no log file to send.", "", True, My.Resources.dialog_error)
            End If

        End If

    End Sub

    Private Sub lblInfo2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblInfo2.Click

    End Sub

    Private Sub ChangeGuidButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChangeGuidButton.Click
        If DialogHelper.ShowMessage(Me, "This action will completely change your guid to a new & unique one.  Would you like to continue?", "", False, My.Resources.dialog_key) = DialogResult.OK Then

            My.Settings.InstanceID = Guid.NewGuid.ToString
            ' Saving right away keeps the new ID after a restart, and the label is refilled from
            ' the setting so it shows the stored value.
            My.Settings.Save()
            lblGUID.Text = My.Settings.InstanceID

            DialogHelper.ShowMessage(Me, "Changing the InstanceID has been completed.", "", True, Nothing)

        End If
    End Sub
End Class
