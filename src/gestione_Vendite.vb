''' <summary>
''' Records sales of treatments and packages. On load it fills the pickers from clients.json,
''' treatments.json, packages.json and operators.json, and shows every entry of sells.json in the
''' grid. Choosing a treatment clears the package choice and the reverse, and each choice copies its
''' PREZZO and PUNTI into the total and points boxes. Registering builds a Vendita from the current
''' picks and appends it to sells.json, then adds its points to the client's PUNTEGGIO in
''' clients.json. A package sale also appends a new record to situazione_pacchetti.json before the
''' sale is written. trattamentiList and pacchettiList must keep the order of their ComboBox items,
''' because both handlers and the registration index them by SelectedIndex.
''' </summary>
Public Class gestione_Vendite

    ''' <summary>
    ''' Filled in PopolaComboBox and never re-sorted, so index i here is item i of
    ''' ComboBoxTrattamento; the same holds for pacchettiList and ComboBoxPacchetto.
    ''' </summary>
    Private trattamentiList As New List(Of Trattamento)
    Private pacchettiList As New List(Of Pacchetto)

    Private Sub gestione_Vendite_Load(sender As Object, e As EventArgs) Handles Me.Load
        PopolaComboBox()
        CaricaVendite()
    End Sub

    Private Sub PopolaComboBox()
        ' I clienti entrano come oggetti Client: la ComboBox li mostra per NOMINATIVO (ToString).
        For Each c As Client In LeggiLista(Of Client)("clients.json")
            ComboBoxCliente.Items.Add(c)
        Next

        ' Trattamenti e pacchetti sono elencati per nome, nello stesso ordine delle liste, così
        ' SelectedIndex indica l'elemento della lista.
        trattamentiList = LeggiLista(Of Trattamento)("treatments.json")
        For Each t As Trattamento In trattamentiList
            ComboBoxTrattamento.Items.Add(t.NOME_TRATTAMENTO)
        Next

        pacchettiList = LeggiLista(Of Pacchetto)("packages.json")
        For Each p As Pacchetto In pacchettiList
            ComboBoxPacchetto.Items.Add(p.NOME_PACCHETTO)
        Next

        For Each o As Operatore In LeggiLista(Of Operatore)("operators.json")
            ComboBoxOperatrice.Items.Add(o.NOMINATIVO)
        Next
    End Sub

    Private Sub CaricaVendite()
        ' Clearing the columns also removes every row, so the reload after each registered sale
        ' rebuilds the grid rather than adding duplicate rows.
        DataGridViewVendite.Columns.Clear()
        DataGridViewVendite.Columns.Add("Data", "DATA")
        DataGridViewVendite.Columns.Add("Ora", "ORA")
        DataGridViewVendite.Columns.Add("Cliente", "CLIENTE")
        DataGridViewVendite.Columns.Add("Trattamento", "TRATTAMENTO")
        DataGridViewVendite.Columns.Add("Pacchetto", "PACCHETTO")
        DataGridViewVendite.Columns.Add("Operatrice", "OPERATRICE")
        DataGridViewVendite.Columns.Add("Totale", "TOTALE")
        DataGridViewVendite.Columns.Add("Metodo", "METODO")
        DataGridViewVendite.Columns.Add("Note", "NOTE")
        DataGridViewVendite.Columns.Add("Punti", "PUNTI")

        For Each v As Vendita In LeggiLista(Of Vendita)("sells.json")
            ' The arguments follow the column order added above; ID_PACCHETTO is stored in
            ' sells.json but not shown in the grid.
            DataGridViewVendite.Rows.Add(v.DATA, v.ORA, v.CLIENTE, v.TRATTAMENTO, v.PACCHETTO, v.OPERATRICE, v.TOTALE, v.METODO, v.NOTE, v.PUNTI)
        Next
    End Sub

    Private Sub ComboBoxTrattamento_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxTrattamento.SelectedIndexChanged
        If ComboBoxTrattamento.SelectedIndex >= 0 Then
            Dim t As Trattamento = trattamentiList(ComboBoxTrattamento.SelectedIndex)
            ' Setting -1 raises the package handler, whose >= 0 test makes it do nothing, so the
            ' two handlers never keep clearing each other.
            ComboBoxPacchetto.SelectedIndex = -1
            TextTotale.Text = t.PREZZO
            TextPunti.Text = t.PUNTI
        End If
    End Sub

    Private Sub ComboBoxPacchetto_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxPacchetto.SelectedIndexChanged
        If ComboBoxPacchetto.SelectedIndex >= 0 Then
            Dim p As Pacchetto = pacchettiList(ComboBoxPacchetto.SelectedIndex)
            ComboBoxTrattamento.SelectedIndex = -1
            TextTotale.Text = p.PREZZO
            TextPunti.Text = p.PUNTI
        End If
    End Sub

    Private Sub btnRegistra_Click(sender As Object, e As EventArgs) Handles btnRegistra.Click
        ' SelectedItem is tested rather than Text because the cast below needs one of the Client
        ' objects added in PopolaComboBox.
        If ComboBoxCliente.SelectedItem Is Nothing Then
            MessageBox.Show("Seleziona un cliente.")
            Exit Sub
        End If
        If ComboBoxTrattamento.SelectedIndex < 0 AndAlso ComboBoxPacchetto.SelectedIndex < 0 Then
            MessageBox.Show("Seleziona un trattamento o un pacchetto.")
            Exit Sub
        End If

        Dim cliente As Client = CType(ComboBoxCliente.SelectedItem, Client)

        Try
            ' DATA e ORA nei formati letti da incassi_Settimana (ParseExact) e stats_vendite
            ' (TimeSpan.Parse); TOTALE resta come scritto, es. 12,50.
            Dim vendita As New Vendita With {
                .DATA = DateTime.Now.ToString("dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture),
                .ORA = DateTime.Now.ToString("HH:mm", Globalization.CultureInfo.InvariantCulture),
                .CLIENTE = cliente.NOMINATIVO,
                .TRATTAMENTO = ComboBoxTrattamento.Text,
                .PACCHETTO = ComboBoxPacchetto.Text,
                .OPERATRICE = ComboBoxOperatrice.Text,
                .TOTALE = TextTotale.Text,
                .METODO = TextMetodo.Text,
                .NOTE = TextNote.Text,
                .PUNTI = TextPunti.Text
            }

            ' Un pacchetto venduto apre la scheda che pacchettiCliente mostra e scala.
            If ComboBoxPacchetto.SelectedIndex >= 0 Then
                ' The package chosen as a template; only its name and NUMERO_SEDUTE go into the
                ' client's record.
                Dim pacchetto As Pacchetto = pacchettiList(ComboBoxPacchetto.SelectedIndex)
                Dim situazione As List(Of Pacchetto) = LeggiLista(Of Pacchetto)("situazione_pacchetti.json")
                ' Le schede non vengono mai cancellate, quindi il conteggio + 1 è un ID nuovo.
                vendita.ID_PACCHETTO = (situazione.Count + 1).ToString()
                ' CInt throws on a NUMERO_SEDUTE that is not a number, and the Catch reports it
                ' before any file is written; for example "10" gives a record with 10 sessions
                ' left.
                situazione.Add(New Pacchetto With {
                    .ID_PACCHETTO = vendita.ID_PACCHETTO,
                    .NOME_PACCHETTO = pacchetto.NOME_PACCHETTO,
                    .CLIENTE = cliente.NOMINATIVO,
                    .SEDUTE_MANCANTI = CInt(pacchetto.NUMERO_SEDUTE),
                    .DATA = DateTime.Now
                })
                ' This file is written before sells.json, so a saved sale's ID_PACCHETTO always
                ' names a record that is already on disk.
                ScriviLista("situazione_pacchetti.json", situazione)
            End If

            ' The file is read again just before appending, so the new sale is added to its
            ' current contents rather than to the rows loaded in CaricaVendite.
            Dim vendite As List(Of Vendita) = LeggiLista(Of Vendita)("sells.json")
            vendite.Add(vendita)
            ScriviLista("sells.json", vendite)

            ' I punti si sommano al PUNTEGGIO del cliente, riletto dal file per non perdere
            ' modifiche fatte altrove.
            Dim clienti As List(Of Client) = LeggiLista(Of Client)("clients.json")
            ' First throws if no client has this NOMINATIVO any more, for instance after a rename
            ' in gestione_clienti; the Catch reports it, but sells.json has been written by then.
            Dim c As Client = clienti.First(Function(x) x.NOMINATIVO = cliente.NOMINATIVO)
            ' Val reads the leading number of the text and gives 0 for empty text, so PUNTEGGIO
            ' "40" plus PUNTI "15" becomes "55", and an empty PUNTEGGIO counts as 0.
            c.PUNTEGGIO = (CInt(Val(c.PUNTEGGIO)) + CInt(Val(vendita.PUNTI))).ToString()
            ScriviLista("clients.json", clienti)

            ' Rebuilds the grid from sells.json so the new sale appears; the pickers and text
            ' boxes keep their values for the next sale.
            CaricaVendite()
            MessageBox.Show("Vendita registrata con successo.")
        Catch ex As Exception
            ' Errors from any step above end up here, and any file already written by an earlier
            ' step stays as it is.
            MessageBox.Show("Errore durante il salvataggio della vendita: " & ex.Message)
        End Try
    End Sub
End Class
