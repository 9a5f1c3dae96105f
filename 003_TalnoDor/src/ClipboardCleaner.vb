Public NotInheritable Class ClipboardCleaner

    Private Shared IntArrayCount As Integer = 0

    Private Shared WithEvents tmrClearClipboard As New Timer

    Private Shared Clipboard As String = String.Empty

    Private Shared FlipFinished As ClipboardClearCallback

    Public Delegate Sub ClipboardClearCallback()

End Class
