Imports System.Net
Imports System.Net.Sockets
Imports Xunit

' libEmail.sendMessage through the SMTP server named by the setting SmtpServer (port 25).
Public Class EmailTests

    ' A small SMTP server on this machine that takes one mail and keeps its text.
    Private Shared Function Serve(ByVal listener As TcpListener) As String
        ' It replies 250 to every command and to the end of the DATA text, then returns the
        ' recorded lines after QUIT or a closed connection.
        Using client As TcpClient = listener.AcceptTcpClient()
            Dim r As New IO.StreamReader(client.GetStream())
            Dim w As New IO.StreamWriter(client.GetStream()) With {.AutoFlush = True, .NewLine = vbCrLf}
            Dim sb As New Text.StringBuilder()
            Dim strLine As String
            w.WriteLine("220 localhost")
            Do
                strLine = r.ReadLine()
                If strLine Is Nothing OrElse strLine = "QUIT" Then Exit Do
                sb.AppendLine(strLine)
                If strLine = "DATA" Then
                    w.WriteLine("354 go on")
                    strLine = r.ReadLine()
                    ' The lines up to the lone dot that ends the DATA text are kept; the dot
                    ' itself is not.
                    Do Until strLine = "."
                        sb.AppendLine(strLine)
                        strLine = r.ReadLine()
                    Loop
                End If
                w.WriteLine("250 ok")
            Loop
            w.WriteLine("221 bye")
            Return sb.ToString()
        End Using
    End Function

    <Fact>
    Sub sendMessage_SendsAnHtmlMailThroughTheSetServer()
        ' Port 25 is bound because sendMessage is expected to reach the configured server on that
        ' port.
        Dim listener As New TcpListener(IPAddress.Loopback, 25)
        listener.Start()
        Try
            ' The server runs on another thread so that sendMessage can talk to it from this one.
            Dim mail As Threading.Tasks.Task(Of String) = Threading.Tasks.Task.Run(Function() Serve(listener))
            Assert.True(Configured.Create("SmtpServer", "127.0.0.1").sendMessage("office@firm.example", "member@home.example", "Your listing", "<p>Updated</p>"))
            ' Waiting at most ten seconds keeps a stalled exchange from hanging the run.
            Assert.True(mail.Wait(10000))
            Dim strMail As String = mail.Result
            ' Both the envelope commands and the message headers are checked.
            Assert.Contains("MAIL FROM: <office@firm.example>", strMail)
            Assert.Contains("RCPT TO: <member@home.example>", strMail)
            Assert.Contains("From: <office@firm.example>", strMail)
            Assert.Contains("To: <member@home.example>", strMail)
            Assert.Contains("Subject: Your listing", strMail)
            Assert.Contains("Content-Type: text/html", strMail)
            Assert.Contains("<p>Updated</p>", strMail)
        Finally
            ' Stopping the listener frees the port, so the other test finds no server there.
            listener.Stop()
        End Try
    End Sub

    <Fact>
    Sub sendMessage_WithNoServerListening_ReturnsFalse()
        ' With nothing on the port the send fails, and the result is False rather than an
        ' exception.
        Assert.False(Configured.Create("SmtpServer", "127.0.0.1").sendMessage("office@firm.example", "member@home.example", "Your listing", "<p>Updated</p>"))
    End Sub
End Class
