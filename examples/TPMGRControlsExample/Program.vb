Imports TPMGR.Controls

''' <summary>
''' One window hosting the library's two controls under a Theme.
''' Enter in a field shows the parameters the control gives back; Escape closes.
''' </summary>
Module Program

    ''' <summary>
    ''' The theme supplies only colours here, read once while Main builds the form.
    ''' </summary>
    Private ReadOnly theme As New Theme()
    ''' <summary>
    ''' These are module fields rather than locals of Main so that ShowParameters can reach them
    ''' when the Enter event fires.
    ''' </summary>
    Private ReadOnly encParams As New EncryptionParamsControl()
    Private ReadOnly loading As New LoadingControl()
    Private ReadOnly title As New Label()

    ''' <summary>
    ''' Windows Forms needs a single-threaded apartment on the thread that runs the message loop.
    ''' </summary>
    <STAThread>
    Sub Main()
        Application.EnableVisualStyles()

        Dim frm As New Form With {
            .Text = "TPMGR.Controls example",
            .ClientSize = New Size(640, 540),
            .StartPosition = FormStartPosition.CenterScreen,
            .BackColor = theme.ContentPanelBackColor,
            .ForeColor = theme.ContentPanelForeColor
        }
        title.Text = "Encryption parameters (Enter: show them, Escape: close)"
        title.Dock = DockStyle.Top
        title.Height = 32
        title.TextAlign = ContentAlignment.MiddleLeft
        title.BackColor = theme.TitleBarBackColor
        title.ForeColor = theme.TitleBarForeColor

        ' Starting at y 40 keeps the control clear of the 32-pixel title docked at the top.
        encParams.Location = New Point(3, 40)
        encParams.Width = 634
        encParams.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
        loading.Location = New Point(58, 245)
        loading.SetMarquee()

        frm.Controls.Add(loading)
        frm.Controls.Add(encParams)
        frm.Controls.Add(title)

        AddHandler encParams.EnterKeyDown, AddressOf ShowParameters
        AddHandler encParams.EscapeKeyDown, AddressOf frm.Close
        ' Runs when Application.Run first shows the form, after all three controls have been
        ' added.
        AddHandler frm.Load, Sub()
                                 ' The controls leave their label texts to the host.
                                 encParams.LoadLanguage()
                                 loading.LoadLanguage()
                             End Sub

        Application.Run(frm)
    End Sub

    ''' <summary>
    ''' Runs on every Enter; the text it writes replaces the instructions, so the Escape hint is
    ''' gone after the first press.
    ''' </summary>
    Private Sub ShowParameters()
        loading.SetProgressOK()
        loading.ProgressValue = 100
        title.Text = "Salt: " & encParams.Salt & "   IV: " & encParams.IV & "   Iterations: " & encParams.Iterations
    End Sub

End Module
