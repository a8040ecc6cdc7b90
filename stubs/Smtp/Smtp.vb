' Stand-in for the SMTP server smtp.google.com:587, which can't be reached from here; stubs/start
' maps the name to 127.0.0.1. It speaks what mailsend's SmtpClient uses: greeting, EHLO, STARTTLS
' (TLS 1.0 included: Mono's SmtpClient asks for it), AUTH LOGIN/PLAIN, MAIL, RCPT, DATA, QUIT.
' Each message received is written as it came (headers and body) to /tmp/smtp-stub/*.eml.
Imports System.IO
Imports System.Net
Imports System.Net.Security
Imports System.Net.Sockets
Imports System.Security.Authentication
Imports System.Security.Cryptography.X509Certificates
Imports System.Text
Imports System.Threading

Module Smtp
    Const Cartella As String = "/tmp/smtp-stub"
    Private certificato As X509Certificate2
    Private numero As Integer

    ' args(0): il file .pfx del certificato di smtp.google.com (senza password).
    Sub Main(args As String())
        certificato = New X509Certificate2(args(0), "")
        Directory.CreateDirectory(Cartella)
        Dim server As New TcpListener(IPAddress.Loopback, 587)
        server.Start()
        Console.WriteLine("smtp.google.com stand-in on 127.0.0.1:587, messages in " & Cartella)
        Do
            Dim client As TcpClient = server.AcceptTcpClient()
            Dim t As New Thread(Sub() Servi(client))
            t.IsBackground = True
            t.Start()
        Loop
    End Sub

    Private Sub Servi(client As TcpClient)
        Try
            Using client
                Dim flusso As Stream = client.GetStream()
                Dim r As New StreamReader(flusso, New UTF8Encoding(False))
                Dim w As New StreamWriter(flusso, New UTF8Encoding(False)) With {.NewLine = vbCrLf, .AutoFlush = True}
                Dim tls As Boolean = False
                w.WriteLine("220 smtp.google.com ESMTP stand-in")
                Do
                    Dim riga As String = r.ReadLine()
                    If riga Is Nothing Then Exit Do
                    Dim parti As String() = riga.Split(" "c)
                    Console.WriteLine("< " & If(parti(0).ToUpperInvariant() = "AUTH", "AUTH " & parti(1), riga))
                    Select Case parti(0).ToUpperInvariant()
                        Case "EHLO"
                            w.WriteLine("250-smtp.google.com")
                            If Not tls Then w.WriteLine("250-STARTTLS")
                            w.WriteLine("250 AUTH LOGIN PLAIN")
                        Case "HELO"
                            w.WriteLine("250 smtp.google.com")
                        Case "STARTTLS"
                            w.WriteLine("220 2.0.0 Ready to start TLS")
                            Dim ssl As New SslStream(flusso)
                            ssl.AuthenticateAsServer(certificato, False, SslProtocols.Tls Or SslProtocols.Tls11 Or SslProtocols.Tls12, False)
                            Console.WriteLine("TLS " & ssl.SslProtocol.ToString())
                            flusso = ssl
                            r = New StreamReader(ssl, New UTF8Encoding(False))
                            w = New StreamWriter(ssl, New UTF8Encoding(False)) With {.NewLine = vbCrLf, .AutoFlush = True}
                            tls = True
                        ' Any user name and password are accepted with 235, whereas the real
                        ' server answers 535 for credentials it rejects.
                        Case "AUTH"
                            If parti(1).ToUpperInvariant() = "LOGIN" Then
                                w.WriteLine("334 VXNlcm5hbWU6")
                                Console.WriteLine("login " & Encoding.UTF8.GetString(Convert.FromBase64String(r.ReadLine())))
                                w.WriteLine("334 UGFzc3dvcmQ6")
                                r.ReadLine()
                            ElseIf parti.Length < 3 Then
                                w.WriteLine("334 ")
                                r.ReadLine()
                            End If
                            w.WriteLine("235 2.7.0 Accepted")
                        ' Any sender or recipient address is accepted without the checks the real
                        ' server makes.
                        Case "MAIL", "RCPT", "RSET", "NOOP"
                            w.WriteLine("250 2.1.0 OK")
                        Case "DATA"
                            w.WriteLine("354 End data with <CR><LF>.<CR><LF>")
                            Dim messaggio As New StringBuilder()
                            Do
                                Dim linea As String = r.ReadLine()
                                If linea Is Nothing OrElse linea = "." Then Exit Do
                                ' Il punto raddoppiato all'inizio di riga torna uno solo.
                                If linea.StartsWith(".") Then linea = linea.Substring(1)
                                messaggio.Append(linea).Append(vbCrLf)
                            Loop
                            Dim nome As String = Path.Combine(Cartella, Date.Now.ToString("yyyyMMdd-HHmmss") & "-" & Interlocked.Increment(numero) & ".eml")
                            File.WriteAllText(nome, messaggio.ToString())
                            Console.WriteLine("saved " & nome)
                            w.WriteLine("250 2.0.0 OK queued")
                        Case "QUIT"
                            w.WriteLine("221 2.0.0 Bye")
                            Exit Do
                        Case Else
                            w.WriteLine("502 5.5.1 Command not implemented")
                    End Select
                Loop
            End Using
        Catch ex As Exception
            Console.WriteLine(ex.ToString())
        End Try
    End Sub
End Module
