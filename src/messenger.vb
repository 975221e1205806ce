Imports System.Configuration
Imports System.Net.Mail

''' <summary>
''' Plain-text mail through the SMTP server named by SMTPHOST and SMTPPORT.
''' </summary>
Public Module messenger

    Public Sub send_email(ByVal to_name As String, ByVal to_address As String, ByVal body As String, ByVal subject As String, ByVal from_address As String, ByVal from_name As String)
        Using mail As New MailMessage(New MailAddress(from_address, from_name), New MailAddress(to_address, to_name)), smtp As New SmtpClient(ConfigurationManager.AppSettings("SMTPHOST"), CInt(ConfigurationManager.AppSettings("SMTPPORT")))
            mail.Subject = subject
            mail.Body = body
            smtp.Send(mail)
        End Using
    End Sub

    ''' <summary>
    ''' Sent from the program's own address, MAILFROM.
    ''' </summary>
    Public Sub send_txt(ByVal to_name As String, ByVal to_address As String, ByVal body As String, ByVal subject As String)
        send_email(to_name, to_address, body, subject, ConfigurationManager.AppSettings("MAILFROM"), "Enchanted Gift Cards")
    End Sub

End Module
