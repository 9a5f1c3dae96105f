Imports System.Net.Mail

''' <summary>
''' Sends mail as the program's config file sets it up (system.net/mailSettings).
''' </summary>
Public NotInheritable Class Mailer

    ''' <summary>
    ''' Sends one message from the configured sender.
    ''' </summary>
    Public Sub eMail(ByVal recipient As String, ByVal subject As String, ByVal body As String)
        Using client As New SmtpClient
            Using message As New MailMessage
                message.To.Add(recipient)
                message.Subject = subject
                message.Body = body
                client.Send(message)
            End Using
        End Using
    End Sub

End Class
