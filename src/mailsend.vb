Imports System.IO
Imports System.Net.Mail
Imports System.Net
Imports System.Web.Script.Serialization
Public Class mailsend
    ''' <summary>
    ''' Holds the message of the latest send, replaced on each click; OnSendCompleted prints its
    ''' fields when a send fails, so it shows whichever message was built last.
    ''' </summary>
    Dim mailMessage As New MailMessage()
    ''' <summary>
    ''' Fills the client list from clients.json beside the executable; mailsend_Load calls it before
    ''' restoring the saved sender address and password.
    ''' </summary>
    Private Sub PopolaComboBoxClients()
        Dim filePath As String = Path.Combine(Application.StartupPath, "clients.json")

        If Not File.Exists(filePath) Then
            MessageBox.Show("Nessun file 'clients.json' trovato.")
            Return
        End If

        Dim jsonString As String = File.ReadAllText(filePath)

        Dim serializer As New JavaScriptSerializer()
        Dim clients As List(Of Client) = serializer.Deserialize(Of List(Of Client))(jsonString)


        ' The Client objects themselves go into the list, so the selection handler can cast
        ' SelectedItem straight back to Client.
        ComboBoxClient.Items.Clear()
        For Each client As Client In clients
            ComboBoxClient.Items.Add(client)
        Next
    End Sub
    Private Sub ComboBoxClient_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxClient.SelectedIndexChanged
        ' Guards the cast: with no selection SelectedItem is Nothing and there is no address to
        ' copy.
        If ComboBoxClient.SelectedItem IsNot Nothing Then
            Dim selectedClient As Client = DirectCast(ComboBoxClient.SelectedItem, Client)
            ' Only fills the recipient box; the user may still edit it, and ButtonSend_Click reads
            ' the box, not the selected client.
            TextBoxclientemail.Text = selectedClient.EMAIL

        End If
    End Sub

    Private Sub ButtonSend_Click(sender As Object, e As EventArgs) Handles ButtonSend.Click
        ' A new client on each click, with credentials taken from the text boxes as they are now,
        ' saved or not.
        Dim smtp As New SmtpClient("smtp.google.com")
        ' SmtpClient speaks STARTTLS only, which the server offers on 587 (465 is implicit TLS).
        smtp.Port = 587
        smtp.Credentials = New NetworkCredential(TextBoxEmail.Text, TextBoxPassword.Text)
        smtp.EnableSsl = True

        ' An empty or malformed address throws in the Try and is shown there. Each send has its
        ' own message, so a send still pending keeps the one it was given.
        Try
            mailMessage = New MailMessage()
            mailMessage.From = New MailAddress(TextBoxEmail.Text)
            mailMessage.To.Add(TextBoxclientemail.Text)
            mailMessage.Subject = TextBoxSubject.Text
            mailMessage.Body = TextBoxBody.Text

            ' The handler is attached to this client only and detached again in OnSendCompleted,
            ' so each send reports back once.
            AddHandler smtp.SendCompleted, AddressOf OnSendCompleted

            ' SendAsync returns before the transfer ends; failures during the transfer come back
            ' through OnSendCompleted as e.Error rather than through these Catch blocks.
            smtp.SendAsync(mailMessage, Nothing)
            Console.Write(mailMessage.ToString())
        Catch ex As SmtpException
            MessageBox.Show("Errore nell'invio dell'email: " & ex.Message & vbCrLf & "Server Response: " & ex.StatusCode.ToString, "Errore SMTP", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Catch ex As Exception
            MessageBox.Show("Errore generale: " & ex.Message, "Errore", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Private Sub OnSendCompleted(sender As Object, e As System.ComponentModel.AsyncCompletedEventArgs)
        Dim smtp As SmtpClient = CType(sender, SmtpClient)
        ' Removes the handler added in ButtonSend_Click, since this client's send has finished.
        RemoveHandler smtp.SendCompleted, AddressOf OnSendCompleted

        ' The outcome is checked in order: an error first, then a cancellation, otherwise success.
        If e.Error IsNot Nothing Then
            Console.WriteLine("From: " & mailMessage.From.ToString())
            For Each recipient As MailAddress In mailMessage.To
                Console.WriteLine("To: " & recipient.ToString())
            Next
            Console.WriteLine("Subject: " & mailMessage.Subject)
            Console.WriteLine("Body: " & mailMessage.Body)
            MessageBox.Show("Errore nell'invio: " & e.Error.Message, "Errore", MessageBoxButtons.OK, MessageBoxIcon.Error)
        ElseIf e.Cancelled Then
            MessageBox.Show("Invio dell'email annullato.", "Avviso", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Else
            ' The address shown is read from the box at completion time, so it shows any edit made
            ' while the send was pending.
            MessageBox.Show("Email inviata con successo a: " & TextBoxclientemail.Text, "Successo", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' Stores the sender address and the protected password in the user settings; Reload then
    ''' re-reads them from the saved file.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        My.Settings.mailaddress = TextBoxEmail.Text
        ' The password is kept encrypted for this user (DPAPI), never in clear text.
        My.Settings.malpassword = Convert.ToBase64String(System.Security.Cryptography.ProtectedData.Protect(System.Text.Encoding.UTF8.GetBytes(TextBoxPassword.Text), Nothing, System.Security.Cryptography.DataProtectionScope.CurrentUser))


        My.Settings.Save()
        My.Settings.Reload()
    End Sub

    Private Sub mailsend_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        My.Settings.Reload()
        PopolaComboBoxClients()
        TextBoxEmail.Text = My.Settings.mailaddress
        Try
            ' Undoes the save step in reverse: Base64 decode, DPAPI Unprotect for the current
            ' Windows user, then UTF-8 decode, so only that user can recover the password.
            TextBoxPassword.Text = System.Text.Encoding.UTF8.GetString(System.Security.Cryptography.ProtectedData.Unprotect(Convert.FromBase64String(My.Settings.malpassword), Nothing, System.Security.Cryptography.DataProtectionScope.CurrentUser))
        Catch ex As Exception
            ' Nothing saved yet, or a password saved in clear text before, which the next save
            ' encrypts.
            TextBoxPassword.Text = My.Settings.malpassword
        End Try
    End Sub
End Class
