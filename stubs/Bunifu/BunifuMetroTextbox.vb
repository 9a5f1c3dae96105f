' A small stand-in for the Bunifu UI controls (outside code not served by NuGet), written from the callers.
Namespace Bunifu.Framework.UI

    ''' <summary>
    ''' A borderless text box inside a flat border whose colour follows the state (idle, mouse over, focused).
    ''' </summary>
    Public Class BunifuMetroTextbox
        Inherits UserControl

        Private WithEvents _box As New TextBox
        Private _hover As Boolean
        Private _borderColorIdle As Color = Color.DimGray
        Private _borderColorMouseHover As Color = Color.Blue
        Private _borderColorFocused As Color = Color.Blue
        Private _borderThickness As Integer = 1

        Public Sub New()
            SetStyle(ControlStyles.ResizeRedraw Or ControlStyles.OptimizedDoubleBuffer, True)
            _box.BorderStyle = BorderStyle.None
            Controls.Add(_box)
        End Sub

#Region "Properties"

        <System.ComponentModel.Browsable(True)>
        Public Overrides Property Text As String
            Get
                Return _box.Text
            End Get
            Set(value As String)
                _box.Text = value
            End Set
        End Property

        Public Overrides Property ForeColor As Color
            Get
                Return _box.ForeColor
            End Get
            Set(value As Color)
                _box.ForeColor = value
            End Set
        End Property

        Public Property TextAlign As HorizontalAlignment
            Get
                Return _box.TextAlign
            End Get
            Set(value As HorizontalAlignment)
                _box.TextAlign = value
            End Set
        End Property

        Public Property isPassword As Boolean
            Get
                Return _box.UseSystemPasswordChar
            End Get
            Set(value As Boolean)
                _box.UseSystemPasswordChar = value
            End Set
        End Property

        Public Property BorderColorIdle As Color
            Get
                Return _borderColorIdle
            End Get
            Set(value As Color)
                _borderColorIdle = value
                Invalidate()
            End Set
        End Property

        Public Property BorderColorMouseHover As Color
            Get
                Return _borderColorMouseHover
            End Get
            Set(value As Color)
                _borderColorMouseHover = value
                Invalidate()
            End Set
        End Property

        Public Property BorderColorFocused As Color
            Get
                Return _borderColorFocused
            End Get
            Set(value As Color)
                _borderColorFocused = value
                Invalidate()
            End Set
        End Property

        Public Property BorderThickness As Integer
            Get
                Return _borderThickness
            End Get
            Set(value As Integer)
                _borderThickness = Math.Max(0, value)
                PerformLayout()
                Invalidate()
            End Set
        End Property

#End Region

        Protected Overrides Sub OnLayout(e As LayoutEventArgs)
            MyBase.OnLayout(e)
            Dim pad As Integer = _borderThickness + 3
            _box.Width = Math.Max(0, ClientSize.Width - 2 * pad)
            _box.Location = New Point(pad, Math.Max(0, (ClientSize.Height - _box.Height) \ 2))
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            If _borderThickness = 0 Then Return
            Dim c As Color = _borderColorIdle
            If _box.Focused Then
                c = _borderColorFocused
            ElseIf _hover Then
                c = _borderColorMouseHover
            End If
            Using p As New Pen(c, _borderThickness)
                Dim h As Single = _borderThickness / 2.0F
                e.Graphics.DrawRectangle(p, h, h, ClientSize.Width - _borderThickness, ClientSize.Height - _borderThickness)
            End Using
        End Sub

        Protected Overrides Sub OnFontChanged(e As EventArgs)
            MyBase.OnFontChanged(e)
            _box.Font = Font
            PerformLayout()
        End Sub

        ' The inner box takes this control's (or, unset, its parent's) solid back colour.
        Protected Overrides Sub OnBackColorChanged(e As EventArgs)
            MyBase.OnBackColorChanged(e)
            If BackColor.A = 255 Then _box.BackColor = BackColor
        End Sub

        Protected Overrides Sub OnClick(e As EventArgs)
            MyBase.OnClick(e)
            _box.Focus()
        End Sub

        Protected Overrides Sub OnMouseEnter(e As EventArgs)
            MyBase.OnMouseEnter(e)
            SetHover(True)
        End Sub

        Protected Overrides Sub OnMouseLeave(e As EventArgs)
            MyBase.OnMouseLeave(e)
            SetHover(ClientRectangle.Contains(PointToClient(Cursor.Position)))
        End Sub

        Private Sub SetHover(value As Boolean)
            _hover = value
            Invalidate()
        End Sub

        Private Sub _box_MouseEnter(sender As Object, e As EventArgs) Handles _box.MouseEnter
            SetHover(True)
        End Sub

        Private Sub _box_MouseLeave(sender As Object, e As EventArgs) Handles _box.MouseLeave
            SetHover(ClientRectangle.Contains(PointToClient(Cursor.Position)))
        End Sub

        Private Sub _box_FocusChanged(sender As Object, e As EventArgs) Handles _box.GotFocus, _box.LostFocus
            Invalidate()
        End Sub

        Private Sub _box_TextChanged(sender As Object, e As EventArgs) Handles _box.TextChanged
            OnTextChanged(e)
        End Sub

        ' The inner box has the focus, so its keys are passed on as this control's KeyDown.
        Private Sub _box_KeyDown(sender As Object, e As KeyEventArgs) Handles _box.KeyDown
            OnKeyDown(e)
        End Sub

    End Class

End Namespace
