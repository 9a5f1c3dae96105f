' Stand-in for the vendor's online servers at the addresses the program names literally (details below).
Imports System.IO
Imports System.Net
Imports System.Text
Imports System.Text.RegularExpressions
Imports System.Threading

''' <summary>
''' Stand-in for the vendor's online servers, for the requests whose address the program names
''' literally (the program's appSettings "ServerAddress" sends them here, same path and query):
''' the API key check (sync/apicheck), the cloud databases (api: create_database; deletedb), the
''' deployment account (write.php: DelAcct), the premium code check (PremiumAccess.php: answers
''' unpaid) and the trial licence (ActivateTrial: refuses). Listens on 127.0.0.1 only and keeps
''' the databases it is sent as files in a data folder, one folder per API key.
''' </summary>
Public NotInheritable Class Server

    Private ReadOnly _listener As New HttpListener
    Private ReadOnly _dataFolder As String

    ''' <summary>
    ''' A key is well-formed when it is letters, digits and dashes only: the program puts it
    ''' unencoded into addresses, form bodies and a folder name.
    ''' </summary>
    Private Shared ReadOnly KeyPattern As New Regex("^[A-Za-z0-9-]+$")

    Public Sub New(ByVal port As Integer, ByVal dataFolder As String)
        _dataFolder = dataFolder
        _listener.Prefixes.Add("http://127.0.0.1:" & port & "/")
    End Sub

    Public Sub Start()
        Directory.CreateDirectory(_dataFolder)
        _listener.Start()
        Dim worker As New Thread(AddressOf Listen)
        worker.IsBackground = True
        worker.Start()
    End Sub

    Public Sub [Stop]()
        _listener.Close()
    End Sub

    ''' <summary>
    ''' The folder holding the databases stored under a key.
    ''' </summary>
    Public Function UserFolder(ByVal key As String) As String
        Return Path.Combine(_dataFolder, key)
    End Function

    Private Sub Listen()
        Do
            Dim context As HttpListenerContext
            Try
                context = _listener.GetContext()
            Catch ex As Exception
                Exit Do
            End Try
            Try
                Dim body As String
                Using reader As New StreamReader(context.Request.InputStream, Encoding.UTF8)
                    body = reader.ReadToEnd()
                End Using
                Dim status As Integer = 200
                Dim reply As String = Answer(context.Request.Url.AbsolutePath, ParseForm(context.Request.Url.Query.TrimStart("?"c)), ParseForm(body), status)
                Console.WriteLine(context.Request.HttpMethod & " " & context.Request.Url.AbsolutePath & " -> " & reply)
                Dim bytes As Byte() = Encoding.UTF8.GetBytes(reply)
                context.Response.StatusCode = status
                context.Response.ContentType = "text/plain; charset=utf-8"
                context.Response.ContentLength64 = bytes.Length
                context.Response.OutputStream.Write(bytes, 0, bytes.Length)
                context.Response.Close()
            Catch ex As Exception
                Console.WriteLine("Error: " & ex.Message)
            End Try
        Loop
    End Sub

    ''' <summary>
    ''' Reads a=1&amp;b=2 as a form does ("+" is a space).
    ''' </summary>
    Private Shared Function ParseForm(ByVal text As String) As Dictionary(Of String, String)
        Dim fields As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        For Each pair As String In text.Split("&"c)
            If pair = String.Empty Then Continue For
            Dim split As Integer = pair.IndexOf("="c)
            Dim name As String = If(split < 0, pair, pair.Substring(0, split))
            Dim value As String = If(split < 0, String.Empty, pair.Substring(split + 1))
            fields(Uri.UnescapeDataString(name.Replace("+"c, " "c))) = Uri.UnescapeDataString(value.Replace("+"c, " "c))
        Next
        Return fields
    End Function

    Private Shared Function Field(ByVal fields As Dictionary(Of String, String), ByVal name As String) As String
        Dim value As String = Nothing
        If fields.TryGetValue(name, value) Then Return value
        Return String.Empty
    End Function

    Private Shared Function IsWellFormedKey(ByVal key As String) As Boolean
        Return KeyPattern.IsMatch(key)
    End Function

    Private Shared Function IsFileName(ByVal name As String) As Boolean
        Return name <> String.Empty AndAlso name.IndexOfAny(Path.GetInvalidFileNameChars()) < 0 AndAlso name <> "." AndAlso name <> ".."
    End Function

    Private Function Answer(ByVal path As String, ByVal query As Dictionary(Of String, String), ByVal form As Dictionary(Of String, String), ByRef status As Integer) As String
        Select Case path.ToLowerInvariant()
            Case "/sync/apicheck"
                ' Sign-in: any well-formed key is an account.
                If IsWellFormedKey(Field(query, "apiKey")) Then Return "{""Success"":true}"
                Return "{""Error"":""Invalid API key""}"

            Case "/api"
                If Field(form, "a") <> "create_database" Then Return "Unknown action."
                Dim key As String = Field(form, "user_key")
                Dim name As String = Field(form, "db_name")
                If Not IsWellFormedKey(key) Then Return "Invalid API key."
                If Not IsFileName(name) Then Return "Invalid database name."
                Dim file As String = IO.Path.Combine(UserFolder(key), name)
                If IO.File.Exists(file) Then Return "A database with this name already exists."
                Directory.CreateDirectory(UserFolder(key))
                IO.File.WriteAllText(file, Field(form, "contents"))
                Dim modified As Date
                If Date.TryParse(Field(form, "last_modified"), Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, modified) Then IO.File.SetLastWriteTime(file, modified)
                Return "Database created."

            Case "/deletedb"
                Dim key As String = Field(form, "OnlineKey")
                Dim name As String = Field(form, "DBName")
                If Not IsWellFormedKey(key) Then Return "Invalid API key."
                If Not IsFileName(name) OrElse Not IO.File.Exists(IO.Path.Combine(UserFolder(key), name)) Then Return "Database not found."
                IO.File.Delete(IO.Path.Combine(UserFolder(key), name))
                Return "Success"

            Case "/write.php"
                If Field(form, "cmd") <> "DelAcct" Then Return "Unknown command."
                Dim key As String = Field(form, "key")
                If Not IsWellFormedKey(key) Then Return "Invalid API key."
                If Directory.Exists(UserFolder(key)) Then Directory.Delete(UserFolder(key), True)
                ' "NONE": no error.
                Return "NONE"

            Case "/premiumaccess.php"
                ' Billing: nothing is ever paid here.
                Return "This premium code has not been paid for."

            Case "/activatetrial"
                ' Licences and trials are refused.
                Return "The trial cannot be activated: no licence can be issued."

            Case Else
                status = 404
                Return "Not found."
        End Select
    End Function

End Class

''' <summary>
''' Starts the stand-in server: StandInServer.exe [port (8089)] [data folder].
''' </summary>
Public Module Program

    Public Sub Main(ByVal args As String())
        Dim port As Integer = If(args.Length > 0, CInt(args(0)), 8089)
        Dim folder As String = If(args.Length > 1, args(1), Path.Combine(Path.GetTempPath(), "TalnoDorStandIn"))
        Dim standIn As New Server(port, folder)
        standIn.Start()
        Console.WriteLine("Stand-in server on http://127.0.0.1:" & port & "/, data in " & folder)
        Thread.Sleep(Timeout.Infinite)
    End Sub

End Module
