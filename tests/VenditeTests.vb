Imports System.Web.Script.Serialization

Public Class VenditeTests
    ''' <summary>
    ''' Every file the tests in this class write; CancellaDati receives the whole list in each
    ''' Finally block.
    ''' </summary>
    Private Shared ReadOnly Files As String() = {"clients.json", "treatments.json", "packages.json", "operators.json", "sells.json", "situazione_pacchetti.json"}

    ' I dati di prova usano gli apici al posto delle virgolette.
    Private Shared Sub Dati(file As String, json As String)
        ' Test data is written with apostrophes, which become double quotes here, so no value in
        ' it can contain an apostrophe.
        ScriviDati(file, json.Replace("'", """"))
    End Sub

    ''' <summary>
    ''' Two clients, one treatment, one package and two operators; the statistics test relies on
    ''' these names and on the package's 5 sessions and 20 points.
    ''' </summary>
    Private Shared Sub Anagrafiche()
        Dati("clients.json", "[{'NOMINATIVO':'Anna Rossi','NOME':'Anna','COGNOME':'Rossi','TELEFONO':'333','PUNTEGGIO':'10'},{'NOMINATIVO':'Marco Verdi','NOME':'Marco','COGNOME':'Verdi','TELEFONO':'334','PUNTEGGIO':'0'}]")
        Dati("treatments.json", "[{'NOME_TRATTAMENTO':'Pulizia viso','PREZZO':'12,50','PUNTI':'5'}]")
        Dati("packages.json", "[{'NOME_PACCHETTO':'Massaggi x5','NUMERO_SEDUTE':'5','PREZZO':'100,00','PUNTI':'20'}]")
        Dati("operators.json", "[{'NOMINATIVO':'Giulia Bianchi'},{'NOMINATIVO':'Sara Neri'}]")
    End Sub

    Private Shared Function Leggi(Of T)(file As String) As List(Of T)
        Return New JavaScriptSerializer().Deserialize(Of List(Of T))(LeggiDati(file))
    End Function

    ''' <summary>
    ''' Leaves out the new-row placeholder, so counts are of saved sales only.
    ''' </summary>
    Private Shared Function Righe(grid As DataGridView) As List(Of DataGridViewRow)
        Return grid.Rows.Cast(Of DataGridViewRow)().Where(Function(r) Not r.IsNewRow).ToList()
    End Function

    ' Job 15 (issue 4): da Vendite Servizi si vendono un trattamento e un pacchetto; senza cliente
    ' nulla è scritto. Le vendite compaiono poi negli incassi della settimana e nelle statistiche,
    ' il pacchetto in pacchettiCliente, i punti tra i clienti Silver.
    <Fact>
    Public Sub VenditaTrattamentoEPacchetto()
        Anagrafiche()
        Dati("sells.json", "[]")
        Dati("situazione_pacchetti.json", "[]")
        Try
            Esegui(Sub()
                       Dim m = prisaRex.My.MyProject.Forms.main
                       m.Show()
                       ' Opening the services sales form must raise no message box.
                       Assert.Empty(Dialoghi(Sub() m.Button3.PerformClick()))
                       Dim f = prisaRex.My.MyProject.Forms.gestione_Vendite
                       ' Snapshot of the client file, used to show the refused sale does not touch
                       ' the score.
                       Dim clienti = LeggiDati("clients.json")
                       f.ComboBoxTrattamento.SelectedIndex = 0
                       ' A treatment is selected but no client, so the sale is refused and
                       ' sells.json stays "[]".
                       Assert.Equal({"Seleziona un cliente."}, Dialoghi(Sub() f.btnRegistra.PerformClick()))
                       Assert.Equal("[]", LeggiDati("sells.json"))
                       Assert.Equal(clienti, LeggiDati("clients.json"))

                       f.ComboBoxCliente.SelectedIndex = 0
                       f.ComboBoxOperatrice.SelectedIndex = 0
                       Assert.Equal({"12,50", "5"}, {f.TextTotale.Text, f.TextPunti.Text})
                       f.TextMetodo.Text = "Contanti"
                       Assert.Equal({"Vendita registrata con successo."}, Dialoghi(Sub() f.btnRegistra.PerformClick()))
                       ' Client and operator stay selected; choosing the package switches total
                       ' and points to the package's 100,00 and 20.
                       f.ComboBoxPacchetto.SelectedIndex = 0
                       Assert.Equal({"100,00", "20"}, {f.TextTotale.Text, f.TextPunti.Text})
                       f.TextMetodo.Text = "Carta"
                       Assert.Equal({"Vendita registrata con successo."}, Dialoghi(Sub() f.btnRegistra.PerformClick()))
                       Assert.Equal(2, Righe(f.DataGridViewVendite).Count)

                       Dim v = Leggi(Of prisaRex.Vendita)("sells.json")
                       Assert.Equal(2, v.Count)
                       Assert.Equal(Date.Today.ToString("dd/MM/yyyy"), v(0).DATA)
                       ' ORA is stored as two-digit hours and minutes.
                       Assert.Matches("^\d\d:\d\d$", v(0).ORA)
                       ' A treatment sale has an empty PACCHETTO; the package sale below has an
                       ' empty TRATTAMENTO.
                       Assert.Equal({"Anna Rossi", "Pulizia viso", "", "Giulia Bianchi", "12,50", "Contanti", "5"},
                                    {v(0).CLIENTE, v(0).TRATTAMENTO, v(0).PACCHETTO, v(0).OPERATRICE, v(0).TOTALE, v(0).METODO, v(0).PUNTI})
                       Assert.Equal({"", "Massaggi x5", "100,00", "Carta", "20"}, {v(1).TRATTAMENTO, v(1).PACCHETTO, v(1).TOTALE, v(1).METODO, v(1).PUNTI})
                       ' Only the package sale creates a record in situazione_pacchetti.json. Its
                       ' ID must match the sale's ID_PACCHETTO, and its remaining sessions start
                       ' at the package's 5.
                       Dim p = Leggi(Of prisaRex.Pacchetto)("situazione_pacchetti.json").Single()
                       Assert.False(String.IsNullOrEmpty(p.ID_PACCHETTO))
                       Assert.Equal({v(1).ID_PACCHETTO, "Massaggi x5", "Anna Rossi", "5"}, {p.ID_PACCHETTO, p.NOME_PACCHETTO, p.CLIENTE, p.SEDUTE_MANCANTI.ToString()})
                       ' Both sales add points: 10 + 5 + 20 = 35.
                       Assert.Equal("35", Leggi(Of prisaRex.Client)("clients.json")(0).PUNTEGGIO)

                       Dim pc As prisaRex.pacchettiCliente = Nothing
                       ' All the windows open inside one Dialoghi call, so none of them may raise
                       ' a message box.
                       Assert.Empty(Dialoghi(Sub()
                                                 m.Button5.PerformClick()
                                                 m.Button4.PerformClick()
                                                 prisaRex.My.MyProject.Forms.stats_vendite.ComboBox1.SelectedIndex = 0
                                                 pc = New prisaRex.pacchettiCliente("Anna", "Rossi")
                                                 pc.Show()
                                                 m.Button10.PerformClick()
                                             End Sub))
                       Dim inc = prisaRex.My.MyProject.Forms.incassi_Settimana
                       Assert.Equal(2, Righe(inc.DataGridViewWeek).Count)
                       ' The week's takings are the sum of the two sales: 12.5 + 100 = 112.5.
                       Assert.Contains(112.5D.ToString("C2"), inc.Label1.Text)
                       Assert.Equal("Totale vendite: 2", prisaRex.My.MyProject.Forms.stats_vendite.Label5.Text)
                       Assert.Equal("Massaggi x5", Righe(pc.DataGridView1).Single().Cells("nomePacchetto").Value)
                       Assert.Equal({"Anna Rossi", "35"}, {m.ListView2.Items(0).Text, m.ListView2.Items(0).SubItems(1).Text})
                   End Sub)
        Finally
            CancellaDati(Files)
        End Try
    End Sub

    ' Job 5: i pacchetti del solo cliente; Scala seduta toglie una seduta, anche dove la data
    ' mostrata (20/01/2025) si legge col mese prima; senza riga selezionata o con 0 sedute c'è il
    ' messaggio e il file resta com'è.
    <Fact>
    Public Sub PacchettiClienteScalaSeduta()
        ' Three package records: two for the same client, with 2 and 0 sessions left, and one for
        ' another client. Dates use the /Date(milliseconds)/ form that JavaScriptSerializer reads.
        Dati("situazione_pacchetti.json", "[{'ID_PACCHETTO':'1','NOME_PACCHETTO':'Massaggi x5','CLIENTE':'Anna Rossi','SEDUTE_MANCANTI':2,'DATA':'\/Date(1737331200000)\/'}," &
             "{'ID_PACCHETTO':'2','NOME_PACCHETTO':'Viso x3','CLIENTE':'Anna Rossi','SEDUTE_MANCANTI':0,'DATA':'\/Date(1736467200000)\/'}," &
             "{'ID_PACCHETTO':'3','NOME_PACCHETTO':'Massaggi x5','CLIENTE':'Marco Verdi','SEDUTE_MANCANTI':4,'DATA':'\/Date(1736467200000)\/'}]")
        Try
            Esegui(Sub()
                       Dim f As prisaRex.pacchettiCliente = Nothing
                       Assert.Empty(Dialoghi(Sub()
                                                 f = New prisaRex.pacchettiCliente("Anna", "Rossi")
                                                 f.Show()
                                             End Sub))
                       ' Only the two records of the client passed to the constructor are listed,
                       ' in file order.
                       Assert.Equal({"1", "2"}, Righe(f.DataGridView1).Select(Function(r) r.Cells("id").Value.ToString()))
                       Dim prima = LeggiDati("situazione_pacchetti.json")
                       f.DataGridView1.ClearSelection()
                       ' With no row selected, the button shows a message instead of changing
                       ' anything.
                       Assert.Equal({"Selezionare prima una riga dalla DataGridView."}, Dialoghi(Sub() f.btnScalaSeduta.PerformClick()))
                       ' Row 1 is the package with 0 sessions left, so it is refused.
                       f.DataGridView1.Rows(1).Selected = True
                       Assert.Equal({"Non ci sono più sedute disponibili per il pacchetto selezionato."}, Dialoghi(Sub() f.btnScalaSeduta.PerformClick()))
                       ' After both refusals the file text is identical.
                       Assert.Equal(prima, LeggiDati("situazione_pacchetti.json"))

                       f.DataGridView1.ClearSelection()
                       f.DataGridView1.Rows(0).Selected = True
                       ' The culture changes only for the successful click, so the form has to
                       ' handle the shown date under month-first parsing.
                       Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-US")
                       Assert.Equal({"Seduta scalata con successo."}, Dialoghi(Sub() f.btnScalaSeduta.PerformClick()))
                       ' Only record 1 drops from 2 to 1; the other records keep their values and
                       ' their order.
                       Assert.Equal({1, 0, 4}, Leggi(Of prisaRex.Pacchetto)("situazione_pacchetti.json").Select(Function(p) p.SEDUTE_MANCANTI))
                   End Sub)
        Finally
            CancellaDati("situazione_pacchetti.json")
        End Try
    End Sub

    ' Job 21: ogni selettore di Statistiche > Vendite mostra le sue vendite, il loro numero e la somma.
    <Theory>
    <InlineData("ComboBox1", "Anna Rossi", 2, "112,50")>
    <InlineData("ComboBox2", "Sara Neri", 2, "112,50")>
    <InlineData("ComboBox3", "Pulizia viso", 2, "25,00")>
    <InlineData("ComboBox4", "Massaggi x5", 1, "100,00")>
    Public Sub StatisticheVendite(selettore As String, voce As String, quante As Integer, somma As String)
        Anagrafiche()
        ' Three sales chosen so that each selector matches a known subset. The first client has
        ' 12,50 + 100,00 = 112,50 and so does the second operator; the treatment appears twice for
        ' 25,00, the package once for 100,00.
        Dati("sells.json", "[{'DATA':'02/03/2026','ORA':'10:30','CLIENTE':'Anna Rossi','TRATTAMENTO':'Pulizia viso','PACCHETTO':'','OPERATRICE':'Giulia Bianchi','TOTALE':'12,50'}," &
             "{'DATA':'03/03/2026','ORA':'11:00','CLIENTE':'Anna Rossi','TRATTAMENTO':'','PACCHETTO':'Massaggi x5','OPERATRICE':'Sara Neri','TOTALE':'100,00'}," &
             "{'DATA':'04/03/2026','ORA':'12:15','CLIENTE':'Marco Verdi','TRATTAMENTO':'Pulizia viso','PACCHETTO':'','OPERATRICE':'Sara Neri','TOTALE':'12,50'}]")
        Try
            Esegui(Sub()
                       Dim m = prisaRex.My.MyProject.Forms.main
                       m.Show()
                       Dim st = prisaRex.My.MyProject.Forms.stats_vendite
                       Assert.Empty(Dialoghi(Sub()
                                                 m.VenditePerClienteToolStripMenuItem.PerformClick()
                                                 ' The selector is found by control name inside
                                                 ' GroupBox1, and its item is chosen by matching the
                                                 ' displayed text; if no item matches, FindIndex
                                                 ' gives -1.
                                                 Dim combo = CType(st.GroupBox1.Controls(selettore), ComboBox)
                                                 combo.SelectedIndex = combo.Items.Cast(Of Object)().ToList().FindIndex(Function(x) x.ToString() = voce)
                                             End Sub))
                       Assert.Equal(quante, Righe(st.DataGridView1).Count)
                       Assert.Equal("Totale vendite: " & quante, st.Label5.Text)
                       ' The expected sum is parsed and formatted as currency with the current
                       ' culture, so it matches the label only when that culture reads "112,50"
                       ' with a decimal comma.
                       Assert.Equal("Somma guadagni: " & Decimal.Parse(somma).ToString("C"), st.Label6.Text)
                   End Sub)
        Finally
            CancellaDati(Files)
        End Try
    End Sub
End Class
