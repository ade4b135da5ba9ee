' Sends one HTML-format message through System.Web.Mail, taking the SMTP server name from the
' SmtpServer app setting and setting CDO fields for server, authentication and credentials.
' Returns True once Send completes; any exception, whether from configuration, addressing or
' delivery, is swallowed and returns False.
Imports System.Web.Mail

Public Class libEmail
    Public Shared Function sendMessage(ByVal strFrom As String, ByVal strTo As String, ByVal strSubject As String, ByVal strBody As String) As Boolean
        Try
            Dim mail As New MailMessage

            'SMTP Server
            Dim svr As String = System.Configuration.ConfigurationSettings.AppSettings("SmtpServer")

            mail.From = strFrom
            mail.To = strTo
            mail.Body = strBody
            mail.BodyFormat = MailFormat.Html
            mail.Subject = strSubject
            mail.Fields("http://schemas.microsoft.com/cdo/configuration/sendusing") = 2
            mail.Fields("http://schemas.microsoft.com/cdo/configuration/smtpserver") = svr
            mail.Fields("http://schemas.microsoft.com/cdo/configuration/smtpauthenticate") = 1
            mail.Fields("http://schemas.microsoft.com/cdo/configuration/sendusername") = "YOUR_SMTP_USERNAME"
            mail.Fields("http://schemas.microsoft.com/cdo/configuration/sendpassword") = "YOUR_SMTP_PASSWORD"

            ' SmtpMail.SmtpServer is shared, so this assignment also applies to later sends
            ' elsewhere in the process.
            SmtpMail.SmtpServer = svr
            SmtpMail.Send(mail)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
End Class
