Imports System.Web.Script.Serialization

Public Class VenditeProdottiTests
    ''' <summary>
    ''' Shared serializer that reads products_sells.json and clients.json back as typed lists, so
    ''' the assertions check the stored fields rather than raw text.
    ''' </summary>
    Private Shared ReadOnly Json As New JavaScriptSerializer()

    ''' <summary>
    ''' Writes one client with score 10, one product priced "12,50" worth 5 points, one operator and
    ''' an empty sales list, so index 0 in each combo box selects the only record. Amounts are
    ''' stored as strings with a decimal comma.
    ''' </summary>
    Private Shared Sub ScriviAnagrafiche()
        ScriviDati("clients.json", "[{""NOMINATIVO"":""Anna Rossi"",""NOME"":""Anna"",""COGNOME"":""Rossi"",""PUNTEGGIO"":""10""}]")
        ScriviDati("products.json", "[{""NOME_PRODOTTO"":""Crema"",""PREZZO"":""12,50"",""PUNTI"":""5""}]")
        ScriviDati("operators.json", "[{""NOMINATIVO"":""Giulia Bianchi""}]")
        ScriviDati("products_sells.json", "[]")
    End Sub

    ' Job 16: vendita di un prodotto da Vendite Prodotti; la vendita e i punti finiscono nei file
    ' e negli incassi della settimana e del mese (issue 5).
    <Fact>
    Public Sub VenditaProdottoRegistrataENegliIncassi()
        ' The Finally block deletes the four data files even when an assertion inside Esegui
        ' fails, so the next test starts without leftover sales or changed scores.
        Try
            ScriviAnagrafiche()
            Esegui(Sub()
                       Dim principale = prisaRex.My.MyProject.Forms.main
                       principale.Show()
                       ' Button6 opens the product sales form, which is then reached through its
                       ' default instance in My.MyProject.Forms.
                       principale.Button6.PerformClick()
                       Dim f = prisaRex.My.MyProject.Forms.gestione_Vendite_Prodotti
                       f.ComboBoxCliente.SelectedIndex = 0
                       f.ComboBoxProdotto.SelectedIndex = 0
                       f.ComboBoxOperatrice.SelectedIndex = 0
                       ' With client, product and operator all selected, the total and points
                       ' boxes hold the product's stored price and points unchanged.
                       Assert.Equal("12,50", f.TextTotale.Text)
                       Assert.Equal("5", f.TextPunti.Text)
                       f.TextMetodo.Text = "Contanti"
                       ' Dialoghi runs the click and returns the texts of the message boxes it
                       ' raised, so exactly one success message must appear.
                       Assert.Equal({"Vendita registrata con successo."}, Dialoghi(Sub() f.btnRegistra.PerformClick()))

                       Dim v = Json.Deserialize(Of List(Of prisaRex.VenditaProdotto))(LeggiDati("products_sells.json")).Single()
                       Assert.Equal(Date.Today.ToString("dd/MM/yyyy"), v.DATA)
                       Assert.Equal({"Anna Rossi", "Crema", "Giulia Bianchi", "12,50", "Contanti", "5"},
                                    {v.CLIENTE, v.PRODOTTO, v.OPERATRICE, v.TOTALE, v.METODO, v.PUNTI})
                       ' Registering the sale adds the product's points to the client's stored
                       ' score: 10 + 5 = 15.
                       Assert.Equal("15", Json.Deserialize(Of List(Of prisaRex.Client))(LeggiDati("clients.json")).Single().PUNTEGGIO)
                       ' Rows.Count includes the grid's blank new-row placeholder, so one saved
                       ' sale gives 2.
                       Assert.Equal(2, f.DataGridViewVendite.Rows.Count) ' la vendita e la riga nuova

                       principale.Button7.PerformClick()
                       ' The expected amount is formatted with the current culture, so the label
                       ' must show 12.5 as currency in that same culture.
                       Assert.Equal("Totale vendite settimana: " & 12.5D.ToString("C2"), prisaRex.My.MyProject.Forms.incassi_Settimana_Prodotti.Label1.Text)
                       principale.IncassiMeseToolStripMenuItem.PerformClick()
                       Assert.Equal("Totale vendite mensili: " & 12.5D.ToString("C2"), prisaRex.My.MyProject.Forms.incassi_Mese_Prodotti.Label1.Text)
                   End Sub)
        Finally
            CancellaDati("clients.json", "products.json", "operators.json", "products_sells.json")
        End Try
    End Sub

    ' Senza prodotto: il messaggio, e nessun file cambia.
    <Fact>
    Public Sub VenditaSenzaProdottoNonSalva()
        Try
            ScriviAnagrafiche()
            ' Raw text of clients.json before the attempt, compared afterwards to prove the score
            ' was not rewritten.
            Dim clienti = LeggiDati("clients.json")
            Esegui(Sub()
                       prisaRex.My.MyProject.Forms.main.Show()
                       prisaRex.My.MyProject.Forms.main.GestioneVenditeProdottiToolStripMenuItem.PerformClick()
                       Dim f = prisaRex.My.MyProject.Forms.gestione_Vendite_Prodotti
                       f.ComboBoxCliente.SelectedIndex = 0
                       ' Only the client is chosen, so registering stops at the missing-product
                       ' check.
                       Assert.Equal({"Seleziona un prodotto."}, Dialoghi(Sub() f.btnRegistra.PerformClick()))
                   End Sub)
            ' Checked after Esegui returns, so the comparison sees the files as the form left
            ' them.
            Assert.Equal("[]", LeggiDati("products_sells.json"))
            Assert.Equal(clienti, LeggiDati("clients.json"))
        Finally
            CancellaDati("clients.json", "products.json", "operators.json", "products_sells.json")
        End Try
    End Sub

    ' Settimana da lunedì a domenica compresi, mese dal primo all'ultimo giorno: una vendita per
    ' ogni giorno di confine, e ciascuna schermata mostra solo le sue.
    <Fact>
    Public Sub IncassiLimitiSettimanaEMese()
        ' Walks back one day at a time to this week's Monday; if today is Monday the loop does not
        ' run.
        Dim oggi = Date.Today
        Dim lunedi = oggi
        While lunedi.DayOfWeek <> DayOfWeek.Monday
            lunedi = lunedi.AddDays(-1)
        End While
        Dim primo As New Date(oggi.Year, oggi.Month, 1)
        ' Each boundary appears with its neighbour just outside: previous Sunday, Monday, Sunday,
        ' next Monday, last day of the previous month, first day, last day and next month's first
        ' day. Distinct drops dates that coincide, for example when the Monday is the 1st, the day
        ' before Monday equals the day before the month.
        Dim giorni = {lunedi.AddDays(-1), lunedi, lunedi.AddDays(6), lunedi.AddDays(7),
                      primo.AddDays(-1), primo, primo.AddMonths(1).AddDays(-1), primo.AddMonths(1)}.Distinct().ToList()
        ' Every sale totals "1"; only DATA decides where a sale should appear.
        Dim vendite = giorni.Select(Function(d) New prisaRex.VenditaProdotto With {.DATA = d.ToString("dd/MM/yyyy"), .TOTALE = "1"}).ToList()
        ' Expected dates are sorted as dd/MM/yyyy strings, not chronologically; the grid rows are
        ' sorted the same way, so row order in the grid does not matter.
        Dim attesi = Function(dentro As Func(Of Date, Boolean)) giorni.Where(dentro).Select(Function(d) d.ToString("dd/MM/yyyy")).OrderBy(Function(s) s).ToList()
        ' Reads the first cell of each real row, skipping the new-row placeholder.
        Dim righe = Function(g As DataGridView) g.Rows.Cast(Of DataGridViewRow)().Where(Function(r) Not r.IsNewRow).Select(Function(r) CStr(r.Cells(0).Value)).OrderBy(Function(s) s).ToList()
        Try
            ScriviDati("products_sells.json", Json.Serialize(vendite))
            Esegui(Sub()
                       Dim principale = prisaRex.My.MyProject.Forms.main
                       principale.Show()
                       principale.Button7.PerformClick()
                       ' The week includes both Monday and Monday + 6.
                       Assert.Equal(attesi(Function(d) d >= lunedi AndAlso d <= lunedi.AddDays(6)),
                                    righe(prisaRex.My.MyProject.Forms.incassi_Settimana_Prodotti.DataGridViewWeek))
                       principale.IncassiMeseToolStripMenuItem.PerformClick()
                       Assert.Equal(attesi(Function(d) d.Month = oggi.Month AndAlso d.Year = oggi.Year),
                                    righe(prisaRex.My.MyProject.Forms.incassi_Mese_Prodotti.DataGridViewMonth))
                   End Sub)
        Finally
            CancellaDati("products_sells.json")
        End Try
    End Sub
End Class
