Imports System.Web
Imports System.IO
Imports System.Web.Script.Serialization
Public Class whatsappsender
    Private numeroTelefono As String = ""

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' The number is read when the button is clicked, so a number typed after picking a
        ' customer overrides the selection.
        numeroTelefono = TextBox1.Text
        'Mettere il testo del messaggio da inviare nella textbox 'TextBox2'
        Dim testoMessaggio As String = TextBox2.Text

        ' UrlEncode turns spaces into "+", so "Ciao a tutti" becomes "Ciao+a+tutti", which decodes
        ' back to spaces. The number is encoded too, so its "+39" prefix stays a plus.
        Dim urlWhatsApp As String = "https://api.whatsapp.com/send?phone=" & HttpUtility.UrlEncode(numeroTelefono) & "&text=" & HttpUtility.UrlEncode(testoMessaggio)
        Process.Start(urlWhatsApp)
    End Sub

    Private Sub whatsappsender_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Popolamento della ComboBox con i clienti
        PopolaComboBoxClients()
    End Sub

    Private Sub PopolaComboBoxClients()
        Dim filePath As String = Path.Combine(Application.StartupPath, "clients.json")

        ' Without the file the list stays empty, but a number can still be typed by hand.
        If Not File.Exists(filePath) Then
            MessageBox.Show("Nessun file 'clients.json' trovato.")
            Return
        End If

        Dim jsonString As String = File.ReadAllText(filePath)

        ' Utilizzo di JavaScriptSerializer della System.Web.Script.Serialization
        Dim serializer As New JavaScriptSerializer()
        Dim listaClienti As List(Of Client) = serializer.Deserialize(Of List(Of Client))(jsonString)

        ComboBoxClient.Items.Clear()

        For Each cliente As Client In listaClienti
            ComboBoxClient.Items.Add(cliente)
        Next
    End Sub

    ' Popola la TextBox1 con il numero telefonico formattato quando viene selezionato un cliente dalla ComboBox
    Private Sub ComboBoxClient_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxClient.SelectedIndexChanged
        If ComboBoxClient.SelectedItem IsNot Nothing Then
            ' The cast holds because PopolaComboBoxClients adds only Client items.
            Dim clienteSelezionato As Client = DirectCast(ComboBoxClient.SelectedItem, Client)

            ' Numbers without the prefix get it, so "3331234567" becomes "+393331234567"; a number
            ' already starting with "+39" is kept unchanged.
            If Not clienteSelezionato.TELEFONO.StartsWith("+39") Then
                TextBox1.Text = "+39" & clienteSelezionato.TELEFONO
            Else
                TextBox1.Text = clienteSelezionato.TELEFONO
            End If

            numeroTelefono = TextBox1.Text
        End If
    End Sub

End Class
