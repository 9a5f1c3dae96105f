Imports System.Configuration
Imports System.IO
Imports System.Net
Imports System.Text

''' <summary>
''' The program's HTTP requests: POST of a form body, GET, and download to a file.
''' </summary>
Public NotInheritable Class CryptoService

    ''' <summary>
    ''' When set (appSettings "ServerAddress" in the program's config file, e.g. http://127.0.0.1:8089),
    ''' requests keep their path and query and go to this server instead.
    ''' </summary>
    Public Shared ServerAddress As String = ConfigurationManager.AppSettings("ServerAddress")

    ''' <summary>
    ''' The address as a Uri: one that is not absolute throws, where WebClient would take it for a
    ''' local file.
    ''' </summary>
    Private Shared Function Resolve(ByVal url As String) As Uri
        Dim target As Uri = Nothing
        If String.IsNullOrEmpty(ServerAddress) OrElse Not Uri.TryCreate(url, UriKind.Absolute, target) Then Return New Uri(url)
        Return New Uri(ServerAddress.TrimEnd("/"c) & target.PathAndQuery)
    End Function

    ''' <summary>
    ''' Posts a form body and returns the reply.
    ''' </summary>
    ''' <param name="url">The address</param>
    ''' <param name="postData">The form body, e.g. a=1&amp;b=2</param>
    ''' <param name="errorPrefix">Put before the error message on failure</param>
    Public Shared Function PostRequest(ByVal url As String, ByVal postData As String, ByVal errorPrefix As String) As String
        Try
            Using client As New WebClient
                client.Encoding = Encoding.UTF8
                client.Headers(HttpRequestHeader.ContentType) = "application/x-www-form-urlencoded"
                Return client.UploadString(Resolve(url), postData)
            End Using
        Catch ex As Exception
            Return errorPrefix & ex.Message
        End Try
    End Function

    ''' <summary>
    ''' Gets an address and returns the reply.
    ''' </summary>
    Public Shared Function GetRequest(ByVal url As String, ByVal errorPrefix As String) As String
        Try
            Using client As New WebClient
                client.Encoding = Encoding.UTF8
                Return client.DownloadString(Resolve(url))
            End Using
        Catch ex As Exception
            Return errorPrefix & ex.Message
        End Try
    End Function

    ''' <summary>
    ''' Downloads an address to a file.
    ''' </summary>
    ''' <returns>The success marker, or the error prefix and message</returns>
    Public Shared Function DownloadFile(ByVal url As String, ByVal path As String, Optional ByVal errorPrefix As String = "") As String
        Try
            Using client As New WebClient
                client.DownloadFile(Resolve(url), path)
            End Using
            Return StringResolver.ResolveString(-1111924432)
        Catch ex As Exception
            Return errorPrefix & ex.Message
        End Try
    End Function

End Class
