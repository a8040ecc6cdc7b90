Imports System.Diagnostics
Imports System.IO

' I lavori che finiscono a un host: la stampante (cups-pdf), api.openai.com e smtp.google.com. Si
' suppone che stubs/start abbia avviato i loro sostituti.
Public Class StandInTests
    Private Shared ReadOnly Impostazioni As prisaRex.My.MySettings = prisaRex.My.MySettings.Default

    ' Job 22: la chiave salvata con Button2, una domanda, una delle tre richieste pronte; la domanda
    ' vuota dà il suo messaggio e non manda nulla; con la chiave vuota il server risponde 401; una
    ' chiave scritta e non salvata vale per la domanda.
    <Fact>
    Public Sub ChatbotRispondeConLaChiaveSalvata()
        Dim chiave As String = Impostazioni.apikey
        Try
            Esegui(Sub()
                       Dim principale = prisaRex.My.MyProject.Forms.main
                       principale.Show()
                       Dialoghi(Sub() principale.Button11.PerformClick())
                       Dim f = prisaRex.My.MyProject.Forms.chatbot
                       f.TextBox3.Text = "sk-prova"
                       f.Button2.PerformClick()
                       Assert.Equal("sk-prova", Impostazioni.apikey)

                       f.txtQuestion.Text = "Quanto dura una pulizia del viso?"
                       f.Button1.PerformClick()
                       Assert.Contains("Domanda 1 di 1 messaggi, 6 parole: Quanto dura una pulizia del viso?", f.txtAnswer.Text)
                       Assert.Equal("", f.txtQuestion.Text)

                       Dim testo As String = f.txtAnswer.Text
                       Assert.Equal({"Type in your question!"}, Dialoghi(Sub() f.Button1.PerformClick()))
                       Assert.Equal(testo, f.txtAnswer.Text)

                       ' Il server riceve tutta la conversazione: 2 domande e 1 risposta.
                       f.Button5.PerformClick()
                       Assert.Contains("Domanda 2 di 3 messaggi, 23 parole: Scrivimi un post per Facebook per invitare le clienti", f.txtAnswer.Text)

                       f.TextBox3.Text = ""
                       f.Button2.PerformClick()
                       f.txtQuestion.Text = "Ci sei?"
                       f.Button1.PerformClick()
                       Assert.Contains("Error: The remote server returned an error: (401) Unauthorized.", f.txtAnswer.Text)

                       f.TextBox3.Text = "sk-nuova"
                       f.txtQuestion.Text = "Ci sei ancora?"
                       f.Button1.PerformClick()
                       Assert.Matches("Domanda \d+ di \d+ messaggi, 3 parole: Ci sei ancora\?", f.txtAnswer.Text)
                   End Sub)
        Finally
            Impostazioni.apikey = chiave
            Impostazioni.Save()
        End Try
    End Sub

    ' Job 6: il cliente scelto dà l'indirizzo, mittente e password salvati in My.Settings (la password
    ' cifrata, e riaprendo la schermata torna in chiaro nella sua casella), e il messaggio arriva al
    ' server SMTP (stubs/Smtp scrive i messaggi in /tmp/smtp-stub). Senza mittente c'è il messaggio
    ' d'errore.
    <Fact>
    Public Sub MailsendInviaLEmailAlCliente()
        Dim mittente As String = Impostazioni.mailaddress, password As String = Impostazioni.malpassword
        Dim inizio As Date = Date.Now
        Dim arrivati = Function() Directory.GetFiles("/tmp/smtp-stub", "*.eml").Where(Function(p) File.GetLastWriteTime(p) >= inizio.AddSeconds(-1)).ToArray()
        Try
            ScriviDati("clients.json", "[{""NOMINATIVO"":""Anna Rossi"",""NOME"":""Anna"",""COGNOME"":""Rossi"",""EMAIL"":""anna.rossi@example.com""}]")
            Esegui(Sub()
                       Dim f = prisaRex.My.MyProject.Forms.mailsend
                       f.Show()
                       f.ComboBoxClient.SelectedIndex = 0
                       Assert.Equal("anna.rossi@example.com", f.TextBoxclientemail.Text)
                       f.TextBoxEmail.Text = ""
                       Assert.StartsWith("Errore generale: ", Dialoghi(Sub() f.ButtonSend.PerformClick()).Single())
                       f.TextBoxEmail.Text = "centro@example.com"
                       f.TextBoxPassword.Text = "segreta"
                       f.Button1.PerformClick()
                       Assert.Equal("centro@example.com", Impostazioni.mailaddress)
                       Assert.DoesNotContain("segreta", Impostazioni.malpassword)
                       f.Close()
                       f = prisaRex.My.MyProject.Forms.mailsend
                       f.Show()
                       Assert.Equal({"centro@example.com", "segreta"}, {f.TextBoxEmail.Text, f.TextBoxPassword.Text})
                       f.ComboBoxClient.SelectedIndex = 0

                       f.TextBoxSubject.Text = "Promozione di maggio"
                       f.TextBoxBody.Text = "Ciao Anna, ti aspettiamo!"
                       Dim visto As Boolean = False
                       Dim coda As New CodaDelThread()
                       Threading.SynchronizationContext.SetSynchronizationContext(coda)
                       Dim testi = Dialoghi(Sub()
                                                f.ButtonSend.PerformClick()
                                                Dim limite As Date = Date.Now.AddSeconds(30)
                                                Dim fine As Action = Nothing
                                                While Not visto AndAlso Date.Now < limite
                                                    Application.DoEvents()
                                                    If coda.Attese.TryDequeue(fine) Then fine()
                                                    Threading.Thread.Sleep(50)
                                                End While
                                            End Sub,
                                            Sub(d)
                                                visto = True
                                                d.Controls.OfType(Of Button)().First().PerformClick()
                                            End Sub)
                       Assert.Equal({"Email inviata con successo a: anna.rossi@example.com"}, testi)
                   End Sub)
            Dim messaggio As String = File.ReadAllText(arrivati().Single())
            Assert.Contains("To: anna.rossi@example.com", messaggio)
            Assert.Contains("Subject: Promozione di maggio", messaggio)
            Assert.Contains("Ciao Anna, ti aspettiamo!", messaggio)
        Finally
            Impostazioni.mailaddress = mittente
            Impostazioni.malpassword = password
            Impostazioni.Save()
            For Each p In arrivati()
                File.Delete(p)
            Next
            CancellaDati("clients.json")
        End Try
    End Sub

    ' SendAsync avvisa la fine tramite il SynchronizationContext del thread. Sotto Mono, con un
    ' thread per test, quello di WinForms non la portava al thread del test se un test precedente
    ' aveva già aperto finestre (visto qui): questo tiene le chiamate, e il test le esegue.
    Private Class CodaDelThread
        Inherits Threading.SynchronizationContext
        Public ReadOnly Attese As New Collections.Concurrent.ConcurrentQueue(Of Action)

        Public Overrides Sub Post(d As Threading.SendOrPostCallback, state As Object)
            Attese.Enqueue(Sub() d(state))
        End Sub
    End Class

    Private Const Azienda As String = "[{""NOMEATTIVITA"":""Centro Aurora"",""TITOLARE"":""Giulia Bianchi"",""INDIRIZZO"":""Via Roma 1"",""TELEFONO"":""011 123456"",""EMAIL"":""info@aurora.it"",""PEC"":""aurora@pec.it"",""P_IVA"":""01234567890"",""C_FISCALE"":""BNCGLI80A41L219X""}]"

    ' Altre 79 vendite di oggi a 0,00, da Cliente 2 a Cliente 80: più righe di quante ne stanno in
    ' una pagina, così la stampa ne prende due.
    Private Shared Function AltreVendite(voce As String) As String
        Return String.Concat(Enumerable.Range(2, 79).Select(Function(i) ",{""DATA"":""" & Date.Today.ToString("dd/MM/yyyy") & """,""ORA"":""12:00"",""CLIENTE"":""Cliente " & i & """," & voce & ",""TOTALE"":""0,00""}"))
    End Function

    ' Job 18: i dati aziendali scritti da Setup Attività (issue 6) intestano la stampa degli incassi
    ' della settimana (servizi), che esce come PDF dalla coda PDF di cups-pdf; le righe che non
    ' stanno nella prima pagina, e il totale, vanno nella seconda.
    <Fact>
    Public Sub IncassiSettimanaServiziStampaConIDatiDelSetup()
        Try
            ScriviDati("setup.json", "[]")
            ScriviDati("sells.json", "[{""DATA"":""" & Date.Today.ToString("dd/MM/yyyy") & """,""ORA"":""10:30"",""CLIENTE"":""Anna Rossi"",""TRATTAMENTO"":""Pulizia viso"",""PACCHETTO"":"""",""OPERATRICE"":""Sara Verdi"",""TOTALE"":""45,00"",""METODO"":""Contanti"",""NOTE"":""""}" & AltreVendite("""TRATTAMENTO"":""Pulizia viso""") & "]")
            Dim testo As String = Stampa(Function(principale)
                                             principale.SetupAttivitàToolStripMenuItem.PerformClick()
                                             Dim s = prisaRex.My.MyProject.Forms.setup
                                             s.TextNomeAttivita.Text = "Centro Aurora"
                                             s.TextTitolare.Text = "Giulia Bianchi"
                                             s.TextPIva.Text = "01234567890"
                                             Dialoghi(Sub() s.btnSalva.PerformClick())
                                             principale.Button5.PerformClick()
                                             Return prisaRex.My.MyProject.Forms.incassi_Settimana.btnStampaIncasiSettimana
                                         End Function)
            Assert.Contains("Centro Aurora", testo)
            Assert.Contains("Titolare: Giulia Bianchi", testo)
            Assert.Contains("P. IVA: 01234567890", testo)
            Assert.Matches(Date.Today.ToString("dd/MM/yyyy") & " +10:30 +Anna Rossi +Pulizia viso", testo)
            Assert.Contains("Cliente 80", testo)
            Assert.Matches("Totale vendite settimana: .*45,00", testo)
        Finally
            CancellaDati("setup.json", "sells.json")
        End Try
    End Sub

    ' Jobs 19 e 20: le vendite di prodotti della settimana e del mese stampate sotto l'intestazione,
    ' su due pagine; senza dati aziendali la pagina dice solo che mancano.
    <Theory>
    <InlineData("settimana", True)>
    <InlineData("mese", True)>
    <InlineData("mese", False)>
    Public Sub IncassiProdottiStampa(periodo As String, conAzienda As Boolean)
        Try
            ScriviDati("setup.json", If(conAzienda, Azienda, "[]"))
            ScriviDati("products_sells.json", "[{""DATA"":""" & Date.Today.ToString("dd/MM/yyyy") & """,""ORA"":""11:15"",""CLIENTE"":""Anna Rossi"",""PRODOTTO"":""Crema mani"",""OPERATRICE"":""Sara Verdi"",""TOTALE"":""12,50"",""METODO"":""Carta"",""NOTE"":"""",""PUNTI"":""5""}" & AltreVendite("""PRODOTTO"":""Crema mani""") & "]")
            Dim testo As String = Stampa(Function(principale) PulsanteStampaProdotti(principale, periodo))
            If conAzienda Then
                Assert.Contains("Centro Aurora", testo)
                Assert.Matches(Date.Today.ToString("dd/MM/yyyy") & " +11:15 +Anna Rossi +Crema mani", testo)
                Assert.Contains("Cliente 80", testo)
                Assert.Matches("Totale vendite (settimana|mensili): .*12,50", testo)
            Else
                Assert.Equal("Dati aziendali non disponibili.", testo.Trim())
            End If
        Finally
            CancellaDati("setup.json", "products_sells.json")
        End Try
    End Sub

    ' Jobs 19 e 20: senza setup.json la stampa dà il suo messaggio d'errore e il programma resta aperto.
    <Theory>
    <InlineData("settimana")>
    <InlineData("mese")>
    Public Sub IncassiProdottiSenzaSetupDaUnMessaggio(periodo As String)
        Try
            CancellaDati("setup.json")
            ScriviDati("products_sells.json", "[]")
            Esegui(Sub()
                       Dim principale = prisaRex.My.MyProject.Forms.main
                       principale.Show()
                       Dim pulsante As Button = PulsanteStampaProdotti(principale, periodo)
                       Dim testi = Dialoghi(Sub() pulsante.PerformClick(), Sub(d) d.AcceptButton.PerformClick())
                       Assert.StartsWith("Errore durante la stampa: ", testi.Last())
                   End Sub)
        Finally
            CancellaDati("products_sells.json")
        End Try
    End Sub

    Private Shared Function PulsanteStampaProdotti(principale As prisaRex.main, periodo As String) As Button
        If periodo = "settimana" Then
            principale.Button7.PerformClick()
            Return prisaRex.My.MyProject.Forms.incassi_Settimana_Prodotti.btnStampaIncasiSettimana
        End If
        principale.IncassiMeseToolStripMenuItem.PerformClick()
        Return prisaRex.My.MyProject.Forms.incassi_Mese_Prodotti.btnStampaIncasiMese
    End Function

    ' Apre la schermata con apri, preme il suo pulsante di stampa e conferma la finestra di stampa;
    ' attende il PDF che cups-pdf scrive in ~/PDF e ne restituisce il testo (pdftotext).
    Private Function Stampa(apri As Func(Of prisaRex.main, Button)) As String
        Dim cartella As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "PDF")
        Dim inizio As Date = Date.Now.AddSeconds(-1)
        Esegui(Sub()
                   Dim principale = prisaRex.My.MyProject.Forms.main
                   principale.Show()
                   Dim pulsante As Button = apri(principale)
                   Dialoghi(Sub() pulsante.PerformClick(), Sub(d) d.AcceptButton.PerformClick()) ' OK della finestra di stampa
               End Sub)
        Dim limite As Date = Date.Now.AddSeconds(60)
        Do
            Dim pdf = If(Directory.Exists(cartella), Directory.GetFiles(cartella, "*.pdf"), {}).
                Where(Function(p) File.GetLastWriteTime(p) >= inizio).FirstOrDefault()
            If pdf IsNot Nothing Then
                Dim dimensione As Long = New FileInfo(pdf).Length
                Threading.Thread.Sleep(500)
                If dimensione > 0 AndAlso dimensione = New FileInfo(pdf).Length Then
                    Dim p = Process.Start(New ProcessStartInfo("pdftotext", "-layout """ & pdf & """ -") With {.UseShellExecute = False, .RedirectStandardOutput = True})
                    Dim testo As String = p.StandardOutput.ReadToEnd()
                    p.WaitForExit()
                    File.Delete(pdf)
                    Return testo
                End If
            End If
            Assert.True(Date.Now < limite, "nessun PDF in " & cartella)
            Threading.Thread.Sleep(200)
        Loop
    End Function
End Class
