' A small stand-in for the MaterialSkin library, written from the program's callers.

Namespace MaterialSkin.Controls

    ''' <summary>A TabControl with its own tab headers hidden; a MaterialTabSelector shows them instead.</summary>
    Public Class MaterialTabControl
        Inherits TabControl

        Public Sub New()
            Appearance = TabAppearance.FlatButtons
            ItemSize = New Size(0, 1)
            SizeMode = TabSizeMode.Fixed
        End Sub
    End Class

    ''' <summary>Draws the page names of its BaseTabControl in the scheme colours and switches pages on click.</summary>
    Public Class MaterialTabSelector
        Inherits Control

        Private WithEvents _base As MaterialTabControl

        Public Sub New()
            SetStyle(ControlStyles.OptimizedDoubleBuffer Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.UserPaint Or ControlStyles.ResizeRedraw, True)
            Height = 48
        End Sub

        Public Property BaseTabControl As MaterialTabControl
            Get
                Return _base
            End Get
            Set(value As MaterialTabControl)
                _base = value
                Invalidate()
            End Set
        End Property

        Private Sub Base_Changed(sender As Object, e As EventArgs) Handles _base.SelectedIndexChanged, _base.ControlAdded, _base.ControlRemoved
            Invalidate()
        End Sub

        ''' <summary>
        ''' Headers share the width equally and the accent bar jumps at once to the selected page,
        ''' unlike MaterialSkin, which sizes each header to its text and slides the bar between
        ''' headers.
        ''' </summary>
        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            Dim scheme = MaterialSkinManager.Instance.ColorScheme
            e.Graphics.Clear(scheme.PrimaryColor)
            If _base Is Nothing OrElse _base.TabCount = 0 Then Return
            Dim tabWidth = Width / _base.TabCount
            For i = 0 To _base.TabCount - 1
                Dim area As New Rectangle(CInt(i * tabWidth), 0, CInt(tabWidth), Height)
                TextRenderer.DrawText(e.Graphics, _base.TabPages(i).Text.ToUpper(), Font, area, scheme.TextColor,
                                      TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter Or TextFormatFlags.EndEllipsis)
                If i = _base.SelectedIndex Then
                    Using accent As New SolidBrush(scheme.AccentColor)
                        e.Graphics.FillRectangle(accent, area.X, Height - 2, area.Width, 2)
                    End Using
                End If
            Next
        End Sub

        Protected Overrides Sub OnMouseUp(e As MouseEventArgs)
            MyBase.OnMouseUp(e)
            If _base Is Nothing OrElse _base.TabCount = 0 OrElse Width <= 0 Then Return
            _base.SelectedIndex = Math.Max(0, Math.Min(_base.TabCount - 1, e.X * _base.TabCount \ Width))
        End Sub
    End Class

End Namespace
