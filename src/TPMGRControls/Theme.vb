Imports System.IO

''' <summary>
''' Holds nine interface colors that start at built-in defaults; LoadTheme overwrites only those
''' named in the theme text.
''' </summary>
Public Class Theme
    Public Sub New()

    End Sub
    Public Property TitleBarBackColor As Color = Color.FromArgb(0, 102, 204)
    Public Property TitleBarForeColor As Color = Color.FromArgb(178, 216, 255)
    Public Property MenuPanelBackColor As Color = Color.FromArgb(26, 32, 40)
    Public Property MenuActiveColor As Color = Color.FromArgb(0, 102, 204)
    Public Property MenuHoverColor As Color = Color.FromArgb(36, 42, 50)
    Public Property ContentPanelBackColor As Color = Color.FromArgb(37, 46, 59)
    Public Property ContentPanelForeColor As Color = Color.FromArgb(178, 216, 255)
    Public Property TileButtonBackColor As Color = Color.FromArgb(0, 102, 204)
    Public Property TileButtonHoverColor As Color = Color.FromArgb(0, 80, 190)

    ''' <summary>
    ''' Returns False without reading anything when the file is missing; read errors are thrown to
    ''' the caller, because only the string overload catches exceptions.
    ''' </summary>
    Public Function LoadTheme(fl As FileInfo) As Boolean
        If fl.Exists Then
            Return LoadTheme(File.ReadAllText(fl.FullName))
        Else
            Return False
        End If
    End Function

    Public Function LoadTheme(strTheme As String) As Boolean
        ' Splits on CR and LF separately, so each CRLF leaves an empty line between entries; empty
        ' lines match no key and are skipped.
        Dim Lines = strTheme.Split(New Char() {ControlChars.Cr, ControlChars.Lf})
        Try
            ' Lines are matched case-sensitively after trimming, and unknown lines are ignored.
            ' When a key appears twice, the later line wins.
            For Each Line As String In Lines
                Line = Line.Trim
                If Line.StartsWith("TitleBarBackColor=") Then
                    Line = Line.Replace("TitleBarBackColor=", "")
                    Me.TitleBarBackColor = GetColorFromRGBString(Line)
                ElseIf Line.StartsWith("TitleBarForeColor=") Then
                    Line = Line.Replace("TitleBarForeColor=", "")
                    Me.TitleBarForeColor = GetColorFromRGBString(Line)
                ElseIf Line.StartsWith("MenuPanelBackColor=") Then
                    Line = Line.Replace("MenuPanelBackColor=", "")
                    Me.MenuPanelBackColor = GetColorFromRGBString(Line)
                ElseIf Line.StartsWith("ContentPanelBackColor=") Then
                    Line = Line.Replace("ContentPanelBackColor=", "")
                    Me.ContentPanelBackColor = GetColorFromRGBString(Line)
                ElseIf Line.StartsWith("MenuActiveColor=") Then
                    Line = Line.Replace("MenuActiveColor=", "")
                    Me.MenuActiveColor = GetColorFromRGBString(Line)
                ElseIf Line.StartsWith("MenuHoverColor=") Then
                    Line = Line.Replace("MenuHoverColor=", "")
                    Me.MenuHoverColor = GetColorFromRGBString(Line)
                ElseIf Line.StartsWith("ContentPanelForeColor=") Then
                    Line = Line.Replace("ContentPanelForeColor=", "")
                    Me.ContentPanelForeColor = GetColorFromRGBString(Line)
                ElseIf Line.StartsWith("TileButtonBackColor=") Then
                    Line = Line.Replace("TileButtonBackColor=", "")
                    Me.TileButtonBackColor = GetColorFromRGBString(Line)
                ElseIf Line.StartsWith("TileButtonHoverColor=") Then
                    Line = Line.Replace("TileButtonHoverColor=", "")
                    Me.TileButtonHoverColor = GetColorFromRGBString(Line)
                End If
            Next
        Catch ex As Exception
            'A color value that is not a number from 0 to 255
            Return False
        End Try

        ' Also returns True when no line matched, for example on empty text.
        Return True
    End Function

    ''' <summary>
    ''' Parses "r;g;b", for example "0; 102; 204" gives (0, 102, 204), and ignores any parts after
    ''' the third. With fewer than three parts, r, g and b stay 0 and the result is black. Text that
    ''' is not a number makes CInt throw, and a value outside 0..255 makes FromArgb throw; LoadTheme
    ''' catches both.
    ''' </summary>
    Private Function GetColorFromRGBString(strRGB As String) As Color
        Dim r, g, b As Integer
        Dim colors = strRGB.Split(";")
        If colors.Length >= 3 Then
            r = CInt(colors(0).Trim)
            g = CInt(colors(1).Trim)
            b = CInt(colors(2).Trim)
        End If

        Return Color.FromArgb(r, g, b)
    End Function


End Class
