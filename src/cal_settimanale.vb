Imports System.IO
Imports System.Web.Script.Serialization
Imports System.Text

Public Class cal_settimanale
    ''' <summary>
    ''' Monday of the week shown; navigation moves it by whole weeks.
    ''' </summary>
    Private currentDate As DateTime
    Private appuntamentiList As New List(Of Appuntamento)

    Private Sub cal_settimanale_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Inizializza la data corrente al lunedi della settimana
        If DateTime.Now.DayOfWeek = DayOfWeek.Sunday Then
            ' DayOfWeek.Sunday is 0, so the general formula would step one day forward; going back
            ' 6 days reaches the Monday before.
            currentDate = DateTime.Now.AddDays(-6)
        Else
            ' Monday is 1, so a Thursday (4) goes back 3 days. The time of day is kept, which is
            ' why later date comparisons use .Date.
            currentDate = DateTime.Now.AddDays(-(DateTime.Now.DayOfWeek - 1))
        End If

        ' Aggiungi le colonne al DataGridView per ogni giorno della settimana
        DataGridView1.Columns.Add("Lunedi", "Lunedì")
        DataGridView1.Columns.Add("Martedi", "Martedì")
        DataGridView1.Columns.Add("Mercoledi", "Mercoledì")
        DataGridView1.Columns.Add("Giovedi", "Giovedì")
        DataGridView1.Columns.Add("Venerdi", "Venerdì")
        DataGridView1.Columns.Add("Sabato", "Sabato")
        DataGridView1.Columns.Add("Domenica", "Domenica")

        ' Popola ComboBox e calendario
        PopolaComboBoxOperator()
        PopolaComboBoxClients()
        PopolaComboBoxCabins()
        PopolaComboBoxTreatments()
        ' The grid rows must exist before CaricaAppuntamenti places appointments in them.
        AggiornaCalendario()
        CaricaAppuntamenti()
    End Sub

    Private Sub PopolaComboBoxOperator()
        ' Percorso del file JSON nella cartella dell'applicazione
        Dim filePath As String = Path.Combine(Application.StartupPath, "operators.json")

        ' Verifica se il file esiste
        If Not File.Exists(filePath) Then
            MessageBox.Show("Nessun file 'operators.json' trovato.")
            Return
        End If

        ' Leggi e deserializza il file JSON
        Dim json As String = File.ReadAllText(filePath)
        Dim serializer As New JavaScriptSerializer()
        Dim operatoriList As List(Of Operatore) = serializer.Deserialize(Of List(Of Operatore))(json)

        ' Popola la ComboBox con i nominativi
        ComboBoxOperator.Items.Clear()
        For Each operatore As Operatore In operatoriList
            ComboBoxOperator.Items.Add(operatore.NOMINATIVO)
        Next
    End Sub

    Private Sub PopolaComboBoxClients()
        ' Percorso del file JSON
        Dim filePath As String = Path.Combine(Application.StartupPath, "clients.json")

        ' Verifica se il file esiste
        If Not File.Exists(filePath) Then
            MessageBox.Show("Nessun file 'clients.json' trovato.")
            Return
        End If

        ' Leggi e deserializza il file JSON
        Dim json As String = File.ReadAllText(filePath)
        Dim serializer As New JavaScriptSerializer()
        Dim clientiList As List(Of Client) = serializer.Deserialize(Of List(Of Client))(json)

        ' Popola la ComboBox
        ComboBoxClient.Items.Clear()
        For Each cliente As Client In clientiList
            ' The whole Client object is added so Button2_Click can cast items back and search by
            ' NOMINATIVO.
            ComboBoxClient.Items.Add(cliente)
        Next
    End Sub

    Private Sub PopolaComboBoxCabins()
        ' Percorso del file JSON
        Dim filePath As String = Path.Combine(Application.StartupPath, "cabins.json")

        ' Verifica se il file esiste
        If Not File.Exists(filePath) Then
            MessageBox.Show("Nessun file 'cabins.json' trovato.")
            Return
        End If

        ' Leggi e deserializza il file JSON
        Dim json As String = File.ReadAllText(filePath)
        Dim serializer As New JavaScriptSerializer()
        Dim cabineList As List(Of Cabina) = serializer.Deserialize(Of List(Of Cabina))(json)

        ' Popola la ComboBox
        ComboBoxCabin.Items.Clear()
        For Each cabina As Cabina In cabineList
            ComboBoxCabin.Items.Add(cabina.NOME)
        Next
    End Sub

    Private Sub PopolaComboBoxTreatments()
        ' Percorso del file JSON
        Dim filePath As String = Path.Combine(Application.StartupPath, "treatments.json")

        ' Verifica se il file esiste
        If Not File.Exists(filePath) Then
            MessageBox.Show("Nessun file 'treatments.json' trovato.")
            Return
        End If

        ' Leggi e deserializza il file JSON
        Dim json As String = File.ReadAllText(filePath)
        Dim serializer As New JavaScriptSerializer()
        Dim trattamentiList As List(Of Trattamento) = serializer.Deserialize(Of List(Of Trattamento))(json)

        ' Popola la ComboBox
        ComboBoxTreatment.Items.Clear()
        For Each trattamento As Trattamento In trattamentiList
            ComboBoxTreatment.Items.Add(trattamento.NOME_TRATTAMENTO)
        Next


    End Sub


    Private Sub AggiornaCalendario()
        ' Pulisce le righe, ma non le colonne
        DataGridView1.Rows.Clear()

        ' Aggiungi una riga per ogni intervallo di 30 minuti dalle 9:00 alle 18:00
        For i As Integer = 0 To 18
            ' Upper bound 6 gives 7 empty cells, one per day column.
            Dim row As String() = New String(6) {}
            DataGridView1.Rows.Add(row)

            ' Imposta l'intestazione della riga
            If i Mod 2 = 0 Then
                ' Even rows are full hours: row 4 is 9 + 2 = "11:00", and row 18, the last, is
                ' "18:00".
                DataGridView1.Rows(i).HeaderCell.Value = (9 + i \ 2).ToString() & ":00"
                DataGridView1.RowHeadersWidth = 100
                DataGridView1.AutoResizeRow(i, DataGridViewAutoSizeRowMode.AllCells)


            Else
                ' Odd rows are half hours: row 5 is 9 + 4 \ 2 = "11:30".
                DataGridView1.Rows(i).HeaderCell.Value = (9 + (i - 1) \ 2).ToString() & ":30"
                DataGridView1.RowHeadersWidth = 100
                DataGridView1.AutoResizeRow(i, DataGridViewAutoSizeRowMode.AllCells)
            End If
        Next

        ' Imposta le date delle intestazioni delle colonne
        For j As Integer = 0 To 6
            ' Column j shows Monday plus j days; CaricaAppuntamenti relies on the same index.
            DataGridView1.Columns(j).HeaderText = currentDate.AddDays(j).ToString("dddd, dd MMM")
            DataGridView1.Columns(j).DefaultCellStyle.WrapMode = DataGridViewTriState.True
            DataGridView1.AutoResizeColumn(j, DataGridViewAutoSizeColumnMode.AllCells)
            ' Set after AutoResizeColumn, so every column ends at 160 pixels whatever the content.
            DataGridView1.Columns(j).Width = 160
        Next
    End Sub

    Private Sub btnProssimaSettimana_Click(sender As Object, e As EventArgs) Handles btnProssimaSettimana.Click
        currentDate = currentDate.AddDays(7)
        AggiornaCalendario()
        CaricaAppuntamenti()
    End Sub

    Private Sub btnSettimanaPrecedente_Click(sender As Object, e As EventArgs) Handles btnSettimanaPrecedente.Click
        currentDate = currentDate.AddDays(-7)
        AggiornaCalendario()
        CaricaAppuntamenti()
    End Sub

    Private Sub btnAggiungiAppuntamento_Click(sender As Object, e As EventArgs) Handles btnAggiungiAppuntamento.Click
        ' Needs a selection in the client, treatment, operator and cabin boxes, since ToString is
        ' called on each SelectedItem.
        If ComboBoxClient.SelectedItem Is Nothing OrElse ComboBoxTreatment.SelectedItem Is Nothing OrElse ComboBoxOperator.SelectedItem Is Nothing OrElse ComboBoxCabin.SelectedItem Is Nothing Then
            MessageBox.Show("Seleziona cliente, trattamento, operatrice e cabina.")
            Return
        End If
        Dim appuntamento As String = "Cliente: " & ComboBoxClient.SelectedItem.ToString() & vbCrLf &
                                 "Trattamento: " & ComboBoxTreatment.SelectedItem.ToString() & vbCrLf &
                                 "Operatrice: " & ComboBoxOperator.SelectedItem.ToString() & vbCrLf &
                                 "Cabina: " & ComboBoxCabin.SelectedItem.ToString() & vbCrLf &
                                 "Notes: " & vbCrLf & TextBoxNotes.Text
        ' Index 0 to 5 is Monday to Saturday, the same as the grid column index, so AddDays gives
        ' that day's date.
        Dim selectedDay As Integer = ComboBoxDays.SelectedIndex
        Dim selectedHour As Integer = ComboBoxHours.SelectedIndex

        If selectedDay >= 0 And selectedHour >= 0 Then
            ' Aggiungi l'appuntamento alla lista e salvalo
            Dim nuovoAppuntamento As New Appuntamento With {
                    .Data = currentDate.AddDays(selectedDay).ToString("dd/MM/yyyy"),
                    .Ora = DataGridView1.Rows(selectedHour).HeaderCell.Value.ToString(),
                    .Dettagli = appuntamento,
                .stato = "attivo"
            }
            ' The list must hold the saved appointments of every week, since SalvaAppuntamenti
            ' rewrites the whole file from it alone.
            appuntamentiList.Add(nuovoAppuntamento)
            ' Aggiungi l'appuntamento alla griglia
            With DataGridView1.Rows(selectedHour).Cells(selectedDay)
                ' Appends to the text already in the cell, so two bookings in one slot show
                ' together while the list keeps them apart. An empty cell holds Nothing, which
                ' concatenates as an empty string.
                .Value = .Value + appuntamento
            End With
            DataGridView1.Rows(selectedHour).Cells(selectedDay).Style.BackColor = Color.Plum
            DataGridView1.AutoResizeRow(selectedHour, DataGridViewAutoSizeRowMode.AllCells)
            
            ' Salva gli appuntamenti in un file JSON
            SalvaAppuntamenti()

        Else
            MessageBox.Show("Seleziona un giorno e un'ora validi.")
        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        SalvaAppuntamenti()
    End Sub

    ''' <summary>
    ''' Overwrites appuntamenti.json. Errors are only shown, not passed on, so callers go on to show
    ''' their own success message.
    ''' </summary>
    Private Sub SalvaAppuntamenti()
        Dim filePath As String = Path.Combine(Application.StartupPath, "appuntamenti.json")

        Try
            ' Serializza la lista degli appuntamenti in JSON
            Dim serializer As New JavaScriptSerializer()
            Dim jsonString As String = serializer.Serialize(appuntamentiList)

            ' Formatta il JSON per renderlo leggibile
            Dim formattedJson As String = FormatJson(jsonString)

            ' Scrivi il JSON formattato nel file
            File.WriteAllText(filePath, formattedJson)

            MessageBox.Show("Appuntamenti salvati correttamente.")
        Catch ex As Exception
            MessageBox.Show("Errore durante il salvataggio degli appuntamenti: " & ex.Message)
        End Try
    End Sub

    Private Sub CaricaAppuntamenti()
        Dim filePath As String = Path.Combine(Application.StartupPath, "appuntamenti.json")

        If Not File.Exists(filePath) Then
            MessageBox.Show("Nessun file di appuntamenti trovato nella cartella dell'applicazione.")
            Return
        End If

        ' Leggi il file JSON
        Dim jsonString As String = File.ReadAllText(filePath)

        ' Deserializza la lista degli appuntamenti dal JSON
        Dim serializer As New JavaScriptSerializer()
        ' Replaces the in-memory list with the whole file, every week included.
        appuntamentiList = serializer.Deserialize(Of List(Of Appuntamento))(jsonString)

        ' Svuota il DataGridView prima di ricaricare gli appuntamenti
        ResetDataGridView()

        ' Popola il DataGridView con gli appuntamenti della settimana corrente
        Dim startDate As DateTime = currentDate
        ' Monday plus 6 is Sunday; both ends are inclusive, covering the 7 columns.
        Dim endDate As DateTime = currentDate.AddDays(6)

        For Each appuntamento As Appuntamento In appuntamentiList
            ' Read back in the dd/MM/yyyy form that btnAggiungiAppuntamento_Click writes.
            Dim appuntamentoData As DateTime = DateTime.ParseExact(appuntamento.Data, "dd/MM/yyyy", Nothing)

            ' Controlla se l'appuntamento cade nella settimana attuale
            If appuntamentoData.Date >= startDate.Date And appuntamentoData.Date <= endDate.Date Then
                ' Days since the Monday shown, which is the column index: a Wednesday gives 2.
                Dim dayIndex As Integer = (appuntamentoData.Date - startDate.Date).Days
                Dim hourIndex As Integer = CalcolaOraIndex(appuntamento.Ora)

                ' Assicurati che gli indici siano validi
                If dayIndex >= 0 AndAlso dayIndex < DataGridView1.Columns.Count AndAlso hourIndex >= 0 AndAlso hourIndex < DataGridView1.Rows.Count Then
                    ' Assigns rather than appends, so when the file holds several entries for one
                    ' slot only the last in the list is shown.
                    DataGridView1.Rows(hourIndex).Cells(dayIndex).Value = appuntamento.Dettagli
                    DataGridView1.AutoResizeRow(hourIndex, DataGridViewAutoSizeRowMode.AllCells)
                    
                    DataGridView1.Rows(hourIndex).Cells(dayIndex).Style.BackColor = GetColorForStatus(appuntamento.stato)

                End If
            End If
        Next
    End Sub

    Private Function CalcolaOraIndex(ora As String) As Integer
        ' Estrae l'ora e i minuti dalla stringa 'ora'
        Dim oraDivisa As String() = ora.Split(":"c)
        Dim oraIntera As Integer = Integer.Parse(oraDivisa(0))
        ' Without a minutes part the time counts as the full hour; minutes other than 30 also fall
        ' on the full hour, so "9:15" gives 0.
        Dim minuti As Integer = If(oraDivisa.Length > 1, Integer.Parse(oraDivisa(1)), 0)

        ' Calcola l'indice in base all'intervallo di 30 minuti
        Return (oraIntera - 9) * 2 + If(minuti = 30, 1, 0)
    End Function

    Private Function GetColorForStatus(stato As String) As Color
        ' Exact, case-sensitive match; an unknown or missing stato gives white.
        Select Case stato
            Case "attivo"
                Return Color.Plum ' Colore di base
            Case "mancato"
                Return Color.Red ' Colore per massima priorità
            Case "cancellato"
                Return Color.Gray ' Colore per cancellato
            Case "terminato"
                Return Color.Green ' Colore per terminato
            Case Else
                Return Color.White ' Colore predefinito se lo stato non è riconosciuto
        End Select
    End Function

    Private Sub ResetDataGridView()
        For row As Integer = 0 To DataGridView1.Rows.Count - 1
            For col As Integer = 0 To DataGridView1.Columns.Count - 1
                DataGridView1.Rows(row).Cells(col).Value = Nothing
                DataGridView1.Rows(row).Cells(col).Style.BackColor = Color.White
            Next
        Next
    End Sub
    
    Private Sub btnCancellaAppuntamento_Click(sender As Object, e As EventArgs) Handles btnCancellaAppuntamento.Click
        If DataGridView1.SelectedCells.Count > 0 Then
            Dim cell As DataGridViewCell = DataGridView1.SelectedCells(0)
            Dim rowIndex As Integer = cell.RowIndex
            Dim colIndex As Integer = cell.ColumnIndex

            ' Imposta il colore della cella selezionata a rosso
            DataGridView1.Rows(rowIndex).Cells(colIndex).Style.BackColor = Color.Red

            ' Rimuovi l'appuntamento dal file JSON
            RimuoviNelFileJSON(currentDate.AddDays(colIndex), DataGridView1.Rows(rowIndex).HeaderCell.Value.ToString())

        Else
            MessageBox.Show("Seleziona un appuntamento da cancellare.")
        End If
    End Sub

    Private Sub RimuoviNelFileJSON(data As Date, ora As String)
        Dim filePath As String = Path.Combine(Application.StartupPath, "appuntamenti.json")

        If Not File.Exists(filePath) Then
            MessageBox.Show("Nessun file di appuntamenti trovato nella cartella dell'applicazione.")
            Return
        End If

        ' Leggi il file JSON
        Dim jsonString As String = File.ReadAllText(filePath)

        ' Deserializza la lista degli appuntamenti dal JSON
        Dim serializer As New JavaScriptSerializer()
        ' Rereads the file so the removal and the save that follows work on the stored set.
        appuntamentiList = serializer.Deserialize(Of List(Of Appuntamento))(jsonString)

        ' Trova e rimuovi l'appuntamento
        Dim trovato As Boolean = False
        ' Runs backwards and stops at the first match, so only the last matching entry in the file
        ' is removed even if several share the slot.
        For i As Integer = appuntamentiList.Count - 1 To 0 Step -1
            ' Data is compared as text, so only entries stored in exactly the dd/MM/yyyy form
            ' match.
            If appuntamentiList(i).Data = data.ToString("dd/MM/yyyy") AndAlso appuntamentiList(i).Ora = ora Then
                appuntamentiList.RemoveAt(i)
                trovato = True
                Exit For
            End If
        Next

        If trovato Then
            ' Salva gli appuntamenti aggiornati nel file JSON
            SalvaAppuntamenti()
            MessageBox.Show("Appuntamento cancellato.")
        Else
            MessageBox.Show("Nessun appuntamento trovato per questa data e ora.")
        End If
    End Sub

    Private Sub btnTerminaSuccesso_Click(sender As Object, e As EventArgs) Handles btnTerminaSuccesso.Click
        If DataGridView1.SelectedCells.Count > 0 Then
            Dim cell As DataGridViewCell = DataGridView1.SelectedCells(0)
            ' Ottieni gli indici dell'appuntamento selezionato
            Dim rowIndex As Integer = cell.RowIndex
            Dim colIndex As Integer = cell.ColumnIndex

            ' Imposta il colore della cella selezionata a verde
            DataGridView1.Rows(rowIndex).Cells(colIndex).Style.BackColor = Color.Green

            ' Segna l'appuntamento come terminato nel file JSON
            SuccessoNelFileJSON(currentDate.AddDays(colIndex), DataGridView1.Rows(rowIndex).HeaderCell.Value.ToString())
        Else
            MessageBox.Show("Seleziona un appuntamento da completare.")
        End If
    End Sub

    Private Sub SuccessoNelFileJSON(data As Date, ora As String)
        Dim filePath As String = Path.Combine(Application.StartupPath, "appuntamenti.json")

        If Not File.Exists(filePath) Then
            MessageBox.Show("Nessun file di appuntamenti trovato nella cartella dell'applicazione.")
            Return
        End If

        ' Leggi il file JSON
        Dim jsonString As String = File.ReadAllText(filePath)

        ' Deserializza la lista degli appuntamenti dal JSON
        Dim serializer As New JavaScriptSerializer()
        appuntamentiList = serializer.Deserialize(Of List(Of Appuntamento))(jsonString)

        ' Trova e sostituisci l'appuntamento con lo stato terminato
        Dim trovato As Boolean = False
        For Each appuntamento As Appuntamento In appuntamentiList
            If appuntamento.Data = data.ToString("dd/MM/yyyy") AndAlso appuntamento.Ora = ora Then
                appuntamento.stato = "terminato"
                trovato = True
                Exit For
            End If
        Next

        If trovato Then
            ' Salva gli appuntamenti aggiornati nel file JSON
            SalvaAppuntamenti()
            MessageBox.Show("Appuntamento terminato con successo.")
        Else
            MessageBox.Show("Nessun appuntamento trovato per questa data e ora.")
        End If
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' Both sides are lowercased for a case-insensitive partial match; an empty search text
        ' matches the first Client, since every string contains "".
        Dim nomeCliente As String = TextBoxSearch.Text.ToLower()
        Dim trovato As Boolean = False

        ' Reset della selezione della ComboBox
        ComboBoxClient.SelectedItem = Nothing

        ' Scorri gli elementi della ComboBox per trovare una corrispondenza parziale
        For Each item As Object In ComboBoxClient.Items
            ' Items added by Button3_Click are plain strings, so TryCast skips them and the search
            ' never finds them.
            Dim cliente As Client = TryCast(item, Client)
            If cliente IsNot Nothing AndAlso cliente.NOMINATIVO.ToLower().Contains(nomeCliente) Then
                ComboBoxClient.SelectedItem = cliente
                trovato = True
                Exit For
            End If
        Next

        ' Se il nome non è stato trovato, mostra un messaggio
        If Not trovato Then
            MessageBox.Show("Nessun risultato trovato per la ricerca: " & nomeCliente)
        End If
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        ' Lowercased and added as a plain string, not a Client; only the combo box receives it
        ' here.
        Dim nuovoCliente As String = TextBoxSearch.Text.ToLower()

        ' Aggiungi il nuovo cliente alla ComboBox con il nominativo
        ComboBoxClient.Items.Add(nuovoCliente)

        ' Seleziona automaticamente il nuovo cliente
        ComboBoxClient.SelectedItem = nuovoCliente

    End Sub

    ''' <summary>
    ''' Indents 4 spaces per nesting level and copies braces, brackets and commas inside string
    ''' values unchanged. [{"a":1}] becomes five lines: "[", "    {", "        "a":1", "    }", "]".
    ''' </summary>
    Private Function FormatJson(json As String) As String
        Dim sb As New StringBuilder()
        Dim indentLevel As Integer = 0
        Dim inString As Boolean = False
        Dim escaped As Boolean = False

        For Each ch As Char In json.ToCharArray()
            ' A quote after an escaping backslash belongs to the string value and does not toggle
            ' inString.
            If ch = """"c AndAlso Not escaped Then
                inString = Not inString
            End If
            ' A backslash inside a string escapes only the next character, so in \\" the second
            ' backslash clears the flag and the quote still ends the string.
            escaped = inString AndAlso ch = "\"c AndAlso Not escaped

            If Not inString Then
                Select Case ch
                    Case "{"c, "["c
                        sb.AppendLine(ch)
                        indentLevel += 4
                        sb.Append(New String(" "c, indentLevel))
                    Case "}"c, "]"c
                        sb.AppendLine()
                        indentLevel -= 4
                        sb.Append(New String(" "c, indentLevel))
                        sb.Append(ch)
                    Case ","c
                        sb.Append(ch)
                        sb.AppendLine()
                        sb.Append(New String(" "c, indentLevel))
                    Case Else
                        sb.Append(ch)
                End Select
            Else
                sb.Append(ch)
            End If
        Next

        Return sb.ToString()
    End Function

End Class
