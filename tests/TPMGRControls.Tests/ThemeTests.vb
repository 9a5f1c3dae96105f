Imports System.IO
Imports TPMGR.Controls
Imports Xunit

Public Class ThemeTests

    <Fact>
    Public Sub LoadThemeReadsRgbLinesAndKeepsTheRest()
        Dim t As New Theme()
        Dim defaultHover As Color = t.MenuHoverColor

        ' Spaces round the parts and round the whole line are accepted, and the unknown key is
        ' ignored without making the load return False.
        Assert.True(t.LoadTheme("TitleBarBackColor=1; 2; 3" & vbCrLf & "  MenuActiveColor=10;20;30  " & vbCrLf & "Unknown=4;5;6"))

        Assert.Equal(Color.FromArgb(1, 2, 3), t.TitleBarBackColor)
        Assert.Equal(Color.FromArgb(10, 20, 30), t.MenuActiveColor)
        ' Keys absent from the text keep the values the Theme was built with.
        Assert.Equal(defaultHover, t.MenuHoverColor)
    End Sub

    <Fact>
    Public Sub ColorWithFewerThanThreePartsIsBlack()
        Dim t As New Theme()
        t.LoadTheme("ContentPanelBackColor=10;20")
        ' Fewer than three parts give black; the assert compares with FromArgb(0, 0, 0), which
        ' Color.Equals does not count as equal to the named Color.Black.
        Assert.Equal(Color.FromArgb(0, 0, 0), t.ContentPanelBackColor)
    End Sub

    <Fact>
    Public Sub MissingThemeFileIsNotLoaded()
        Dim t As New Theme()
        ' A fresh GUID name points at a file that does not exist, and loading it returns False
        ' rather than throwing.
        Assert.False(t.LoadTheme(New FileInfo(Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".theme"))))
    End Sub

End Class
