''' <summary>
''' A user control that shows a status label above a progress bar while something loads. When it
''' loads it takes its colors from the shared theme and the "please wait" text from the shared
''' language engine. After that, each tick of the message timer replaces the label with a randomly
''' chosen localized message, so text set through ProgressLabelText lasts only until the next tick.
''' Callers move the bar with ProgressValue, switch it to an animated mode with SetMarquee, and mark
''' the result green or red with SetProgressOK or SetProgressFailed.
''' </summary>
Public Class LoadingControl

    Public Property ProgressLabelText As String
        Get
            Return Me.lblStatus.Text
        End Get
        Set(ByVal value As String)
            Me.lblStatus.Text = value
        End Set
    End Property

    ''' <summary>
    ''' Reads and writes the bar's Value directly, with no range check of its own.
    ''' </summary>
    Public Property ProgressValue As Integer
        Get
            Return Me.pb1.Value
        End Get
        Set(ByVal value As Integer)
            Me.pb1.Value = value
        End Set
    End Property

    Public Sub SetProgressOK()
        Me.pb1.ProgressColor = Color.SeaGreen
    End Sub

    Public Sub SetProgressFailed()
        Me.pb1.ProgressColor = Color.Red
    End Sub


    ''' <summary>
    ''' Besides turning on the animation, this fixes Value at 25; a later ProgressValue assignment
    ''' replaces that value.
    ''' </summary>
    Public Sub SetMarquee()
        Me.pb1.animated = True
        Me.pb1.animationSpeed = 50
        Me.pb1.Value = 25
        Me.pb1.animationIterval = 5
    End Sub

    ''' <summary>
    ''' Runs on first load and resets the label to the wait text, so any ProgressLabelText set
    ''' before loading is overwritten.
    ''' </summary>
    Private Sub LoadingControl_Load(sender As Object, e As EventArgs) Handles Me.Load
        Call ApplyTheme()
        Call LoadLanguage()
    End Sub

    Private Sub ApplyTheme()
        Me.BackColor = MainModule.atheme.ContentPanelBackColor
        Me.ForeColor = MainModule.atheme.ContentPanelForeColor
    End Sub

    ''' <summary>
    ''' Public, so it can be called again after load; it resets the label to the wait text in the
    ''' current language.
    ''' </summary>
    Public Sub LoadLanguage()
        Me.lblStatus.Text = MainModule.lng.LngString("Loading.PleaseWait")
    End Sub


    Private Sub tmrMessageChanger_Tick(sender As Object, e As EventArgs) Handles tmrMessageChanger.Tick
        Me.lblStatus.Text = Me.GetRandomLoadingMessage()
    End Sub


    Private Function GetRandomLoadingMessage() As String
        Dim loadMessage As String
        Dim i As Integer

        ' Randomize reseeds from the system timer on every pass. Rnd is in [0, 1), so i falls in
        ' 1..20; for example Rnd = 0.37 gives Int(7.4) + 1 = 8, which the loop condition rejects
        ' and redraws.
        Do
            Call Randomize()
            i = Int(Rnd() * 20) + 1

            'Skip numbers where sentences are removed
        Loop While i = 8 OrElse i = 9 OrElse i = 10 OrElse i = 11 OrElse i = 13 OrElse i = 15 OrElse i = 18 OrElse i = 19

        ' Only the twelve values 1 to 7, 12, 14, 16, 17 and 20 get past the loop, each with equal
        ' chance.
        Select Case i
            Case 1
                loadMessage = MainModule.lng.LngString("Loading.WormHole")
            Case 2
                loadMessage = MainModule.lng.LngString("Loading.Warp")
            Case 3
                loadMessage = MainModule.lng.LngString("Loading.Matrix")
            Case 4
                loadMessage = MainModule.lng.LngString("Loading.Things")
            Case 5
                loadMessage = MainModule.lng.LngString("Loading.SolarWinds")
            Case 6
                loadMessage = MainModule.lng.LngString("Loading.Torpedoes")
            Case 7
                loadMessage = MainModule.lng.LngString("Loading.Fusion")
            Case 8
                loadMessage = MainModule.lng.LngString("Loading.TrumpHaircut")
            Case 9
                loadMessage = MainModule.lng.LngString("Loading.PutinHaircut")
            Case 10
                loadMessage = MainModule.lng.LngString("Loading.Hillary")
            Case 11
                loadMessage = MainModule.lng.LngString("Loading.TrumpTwitter")
            Case 12
                loadMessage = MainModule.lng.LngString("Loading.QuantumMatrix")
            Case 13
                loadMessage = MainModule.lng.LngString("Loading.Zeman")
            Case 14
                loadMessage = MainModule.lng.LngString("Loading.LuckyNumbers")
            Case 15
                loadMessage = MainModule.lng.LngString("Loading.KGBAgents")
            Case 16
                loadMessage = MainModule.lng.LngString("Loading.Neutrinos")
            Case 17
                loadMessage = MainModule.lng.LngString("Loading.Probes")
            Case 18
                loadMessage = MainModule.lng.LngString("Loading.Merkel")
            Case 19
                loadMessage = MainModule.lng.LngString("Loading.Kim")
            Case 20
                loadMessage = MainModule.lng.LngString("Loading.UniverseRestart")
            Case Else
                loadMessage = MainModule.lng.LngString("Loading.General")
        End Select

        Return loadMessage
    End Function

End Class
