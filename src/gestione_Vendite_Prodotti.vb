Public Class gestione_Vendite_Prodotti

    Private productsList As New List(Of Prodotto)

    Private Sub gestione_Vendite_Prodotti_Load(sender As Object, e As EventArgs) Handles Me.Load
        PopolaComboBox()
        CaricaVendite()
    End Sub

    Private Sub PopolaComboBox()
        ' I clienti entrano come oggetti Client: la ComboBox li mostra per NOMINATIVO (ToString).
        For Each c As Client In LeggiLista(Of Client)("clients.json")
            ComboBoxCliente.Items.Add(c)
        Next

        ' I prodotti sono elencati per nome nello stesso ordine della lista, così SelectedIndex
        ' indica il prodotto.
        productsList = LeggiLista(Of Prodotto)("products.json")
        For Each p As Prodotto In productsList
            ComboBoxProdotto.Items.Add(p.NOME_PRODOTTO)
        Next

        For Each o As Operatore In LeggiLista(Of Operatore)("operators.json")
            ComboBoxOperatrice.Items.Add(o.NOMINATIVO)
        Next
    End Sub

    Private Sub CaricaVendite()
        DataGridViewVendite.Columns.Clear()
        DataGridViewVendite.Columns.Add("Data", "DATA")
        DataGridViewVendite.Columns.Add("Ora", "ORA")
        DataGridViewVendite.Columns.Add("Cliente", "CLIENTE")
        DataGridViewVendite.Columns.Add("Prodotto", "PRODOTTO")
        DataGridViewVendite.Columns.Add("Operatrice", "OPERATRICE")
        DataGridViewVendite.Columns.Add("Totale", "TOTALE")
        DataGridViewVendite.Columns.Add("Metodo", "METODO")
        DataGridViewVendite.Columns.Add("Note", "NOTE")
        DataGridViewVendite.Columns.Add("Punti", "PUNTI")

        For Each v As VenditaProdotto In LeggiLista(Of VenditaProdotto)("products_sells.json")
            DataGridViewVendite.Rows.Add(v.DATA, v.ORA, v.CLIENTE, v.PRODOTTO, v.OPERATRICE, v.TOTALE, v.METODO, v.NOTE, v.PUNTI)
        Next
    End Sub

    Private Sub ComboBoxProdotto_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxProdotto.SelectedIndexChanged
        If ComboBoxProdotto.SelectedIndex >= 0 Then
            Dim p As Prodotto = productsList(ComboBoxProdotto.SelectedIndex)
            TextTotale.Text = p.PREZZO
            TextPunti.Text = p.PUNTI
        End If
    End Sub

    Private Sub btnRegistra_Click(sender As Object, e As EventArgs) Handles btnRegistra.Click
        ' Text è il NOMINATIVO del cliente scelto o il nome scritto nella ComboBox; lo stesso per il
        ' prodotto.
        If String.IsNullOrWhiteSpace(ComboBoxCliente.Text) Then
            MessageBox.Show("Seleziona un cliente.")
            Exit Sub
        End If
        If String.IsNullOrWhiteSpace(ComboBoxProdotto.Text) Then
            MessageBox.Show("Seleziona un prodotto.")
            Exit Sub
        End If

        Try
            ' DATA e ORA nei formati letti dagli incassi (ParseExact); TOTALE resta come scritto,
            ' es. 12,50.
            Dim vendita As New VenditaProdotto With {
                .DATA = DateTime.Now.ToString("dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture),
                .ORA = DateTime.Now.ToString("HH:mm", Globalization.CultureInfo.InvariantCulture),
                .CLIENTE = ComboBoxCliente.Text,
                .PRODOTTO = ComboBoxProdotto.Text,
                .OPERATRICE = ComboBoxOperatrice.Text,
                .TOTALE = TextTotale.Text,
                .METODO = TextMetodo.Text,
                .NOTE = TextNote.Text,
                .PUNTI = TextPunti.Text
            }

            Dim vendite As List(Of VenditaProdotto) = LeggiLista(Of VenditaProdotto)("products_sells.json")
            vendite.Add(vendita)
            ScriviLista("products_sells.json", vendite)

            ' I punti si sommano al PUNTEGGIO del cliente, riletto dal file per non perdere
            ' modifiche fatte altrove. A name typed in the picker that matches no client gets no
            ' points.
            Dim clienti As List(Of Client) = LeggiLista(Of Client)("clients.json")
            Dim c As Client = clienti.FirstOrDefault(Function(x) x.NOMINATIVO = vendita.CLIENTE)
            If c IsNot Nothing Then
                c.PUNTEGGIO = (CInt(Val(c.PUNTEGGIO)) + CInt(Val(vendita.PUNTI))).ToString()
                ScriviLista("clients.json", clienti)
            End If

            CaricaVendite()
            MessageBox.Show("Vendita registrata con successo.")
        Catch ex As Exception
            MessageBox.Show("Errore durante il salvataggio della vendita: " & ex.Message)
        End Try
    End Sub
End Class
