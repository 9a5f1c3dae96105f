' A small stand-in for the MaterialSkin library, written from the program's callers.
Imports System.ComponentModel

Namespace MaterialSkin.Controls

    ''' <summary>
    ''' A borderless TextBox with an underline and a grey hint shown while it is empty.
    ''' Text, selection and password members pass through to the inner box; its events surface here.
    ''' </summary>
    <DefaultEvent("TextChanged")>
    Public Class MaterialSingleLineTextField
        Inherits Control

        Private WithEvents _box As New TextBox With {.BorderStyle = BorderStyle.None}
        Private WithEvents _hint As New Label With {.AutoSize = False, .ForeColor = Color.Gray, .Cursor = Cursors.IBeam, .Visible = False,
                                             .TextAlign = ContentAlignment.BottomLeft}

        Public Property Depth As Integer
        Public Property MouseState As MouseState

        Public Sub New()
            SetStyle(ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
            Controls.Add(_hint)
            Controls.Add(_box)
            _hint.BringToFront()
            Size = New Size(100, 23)
        End Sub

#Region "Pass-through members"
        Public Property Hint As String
            Get
                Return _hint.Text
            End Get
            Set(value As String)
                _hint.Text = value
                UpdateHint()
            End Set
        End Property

        <Browsable(True), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)>
        Public Overrides Property Text As String
            Get
                Return _box.Text
            End Get
            Set(value As String)
                _box.Text = value
            End Set
        End Property

        Public Property UseSystemPasswordChar As Boolean
            Get
                Return _box.UseSystemPasswordChar
            End Get
            Set(value As Boolean)
                _box.UseSystemPasswordChar = value
            End Set
        End Property

        Public Property PasswordChar As Char
            Get
                Return _box.PasswordChar
            End Get
            Set(value As Char)
                _box.PasswordChar = value
            End Set
        End Property

        Public Property MaxLength As Integer
            Get
                Return _box.MaxLength
            End Get
            Set(value As Integer)
                _box.MaxLength = value
            End Set
        End Property

        Public Property SelectedText As String
            Get
                Return _box.SelectedText
            End Get
            Set(value As String)
                _box.SelectedText = value
            End Set
        End Property

        Public Property SelectionStart As Integer
            Get
                Return _box.SelectionStart
            End Get
            Set(value As Integer)
                _box.SelectionStart = value
            End Set
        End Property

        Public Property SelectionLength As Integer
            Get
                Return _box.SelectionLength
            End Get
            Set(value As Integer)
                _box.SelectionLength = value
            End Set
        End Property
#End Region

#Region "Inner box events and layout"
        Private Sub Box_TextChanged(sender As Object, e As EventArgs) Handles _box.TextChanged
            UpdateHint()
            OnTextChanged(e)
        End Sub

        Private Sub Box_KeyDown(sender As Object, e As KeyEventArgs) Handles _box.KeyDown
            OnKeyDown(e)
        End Sub

        Private Sub Box_KeyPress(sender As Object, e As KeyPressEventArgs) Handles _box.KeyPress
            OnKeyPress(e)
        End Sub

        Private Sub Box_KeyUp(sender As Object, e As KeyEventArgs) Handles _box.KeyUp
            OnKeyUp(e)
        End Sub

        Private Sub Box_Click(sender As Object, e As EventArgs) Handles _box.Click
            OnClick(e)
        End Sub

        Private Sub Hint_Click(sender As Object, e As EventArgs) Handles _hint.Click
            _box.Focus()
        End Sub

        Private Sub Box_FocusChanged(sender As Object, e As EventArgs) Handles _box.GotFocus, _box.LostFocus
            UpdateHint()
            Invalidate()
        End Sub

        Private Sub UpdateHint()
            _hint.Visible = _hint.Text <> String.Empty AndAlso _box.Text = String.Empty AndAlso Not _box.Focused
            If _hint.Visible Then _hint.BringToFront()
        End Sub

        Protected Overrides Sub OnGotFocus(e As EventArgs)
            MyBase.OnGotFocus(e)
            If _box Is Nothing Then Return
            _box.Focus()
        End Sub

        Protected Overrides Sub OnLayout(e As LayoutEventArgs)
            MyBase.OnLayout(e)
            If _box Is Nothing Then Return
            Dim top = Math.Max(0, Height - 3 - _box.Height)
            _box.SetBounds(0, top, Width, _box.Height)
            _hint.SetBounds(0, 0, Width, Height - 2)
        End Sub

        Protected Overrides Sub OnFontChanged(e As EventArgs)
            MyBase.OnFontChanged(e)
            If _box Is Nothing Then Return
            _box.Font = Font
            _hint.Font = Font
            PerformLayout()
        End Sub

        Protected Overrides Sub OnBackColorChanged(e As EventArgs)
            MyBase.OnBackColorChanged(e)
            If _box Is Nothing Then Return
            _box.BackColor = BackColor
        End Sub

        Protected Overrides Sub OnForeColorChanged(e As EventArgs)
            MyBase.OnForeColorChanged(e)
            If _box Is Nothing Then Return
            _box.ForeColor = ForeColor
        End Sub

        ''' <summary>
        ''' On focus the underline turns at once into a two-pixel accent bar, and back to a
        ''' one-pixel divider line when focus leaves, unlike MaterialSkin, which animates the focus
        ''' line spreading across the field.
        ''' </summary>
        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim skin = MaterialSkinManager.Instance
            Dim focused = _box.Focused
            Using b As New SolidBrush(If(focused, skin.ColorScheme.AccentColor, skin.DividerColor))
                e.Graphics.FillRectangle(b, 0, Height - If(focused, 2, 1), Width, If(focused, 2, 1))
            End Using
        End Sub
#End Region

    End Class

End Namespace
