Public Class WhatsappTests
    ' Job 7: scelto un cliente, il numero prende il prefisso +39, se non lo ha già. (Button1 apre il link
    ' con Process.Start, che qui sotto Mono non può girare.)
    <Fact>
    Public Sub WhatsappNumeroDelCliente()
        Esegui(Sub()
                   Try
                       ScriviDati("clients.json", "[{""NOMINATIVO"":""Anna Rossi"",""TELEFONO"":""3331234567""},{""NOMINATIVO"":""Lia Neri"",""TELEFONO"":""+393471112222""}]")
                       Dim w = prisaRex.My.MyProject.Forms.whatsappsender
                       w.Show()
                       w.ComboBoxClient.SelectedIndex = 0
                       Assert.Equal("+393331234567", w.TextBox1.Text)
                       w.ComboBoxClient.SelectedIndex = 1
                       Assert.Equal("+393471112222", w.TextBox1.Text)
                   Finally
                       CancellaDati("clients.json")
                   End Try
               End Sub)
    End Sub
End Class
