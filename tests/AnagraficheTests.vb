Imports System.Reflection
Imports System.Web.Script.Serialization

' Jobs 8-11 e 17: le anagrafiche di dipendenti, trattamenti, pacchetti, cabine e prodotti. Ogni test
' aggiorna la riga letta dal file, ne aggiunge una, cancella il file e preme Salva Tutto: il file
' riscritto deve tenere entrambe.
Public Class AnagraficheTests

    ''' <summary>
    ''' One shared serializer reads the saved files back. It turns the "\/Date(...)\/" strings in
    ''' the seed data into DateTime values, which it returns in UTC.
    ''' </summary>
    Private Shared ReadOnly Json As New JavaScriptSerializer()

    ''' <summary>
    ''' Shows main, clicks the chosen menu item, and only then evaluates form, so the default
    ''' instance returned is the one the click opened.
    ''' </summary>
    Private Shared Function Apri(Of T As Form)(menu As Func(Of prisaRex.main, ToolStripMenuItem), form As Func(Of T)) As T
        prisaRex.My.MyProject.Forms.main.Show()
        menu(prisaRex.My.MyProject.Forms.main).PerformClick()
        Return form()
    End Function

    ''' <summary>
    ''' The operators' save message. The operator form shows it on update, on add and on Salva
    ''' tutto, so it appears three times in the expected sequence.
    ''' </summary>
    Private Const SalvatiOperatori = "Operatori salvati con successo nel file JSON."

    ' Job 8: Anagrafiche > Dipendenti.
    <Fact>
    Public Sub DipendentiAggiornaAggiungeSalvaTutto()
        ScriviDati("operators.json", "[{""NOMINATIVO"":""Bianca Verdi"",""NOME"":""Bianca"",""COGNOME"":""Verdi"",""TELEFONO"":"""",""RUOLO"":""Estetista"",""DATA_ASSUNZIONE"":""\/Date(1704067200000)\/"",""DATA_SCADENZA"":""\/Date(1735689600000)\/"",""NOTE"":""""}]")
        Try
            Esegui(Sub()
                       Dim f = Apri(Function(m) m.DipendentiToolStripMenuItem, Function() prisaRex.My.MyProject.Forms.gestione_Operatori)
                       ' Selecting the row fills the text boxes from it, which the hiring-date
                       ' check below relies on.
                       f.DataGridViewOperators.Rows(0).Selected = True
                       Assert.Equal("01/01/2024", f.TextDataAssunzione.Text)
                       f.TextTelefono.Text = "3331234567"
                       Dim testi = Dialoghi(Sub() f.btnAggiorna.PerformClick())
                       ' Only name, surname, role and dates are set for the new operator. The
                       ' empty phone expected below depends on the form clearing TextTelefono
                       ' after the update.
                       f.TextNome.Text = "Anna"
                       f.TextCognome.Text = "Rossi"
                       f.TextRuolo.Text = "Massaggiatrice"
                       f.TextDataAssunzione.Text = "01/03/2024"
                       f.TextDataScadenza.Text = "28/02/2025"
                       testi.AddRange(Dialoghi(Sub() f.btnAddUpdateOperators.PerformClick()))
                       ' Deleting the file proves that Salva tutto rewrites it from the grid
                       ' rather than patching the old file.
                       CancellaDati("operators.json")
                       testi.AddRange(Dialoghi(Sub() f.btnSalvaOperatori.PerformClick()))
                       ' The update yields two messages (save, then updated); add and Salva tutto
                       ' yield one each.
                       Assert.Equal({SalvatiOperatori, "Operatore aggiornato con successo.", SalvatiOperatori, SalvatiOperatori}, testi)
                   End Sub)
            Dim ops = Json.Deserialize(Of List(Of prisaRex.Operatore))(LeggiDati("operators.json"))
            ' ToLocalTime turns the UTC value back into the local day typed in the form. The
            ' double space is the new operator's empty phone.
            Assert.Equal({"Bianca Verdi 3331234567 01/01/2024", "Anna Rossi  01/03/2024"},
                         ops.Select(Function(o) $"{o.NOMINATIVO} {o.TELEFONO} {o.DATA_ASSUNZIONE.ToLocalTime():dd/MM/yyyy}"))
        Finally
            CancellaDati("operators.json")
        End Try
    End Sub

    ' Una nota con una virgoletta sola (scritta \" nel file), virgole e parentesi torna intatta.
    Private Const Nota As String = "Tubo da 3"", viso {bio}, [uso]"

    ' Job 9: Anagrafiche > Trattamenti.
    <Fact>
    Public Sub TrattamentiAggiornaAggiungeSalvaTutto()
        ' Prices are stored as strings with a comma as decimal separator and must round-trip
        ' unchanged.
        ScriviDati("treatments.json", "[{""NOME_TRATTAMENTO"":""Pulizia viso"",""DURATA"":""60"",""PREZZO"":""40,00"",""NOTE"":"""",""PUNTI"":""4""}]")
        Try
            Esegui(Sub()
                       Dim f = Apri(Function(m) m.TrattamentiToolStripMenuItem1, Function() prisaRex.My.MyProject.Forms.gestione_Trattamenti)
                       ' Only the price changes; the expected rows below check that duration and
                       ' points survive the update.
                       f.DataGridViewTreatment.Rows(0).Selected = True
                       f.TextPrezzo.Text = "45,50"
                       Dim testi = Dialoghi(Sub() f.btnAggiorna.PerformClick())
                       f.TextNome.Text = "Manicure"
                       f.TextDurata.Text = "30"
                       f.TextPrezzo.Text = "20,00"
                       f.TextPunti.Text = "2"
                       ' This note, with characters that matter in JSON, goes through add, Salva
                       ' tutto and the read-back.
                       f.TextNote.Text = Nota
                       testi.AddRange(Dialoghi(Sub() f.btnAddUpdateTreatments.PerformClick()))
                       CancellaDati("treatments.json")
                       testi.AddRange(Dialoghi(Sub() f.btnSalvaTrattamenti.PerformClick()))
                       Assert.Equal("Trattamenti salvati con successo nel file JSON.", testi.Last())
                   End Sub)
            Dim trt = Json.Deserialize(Of List(Of prisaRex.Trattamento))(LeggiDati("treatments.json"))
            Assert.Equal({"Pulizia viso 60 45,50 4", "Manicure 30 20,00 2"},
                         trt.Select(Function(t) $"{t.NOME_TRATTAMENTO} {t.DURATA} {t.PREZZO} {t.PUNTI}"))
            Assert.Equal(Nota, trt(1).NOTE)
        Finally
            CancellaDati("treatments.json")
        End Try
    End Sub

    ' Job 10: Anagrafiche > Pacchetti.
    <Fact>
    Public Sub PacchettiAggiornaAggiungeSalvaTutto()
        ScriviDati("packages.json", "[{""NOME_PACCHETTO"":""5 Pulizie viso"",""NUMERO_SEDUTE"":""5"",""PREZZO"":""180,00"",""NOTE"":"""",""PUNTI"":""20""}]")
        Try
            Esegui(Sub()
                       Dim f = Apri(Function(m) m.PacchettiToolStripMenuItem1, Function() prisaRex.My.MyProject.Forms.gestione_Pacchetti)
                       f.DataGridViewPackages.Rows(0).Selected = True
                       ' Only the number of sessions of the selected package changes; price and
                       ' points must survive.
                       f.TextSedute.Text = "6"
                       Dim testi = Dialoghi(Sub() f.btnAggiorna.PerformClick())
                       f.TextNome.Text = "10 Massaggi"
                       f.TextSedute.Text = "10"
                       f.TextPrezzo.Text = "350,00"
                       f.TextPunti.Text = "40"
                       testi.AddRange(Dialoghi(Sub() f.btnAddUpdatePackages.PerformClick()))
                       CancellaDati("packages.json")
                       testi.AddRange(Dialoghi(Sub() f.btnSalvaPacchetti.PerformClick()))
                       Assert.Equal("Pacchetti salvati con successo nel file JSON.", testi.Last())
                   End Sub)
            Dim pkg = Json.Deserialize(Of List(Of prisaRex.Pacchetto))(LeggiDati("packages.json"))
            Assert.Equal({"5 Pulizie viso 6 180,00 20", "10 Massaggi 10 350,00 40"},
                         pkg.Select(Function(p) $"{p.NOME_PACCHETTO} {p.NUMERO_SEDUTE} {p.PREZZO} {p.PUNTI}"))
        Finally
            CancellaDati("packages.json")
        End Try
    End Sub

    ' Job 11: Anagrafiche > Cabine.
    <Fact>
    Public Sub CabineAggiornaAggiungeSalvaTutto()
        ScriviDati("cabins.json", "[{""NOME"":""Cabina 1"",""NOTE"":""""}]")
        Try
            Esegui(Sub()
                       Dim f = Apri(Function(m) m.CabineToolStripMenuItem, Function() prisaRex.My.MyProject.Forms.gestione_Cabine)
                       f.DataGridViewCabins.Rows(0).Selected = True
                       ' Cabins have only a name and notes, held in TextBox1 and TextBox2
                       ' respectively, as the assertion below shows.
                       f.TextBox2.Text = "lettino elettrico"
                       Dim testi = Dialoghi(Sub() f.btnAggiorna.PerformClick())
                       ' No note is typed for the new cabin. The trailing space in the expected
                       ' "Cabina 2 " is that empty note, so TextBox2 must have been cleared after
                       ' the update.
                       f.TextBox1.Text = "Cabina 2"
                       testi.AddRange(Dialoghi(Sub() f.btnAddUpdateCabins.PerformClick()))
                       CancellaDati("cabins.json")
                       testi.AddRange(Dialoghi(Sub() f.btnSalvaCabine.PerformClick()))
                       Assert.Equal("Cabine salvate con successo nel file JSON.", testi.Last())
                   End Sub)
            Dim cab = Json.Deserialize(Of List(Of prisaRex.Cabina))(LeggiDati("cabins.json"))
            Assert.Equal({"Cabina 1 lettino elettrico", "Cabina 2 "}, cab.Select(Function(c) $"{c.NOME} {c.NOTE}"))
        Finally
            CancellaDati("cabins.json")
        End Try
    End Sub

    ' Job 17: gestione_Prodotti (nessun menu la apre): le tipologie da product_types.json, aggiorna,
    ' aggiunge, Salva Tutto con TIPOLOGIA, poi Esporta scrive la griglia nel file scelto nel dialogo.
    <Fact>
    Public Sub ProdottiConTipologiaSalvaTuttoEdEsporta()
        ' The export target sits next to the executable and is deleted in Finally along with the
        ' data files.
        Dim export = IO.Path.Combine(Application.StartupPath, "prodotti_test.xls")
        ScriviDati("product_types.json", "[{""TIPOLOGIA"":""Viso""},{""TIPOLOGIA"":""Corpo""}]")
        ScriviDati("products.json", "[{""NOME_PRODOTTO"":""Crema viso"",""TIPOLOGIA"":""Viso"",""PREZZO"":""20,00"",""NOTE"":"""",""PUNTI"":""5""}]")
        Try
            Esegui(Sub()
                       Dim f = prisaRex.My.MyProject.Forms.gestione_Prodotti
                       f.Show()
                       ' The type combo box is filled from product_types.json, in file order.
                       Assert.Equal({"Viso", "Corpo"}, f.ComboBoxTipo.Items.Cast(Of String)())
                       f.DataGridView1.Rows(0).Selected = True
                       ' Selecting a row also sets the type combo box to that row's TIPOLOGIA.
                       Assert.Equal("Viso", f.ComboBoxTipo.SelectedItem)
                       f.TextPrezzo.Text = "22,50"
                       Dim testi = Dialoghi(Sub() f.btnAggiorna.PerformClick())
                       f.TextNome.Text = "Olio corpo"
                       f.ComboBoxTipo.SelectedItem = "Corpo"
                       f.TextPrezzo.Text = "15,00"
                       f.TextPunti.Text = "3"
                       f.TextNote.Text = Nota
                       testi.AddRange(Dialoghi(Sub() f.btnAddUpdateProducts.PerformClick()))
                       CancellaDati("products.json")
                       testi.AddRange(Dialoghi(Sub() f.btnSalvaProdotti.PerformClick()))
                       Assert.Equal("Prodotti salvati con successo nel file JSON.", testi.Last())
                       ' Dialoghi gets a second delegate that answers each dialog. The first text
                       ' is the save dialog's title and the second is the completion message;
                       ' RispondiSalva handles both dialogs.
                       Assert.Equal({"Salva il file Excel", "Esportazione completata con successo!"},
                                    Dialoghi(Sub() f.btnExport.PerformClick(), Sub(d) RispondiSalva(d, export)))
                   End Sub)
            Dim prod = Json.Deserialize(Of List(Of prisaRex.Prodotto))(LeggiDati("products.json"))
            ' TIPOLOGIA is saved for both the updated product and the added one.
            Assert.Equal({"Crema viso Viso 22,50 5", "Olio corpo Corpo 15,00 3"},
                         prod.Select(Function(p) $"{p.NOME_PRODOTTO} {p.TIPOLOGIA} {p.PREZZO} {p.PUNTI}"))
            Assert.Equal(Nota, prod(1).NOTE)
            ' Una riga del file per riga della griglia, celle separate da tabulazioni (qui mostrate come |).
            Assert.Equal({"NOME PRODOTTO|TIPOLOGIA|PREZZO|NOTE|PUNTI", "Crema viso|Viso|22,50||5", "Olio corpo|Corpo|15,00|" & Nota & "|3"},
                         IO.File.ReadAllLines(export).Take(3).Select(Function(r) r.Replace(vbTab, "|")))
        Finally
            CancellaDati("products.json", "product_types.json", "prodotti_test.xls")
        End Try
    End Sub

    ' Il SaveFileDialog di Mono: scrive il nome del file nella sua casella e preme Salva; a un
    ' MessageBox preme OK.
    Private Shared Sub RispondiSalva(d As Form, file As String)
        ' The dialog form's private "owner" field, read by reflection, points back to the
        ' FileDialog that created it. A form without that field, or whose value is not a
        ' FileDialog, is treated as a message box.
        Dim dialogo = TryCast(d.GetType().GetField("owner", BindingFlags.Instance Or BindingFlags.NonPublic)?.GetValue(d), FileDialog)
        If dialogo Is Nothing Then
            ' A message box is answered with its first button, which is OK.
            d.Controls.OfType(Of Button)().First().PerformClick()
            Return
        End If
        ' Reads a private FileDialog field by name. If the name is missing, GetField returns
        ' Nothing and GetValue then throws, which fails the test.
        Dim campo = Function(nome As String) GetType(FileDialog).GetField(nome, BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(dialogo)
        ' Types the full export path into the file-name box and presses the save button, so the
        ' export writes to that file.
        CType(campo("fileNameComboBox"), ComboBox).Text = file
        CType(campo("openSaveButton"), Button).PerformClick()
    End Sub

    ' Apre l'anagrafica del file come la apre il programma: dal menu di main, gestione_Prodotti
    ' (che nessun menu apre) con Show.
    Private Shared Function ApriSchermata(file As String) As Form
        ' Four files map to their menu items. Anything else, products.json included, opens
        ' gestione_Prodotti directly.
        Select Case file
            Case "operators.json" : Return Apri(Function(m) m.DipendentiToolStripMenuItem, Function() prisaRex.My.MyProject.Forms.gestione_Operatori)
            Case "treatments.json" : Return Apri(Function(m) m.TrattamentiToolStripMenuItem1, Function() prisaRex.My.MyProject.Forms.gestione_Trattamenti)
            Case "packages.json" : Return Apri(Function(m) m.PacchettiToolStripMenuItem1, Function() prisaRex.My.MyProject.Forms.gestione_Pacchetti)
            Case "cabins.json" : Return Apri(Function(m) m.CabineToolStripMenuItem, Function() prisaRex.My.MyProject.Forms.gestione_Cabine)
        End Select
        prisaRex.My.MyProject.Forms.gestione_Prodotti.Show()
        Return prisaRex.My.MyProject.Forms.gestione_Prodotti
    End Function

    Private Shared Function Controlli(c As Control) As IEnumerable(Of Control)
        ' Flattens the control tree depth-first, each control before its children, so text boxes
        ' and grids nested in panels are found too.
        Return c.Controls.Cast(Of Control)().SelectMany(Function(x) {x}.Concat(Controlli(x)))
    End Function

    Private Shared Function Controllo(Of T As Control)(f As Form, nome As String) As T
        ' Single requires exactly one control of that type with that name anywhere in the tree;
        ' none, or two, fails the test.
        Return Controlli(f).OfType(Of T)().Single(Function(x) x.Name = nome)
    End Function

    Private Shared Function Griglia(f As Form) As DataGridView
        ' Each registry form must contain exactly one grid.
        Return Controlli(f).OfType(Of DataGridView)().Single()
    End Function

    ''' <summary>
    ''' The five registry files. product_types.json is appended only at cleanup, because it is a
    ''' lookup for products rather than a registry.
    ''' </summary>
    Private Shared ReadOnly Anagrafiche As String() = {"operators.json", "treatments.json", "packages.json", "cabins.json", "products.json"}

    ' Errore innocuo di ogni anagrafica: Aggiorna senza una riga selezionata, o con la riga nuova
    ' (vuota) selezionata, dà il suo messaggio, e così dare alla seconda voce il nome della prima
    ' (trattamenti, pacchetti, prodotti) o un nome vuoto (trattamenti); il file resta com'era. Una
    ' riga letta dal file con campi mancanti si seleziona.
    <Fact>
    Public Sub AggiornaSenzaRigaSelezionataNonCambiaNulla()
        ' Each case holds the file, the seed JSON, the form's "select a row" message, and the
        ' refusals expected when the second row is renamed. The seeds omit most fields, so
        ' selecting such rows must not fail.
        Dim casi As New List(Of (file As String, json As String, messaggio As String, rifiuti As String())) From {
            ("operators.json", "[{""NOMINATIVO"":""Bianca Verdi"",""NOME"":""Bianca"",""COGNOME"":""Verdi"",""TELEFONO"":"""",""RUOLO"":""Estetista"",""NOTE"":""""}]",
             "Seleziona un Operatore da aggiornare.", {}),
            ("treatments.json", "[{""NOME_TRATTAMENTO"":""Pulizia viso""},{""NOME_TRATTAMENTO"":""Manicure""}]", "Seleziona un Trattamento da aggiornare.",
             {"Un trattamento con questo nome esiste già.", "Nome Trattamento obbligatorio."}),
            ("packages.json", "[{""NOME_PACCHETTO"":""Pulizia viso""},{""NOME_PACCHETTO"":""Manicure""}]", "Seleziona un Pacchetto da aggiornare.",
             {"Un Pacchetto con questo nome esiste già."}),
            ("cabins.json", "[{""NOME"":""Cabina 1""}]", "Seleziona una Cabina da aggiornare.", {}),
            ("products.json", "[{""NOME_PRODOTTO"":""Pulizia viso"",""TIPOLOGIA"":""Viso""},{""NOME_PRODOTTO"":""Manicure"",""TIPOLOGIA"":""Viso""}]",
             "Seleziona un prodotto da aggiornare.", {"Un prodotto con questo nome esiste già."})}
        ' The products case needs its types file so the form can fill the type combo box.
        ScriviDati("product_types.json", "[{""TIPOLOGIA"":""Viso""}]")
        Try
            For Each c In casi
                ScriviDati(c.file, c.json)
                Esegui(Sub()
                           Dim f = ApriSchermata(c.file)
                           Dim aggiorna = Controllo(Of Button)(f, "btnAggiorna")
                           ' The first click happens with no row selected at all.
                           Dim testi = Dialoghi(Sub() aggiorna.PerformClick())
                           Dim g = Griglia(f)
                           ' Row 0 is selected first so its values fill the text boxes. The
                           ' selection then moves to the last row, the empty new row, which must
                           ' be refused just the same.
                           g.Rows(0).Selected = True
                           g.ClearSelection()
                           g.Rows(g.Rows.Count - 1).Selected = True
                           testi.AddRange(Dialoghi(Sub() aggiorna.PerformClick()))
                           g.ClearSelection()
                           ' Row 1 is the second entry where the seed has two. Where it has one,
                           ' row 1 is the new row, but then rifiuti is empty and no click follows.
                           g.Rows(1).Selected = True
                           ' Takes as many names as there are expected refusals. Treatments try
                           ' both a duplicate of row 0 and an empty name; packages and products
                           ' try only the duplicate; operators and cabins try none.
                           For Each nome In {"Pulizia viso", ""}.Take(c.rifiuti.Length)
                               Controllo(Of TextBox)(f, "TextNome").Text = nome
                               testi.AddRange(Dialoghi(Sub() aggiorna.PerformClick()))
                           Next
                           ' Two selection messages come first, then the refusals in order; any
                           ' extra success message fails the comparison.
                           Assert.Equal({c.messaggio, c.messaggio}.Concat(c.rifiuti), testi)
                       End Sub)
                ' After Esegui, the file must still match the exact seed text: no click may have
                ' rewritten it.
                Assert.Equal(c.json, LeggiDati(c.file))
            Next
        Finally
            CancellaDati(Anagrafiche.Append("product_types.json").ToArray())
        End Try
    End Sub

    ' Al primo avvio, senza il file, l'anagrafica dice che manca; la prima voce aggiunta lo crea.
    <Fact>
    Public Sub PrimoAvvioSenzaFileAggiungeLaPrimaVoce()
        ' The types file is kept so the products form can fill its combo box; only the registry
        ' file is missing.
        ScriviDati("product_types.json", "[{""TIPOLOGIA"":""Viso""}]")
        Try
            For Each file In Anagrafiche
                CancellaDati(file)
                Esegui(Sub()
                           Dim f As Form = Nothing
                           ' f is assigned inside the delegate, so the missing-file message raised
                           ' while the form opens is captured and the form can still be used
                           ' afterwards.
                           Assert.Equal({"Il file " & file & " non è stato trovato."}, Dialoghi(Sub() f = ApriSchermata(file)))
                           ' Fills just what an add needs: names (TextBox1 is the cabin name), the
                           ' operator's surname and role, and every date box with a valid
                           ' dd/MM/yyyy date.
                           For Each campo In Controlli(f).Where(Function(x) {"TextNome", "TextBox1", "TextCognome", "TextRuolo"}.Contains(x.Name) OrElse x.Name.StartsWith("TextData"))
                               campo.Text = If(campo.Name.StartsWith("TextData"), "01/03/2024", "Prima")
                           Next
                           ' Each form must have exactly one button whose name starts with
                           ' btnAddUpdate.
                           Dialoghi(Sub() Controlli(f).OfType(Of Button)().Single(Function(b) b.Name.StartsWith("btnAddUpdate")).PerformClick())
                       End Sub)
                ' The file is read as generic dictionaries, so the same check works for every
                ' registry type: exactly one entry must have been written.
                Assert.Single(Json.Deserialize(Of List(Of Dictionary(Of String, Object)))(LeggiDati(file)))
            Next
        Finally
            CancellaDati(Anagrafiche.Append("product_types.json").ToArray())
        End Try
    End Sub

    ' Dipendenti: fra due omonimi con ruoli diversi Aggiorna cambia quello selezionato; con una data
    ' non valida Aggiorna e Aggiungi danno il loro messaggio e non cambiano nulla.
    <Fact>
    Public Sub DipendentiOmonimiEDateNonValide()
        ' Two operators share the same NOMINATIVO and differ only in RUOLO. The update must change
        ' the selected one (row 1), not the first name match.
        ScriviDati("operators.json", "[{""NOMINATIVO"":""Anna Rossi"",""NOME"":""Anna"",""COGNOME"":""Rossi"",""TELEFONO"":"""",""RUOLO"":""Estetista"",""DATA_ASSUNZIONE"":""\/Date(1704067200000)\/"",""DATA_SCADENZA"":""\/Date(1735689600000)\/"",""NOTE"":""""}," &
                   "{""NOMINATIVO"":""Anna Rossi"",""NOME"":""Anna"",""COGNOME"":""Rossi"",""TELEFONO"":"""",""RUOLO"":""Massaggiatrice"",""DATA_ASSUNZIONE"":""\/Date(1704067200000)\/"",""DATA_SCADENZA"":""\/Date(1735689600000)\/"",""NOTE"":""""}]")
        Try
            Esegui(Sub()
                       Dim f = CType(ApriSchermata("operators.json"), prisaRex.gestione_Operatori)
                       f.DataGridViewOperators.Rows(1).Selected = True
                       f.TextTelefono.Text = "3331234567"
                       ' 31 February does not exist, so the update must be refused with the date
                       ' message.
                       f.TextDataScadenza.Text = "31/02/2025"
                       Dim testi = Dialoghi(Sub() f.btnAggiorna.PerformClick())
                       ' Salva tutto still succeeds. Since it writes from the grid, a file without
                       ' the new phone shows that the refused update left the grid unchanged too.
                       testi.AddRange(Dialoghi(Sub() f.btnSalvaOperatori.PerformClick()))
                       Assert.DoesNotContain("3331234567", LeggiDati("operators.json"))
                       f.TextDataScadenza.Text = "28/02/2025"
                       ' Same selection, now with a valid expiry date, so the update goes through.
                       testi.AddRange(Dialoghi(Sub() f.btnAggiorna.PerformClick()))
                       f.TextNome.Text = "Bianca"
                       f.TextCognome.Text = "Verdi"
                       f.TextRuolo.Text = "Estetista"
                       ' The hiring date is not filled in, so this add relies on
                       ' TextDataAssunzione being empty after the successful update, and it meets
                       ' the date message.
                       f.TextDataScadenza.Text = "28/02/2025"
                       testi.AddRange(Dialoghi(Sub() f.btnAddUpdateOperators.PerformClick()))
                       Assert.Equal({"Date di assunzione e scadenza non valide.", SalvatiOperatori, SalvatiOperatori, "Operatore aggiornato con successo.",
                                     "Date di assunzione e scadenza non valide."}, testi)
                   End Sub)
            Dim ops = Json.Deserialize(Of List(Of prisaRex.Operatore))(LeggiDati("operators.json"))
            ' Only the second entry got the phone and no third operator was added; the first keeps
            ' its empty phone, hence the trailing space.
            Assert.Equal({"Anna Rossi Estetista ", "Anna Rossi Massaggiatrice 3331234567"}, ops.Select(Function(o) $"{o.NOMINATIVO} {o.RUOLO} {o.TELEFONO}"))
        Finally
            CancellaDati("operators.json")
        End Try
    End Sub
End Class
