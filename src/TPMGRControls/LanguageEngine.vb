Imports System.IO

Namespace Global.TPMGR.Localization

    ''' <summary>
    ''' Looks up the texts of one language in a key=value text file (one pair a line).
    ''' A missing file or an unknown key gives the key back.
    ''' </summary>
    Public Class LanguageEngine

        Private ReadOnly _strings As New Dictionary(Of String, String)

        ''' <param name="file">The language file; read only when it exists.</param>
        ''' <param name="language">The language the file holds.</param>
        Public Sub New(file As String, language As String)
            If String.IsNullOrEmpty(file) OrElse Not System.IO.File.Exists(file) Then Return

            For Each line As String In System.IO.File.ReadAllLines(file)
                Dim i As Integer = line.IndexOf("="c)
                If i > 0 Then
                    _strings(line.Substring(0, i).Trim()) = line.Substring(i + 1)
                End If
            Next
        End Sub

        Public Function LngString(key As String) As String
            Dim value As String = String.Empty
            If _strings.TryGetValue(key, value) Then
                Return value
            Else
                Return key
            End If
        End Function

    End Class

End Namespace
