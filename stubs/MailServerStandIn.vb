' Stand-in for the company's SMTP mail server, to which GeneratePresentation's "Send Email" button
' sends the presentation mail (System.Net.Mail.SmtpClient). That server can't be had here: this is a
' small SMTP receiver (System.Net.Sockets.TcpListener) on this machine's loopback address. It takes
' every message and keeps it as an .eml file in the folder SentMail beside the program.
' My.Settings.MailServer ("smtp://127.0.0.1:2525") points the code's server address at it; the form
' starts it.
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text

Public Class MailServerStandIn
    Private Shared listener As TcpListener

    ''' <summary>
    ''' Starts receiving at the setting's address. Nothing happens when it already runs, when the
    ''' address is not this machine, or when the port is taken.
    ''' </summary>
    Public Shared Sub Start()
        If listener IsNot Nothing Then
            Exit Sub
        End If
        Dim place As New Uri(My.Settings.MailServer)
        If Not place.IsLoopback Then
            Exit Sub
        End If
        Dim l As New TcpListener(IPAddress.Loopback, place.Port)
        Try
            l.Start()
        Catch ex As SocketException
            Exit Sub
        End Try
        listener = l
        listener.BeginAcceptTcpClient(AddressOf Accepted, Nothing)
    End Sub

    ''' <summary>The folder the received mails are kept in.</summary>
    Public Shared ReadOnly Property MailFolder As String
        Get
            Return Path.Combine(Windows.Forms.Application.StartupPath, "SentMail")
        End Get
    End Property

    Private Shared Sub Accepted(ByVal result As IAsyncResult)
        Dim client As TcpClient
        Try
            client = listener.EndAcceptTcpClient(result)
        Catch ex As Exception
            Exit Sub
        End Try
        listener.BeginAcceptTcpClient(AddressOf Accepted, Nothing)
        Try
            Using client
                Converse(client.GetStream())
            End Using
        Catch ex As IOException
            ' The sender hung up; nothing more to take.
        End Try
    End Sub

    ''' <summary>One SMTP session: greeting, envelope, DATA (kept as an .eml file), QUIT.</summary>
    Private Shared Sub Converse(ByVal stream As NetworkStream)
        Dim reader As New StreamReader(stream, Encoding.ASCII)
        Dim writer As New StreamWriter(stream, Encoding.ASCII) With {.NewLine = vbCrLf, .AutoFlush = True}
        writer.WriteLine("220 127.0.0.1 mail stand-in ready")
        Do
            Dim line As String = reader.ReadLine()
            If line Is Nothing Then Exit Do
            Dim verb As String = line.Split(" "c)(0).ToUpperInvariant()
            Select Case verb
                Case "EHLO"
                    writer.WriteLine("250-127.0.0.1")
                    writer.WriteLine("250 8BITMIME")
                Case "HELO", "MAIL", "RCPT", "RSET", "NOOP"
                    writer.WriteLine("250 OK")
                Case "DATA"
                    writer.WriteLine("354 End data with <CR><LF>.<CR><LF>")
                    Dim mail As New StringBuilder()
                    Do
                        Dim dataLine As String = reader.ReadLine()
                        If dataLine Is Nothing OrElse dataLine = "." Then Exit Do
                        ' A leading dot of the text is doubled on the wire (RFC 5321 4.5.2).
                        If dataLine.StartsWith("..") Then dataLine = dataLine.Substring(1)
                        mail.Append(dataLine).Append(vbCrLf)
                    Loop
                    Directory.CreateDirectory(MailFolder)
                    File.WriteAllText(Path.Combine(MailFolder, DateTime.Now.ToString("yyyyMMdd-HHmmss-fff") & ".eml"), mail.ToString())
                    writer.WriteLine("250 OK: queued")
                Case "QUIT"
                    writer.WriteLine("221 Bye")
                    Exit Do
                Case Else
                    writer.WriteLine("502 Command not implemented")
            End Select
        Loop
    End Sub
End Class
