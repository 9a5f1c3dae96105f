' Stand-in for the browser password-store reader (a host's stores, not to be had here). It reads
' the logins that browsers export as CSV files (header row with name, url, username, password)
' from the folder BrowserExports in the user's application-data folder; the file name is the account.
Imports System.IO

Public Class PasswordSource

    Public Shared Function GetExportFolder() As String
        Return Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "BrowserExports")
    End Function

    Public Function GetAccountData() As List(Of PasswordRecord2)
        Dim records As New List(Of PasswordRecord2)
        If Not Directory.Exists(GetExportFolder()) Then Return records
        For Each file As String In Directory.GetFiles(GetExportFolder(), "*.csv")
            Using parser As New FileIO.TextFieldParser(file)
                parser.SetDelimiters(",")
                parser.HasFieldsEnclosedInQuotes = True
                Dim header As List(Of String) = parser.ReadFields().Select(Function(h) h.Trim().ToLowerInvariant()).ToList()
                While Not parser.EndOfData
                    Dim fields As String() = parser.ReadFields()
                    Dim field = Function(name As String)
                                    Dim column As Integer = header.IndexOf(name)
                                    Return If(column >= 0 AndAlso column < fields.Length, fields(column), String.Empty)
                                End Function
                    Dim record As New PasswordRecord2
                    record.Url(field("url"))
                    record.Name(If(field("name") <> String.Empty, field("name"), field("url")))
                    record.UserName(field("username"))
                    record.Password(field("password"))
                    record.Account(Path.GetFileNameWithoutExtension(file))
                    records.Add(record)
                End While
            End Using
        Next
        Return records
    End Function

End Class
