Imports System.Threading
Imports MaterialSkin
Imports System.IO

''' <summary>
''' Asks the user to accept a plugin installer download, fetches it on a worker thread and closes
''' with OK once the file is on disk.
''' </summary>
Public Class frmImportPlugin
    Private Sub frmImportPlugin_Load(sender As Object, e As EventArgs) Handles Me.Load
        Call Theme()
    End Sub
    Private Sub Theme()
        Me.Icon = My.Resources.AppIcon

        'Build Material Skin Handler
        If My.Settings.Theme = 0 Or My.Settings.Theme = 2 Then
            ' Themes 0 and 2 both map to the dark skin; any other value gets the light one.
            Dim SkinManager = MaterialSkin.MaterialSkinManager.Instance
            SkinManager.AddFormToManage(Me)
            SkinManager.Theme = MaterialSkin.MaterialSkinManager.Themes.DARK
        Else
            Dim SkinManager = MaterialSkin.MaterialSkinManager.Instance
            SkinManager.AddFormToManage(Me)
            SkinManager.Theme = MaterialSkin.MaterialSkinManager.Themes.LIGHT
        End If

        WarningLabel.ForeColor = Color.Red
        WarningLabel.Font = New Font(WarningLabel.Font, FontStyle.Bold)
    End Sub
    Private Sub UpdateHintColor()

        Dim SkinManager As MaterialSkinManager = MaterialSkinManager.Instance
        If SkinManager.Theme = MaterialSkinManager.Themes.DARK Then
            ' In the dark theme the hint text is made transparent; DownloadMSI calls this before
            ' it writes its wait message.
            HintLabel.ForeColor = Color.Transparent
        Else
            HintLabel.ForeColor = Color.Black
        End If
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles CancelButton.Click
        ' Cancel closes with DialogResult.Cancel, so the caller can tell it apart from a finished
        ' download.
        Me.DialogResult = DialogResult.Cancel
        Me.Close()

    End Sub

    Private Sub btnConfirm_Click(sender As Object, e As EventArgs) Handles ConfirmButton.Click
        Accept()
    End Sub

    Private Sub Accept()
        If ImportCheckBox.Checked Then
            ' Disabled so a second click cannot start a second download; only the failure path
            ' turns it back on.
            ConfirmButton.Enabled = False
            Dim downloadThread = New Thread(AddressOf DownloadMSI)
            ' The Boolean result is ignored, so the thread starts even if STA cannot be set.
            downloadThread.TrySetApartmentState(ApartmentState.STA)
            downloadThread.Start()
        Else
            HintLabel.Text = "Please accept MSI download!"
            HintLabel.ForeColor = Color.Red
        End If
    End Sub
    ''' <summary>
    ''' Runs on the worker thread, so every control change goes through DialogHelper.OnFormThread.
    ''' </summary>
    Private Sub DownloadMSI()

        AppState._status.Log("Article Sender Plugin", "File Download", String.Empty)
        Try
            DialogHelper.OnFormThread(Me, Sub()
                                              UpdateHintColor()
                                              HintLabel.Text = "Please wait while the plugin downloads. This may take a minute or two depending on the connection..."
                                          End Sub)
            Dim strurl As String = "http://files.telbeza.example/update/addons/SendArticle.msi"
            CryptoService.DownloadFile(strurl, PathHelper.GetDataFilePath())

            ' Success is judged only by the file existing at the data path afterwards.
            If File.Exists(PathHelper.GetDataFilePath()) Then
                AppState._status.Log("File Downloaded successfully", "File Download", String.Empty)

                DialogHelper.OnFormThread(Me, Sub()
                                                  Me.DialogResult = DialogResult.OK
                                                  Me.Close()
                                              End Sub)
            Else
                ' Throwing here sends the missing-file case through the same Catch as a failed
                ' download.
                Throw New Exception("Plugin File is missing")
            End If
        Catch exw As Exception
            ' The Catch shows the error in the hint and enables Confirm again, so the user can
            ' retry.
            DialogHelper.OnFormThread(Me, Sub()
                                              HintLabel.Text = exw.Message
                                              HintLabel.ForeColor = Color.Red
                                              ConfirmButton.Enabled = True
                                          End Sub)
            AppState._status.Log("Article Sender Plugin", "File Download", exw.Message)
        End Try
    End Sub
End Class
