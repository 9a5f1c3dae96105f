Imports System.IO

''' <summary>
''' Writes the program's events, one dated line each, to the log file in the data folder.
''' </summary>
Public NotInheritable Class Logger

    Private ReadOnly _lock As New Object

    ''' <summary>
    ''' Returns the path of the log file.
    ''' </summary>
    Public Function GetLogFile() As String
        Return PathHelper.GetDataFolder() & "TalnoDor.log"
    End Function

    ''' <summary>
    ''' Appends one event to the log file.
    ''' </summary>
    ''' <param name="message">What happened</param>
    ''' <param name="source">Where it happened</param>
    ''' <param name="detail">Any further detail</param>
    Public Sub Log(ByVal message As String, ByVal source As String, ByVal detail As String)
        Dim line As String = Now.ToString("yyyy-MM-dd HH:mm:ss") & " [" & source & "] " & message
        If detail <> String.Empty Then line &= " " & detail
        SyncLock _lock
            File.AppendAllText(GetLogFile(), line & Environment.NewLine)
        End SyncLock
    End Sub

    ''' <summary>
    ''' Returns the text of the log file, or Nothing when there is none.
    ''' </summary>
    Public Function ReadFromFile() As String
        If Not File.Exists(GetLogFile()) Then Return Nothing
        SyncLock _lock
            Return File.ReadAllText(GetLogFile())
        End SyncLock
    End Function

End Class
