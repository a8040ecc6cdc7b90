' A chat form that sends a typed question or a fixed Italian prompt to the OpenAI chat completions
' endpoint and shows the exchange in a rich text box. Each sending handler copies the key from
' TextBox3 into sApiKey, echoes the prompt in bold violet, calls SendMsg, and appends either the
' reply or the exception message. SendMsg keeps the whole conversation in chatHistory, so every
' request resends all earlier user and assistant turns. The key is loaded from My.Settings on form
' load and stored by Button2.
Imports System.Net
Imports System.IO
Imports System.Web.Script.Serialization

Public Class chatbot
    ''' <summary>
    ''' SendMsg reads this for the Authorization header, so each handler sets it right before
    ''' calling.
    ''' </summary>
    Private sApiKey As String
    Private sQuestion As String
    ''' <summary>
    ''' Ordered role/content pairs. Nothing trims it except the dropped unanswered user turn in
    ''' SendMsg.
    ''' </summary>
    Private chatHistory As New List(Of Dictionary(Of String, String))
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        sQuestion = txtQuestion.Text
        sApiKey = TextBox3.Text
        ' Only an exactly empty box is rejected; whitespace-only text is sent.
        If sQuestion = "" Then
            MsgBox("Type in your question!")
            txtQuestion.Focus()
        Else
            ' Append user's message to answer box
            AppendTextWithFormatting("Me: " & sQuestion & vbCrLf, Color.Violet, True)
            ' Cleared before the request, so the box is empty whether the call succeeds or throws.
            txtQuestion.Text = ""
            Try
                ' Send the message and get the response
                Dim strAnswer As String = SendMsg(sQuestion)
                AppendTextWithFormatting("Chat GPT: " & vbCrLf & strAnswer & vbCrLf, Color.Black, False)
            Catch ex As Exception
                AppendTextWithFormatting("Error: " & ex.Message & vbCrLf, Color.Black, False)
            End Try
            ' Appends nothing; its lasting effect is moving the caret to the end and scrolling
            ' there.
            AppendTextWithFormatting("", Color.Black, False)
            txtAnswer.AppendText(vbCrLf)
        End If
    End Sub
    ''' <summary>
    ''' Swaps in the given colour and weight, appends, then puts back the saved colour and font, so
    ''' later appends do not inherit this formatting.
    ''' </summary>
    Private Sub AppendTextWithFormatting(ByVal text As String, ByVal textColor As Color, ByVal isBold As Boolean)
        ' Save the current settings
        Dim currentColor As Color = txtAnswer.SelectionColor
        Dim currentFont As Font = txtAnswer.SelectionFont

        ' Apply the new formatting
        txtAnswer.SelectionColor = textColor
        If isBold Then
            ' The new Font keeps the current family and size and changes only the style.
            txtAnswer.SelectionFont = New Font(currentFont, FontStyle.Bold)
        Else
            txtAnswer.SelectionFont = New Font(currentFont, FontStyle.Regular)
        End If

        ' Append text with new formatting
        txtAnswer.AppendText(text)

        ' Restore the original formatting settings
        txtAnswer.SelectionColor = currentColor
        txtAnswer.SelectionFont = currentFont

        ' Move caret to the end of the text to avoid overlapping
        txtAnswer.SelectionStart = txtAnswer.TextLength
        txtAnswer.ScrollToCaret()
    End Sub

    Private Sub chatbot_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Rereads the stored values, discarding any unsaved in-memory changes.
        My.Settings.Reload()
        ' With no key the form still opens, and requests use whatever TextBox3 holds.
        If My.Settings.apikey <> "" Then
            TextBox3.Text = My.Settings.apikey
        Else
            MsgBox("Please make sure enter your OpenAI API key in the input box.")
        End If
    End Sub

    ''' <summary>
    ''' The key is the one in TextBox3, which the callers put in sApiKey, so a key typed and not
    ''' yet saved with Button2 is used too.
    ''' </summary>
    Public Function SendMsg(ByVal sQuestion As String) As String
        Dim strResponse As String
        Dim strRequest As String

        ' The user turn is recorded before the call. A turn left without a reply by a failed call
        ' is dropped first, so it is not resent.
        If chatHistory.Count > 0 AndAlso chatHistory.Last()("role") = "user" Then chatHistory.RemoveAt(chatHistory.Count - 1)
        ' Trace: after a failed call the history is [user A]. Asking B removes A and gives [user
        ' B]. After a successful call the history is [user A, assistant X], and asking B gives
        ' [user A, assistant X, user B].
        chatHistory.Add(New Dictionary(Of String, String) From {
            {"role", "user"},
            {"content", sQuestion}
        })

        ' This is a process-wide setting that applies to later connections in the whole
        ' application. TLS 1.0 is left out.
        ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls11 Or SecurityProtocolType.Tls12
        Dim strUrl As String = "https://api.openai.com/v1/chat/completions"

        Dim Http As System.Net.HttpWebRequest = DirectCast(WebRequest.Create(strUrl), HttpWebRequest)
        Http.Method = "POST"
        Http.ContentType = "application/json"
        Http.Headers.Add("Authorization", "Bearer " & sApiKey)

        ' Built after the user turn is added, so the body includes the new question.
        strRequest = BuildRequestBody()

        ' Disposing the writer closes the request stream, which must happen before GetResponse.
        Using streamWriter As New StreamWriter(Http.GetRequestStream())
            streamWriter.Write(strRequest)
            streamWriter.Flush()
        End Using

        Dim Response As System.Net.HttpWebResponse = DirectCast(Http.GetResponse(), HttpWebResponse)
        Dim Reader As New StreamReader(Response.GetResponseStream())
        Dim responseText As String = Reader.ReadToEnd()
        Reader.Close()
        Response.Close()

        Dim serializer As New JavaScriptSerializer()
        Dim jsonResponse As Dictionary(Of String, Object) = serializer.Deserialize(Of Dictionary(Of String, Object))(responseText)

        ' The raw text goes straight into txtAnswer. The handler's catch then appends "Error:
        ' Invalid API response" after it.
        If Not jsonResponse.ContainsKey("choices") Then
            txtAnswer.AppendText("Error: Invalid API response. Raw response: " & responseText & vbCrLf)
            Throw New Exception("Invalid API response")
        End If

        ' Only the first choice is used. It is trimmed before being both returned and stored in
        ' history.
        strResponse = jsonResponse("choices")(0)("message")("content").ToString().Trim()

        ' Added only after a parse succeeds, so turns alternate user/assistant.
        chatHistory.Add(New Dictionary(Of String, String) From {
            {"role", "assistant"},
            {"content", strResponse}
        })

        Return strResponse
    End Function

    Private Function BuildRequestBody() As String
        ' Fixed model, 8192 max_tokens and temperature 0.1. JavaScriptSerializer escapes quotes
        ' and control characters in the messages. Example: [user "Ciao"] gives { ..., "messages":
        ' [{"role":"user","content":"Ciao"}] }.
        Return "{ ""model"": ""gpt-4o-mini"", ""max_tokens"": 8192, ""temperature"": 0.1, ""messages"": " &
               New JavaScriptSerializer().Serialize(chatHistory) & " }"
    End Function

    Private Function PadQuotes(ByVal s As String) As String
        ' Backslashes are doubled first, so the backslashes added by later steps are not doubled
        ' again.
        If s.IndexOf("\") <> -1 Then
            s = s.Replace("\", "\\")
        End If

        ' CRLF is handled before lone CR and LF, so the pair becomes the single two-character
        ' sequence \n.
        If s.IndexOf(vbCrLf) <> -1 Then
            s = s.Replace(vbCrLf, "\n")
        End If

        If s.IndexOf(vbCr) <> -1 Then
            s = s.Replace(vbCr, "\r")
        End If

        If s.IndexOf(vbLf) <> -1 Then
            s = s.Replace(vbLf, "\f")
        End If

        If s.IndexOf(vbTab) <> -1 Then
            s = s.Replace(vbTab, "\t")
        End If

        ' Trace: a"b becomes a\"b. Text without quotes is returned as already processed.
        If s.IndexOf("""") = -1 Then
            Return s
        Else
            Return s.Replace("""", "\""")
        End If
    End Function
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click

        ' The key is stored, and Reload then rereads what was saved.
        My.Settings.apikey = TextBox3.Text
        My.Settings.Save()
        My.Settings.Reload()
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        ' The prompt is sent exactly as written, XXXX included, and txtQuestion is left untouched.
        sQuestion = "Scrivimi un post per Facebook per promuovere il servizio XXXX dal costo di XXXX e della durata di XX minuti. Usa un linguaggio giovanile ed inserisci emoticon adeguate."
        sApiKey = TextBox3.Text

        AppendTextWithFormatting("Me: " & sQuestion & vbCrLf, Color.Violet, True)
        Try
            ' Send the message and get the response
            Dim strAnswer As String = SendMsg(sQuestion)
            AppendTextWithFormatting("Chat GPT: " & vbCrLf & strAnswer & vbCrLf, Color.Black, False)
        Catch ex As Exception
            AppendTextWithFormatting("Error: " & ex.Message & vbCrLf, Color.Black, False)
        End Try
        AppendTextWithFormatting("", Color.Black, False)
        txtAnswer.AppendText(vbCrLf)
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        ' Same flow as Button3; only the fixed prompt differs.
        sQuestion = "Scrivimi un post per Facebook per promuovere il prodotto XXXX dal costo di XXXX. Usa un linguaggio giovanile ed inserisci emoticon adeguate."
        sApiKey = TextBox3.Text

        AppendTextWithFormatting("Me: " & sQuestion & vbCrLf, Color.Violet, True)
        Try
            ' Send the message and get the response
            Dim strAnswer As String = SendMsg(sQuestion)
            AppendTextWithFormatting("Chat GPT: " & vbCrLf & strAnswer & vbCrLf, Color.Black, False)
        Catch ex As Exception
            AppendTextWithFormatting("Error: " & ex.Message & vbCrLf, Color.Black, False)
        End Try
        AppendTextWithFormatting("", Color.Black, False)
        txtAnswer.AppendText(vbCrLf)
    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        ' Same flow again, with a third fixed prompt that adds to the shared chatHistory like the
        ' others.
        sQuestion = "Scrivimi un post per Facebook per invitare le clienti al nostro centro estetico. Usa un linguaggio giovanile ed accattivante, ed inserisci emoticon adeguate."
        sApiKey = TextBox3.Text

        AppendTextWithFormatting("Me: " & sQuestion & vbCrLf, Color.Violet, True)
        Try
            ' Send the message and get the response
            Dim strAnswer As String = SendMsg(sQuestion)
            AppendTextWithFormatting("Chat GPT: " & vbCrLf & strAnswer & vbCrLf, Color.Black, False)
        Catch ex As Exception
            AppendTextWithFormatting("Error: " & ex.Message & vbCrLf, Color.Black, False)
        End Try
        AppendTextWithFormatting("", Color.Black, False)
        ' The extra line break separates this exchange from the next.
        txtAnswer.AppendText(vbCrLf)
    End Sub
End Class
