' A small stand-in for the MaterialSkin library, written from the program's callers.
Imports MaterialSkin.Controls

Namespace MaterialSkin

    Public Enum MouseState
        HOVER
        DOWN
        OUT
    End Enum

    ''' <summary>Primary palette shades; each value is the colour as &amp;HRRGGBB.</summary>
    Public Enum Primary As Integer
        BlueGrey500 = &H607D8B
        BlueGrey800 = &H37474F
        BlueGrey900 = &H263238
    End Enum

    ''' <summary>Accent palette shades; each value is the colour as &amp;HRRGGBB.</summary>
    Public Enum Accent As Integer
        LightBlue200 = &H80D8FF
    End Enum

    Public Enum TextShade As Integer
        WHITE = &HFFFFFF
        BLACK = &H212121
    End Enum

    ''' <summary>The five colours a skin is drawn with.</summary>
    Public Class ColorScheme
        Public ReadOnly PrimaryColor, DarkPrimaryColor, LightPrimaryColor, AccentColor, TextColor As Color

        Public Sub New(primary As Primary, darkPrimary As Primary, lightPrimary As Primary, accent As Accent, textShade As TextShade)
            PrimaryColor = ToColor(primary)
            DarkPrimaryColor = ToColor(darkPrimary)
            LightPrimaryColor = ToColor(lightPrimary)
            AccentColor = ToColor(accent)
            TextColor = ToColor(textShade)
        End Sub

        Private Shared Function ToColor(rgb As Integer) As Color
            Return Color.FromArgb(255, Color.FromArgb(rgb))
        End Function
    End Class

    ''' <summary>One shared manager that keeps the forms it manages coloured for the current theme.</summary>
    Public NotInheritable Class MaterialSkinManager
        Public Enum Themes
            LIGHT
            DARK
        End Enum

        Private Shared ReadOnly _instance As New MaterialSkinManager()
        Private ReadOnly _forms As New List(Of Form)
        Private _theme As Themes = Themes.LIGHT
        ''' <summary>
        ''' The default scheme here is blue-grey with a light-blue accent, unlike MaterialSkin,
        ''' whose manager starts with an indigo scheme and a pink accent.
        ''' </summary>
        Private _scheme As New ColorScheme(Primary.BlueGrey800, Primary.BlueGrey900, Primary.BlueGrey500, Accent.LightBlue200, TextShade.WHITE)

        ''' <summary>
        ''' This stub asks GDI+ for an installed family named Roboto Medium, which gives a default
        ''' sans-serif font where none is installed, unlike MaterialSkin, which loads its Roboto
        ''' fonts from its own resources.
        ''' </summary>
        Public ReadOnly ROBOTO_MEDIUM_11 As New Font("Roboto Medium", 11.0F)

        Private Sub New()
        End Sub

        Public Shared ReadOnly Property Instance As MaterialSkinManager
            Get
                Return _instance
            End Get
        End Property

        Public Property Theme As Themes
            Get
                Return _theme
            End Get
            Set(value As Themes)
                _theme = value
                ApplyAll()
            End Set
        End Property

        Public Property ColorScheme As ColorScheme
            Get
                Return _scheme
            End Get
            Set(value As ColorScheme)
                _scheme = value
                ApplyAll()
            End Set
        End Property

        Public Sub AddFormToManage(form As Form)
            If Not _forms.Contains(form) Then
                _forms.Add(form)
                AddHandler form.Disposed, Sub(s, e) _forms.Remove(form)
            End If
            Apply(form)
        End Sub

#Region "Colours"
        Friend ReadOnly Property BackgroundColor As Color
            Get
                Return If(_theme = Themes.DARK, Color.FromArgb(51, 51, 51), Color.FromArgb(242, 242, 242))
            End Get
        End Property

        Friend ReadOnly Property TextColor As Color
            Get
                ' Light-theme text here is an opaque dark grey, unlike MaterialSkin, which uses
                ' black at partial alpha (222 of 255).
                Return If(_theme = Themes.DARK, Color.White, Color.FromArgb(33, 33, 33))
            End Get
        End Property

        Friend ReadOnly Property DividerColor As Color
            Get
                ' Dividers here are opaque greys, unlike MaterialSkin, whose divider colours are
                ' black or white at low alpha.
                Return If(_theme = Themes.DARK, Color.FromArgb(80, 80, 80), Color.FromArgb(224, 224, 224))
            End Get
        End Property

        ''' <summary>True for the plain colours a theme may replace; kept colours (red, green, ...) are left alone.</summary>
        Private Function IsNeutral(c As Color, allowTransparent As Boolean) As Boolean
            If c.A = 0 Then Return allowTransparent
            Dim plain As Color() = {Color.White, Color.Black, Color.FromArgb(222, 0, 0, 0), Color.FromArgb(33, 33, 33),
                                    Color.FromArgb(51, 51, 51), Color.FromArgb(242, 242, 242), SystemColors.Control,
                                    SystemColors.ControlText, SystemColors.Window, SystemColors.WindowText}
            Return plain.Any(Function(p) p.ToArgb() = c.ToArgb())
        End Function
#End Region

        Private Sub ApplyAll()
            For Each f In _forms.ToArray()
                Apply(f)
            Next
        End Sub

        Private Sub Apply(form As Form)
            If form.IsDisposed Then Return
            form.BackColor = BackgroundColor
            form.ForeColor = TextColor
            For Each c As Control In form.Controls
                Recolor(c)
            Next
            form.Invalidate(True)
        End Sub

        Private Sub Recolor(c As Control)
            If TypeOf c Is MaterialDivider Then
                c.BackColor = DividerColor
            ElseIf TypeOf c Is MaterialRaisedButton Then
                Dim primaryButton = DirectCast(c, MaterialRaisedButton).Primary
                c.BackColor = If(primaryButton, _scheme.PrimaryColor, DividerColor)
                c.ForeColor = If(primaryButton, _scheme.TextColor, TextColor)
            ElseIf TypeOf c Is MaterialFlatButton Then
                c.BackColor = BackgroundColor
                c.ForeColor = If(DirectCast(c, MaterialFlatButton).Primary, _scheme.AccentColor, TextColor)
            ElseIf TypeOf c Is MaterialSingleLineTextField OrElse TypeOf c Is TabPage Then
                c.BackColor = BackgroundColor
                c.ForeColor = TextColor
            ElseIf TypeOf c Is MaterialTabSelector Then
                c.Invalidate()
            Else
                If IsNeutral(c.BackColor, False) Then c.BackColor = BackgroundColor
                If IsNeutral(c.ForeColor, True) Then c.ForeColor = TextColor
            End If
            If TypeOf c Is MaterialSingleLineTextField Then Return
            For Each child As Control In c.Controls
                Recolor(child)
            Next
        End Sub

        ''' <summary>Colours a context menu as it opens (menus are not in a form's control tree).</summary>
        Friend Sub Recolor(menu As ToolStrip)
            menu.BackColor = BackgroundColor
            For Each item As ToolStripItem In menu.Items
                item.ForeColor = TextColor
            Next
        End Sub

    End Class

End Namespace
