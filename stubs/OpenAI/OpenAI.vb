' Stand-in for OpenAI's API (https://api.openai.com), which can't be reached from here. It answers
' the one request chatbot sends, POST /v1/chat/completions, over HTTPS on 127.0.0.1:443 (stubs/start
' maps api.openai.com there): the reply is made from the messages it was sent, in the shape chatbot
' reads (choices(0).message.content); an empty Bearer key gets 401 with an error, as OpenAI does.
Imports System.IO
Imports System.Net
Imports System.Net.Security
Imports System.Net.Sockets
Imports System.Security.Authentication
Imports System.Security.Cryptography.X509Certificates
Imports System.Text
Imports System.Threading
Imports System.Web.Script.Serialization

Module OpenAI
    Private certificato As X509Certificate2

    ' args(0): il file .pfx del certificato di api.openai.com (senza password).
    Sub Main(args As String())
        certificato = New X509Certificate2(args(0), "")
        Dim server As New TcpListener(IPAddress.Loopback, 443)
        server.Start()
        Console.WriteLine("api.openai.com stand-in on 127.0.0.1:443")
        Do
            Dim client As TcpClient = server.AcceptTcpClient()
            Dim t As New Thread(Sub() Servi(client))
            t.IsBackground = True
            t.Start()
        Loop
    End Sub

    Private Sub Servi(client As TcpClient)
        Try
            Using ssl As New SslStream(client.GetStream())
                ssl.AuthenticateAsServer(certificato, False, SslProtocols.Tls Or SslProtocols.Tls11 Or SslProtocols.Tls12, False)
                Dim richiesta As String = LeggiRiga(ssl)
                If String.IsNullOrEmpty(richiesta) Then Return
                Dim intestazioni As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
                Do
                    Dim riga As String = LeggiRiga(ssl)
                    If String.IsNullOrEmpty(riga) Then Exit Do
                    Dim i As Integer = riga.IndexOf(":"c)
                    If i > 0 Then intestazioni(riga.Substring(0, i).Trim()) = riga.Substring(i + 1).Trim()
                Loop
                ' HttpWebRequest asks before sending the body of a POST.
                If intestazioni.ContainsKey("Expect") Then Scrivi(ssl, "HTTP/1.1 100 Continue" & vbCrLf & vbCrLf)
                ' Only a Content-Length body is read here, while the real API also accepts a
                ' chunked request body.
                Dim lunghezza As Integer = If(intestazioni.ContainsKey("Content-Length"), CInt(intestazioni("Content-Length")), 0)
                Dim corpo(lunghezza - 1) As Byte
                Dim letti As Integer = 0
                While letti < lunghezza
                    Dim n As Integer = ssl.Read(corpo, letti, lunghezza - letti)
                    If n = 0 Then Exit While
                    letti += n
                End While

                Dim serializer As New JavaScriptSerializer()
                Dim chiave As String = ""
                If intestazioni.ContainsKey("Authorization") AndAlso intestazioni("Authorization").StartsWith("Bearer") Then
                    chiave = intestazioni("Authorization").Substring(6).Trim()
                End If
                Dim stato As String
                Dim risposta As Object
                If Not richiesta.StartsWith("POST /v1/chat/completions ") Then
                    stato = "404 Not Found"
                    risposta = Errore("Invalid URL (" & richiesta & ")", "invalid_request_error")
                ElseIf chiave = "" Then
                    stato = "401 Unauthorized"
                    risposta = Errore("You didn't provide an API key. You need to provide your API key in an Authorization header using Bearer auth (i.e. Authorization: Bearer YOUR_KEY).", "invalid_request_error")
                Else
                    ' The model field is ignored, and the answer only restates the last user
                    ' message with counts instead of generated text; the reply also lacks the id,
                    ' model and usage fields the real API returns.
                    stato = "200 OK"
                    Dim dati = serializer.Deserialize(Of Dictionary(Of String, Object))(Encoding.UTF8.GetString(corpo, 0, letti))
                    Dim messaggi = CType(dati("messages"), ArrayList).Cast(Of Dictionary(Of String, Object))().ToList()
                    Dim domande = messaggi.Where(Function(m) CStr(m("role")) = "user").ToList()
                    Dim ultima As String = CStr(domande.Last()("content"))
                    Dim parole As Integer = ultima.Split({" "c}, StringSplitOptions.RemoveEmptyEntries).Length
                    Dim testo As String = "Domanda " & domande.Count & " di " & messaggi.Count & " messaggi, " & parole & " parole: " & ultima
                    risposta = New Dictionary(Of String, Object) From {
                        {"choices", {New Dictionary(Of String, Object) From {
                            {"index", 0},
                            {"message", New Dictionary(Of String, Object) From {{"role", "assistant"}, {"content", testo}}},
                            {"finish_reason", "stop"}}}}}
                End If
                Console.WriteLine(richiesta & " -> " & stato)
                Dim uscita As Byte() = Encoding.UTF8.GetBytes(serializer.Serialize(risposta))
                Scrivi(ssl, "HTTP/1.1 " & stato & vbCrLf & "Content-Type: application/json" & vbCrLf &
                       "Content-Length: " & uscita.Length & vbCrLf & "Connection: close" & vbCrLf & vbCrLf)
                ssl.Write(uscita, 0, uscita.Length)
                ssl.Flush()
            End Using
            client.Close()
        Catch ex As Exception
            Console.WriteLine(ex.ToString())
        End Try
    End Sub

    Private Function Errore(messaggio As String, tipo As String) As Object
        Return New Dictionary(Of String, Object) From {
            {"error", New Dictionary(Of String, Object) From {{"message", messaggio}, {"type", tipo}, {"param", Nothing}, {"code", Nothing}}}}
    End Function

    ' Una riga dell'intestazione HTTP, senza CRLF; Nothing a connessione chiusa.
    Private Function LeggiRiga(s As Stream) As String
        Dim riga As New StringBuilder()
        Do
            Dim b As Integer = s.ReadByte()
            If b = -1 Then Return If(riga.Length = 0, Nothing, riga.ToString())
            If b = 10 Then Return riga.ToString().TrimEnd(ChrW(13))
            riga.Append(ChrW(b))
        Loop
    End Function

    Private Sub Scrivi(s As Stream, testo As String)
        Dim b As Byte() = Encoding.ASCII.GetBytes(testo)
        s.Write(b, 0, b.Length)
        s.Flush()
    End Sub
End Module
