Imports MaterialSkin

Public Class frmUpdate
    Sub New()
        InitializeComponent()
    End Sub
    Private Sub FormLoad() Handles Me.Load
        SetTheme()
        AppState._status.Log("Fereshta e update u hap", StringResolver.ResolveString(-1111925025), String.Empty)
    End Sub
    Private Sub SetTheme()
        Me.Icon = My.Resources.AppIcon
        ' Theme values 0 and 2 select dark; any other value selects light.
        If My.Settings.Theme = 0 Or My.Settings.Theme = 2 Then
            Dim skinManager = MaterialSkinManager.Instance
            skinManager.AddFormToManage(Me)
            skinManager.Theme = MaterialSkinManager.Themes.DARK
        Else
            Dim skinManager = MaterialSkinManager.Instance
            skinManager.AddFormToManage(Me)
            skinManager.Theme = MaterialSkinManager.Themes.LIGHT
        End If
    End Sub

    ''' <summary>
    ''' Reads the theme back from the shared MaterialSkinManager, so the hint follows whatever theme
    ''' SetTheme last applied: transparent text on dark, black on light.
    ''' </summary>
    Private Sub ChangeLabelColor()
        Dim skinManager As MaterialSkinManager = MaterialSkinManager.Instance
        If skinManager.Theme = MaterialSkinManager.Themes.DARK Then
            lblHint.ForeColor = Color.Transparent
        Else
            lblHint.ForeColor = Color.Black
        End If
    End Sub


    ''' <summary>
    ''' Setting DialogResult to Cancel before closing lets a caller that opened this form with
    ''' ShowDialog tell that the user skipped the update.
    ''' </summary>
    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        AppState._status.Log("Klikoi butonin SKIP.", StringResolver.ResolveString(-1111925025), String.Empty)
        MyClass.DialogResult = DialogResult.Cancel
        Close()
    End Sub

    ''' <summary>
    ''' Only starts the worker; the buttons are disabled from inside the worker once it begins
    ''' running.
    ''' </summary>
    Private Sub btnUpdate_Click(sender As Object, e As EventArgs) Handles btnUpdate.Click
        StartWorker()
    End Sub

    Private Sub StartWorker()
        Dim Worker As New Threading.Thread(AddressOf StartUpdate)
        ' Apartment state can only be set before Start. The worker keeps the form responsive while
        ' the server is contacted.
        Worker.TrySetApartmentState(Threading.ApartmentState.STA)
        Worker.Start()

    End Sub

    ''' <summary>
    ''' Both buttons stay disabled meanwhile, so a second worker cannot start.
    ''' </summary>
    Private Sub StartUpdate()
        AppState._status.Log("Filloi procedura e perditesimit.", StringResolver.ResolveString(-1111925025), String.Empty)
        ' Control changes are wrapped in DialogHelper.OnFormThread because this method runs on the
        ' worker thread, and WinForms controls belong to the thread that created them.
        DialogHelper.OnFormThread(Me, Sub()
                                          btnUpdate.Enabled = False
                                          btnCancel.Enabled = False
                                          ' The label colour is reset here because a failed
                                          ' earlier attempt may have left it red.
                                          ChangeLabelColor()
                                          lblHint.Text = "Duke u lidhur me serverin..."
                                      End Sub)
        ' A True result moves on to launching the updater; on a False result the label and the log
        ' both report AppUpdater.GetLastError.
        If AppUpdater.CheckForUpdate() = True Then
            ' On success the End statement stops the whole process at once, so nothing after it
            ' runs.
            If AppUpdater.LaunchUpdater(False) = True Then
                AppState._status.Log("Procedura e perditesimit u krye me sukses.", StringResolver.ResolveString(-1111925025), String.Empty)
                End
            Else
                ' The launch failed after a successful check, so the same GetLastError text is
                ' shown in red and passed as the log entry's detail.
                DialogHelper.OnFormThread(Me, Sub()
                                                  lblHint.Text = AppUpdater.GetLastError
                                                  lblHint.ForeColor = Color.Red
                                              End Sub)
                AppState._status.Log(StringResolver.ResolveString(-1111941925), StringResolver.ResolveString(-1111925025), AppUpdater.GetLastError)
            End If
        Else
            ' The check itself failed, so the launch is never tried and the error text is shown
            ' and logged the same way as a launch failure.
            DialogHelper.OnFormThread(Me, Sub()
                                              lblHint.Text = AppUpdater.GetLastError
                                              lblHint.ForeColor = Color.Red
                                          End Sub)
            AppState._status.Log(StringResolver.ResolveString(-1111941911), StringResolver.ResolveString(-1111925025), AppUpdater.GetLastError)
        End If
        ' Reached only when checking or launching fails, so the user can retry or skip.
        DialogHelper.OnFormThread(Me, Sub()
                                          ' Re-enabling both buttons lets the user run another
                                          ' attempt through btnUpdate or leave through btnCancel.
                                          btnCancel.Enabled = True
                                          btnUpdate.Enabled = True
                                      End Sub)
    End Sub

End Class
