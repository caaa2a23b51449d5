' Stand-in for the store's mail server, which can't be had here. A small SMTP server on
' 127.0.0.1 (port, account from App.config) that answers what System.Net.Mail.SmtpClient sends
' with EnableSsl and credentials: EHLO, STARTTLS, AUTH LOGIN or PLAIN, MAIL, RCPT, DATA, QUIT.
' Each message it takes is kept as one .eml file in the mail folder.
' Usage: Smtp.exe <mail folder> <certificate .pfx, without password>
Imports System.Configuration
Imports System.IO
Imports System.Net
Imports System.Net.Security
Imports System.Net.Sockets
Imports System.Security.Cryptography.X509Certificates
Imports System.Text
Imports System.Threading

Module Smtp

    Private folder As String
    Private certificate As X509Certificate2

    Sub Main(ByVal args As String())
        folder = Path.GetFullPath(args(0))
        Directory.CreateDirectory(folder)
        certificate = New X509Certificate2(args(1), "")
        Dim listener As New TcpListener(IPAddress.Loopback, CInt(ConfigurationManager.AppSettings("Port")))
        listener.Start()
        Console.WriteLine("SMTP stand-in listening on 127.0.0.1:" & ConfigurationManager.AppSettings("Port"))
        Do
            Dim client As TcpClient = listener.AcceptTcpClient()
            Dim worker As New Thread(Sub() Serve(client))
            worker.IsBackground = True
            worker.Start()
        Loop
    End Sub

    Private Sub Serve(ByVal client As TcpClient)
        Dim stream As Stream = client.GetStream()
        Dim reader As New StreamReader(stream, Encoding.ASCII)
        Dim writer As New StreamWriter(stream, Encoding.ASCII) With {.NewLine = vbCrLf, .AutoFlush = True}
        Dim secure As Boolean = False
        Dim signedIn As Boolean = False
        Dim sender As String = Nothing
        Dim recipients As New List(Of String)
        Try
            writer.WriteLine("220 127.0.0.1 ESMTP stand-in")
            Do
                Dim line As String = reader.ReadLine()
                If line Is Nothing Then Exit Do
                Dim verb As String = line.Split(" "c)(0).ToUpperInvariant()
                Dim arg As String = line.Substring(verb.Length).Trim()
                Select Case verb
                    Case "EHLO", "HELO"
                        writer.WriteLine("250-127.0.0.1")
                        writer.WriteLine(If(secure, "250 AUTH LOGIN PLAIN", "250 STARTTLS"))
                    Case "STARTTLS"
                        writer.WriteLine("220 Ready to start TLS")
                        Dim tls As New SslStream(stream)
                        tls.AuthenticateAsServer(certificate)
                        stream = tls
                        reader = New StreamReader(stream, Encoding.ASCII)
                        writer = New StreamWriter(stream, Encoding.ASCII) With {.NewLine = vbCrLf, .AutoFlush = True}
                        secure = True
                    Case "AUTH"
                        Dim parts As String() = arg.Split(" "c)
                        Dim user, password As String
                        If parts(0).ToUpperInvariant() = "PLAIN" Then
                            If parts.Length < 2 Then writer.WriteLine("334 ") : parts = {"PLAIN", reader.ReadLine()}
                            Dim fields As String() = Decode(parts(1)).Split(ChrW(0))
                            user = fields(1) : password = fields(2)
                        Else
                            If parts.Length < 2 Then writer.WriteLine("334 VXNlcm5hbWU6") : parts = {"LOGIN", reader.ReadLine()}
                            user = Decode(parts(1))
                            writer.WriteLine("334 UGFzc3dvcmQ6")
                            password = Decode(reader.ReadLine())
                        End If
                        signedIn = secure AndAlso user = ConfigurationManager.AppSettings("User") AndAlso
                            password = ConfigurationManager.AppSettings("Password")
                        writer.WriteLine(If(signedIn, "235 Authentication successful", "535 Authentication failed"))
                    Case "MAIL"
                        If Not signedIn Then
                            writer.WriteLine("530 Authentication required")
                        Else
                            sender = arg.Substring(arg.IndexOf(":"c) + 1).Trim()
                            recipients.Clear()
                            writer.WriteLine("250 OK")
                        End If
                    Case "RCPT"
                        recipients.Add(arg.Substring(arg.IndexOf(":"c) + 1).Trim())
                        writer.WriteLine("250 OK")
                    Case "DATA"
                        If sender Is Nothing OrElse recipients.Count = 0 Then
                            writer.WriteLine("503 Bad sequence of commands")
                        Else
                            writer.WriteLine("354 End data with <CR><LF>.<CR><LF>")
                            Dim message As New StringBuilder()
                            Do
                                Dim data As String = reader.ReadLine()
                                If data Is Nothing OrElse data = "." Then Exit Do
                                If data.StartsWith("..") Then data = data.Substring(1)
                                message.Append(data).Append(vbCrLf)
                            Loop
                            Keep(sender, recipients, message.ToString())
                            sender = Nothing
                            writer.WriteLine("250 OK: message kept")
                        End If
                    Case "RSET"
                        sender = Nothing
                        writer.WriteLine("250 OK")
                    Case "NOOP"
                        writer.WriteLine("250 OK")
                    Case "QUIT"
                        writer.WriteLine("221 Bye")
                        Exit Do
                    Case Else
                        writer.WriteLine("502 Command not implemented")
                End Select
            Loop
        Catch ex As Exception
            Console.WriteLine("Error: " & ex.Message)
        Finally
            client.Close()
        End Try
    End Sub

    Private Function Decode(ByVal text As String) As String
        Return Encoding.UTF8.GetString(Convert.FromBase64String(text))
    End Function

    ''' <summary>Writes the message, with the envelope on top, as a new file of the mail folder.</summary>
    Private Sub Keep(ByVal sender As String, ByVal recipients As List(Of String), ByVal message As String)
        Dim name As String = Path.Combine(folder, DateTime.Now.ToString("yyyyMMdd-HHmmss-fffffff") & ".eml")
        File.WriteAllText(name, "X-Envelope-From: " & sender & vbCrLf & "X-Envelope-To: " & String.Join(", ", recipients) & vbCrLf & message)
    End Sub

End Module
