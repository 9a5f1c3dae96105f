Public NotInheritable Class ClipboardCleaner

    Private Shared SecondsElapsed As Integer = 0

    Private Shared WithEvents tmrClearClipboard As New Timer

    Private Shared CopiedText As String = String.Empty

    Private Shared ClearedCallback As ClipboardClearCallback

    Public Delegate Sub ClipboardClearCallback()

    ''' <summary>
    ''' Sets the method called when the clipboard has been cleared.
    ''' </summary>
    Public Shared Sub SetCallback(ByVal callback As ClipboardClearCallback)
        ClearedCallback = callback
    End Sub

    ''' <summary>
    ''' Puts text on the clipboard and clears it after My.Settings.ClipboardClearTime seconds.
    ''' </summary>
    Public Shared Sub SetClipboardText(ByVal text As String)
        CopiedText = text
        System.Windows.Forms.Clipboard.SetText(text)
        SecondsElapsed = 0
        tmrClearClipboard.Interval = 1000
        tmrClearClipboard.Start()
    End Sub

    Private Shared Sub tmrClearClipboard_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles tmrClearClipboard.Tick
        SecondsElapsed += 1
        If SecondsElapsed < My.Settings.ClipboardClearTime Then Exit Sub
        tmrClearClipboard.Stop()
        ' Only the text put there is cleared; anything copied since stays, and so does text that can't be read.
        Try
            If System.Windows.Forms.Clipboard.GetText() = CopiedText Then System.Windows.Forms.Clipboard.Clear()
        Catch ex As Runtime.Serialization.SerializationException
        End Try
        CopiedText = String.Empty
        If ClearedCallback IsNot Nothing Then ClearedCallback()
    End Sub

End Class
