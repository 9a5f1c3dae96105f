''' <summary>
''' Collects a salt, an initialization vector and an iteration count for Rijndael encryption from
''' three text boxes, and supplies the DefaultRijndaelParameters value for any box left empty or,
''' for iterations, not holding a whole number. Hosts read the values through the three properties
''' rather than the boxes, so the fallback happens at read time and the boxes themselves stay blank.
''' Theme colours are applied when the control loads, but the label captions are set only when the
''' host calls LoadLanguage. Enter and Escape pressed in any box are forwarded as the two events so
''' a host dialog can confirm or cancel.
''' </summary>
Public Class EncryptionParamsControl
    Public Event EnterKeyDown()
    Public Event EscapeKeyDown()
#Region "Variables"

    Public Property Salt As String
        Get
            ' Only an exactly empty box falls back; text of spaces alone is returned unchanged.
            If (Me.txtSalt.Text <> "") Then
                Return Me.txtSalt.Text
            Else
                Return DefaultRijndaelParameters.Salt
            End If
        End Get
        Set(value As String)
            txtSalt.Text = value
        End Set
    End Property

    Public Property IV As String
        Get
            If (Me.txtIV.Text <> "") Then
                Return Me.txtIV.Text
            Else
                Return DefaultRijndaelParameters.InitializationVector
            End If
        End Get
        Set(value As String)
            Me.txtIV.Text = value
        End Set
    End Property

    Public Property Iterations As Integer
        Get
            Dim n As Integer

            ' Text such as "12a", an empty box or "99999999999" (too large for Integer) yields the
            ' default, while "0" or "-5" parse and are returned as given.
            If (Integer.TryParse(Me.txtIterations.Text, n)) Then
                Return n
            Else
                Return DefaultRijndaelParameters.Iterations
            End If
        End Get
        Set(value As Integer)
            ' The number is converted implicitly to its decimal text, so 1000 displays as "1000".
            Me.txtIterations.Text = value
        End Set
    End Property

#End Region

    Private Sub EncryptionParamsControl_Load(sender As Object, e As EventArgs) Handles Me.Load
        ApplyTheme()
    End Sub

    Private Sub ApplyTheme()
        Me.BackColor = atheme.ContentPanelBackColor
        Me.ForeColor = atheme.ContentPanelForeColor
        txtSalt.ForeColor = atheme.ContentPanelForeColor
        txtSalt.BorderColorMouseHover = atheme.MenuActiveColor
        txtSalt.BorderColorFocused = atheme.MenuActiveColor
        txtIV.ForeColor = atheme.ContentPanelForeColor
        txtIV.BorderColorMouseHover = atheme.MenuActiveColor
        txtIV.BorderColorFocused = atheme.MenuActiveColor
        txtIterations.ForeColor = atheme.ContentPanelForeColor
        txtIterations.BorderColorMouseHover = atheme.MenuActiveColor
        txtIterations.BorderColorFocused = atheme.MenuActiveColor
    End Sub

    Public Sub LoadLanguage()
        lblSalt.Text = lng.LngString("EncParams.Salt")
        lblVector.Text = lng.LngString("EncParams.IV")
        lblIterations.Text = lng.LngString("EncParams.Iterations")
    End Sub

    Private Sub LoadDefaultValues()
        txtSalt.Text = DefaultRijndaelParameters.Salt
        txtIV.Text = DefaultRijndaelParameters.InitializationVector
        txtIterations.Text = DefaultRijndaelParameters.Iterations
    End Sub

    Private Sub txtSalt_KeyDown(sender As Object, e As KeyEventArgs) Handles txtSalt.KeyDown
        ' Other keys pass through untouched, and the key is not marked handled here.
        If e.KeyCode = Keys.Escape Then
            RaiseEvent EscapeKeyDown()
        ElseIf e.KeyCode = Keys.Enter Then
            RaiseEvent EnterKeyDown()
        End If
    End Sub

    Private Sub txtIV_KeyDown(sender As Object, e As KeyEventArgs) Handles txtIV.KeyDown
        If e.KeyCode = Keys.Escape Then
            RaiseEvent EscapeKeyDown()
        ElseIf e.KeyCode = Keys.Enter Then
            RaiseEvent EnterKeyDown()
        End If
    End Sub

    Private Sub txtIterations_KeyDown(sender As Object, e As KeyEventArgs) Handles txtIterations.KeyDown
        If e.KeyCode = Keys.Escape Then
            RaiseEvent EscapeKeyDown()
        ElseIf e.KeyCode = Keys.Enter Then
            RaiseEvent EnterKeyDown()
        End If
    End Sub
End Class
