Imports System.Configuration
Imports System.Net.Configuration
Imports System.Net.Mail

''' <summary>
''' Sends mail as the program's config file sets it up (system.net/mailSettings).
''' </summary>
Public NotInheritable Class Mailer

    ''' <summary>
    ''' Sends one message from the configured sender. The settings are read from the program's own
    ''' config file and given to the client, as Mono's SmtpClient does not read them itself.
    ''' </summary>
    Public Sub eMail(ByVal recipient As String, ByVal subject As String, ByVal body As String)
        Dim config As Configuration = ConfigurationManager.OpenExeConfiguration(GetType(Mailer).Assembly.Location)
        Dim smtp As SmtpSection = DirectCast(config.GetSection("system.net/mailSettings/smtp"), SmtpSection)
        Using client As New SmtpClient
            client.DeliveryMethod = smtp.DeliveryMethod
            client.PickupDirectoryLocation = smtp.SpecifiedPickupDirectory.PickupDirectoryLocation
            If client.DeliveryMethod = SmtpDeliveryMethod.SpecifiedPickupDirectory Then IO.Directory.CreateDirectory(client.PickupDirectoryLocation)
            Using message As New MailMessage
                message.From = New MailAddress(smtp.From)
                message.To.Add(recipient)
                message.Subject = subject
                message.Body = body
                client.Send(message)
            End Using
        End Using
    End Sub

End Class
