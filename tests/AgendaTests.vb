Imports System.Drawing
Imports System.Web.Script.Serialization

Public Class AgendaTests
    ''' <summary>
    ''' Monday of the current week: (DayOfWeek + 6) Mod 7 counts the days since Monday, so Wednesday
    ''' (3) steps back 2 days and Sunday (0) steps back 6. The value is computed once, when the
    ''' class is first used.
    ''' </summary>
    Private Shared ReadOnly Lunedi As Date = Date.Today.AddDays(-((Date.Today.DayOfWeek + 6) Mod 7))

    ''' <summary>
    ''' Seeds one client, one treatment, one operator and one cabin, so index 0 is the only valid
    ''' choice in each combo box of the week view. Each test passes in its own appointments JSON.
    ''' </summary>
    Private Shared Sub ScriviAnagrafiche(appuntamenti As String)
        ScriviDati("clients.json", "[{""NOMINATIVO"":""Anna Rossi"",""NOME"":""Anna"",""COGNOME"":""Rossi""}]")
        ScriviDati("treatments.json", "[{""NOME_TRATTAMENTO"":""Pulizia viso""}]")
        ScriviDati("operators.json", "[{""NOMINATIVO"":""Giulia Bianchi""}]")
        ScriviDati("cabins.json", "[{""NOME"":""Cabina 1"",""NOTE"":""""}]")
        ScriviDati("appuntamenti.json", appuntamenti)
    End Sub

    ''' <summary>
    ''' Reads the appointments back from disk on every call, so the assertions see what the form
    ''' actually saved rather than what it holds in memory.
    ''' </summary>
    Private Shared Function Appuntamenti() As List(Of prisaRex.Appuntamento)
        Return New JavaScriptSerializer().Deserialize(Of List(Of prisaRex.Appuntamento))(LeggiDati("appuntamenti.json"))
    End Function

    ''' <summary>
    ''' Opens the week view through the main menu, as a user would, and then returns the default
    ''' instance that the click displayed.
    ''' </summary>
    Private Shared Function ApriSettimana() As prisaRex.cal_settimanale
        prisaRex.My.MyProject.Forms.main.AppuntamentiSettimanaliToolStripMenuItem.PerformClick()
        Return prisaRex.My.MyProject.Forms.cal_settimanale
    End Function

    ''' <summary>
    ''' Day and hour are indices into their combo boxes; -1 leaves no day or hour selected.
    ''' </summary>
    Private Shared Sub Scegli(c As prisaRex.cal_settimanale, giorno As Integer, ora As Integer)
        c.ComboBoxTreatment.SelectedIndex = 0
        c.ComboBoxOperator.SelectedIndex = 0
        c.ComboBoxCabin.SelectedIndex = 0
        c.ComboBoxDays.SelectedIndex = giorno
        c.ComboBoxHours.SelectedIndex = ora
    End Sub

    ' Job 13: aggiungi, termina, cancella, Salva tutto, cerca e nuovo cliente, cambio settimana.
    <Fact>
    Public Sub AgendaSettimanale()
        Esegui(Sub()
                   Try
                       ScriviAnagrafiche("[]")
                       Dim c = ApriSettimana()
                       ' Lower-case, partial search text: Button2 must still find and select the
                       ' seeded client.
                       c.TextBoxSearch.Text = "ross"
                       c.Button2.PerformClick()
                       Assert.Equal("Anna Rossi", c.ComboBoxClient.SelectedItem.ToString())
                       ' Day index 2 is Monday+2. Hour index 3 is 10:30, because the slots run
                       ' every half hour from 9:00 (9:00, 9:30, 10:00, 10:30).
                       Scegli(c, 2, 3)
                       Assert.Equal({"Appuntamenti salvati correttamente."}, Dialoghi(Sub() c.btnAggiungiAppuntamento.PerformClick()))
                       Dim a = Appuntamenti().Single()
                       Assert.Equal({Lunedi.AddDays(2).ToString("dd/MM/yyyy"), "10:30", "attivo"}, {a.Data, a.Ora, a.stato})
                       Assert.Contains("Cliente: Anna Rossi", a.Dettagli)
                       Assert.Contains("Cabina: Cabina 1", a.Dettagli)

                       ' Row 3 is the 10:30 slot and column 2 is Monday+2, so this is the cell of
                       ' the appointment just added.
                       c.DataGridView1.CurrentCell = c.DataGridView1.Rows(3).Cells(2)
                       Dialoghi(Sub() c.btnTerminaSuccesso.PerformClick())
                       Assert.Equal("terminato", Appuntamenti().Single().stato)

                       ' This name is not among the clients, so Button3 adds it as a new client;
                       ' it comes back lower-cased, as checked below.
                       c.TextBoxSearch.Text = "Mario Verdi"
                       c.Button3.PerformClick()
                       Assert.Equal("mario verdi", c.ComboBoxClient.SelectedItem)
                       ' The last hour index on Monday; the assertion below shows that it is the
                       ' 18:00 slot.
                       Scegli(c, 0, c.ComboBoxHours.Items.Count - 1)
                       Dialoghi(Sub() c.btnAggiungiAppuntamento.PerformClick())
                       Assert.Contains("Cliente: mario verdi", Appuntamenti().Last().Dettagli)
                       Assert.Equal("18:00", Appuntamenti().Last().Ora)
                       ' The last real row of the grid (the new-row placeholder is skipped) holds
                       ' the 18:00 slot, so its column 0 is the Monday appointment.
                       Dim ultima = c.DataGridView1.Rows.Cast(Of DataGridViewRow)().Last(Function(r) Not r.IsNewRow)
                       Assert.Contains("Cliente: mario verdi", CStr(ultima.Cells(0).Value))
                       c.DataGridView1.CurrentCell = ultima.Cells(0)
                       Assert.Contains("Appuntamento cancellato.", Dialoghi(Sub() c.btnCancellaAppuntamento.PerformClick()))
                       ' Cancelling removes the entry from the file instead of keeping it with
                       ' another state: only the 10:30 appointment is left.
                       Assert.Equal("10:30", Appuntamenti().Single().Ora)

                       ' With the file gone, Button1 must rewrite it entirely from the form's own
                       ' data, including the terminated state.
                       CancellaDati("appuntamenti.json")
                       Assert.Equal({"Appuntamenti salvati correttamente."}, Dialoghi(Sub() c.Button1.PerformClick()))
                       Assert.Equal("terminato", Appuntamenti().Single().stato)

                       c.btnProssimaSettimana.PerformClick()
                       ' Column headers show each day as "dddd, dd MMM" in the current culture.
                       ' Moving one week ahead shifts column 0 to the next Monday, and the old
                       ' appointment leaves the grid.
                       Assert.Equal(Lunedi.AddDays(7).ToString("dddd, dd MMM"), c.DataGridView1.Columns(0).HeaderText)
                       Assert.Null(c.DataGridView1.Rows(3).Cells(2).Value)
                       c.btnSettimanaPrecedente.PerformClick()
                       Assert.Equal(Lunedi.ToString("dddd, dd MMM"), c.DataGridView1.Columns(0).HeaderText)
                       Assert.Contains("Anna Rossi", CStr(c.DataGridView1.Rows(3).Cells(2).Value))
                   Finally
                       ' This runs in Finally, so a failed assertion does not leave data files
                       ' behind for later tests.
                       CancellaDati("clients.json", "treatments.json", "operators.json", "cabins.json", "appuntamenti.json")
                   End Try
               End Sub)
    End Sub

    ' Job 13: senza cliente, trattamento, operatrice e cabina, o senza giorno e ora, l'appuntamento
    ' non si aggiunge.
    <Fact>
    Public Sub AgendaSettimanaleSenzaGiornoNonAggiunge()
        Esegui(Sub()
                   Try
                       ScriviAnagrafiche("[]")
                       Dim c = ApriSettimana()
                       ' With nothing chosen, the client/treatment/operator/cabin check fires
                       ' before the day-and-hour check.
                       Assert.Equal({"Seleziona cliente, trattamento, operatrice e cabina."}, Dialoghi(Sub() c.btnAggiungiAppuntamento.PerformClick()))
                       c.ComboBoxClient.SelectedIndex = 0
                       ' The client and the three combo boxes are now set but day and hour are
                       ' not, so only the second check can fail.
                       Scegli(c, -1, -1)
                       Assert.Equal({"Seleziona un giorno e un'ora validi."}, Dialoghi(Sub() c.btnAggiungiAppuntamento.PerformClick()))
                       ' Neither refused click may touch the file or place anything in the grid.
                       Assert.Equal("[]", LeggiDati("appuntamenti.json"))
                       Assert.True(c.DataGridView1.Rows.Cast(Of DataGridViewRow)().All(Function(r) r.Cells.Cast(Of DataGridViewCell)().All(Function(x) x.Value Is Nothing)))
                   Finally
                       CancellaDati("clients.json", "treatments.json", "operators.json", "cabins.json", "appuntamenti.json")
                   End Try
               End Sub)
    End Sub

    ''' <summary>
    ''' Builds one appointment as JSON. Dettagli repeats the state, so the grid's cell text can be
    ''' compared with it directly. Values are concatenated without escaping, so they must not
    ''' contain quotes.
    ''' </summary>
    Private Shared Function Voce(giorno As Date, ora As String, stato As String) As String
        Return "{""Data"":""" & giorno.ToString("dd/MM/yyyy") & """,""Ora"":""" & ora & """,""Dettagli"":""" & stato & """,""stato"":""" & stato & """}"
    End Function

    ' Regole della vista settimanale: riga dall'ora (9:00 -> 0, 9:30 -> 1, 18:00 -> 18), colonna dal giorno, colore dallo stato.
    ' Le date dd/MM/yyyy si leggono così anche in una cultura che mette prima il mese.
    <Fact>
    Public Sub AgendaSettimanaleCasellaEColore()
        Esegui(Sub()
                   ' The culture is set inside the delegate, so it applies to whichever thread
                   ' Esegui runs it on, and therefore to the form's date parsing.
                   Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-US")
                   Try
                       ScriviAnagrafiche("[" & String.Join(",", Voce(Lunedi, "9:00", "attivo"), Voce(Lunedi.AddDays(1), "9:30", "mancato"),
                           Voce(Lunedi.AddDays(2), "18:00", "cancellato"), Voce(Lunedi.AddDays(3), "12:30", "terminato"), Voce(Lunedi.AddDays(6), "10:00", "altro")) & "]")
                       Dim g = ApriSettimana().DataGridView1
                       ' Each tuple is (row, column, text, colour). Rows count half hours from
                       ' 9:00, so 12:30 gives (12 - 9) * 2 + 1 = 7 and 10:00 gives 2. Column 6 is
                       ' Monday+6. The unknown state "altro" falls back to White.
                       For Each atteso In {Tuple.Create(0, 0, "attivo", Color.Plum), Tuple.Create(1, 1, "mancato", Color.Red), Tuple.Create(18, 2, "cancellato", Color.Gray),
                                           Tuple.Create(7, 3, "terminato", Color.Green), Tuple.Create(2, 6, "altro", Color.White)}
                           Dim cella = g.Rows(atteso.Item1).Cells(atteso.Item2)
                           Assert.Equal(atteso.Item3, cella.Value)
                           Assert.Equal(atteso.Item4, cella.Style.BackColor)
                       Next
                   Finally
                       CancellaDati("clients.json", "treatments.json", "operators.json", "cabins.json", "appuntamenti.json")
                   End Try
               End Sub)
    End Sub

    ' Job 14: la vista mensile mostra gli appuntamenti del mese corrente (colonna = giorno, riga = ora)
    ' col colore dello stato (terminato, come lo scrive la vista settimanale, è completato), e non quelli di altri mesi,
    ' anche in una cultura che mette prima il mese.
    <Fact>
    Public Sub AgendaMensile()
        ' First and last day of the current month: adding one month to the 1st and stepping back
        ' one day gives the 30th in a 30-day month.
        Dim primo As New Date(Date.Today.Year, Date.Today.Month, 1)
        Dim ultimo = primo.AddMonths(1).AddDays(-1)
        Esegui(Sub()
                   Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-US")
                   Try
                       ' Five entries fall inside the month. Two more sit at 9:00 on the first day
                       ' of the next and of the previous month, and must not appear.
                       ScriviDati("appuntamenti.json", "[" & String.Join(",", Voce(primo, "9:30", "completato"), Voce(primo.AddDays(1), "11:00", "attivo"),
                           Voce(primo.AddDays(14), "10:00", "Cancellato"), Voce(ultimo, "18:00", "in sospeso"), Voce(primo.AddDays(2), "12:00", "terminato"),
                           Voce(primo.AddMonths(1), "9:00", "attivo"), Voce(primo.AddMonths(-1), "9:00", "attivo")) & "]")
                       ' The month view is opened from main's menu and then read through its
                       ' default instance.
                       prisaRex.My.MyProject.Forms.main.VistaMensileToolStripMenuItem.PerformClick()
                       Dim g = prisaRex.My.MyProject.Forms.cal_mensile.DataGridView1
                       ' The column is the day of the month minus 1, so the last day lands in
                       ' ultimo.Day - 1. Rows use the same half-hour count: 11:00 gives 4 and
                       ' 12:00 gives 6. The capitalised "Cancellato" still gets LightCoral.
                       For Each atteso In {Tuple.Create(1, 0, "completato", Color.LightGreen), Tuple.Create(4, 1, "attivo", Color.Plum),
                                           Tuple.Create(2, 14, "Cancellato", Color.LightCoral), Tuple.Create(18, ultimo.Day - 1, "in sospeso", Color.Yellow),
                                           Tuple.Create(6, 2, "terminato", Color.LightGreen)}
                           Dim cella = g.Rows(atteso.Item1).Cells(atteso.Item2)
                           Assert.Equal(atteso.Item3, cella.Value)
                           Assert.Equal(atteso.Item4, cella.Style.BackColor)
                       Next
                       ' Row 0, column 0 is 9:00 on day 1, exactly where the two out-of-month
                       ' entries would land if the month were ignored.
                       Assert.Null(g.Rows(0).Cells(0).Value)
                   Finally
                       ' This test writes only the appointments file.
                       CancellaDati("appuntamenti.json")
                   End Try
               End Sub)
    End Sub
End Class
