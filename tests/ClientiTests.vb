Imports System.Web.Script.Serialization

''' <summary>
''' Each test seeds clients.json with ScriviDati, drives the forms inside Esegui and deletes the
''' file in Finally, so no test sees data left by another.
''' </summary>
Public Class ClientiTests

    ' Data di nascita (28 anni fa: un 29 febbraio resta valido) di chi compie gli anni fra giorni.
    Private Shared Function Nascita(giorni As Integer) As String
        ' Days are added before the 28 years are removed, so a window that crosses the new year
        ' still keeps the right day and month; for giorni = 7 the result has the day and month of
        ' a week from today and a year 28 earlier, in the same dd/MM/yyyy format that DATA_NASCITA
        ' is compared against.
        Return DateTime.Today.AddDays(giorni).AddYears(-28).ToString("dd/MM/yyyy")
    End Function

    ''' <summary>
    ''' ToList runs a lazy Select from the caller once, before serializing, and WriteAllText
    ''' replaces any earlier clients.json.
    ''' </summary>
    Private Shared Sub ScriviClienti(clienti As IEnumerable(Of prisaRex.Client))
        ScriviDati("clients.json", New JavaScriptSerializer().Serialize(clienti.ToList()))
    End Sub

    ''' <summary>
    ''' Returns the text of each item in display order, so every assertion that uses it also checks
    ''' ordering.
    ''' </summary>
    Private Shared Function Nomi(lista As ListView) As String()
        Return lista.Items.Cast(Of ListViewItem)().Select(Function(i) i.Text).ToArray()
    End Function

    ' Job 4: da Anagrafiche > Clienti si aggiunge, si aggiorna e si salva un cliente; clients.json lo
    ' tiene con tutti i campi e main lo mostra fra i compleanni e fra i clienti Gold.
    <Fact>
    Public Sub AggiungeAggiornaSalvaEMainLoMostra()
        ' An empty array means the single record read back later can only be the client added
        ' here.
        ScriviDati("clients.json", "[]")
        Try
            Esegui(Sub()
                       Dim principale = prisaRex.My.MyProject.Forms.main
                       principale.Show()
                       principale.ClientiToolStripMenuItem.PerformClick()
                       Dim f = prisaRex.My.MyProject.Forms.gestione_clienti
                       f.TextNome.Text = "Anna"
                       f.TextCognome.Text = "Rossi"
                       f.TextTelefono.Text = "3331234567"
                       f.TextCitta.Text = "Bari"
                       f.TextEmail.Text = "anna@example.it"
                       ' A birthday tomorrow falls inside the window that btnBirthdays checks at
                       ' the end.
                       f.TextDataNascita.Text = Nascita(1)
                       f.TextAltezza.Text = "165"
                       f.TextPeso.Text = "58"
                       f.TextNoteMediche.Text = "nessuna"
                       ' A score of 40 lies in the 30-50 band; the later update to 60 moves the
                       ' client into 51-75, which Button8 lists.
                       f.TextPunteggio.Text = "40"
                       ' Dialoghi clicks the first button of every modal box, and the returned
                       ' list keeps all messages in the order they appeared.
                       Dim testi = Dialoghi(Sub() f.btnAddClients.PerformClick())

                       ' The Rossi check shows that the text boxes still hold the stored client
                       ' after the row is selected, before the score is changed.
                       f.DataGridViewClients.Rows(0).Selected = True
                       Assert.Equal("Rossi", f.TextCognome.Text)
                       f.TextPunteggio.Text = "60"
                       testi.AddRange(Dialoghi(Sub() f.btnAggiorna.PerformClick()))
                       testi.AddRange(Dialoghi(Sub() f.btnSalvaClienti.PerformClick()))
                       ' The expected list fixes the count and order: two save messages from the
                       ' add, then the update message, then the explicit save; any extra or
                       ' missing dialog fails.
                       Assert.Equal({"Clienti salvati con successo nel file JSON.", "Clienti salvati con successo nel file JSON.",
                                     "Cliente aggiornato con successo.", "Clienti salvati con successo nel file JSON."}, testi)

                       ' Single fails if the update appended a second record instead of changing
                       ' the existing one.
                       Dim c = New JavaScriptSerializer().Deserialize(Of List(Of prisaRex.Client))(LeggiDati("clients.json")).Single()
                       ' NOMINATIVO is expected as name and surname joined by a space,
                       ' DATA_REGISTRAZIONE as today, and PUNTEGGIO as the updated 60, not 40.
                       Assert.Equal({"Anna Rossi", "Anna", "Rossi", "3331234567", "Bari", "anna@example.it", Nascita(1), "165", "58",
                                     "nessuna", DateTime.Today.ToString("dd/MM/yyyy"), "60"},
                                    {c.NOMINATIVO, c.NOME, c.COGNOME, c.TELEFONO, c.CITTA, c.EMAIL, c.DATA_NASCITA, c.ALTEZZA, c.PESO,
                                     c.NOTE_MEDICHE, c.DATA_REGISTRAZIONE, c.PUNTEGGIO})

                       principale.btnBirthdays.PerformClick()
                       Assert.Equal({"Anna Rossi"}, Nomi(principale.ListView1))
                       ' The client can appear in the 51-75 list only if the updated score of 60
                       ' reached the data main reads.
                       principale.Button8.PerformClick()
                       Assert.Equal({"Anna Rossi"}, Nomi(principale.ListView2))
                   End Sub)
        Finally
            CancellaDati("clients.json")
        End Try
    End Sub

    ' Job 4, errori innocui: senza cognome, o con un nominativo già presente, Aggiungi dà il suo
    ' messaggio e non cambia né la griglia né clients.json.
    <Fact>
    Public Sub SenzaCognomeODoppioneNonAggiunge()
        ' One existing Anna Rossi provides the duplicate case; prima keeps the exact file text to
        ' prove later that nothing rewrote it.
        ScriviClienti({New prisaRex.Client With {.NOMINATIVO = "Anna Rossi", .NOME = "Anna", .COGNOME = "Rossi"}})
        Dim prima = LeggiDati("clients.json")
        Try
            Esegui(Sub()
                       prisaRex.My.MyProject.Forms.main.Show()
                       prisaRex.My.MyProject.Forms.main.Button1.PerformClick()
                       Dim f = prisaRex.My.MyProject.Forms.gestione_clienti
                       f.TextNome.Text = "Anna"
                       ' With only the first name filled, this click must stop at the
                       ' required-fields check.
                       Dim testi = Dialoghi(Sub() f.btnAddClients.PerformClick())
                       f.TextCognome.Text = "Rossi"
                       ' The name now matches the seeded NOMINATIVO, so this click must stop at
                       ' the duplicate check.
                       testi.AddRange(Dialoghi(Sub() f.btnAddClients.PerformClick()))
                       Assert.Equal({"Nome e cognome sono obbligatori.", "Un Cliente con questo nominativo esiste già."}, testi)
                       ' IsNewRow excludes the blank entry row a DataGridView can show, so only
                       ' real clients are counted.
                       Assert.Equal(1, f.DataGridViewClients.Rows.Cast(Of DataGridViewRow)().Count(Function(r) Not r.IsNewRow))
                   End Sub)
            ' The comparison runs after Esegui has disposed the forms, so a write made while
            ' closing would also show up.
            Assert.Equal(prima, LeggiDati("clients.json"))
        Finally
            CancellaDati("clients.json")
        End Try
    End Sub

    ' Job 2: Compleanni elenca chi compie gli anni da oggi a fra 7 giorni compresi; ieri e fra 8
    ' giorni restano fuori.
    <Fact>
    Public Sub CompleanniDeiProssimiSetteGiorni()
        ' Offsets -1, 0, 1, 7 and 8 test both edges: 0 and 7 must be included and -1 and 8
        ' excluded, and each name carries its offset.
        ScriviClienti({-1, 0, 1, 7, 8}.Select(Function(g) New prisaRex.Client With {.NOMINATIVO = "C" & g, .DATA_NASCITA = Nascita(g)}))
        Try
            Esegui(Sub()
                       Dim principale = prisaRex.My.MyProject.Forms.main
                       principale.Show()
                       principale.btnBirthdays.PerformClick()
                       ' The comparison is order-sensitive, so C0, C1 and C7 must also appear in
                       ' this sequence.
                       Assert.Equal({"C0", "C1", "C7"}, Nomi(principale.ListView1))
                   End Sub)
        Finally
            CancellaDati("clients.json")
        End Try
    End Sub

    ' Job 3: Silver 30-50, Gold 51-75, Diamond 76-500, estremi compresi; 29 e 501 in nessuna fascia.
    ' ListView2 ordina per nome (Sorting Ascending).
    <Fact>
    Public Sub ClientiMiglioriPerFasciaDiPunteggio()
        ' Each band gets both of its boundary scores, with 29 and 501 just outside all three
        ' bands.
        ScriviClienti({29, 30, 50, 51, 75, 76, 500, 501}.Select(Function(p) New prisaRex.Client With {.NOMINATIVO = "P" & p, .PUNTEGGIO = p.ToString(), .TELEFONO = "333"}))
        Try
            Esegui(Sub()
                       Dim principale = prisaRex.My.MyProject.Forms.main
                       principale.Show()
                       ' Each button replaces what ListView2 shows, because each assertion sees
                       ' only its own band.
                       principale.Button10.PerformClick()
                       Assert.Equal({"P30", "P50"}, Nomi(principale.ListView2))
                       principale.Button8.PerformClick()
                       Assert.Equal({"P51", "P75"}, Nomi(principale.ListView2))
                       principale.Button9.PerformClick()
                       ' Sorting is by text, so P500 comes before P76 because the character 5
                       ' sorts before 7.
                       Assert.Equal({"P500", "P76"}, Nomi(principale.ListView2))
                   End Sub)
        Finally
            CancellaDati("clients.json")
        End Try
    End Sub
End Class
