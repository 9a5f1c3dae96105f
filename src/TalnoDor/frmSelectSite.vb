' Dialog that lets the user pick either a URL or a local executable with arguments as the target.
' The radio buttons decide which input group is enabled. Confirm closes with OK, and Cancel closes
' with Cancel, so a ShowDialog caller can branch on the result.
Imports System.IO

Public Class frmSelectSite

    Private Sub frmSelectSite_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Control.CheckForIllegalCrossThreadCalls = False

        SetThemes()

        ' Syncs the enabled inputs with whichever radio button starts checked, before any
        ' CheckedChanged event fires.
        Call EnabledDisableControls()

        AppState._status.Log("Journal", "Launching Form", String.Empty)
    End Sub

#Region "Set form"

    Private Sub SetThemes()
        Me.Icon = My.Resources.AppIcon

        ' Theme values 0 and 2 both select dark, and every other value falls through to light;
        ' Exit Sub stops the light block from overriding.
        If My.Settings.Theme = 0 Or My.Settings.Theme = 2 Then
            Dim skinManager As MaterialSkin.MaterialSkinManager = MaterialSkin.MaterialSkinManager.Instance
            skinManager.AddFormToManage(Me)
            skinManager.Theme = MaterialSkin.MaterialSkinManager.Themes.DARK

            Exit Sub
        End If

        Dim SkinsLight As MaterialSkin.MaterialSkinManager = MaterialSkin.MaterialSkinManager.Instance
        SkinsLight.AddFormToManage(Me)
        SkinsLight.Theme = MaterialSkin.MaterialSkinManager.Themes.LIGHT
    End Sub

#End Region

    Private Sub SelectAppClick(sender As Object, e As EventArgs) Handles BrowseButton.Click
        Dim ofd As New OpenFileDialog()
        ofd.Filter = "Application files (*.exe)|*.exe"

        If ofd.ShowDialog() = DialogResult.OK Then
            AppPathTextField.Text = ofd.FileName
        End If
    End Sub

    Private Sub btnConfirm_Click(sender As Object, e As EventArgs) Handles ConfirmButton.Click
        ' Only app mode requires a path; URL mode confirms even with an empty URL, and arguments
        ' are never checked.
        If (AppRadioButton.Checked) And (AppPathTextField.Text = String.Empty) Then
            DialogHelper.ShowMessage(Me, "The App Path cannot be empty.", String.Empty, True, Nothing)
            Exit Sub
        End If

        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles CancelButton.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub EnabledDisableControls()
        ' The else branch also covers the case where neither button is checked, leaving the app
        ' group enabled.
        If (UrlRadioButton.Checked) Then
            UrlTextField.Enabled = True
            UrlLabel.Enabled = True

            AppArgsTextField.Enabled = False
            AppPathTextField.Enabled = False

            BrowseButton.Enabled = False

            AppPathLabel.Enabled = False
            AppArgsLabel.Enabled = False
        Else
            UrlTextField.Enabled = False
            UrlLabel.Enabled = False

            AppArgsTextField.Enabled = True
            AppPathTextField.Enabled = True

            BrowseButton.Enabled = True

            AppPathLabel.Enabled = True
            AppArgsLabel.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' A switch fires both handlers, one for the uncheck and one for the check, but the toggle is
    ''' idempotent.
    ''' </summary>
    Private Sub rbURL_CheckedChanged(sender As Object, e As EventArgs) Handles UrlRadioButton.CheckedChanged
        EnabledDisableControls()
    End Sub

    Private Sub rbApp_CheckedChanged(sender As Object, e As EventArgs) Handles AppRadioButton.CheckedChanged
        EnabledDisableControls()
    End Sub
End Class
