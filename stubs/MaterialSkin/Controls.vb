' A small stand-in for the MaterialSkin library, written from the program's callers.
Imports System.ComponentModel

Namespace MaterialSkin.Controls

    ''' <summary>A form the skin manager colours; Sizable = False gives a fixed border.</summary>
    Public Class MaterialForm
        Inherits Form

        Private _sizable As Boolean = True

        ''' <summary>
        ''' Unlike MaterialSkin, whose MaterialForm is borderless and draws its own title bar and
        ''' resize edges, this stub only switches the standard window border between Sizable and
        ''' FixedSingle.
        ''' </summary>
        Public Property Sizable As Boolean
            Get
                Return _sizable
            End Get
            Set(value As Boolean)
                _sizable = value
                FormBorderStyle = If(value, System.Windows.Forms.FormBorderStyle.Sizable, System.Windows.Forms.FormBorderStyle.FixedSingle)
            End Set
        End Property

        <Browsable(False)>
        Public ReadOnly Property SkinManager As MaterialSkinManager
            Get
                Return MaterialSkinManager.Instance
            End Get
        End Property
    End Class

    Public Class MaterialLabel
        Inherits Label
        Public Property Depth As Integer
        Public Property MouseState As MouseState

        ''' <summary>A transparent text colour is drawn in the theme's text colour.</summary>
        Public Overrides Property ForeColor As Color
            Get
                Return MyBase.ForeColor
            End Get
            Set(value As Color)
                MyBase.ForeColor = If(value.A = 0, MaterialSkinManager.Instance.TextColor, value)
            End Set
        End Property
    End Class

    ''' <summary>Shared part of the flat and raised buttons: a borderless flat Button with an optional icon.</summary>
    Public MustInherit Class MaterialButtonBase
        Inherits Button
        Public Property Depth As Integer
        Public Property MouseState As MouseState
        ''' <summary>
        ''' Primary is only stored here; in MaterialSkin it picks the theme's primary colour, while
        ''' this stub always draws a standard flat Button.
        ''' </summary>
        Public Property Primary As Boolean

        Public Sub New()
            FlatStyle = FlatStyle.Flat
            FlatAppearance.BorderSize = 0
        End Sub

        Public Property Icon As Image
            Get
                Return Image
            End Get
            Set(value As Image)
                Image = value
                TextImageRelation = TextImageRelation.ImageBeforeText
            End Set
        End Property
    End Class

    Public Class MaterialFlatButton
        Inherits MaterialButtonBase
    End Class

    Public Class MaterialRaisedButton
        Inherits MaterialButtonBase
    End Class

    Public Class MaterialCheckBox
        Inherits CheckBox
        Public Property Depth As Integer
        Public Property MouseState As MouseState
        Public Property MouseLocation As Point
        ''' <summary>
        ''' Ripple is only stored, so this stub shows a plain CheckBox without MaterialSkin's ripple
        ''' animation.
        ''' </summary>
        Public Property Ripple As Boolean
    End Class

    Public Class MaterialRadioButton
        Inherits RadioButton
        Public Property Depth As Integer
        Public Property MouseState As MouseState
        Public Property MouseLocation As Point
        Public Property Ripple As Boolean
    End Class

    ''' <summary>A thin line filled with its BackColor.</summary>
    Public Class MaterialDivider
        Inherits Control
        Public Property Depth As Integer
        Public Property MouseState As MouseState

        Public Sub New()
            SetStyle(ControlStyles.SupportsTransparentBackColor, True)
        End Sub
    End Class

    ''' <summary>A ListView whose owner-drawn header follows the theme colours; rows draw as usual.</summary>
    Public Class MaterialListView
        Inherits ListView
        Public Property Depth As Integer
        Public Property MouseState As MouseState
        Public Property MouseLocation As Point

        Protected Overrides Sub OnDrawColumnHeader(e As DrawListViewColumnHeaderEventArgs)
            Using back As New SolidBrush(BackColor)
                e.Graphics.FillRectangle(back, e.Bounds)
            End Using
            TextRenderer.DrawText(e.Graphics, e.Header.Text, Font, e.Bounds, ForeColor,
                                  TextFormatFlags.VerticalCenter Or TextFormatFlags.EndEllipsis)
            MyBase.OnDrawColumnHeader(e)
        End Sub

        Protected Overrides Sub OnDrawItem(e As DrawListViewItemEventArgs)
            e.DrawDefault = True
            MyBase.OnDrawItem(e)
        End Sub

        Protected Overrides Sub OnDrawSubItem(e As DrawListViewSubItemEventArgs)
            e.DrawDefault = True
            MyBase.OnDrawSubItem(e)
        End Sub
    End Class

    ''' <summary>A context menu that takes the current theme colours each time it opens.</summary>
    Public Class MaterialContextMenuStrip
        Inherits ContextMenuStrip
        Public Property Depth As Integer
        Public Property MouseState As MouseState

        Protected Overrides Sub OnOpening(e As CancelEventArgs)
            MaterialSkinManager.Instance.Recolor(Me)
            MyBase.OnOpening(e)
        End Sub
    End Class

End Namespace
