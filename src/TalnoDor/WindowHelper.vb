''' <summary>
''' Window helpers, done with managed code.
''' </summary>
Public NotInheritable Class WindowHelper

    ''' <summary>
    ''' Shows or hides a list view's scroll bars: bar 3 is both, bar 0 the horizontal one, which
    ''' the columns are sized to avoid.
    ''' </summary>
    Public Shared Sub ShowScrollBar(ByVal handle As IntPtr, ByVal bar As Integer, ByVal show As Boolean)
        Dim list As ListView = TryCast(Control.FromHandle(handle), ListView)
        If list Is Nothing Then Exit Sub
        If bar = 3 Then
            list.Scrollable = show
        Else
            list.AutoResizeColumns(ColumnHeaderAutoResizeStyle.HeaderSize)
        End If
    End Sub

End Class
