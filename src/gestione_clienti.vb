''' <summary>
''' Maintains the client register in clients.json through a grid and a set of text boxes.
''' clientsList is loaded once at start, and every save writes it back whole. The grid is kept in
''' step by hand: new clients are appended as rows, and updated ones are overwritten through
''' RigaCliente, whose value order must follow the columns built in CaricaClienti. Selecting a row
''' copies its cells into the boxes, and Add and Update copy the boxes back through LeggiCampi.
''' Clients are keyed by NOMINATIVO, the first name and surname joined by one space, and each add or
''' update saves the full list at once.
''' </summary>
Public Class gestione_clienti

    ''' <summary>
    ''' The in-memory copy that SalvaClienti writes out; it stays empty when clients.json is missing
    ''' at load.
    ''' </summary>
    Private clientsList As New List(Of Client)

    Private Sub gestione_clienti_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        CaricaClienti()
    End Sub

    Private Sub CaricaClienti()
        ' The existence check is made here, because LeggiLista would quietly return an empty list
        ' for a missing file and the user would not be told.
        Dim jsonPath As String = IO.Path.Combine(Application.StartupPath, "clients.json")

        ' With no file, the list stays empty and the grid gets no columns.
        If Not IO.File.Exists(jsonPath) Then
            MessageBox.Show("Il file clients.json non è stato trovato.")
            Return
        End If

        ' Read once at load; later changes to clients.json made by the sale forms are not picked
        ' up until the form is opened again.
        clientsList = LeggiLista(Of Client)("clients.json")

        ' The column names are the keys used by the selection and update handlers.
        DataGridViewClients.Columns.Clear()
        DataGridViewClients.Columns.Add("Nominativo", "NOMINATIVO")
        DataGridViewClients.Columns.Add("Nome", "NOME")
        DataGridViewClients.Columns.Add("Cognome", "COGNOME")
        DataGridViewClients.Columns.Add("Telefono", "TELEFONO")
        DataGridViewClients.Columns.Add("Citta", "CITTA")
        DataGridViewClients.Columns.Add("Email", "EMAIL")
        DataGridViewClients.Columns.Add("DataNascita", "DATA NASCITA")
        DataGridViewClients.Columns.Add("Altezza", "ALTEZZA")
        DataGridViewClients.Columns.Add("Peso", "PESO")
        DataGridViewClients.Columns.Add("NoteMediche", "NOTE MEDICHE")
        DataGridViewClients.Columns.Add("DataRegistrazione", "DATA REGISTRAZIONE")
        DataGridViewClients.Columns.Add("Punteggio", "PUNTEGGIO")

        For Each cl In clientsList
            ' One row per client, in the list's order.
            DataGridViewClients.Rows.Add(RigaCliente(cl))
        Next
    End Sub

    ' The value order must match the column order above.
    Private Function RigaCliente(cl As Client) As String()
        Return New String() {cl.NOMINATIVO, cl.NOME, cl.COGNOME, cl.TELEFONO, cl.CITTA, cl.EMAIL, cl.DATA_NASCITA,
            cl.ALTEZZA, cl.PESO, cl.NOTE_MEDICHE, cl.DATA_REGISTRAZIONE, cl.PUNTEGGIO}
    End Function

    Private Sub DataGridViewClients_SelectionChanged(sender As Object, e As EventArgs) Handles DataGridViewClients.SelectionChanged
        ' The grid's placeholder new row has empty cell values.
        If DataGridViewClients.SelectedRows.Count > 0 AndAlso Not DataGridViewClients.SelectedRows(0).IsNewRow Then
            Dim selectedRow As DataGridViewRow = DataGridViewClients.SelectedRows(0)

            ' Popola le caselle di testo con i dati del Cliente selezionato
            TextNome.Text = selectedRow.Cells("Nome").Value.ToString()
            TextCognome.Text = selectedRow.Cells("Cognome").Value.ToString()
            TextTelefono.Text = selectedRow.Cells("Telefono").Value.ToString()
            TextCitta.Text = selectedRow.Cells("Citta").Value.ToString()
            TextEmail.Text = selectedRow.Cells("Email").Value.ToString()
            TextDataNascita.Text = selectedRow.Cells("DataNascita").Value.ToString()
            TextAltezza.Text = selectedRow.Cells("Altezza").Value.ToString()
            TextPeso.Text = selectedRow.Cells("Peso").Value.ToString()
            TextNoteMediche.Text = selectedRow.Cells("NoteMediche").Value.ToString()
            TextPunteggio.Text = selectedRow.Cells("Punteggio").Value.ToString()
        End If
    End Sub

    Private Sub btnAddClients_Click(sender As Object, e As EventArgs) Handles btnAddClients.Click
        ' Only name and surname are required, since together they form the NOMINATIVO key; every
        ' other field may be empty.
        If String.IsNullOrWhiteSpace(TextNome.Text) OrElse String.IsNullOrWhiteSpace(TextCognome.Text) Then
            MessageBox.Show("Nome e cognome sono obbligatori.")
            Return
        End If

        ' For example "Anna" and "Rossi" give the key "Anna Rossi".
        Dim nominativo As String = TextNome.Text & " " & TextCognome.Text

        ' The duplicate check runs against the in-memory list, which is also the list that gets
        ' saved.
        If clientsList.Any(Function(cl) cl.NOMINATIVO = nominativo) Then
            MessageBox.Show("Un Cliente con questo nominativo esiste già.")
            Return
        End If

        ' The "/" in the format is the current culture's date separator, whereas the sale forms
        ' pass InvariantCulture for their dates.
        Dim newCl As New Client With {
            .NOMINATIVO = nominativo,
            .DATA_REGISTRAZIONE = DateTime.Today.ToString("dd/MM/yyyy")
        }
        ' Fills every other field from the boxes, including PUNTEGGIO as typed.
        LeggiCampi(newCl)
        clientsList.Add(newCl)

        ' The row is appended directly instead of reloading, so the grid and clientsList keep the
        ' same order.
        DataGridViewClients.Rows.Add(RigaCliente(newCl))
        SalvaClienti()
        ClearTextBoxes()
    End Sub

    Private Sub btnAggiorna_Click(sender As Object, e As EventArgs) Handles btnAggiorna.Click
        ' SelectedRows fills only when whole rows are selected (the row header is clicked).
        If DataGridViewClients.SelectedRows.Count = 0 Then
            MessageBox.Show("Seleziona un Cliente da aggiornare.")
            Return
        End If

        Dim selectedRow As DataGridViewRow = DataGridViewClients.SelectedRows(0)
        ' The lookup uses the old NOMINATIVO still in the grid cell, before that cell is
        ' overwritten below.
        Dim cl As Client = clientsList.First(Function(c) c.NOMINATIVO = selectedRow.Cells("Nominativo").Value.ToString())

        ' NOMINATIVO is rebuilt and written back into the grid, so the next lookup still finds it.
        cl.NOMINATIVO = TextNome.Text & " " & TextCognome.Text
        ' PUNTEGGIO is taken from the box as well, so the saved score is whatever the box holds at
        ' this moment.
        LeggiCampi(cl)

        ' SetValues fills the cells in column order, which RigaCliente matches.
        selectedRow.SetValues(RigaCliente(cl))

        SalvaClienti()
        ClearTextBoxes()
        MessageBox.Show("Cliente aggiornato con successo.")
    End Sub

    ' DATA_NASCITA is kept as typed (dd/MM/yyyy), PUNTEGGIO as text: main parses both.
    Private Sub LeggiCampi(cl As Client)
        cl.NOME = TextNome.Text
        cl.COGNOME = TextCognome.Text
        cl.TELEFONO = TextTelefono.Text
        cl.CITTA = TextCitta.Text
        cl.EMAIL = TextEmail.Text
        cl.DATA_NASCITA = TextDataNascita.Text
        cl.ALTEZZA = TextAltezza.Text
        cl.PESO = TextPeso.Text
        cl.NOTE_MEDICHE = TextNoteMediche.Text
        cl.PUNTEGGIO = TextPunteggio.Text
    End Sub

    Private Sub btnSalvaClienti_Click(sender As Object, e As EventArgs) Handles btnSalvaClienti.Click
        ' Writes the in-memory list as it stands, without re-reading the file first.
        SalvaClienti()
    End Sub

    ''' <summary>
    ''' Rewrites the whole file from the in-memory list. On failure only a message is shown.
    ''' </summary>
    Private Sub SalvaClienti()
        Try
            ' The file is rewritten from the list read at load, so points that a sale form added
            ' to clients.json in the meantime are replaced by this copy's values.
            ScriviLista("clients.json", clientsList)
            MessageBox.Show("Clienti salvati con successo nel file JSON.")
        Catch ex As Exception
            ' The exception text is not shown here, unlike the save handlers of the other forms.
            MessageBox.Show("Errore durante il salvataggio dei Clienti.")
        End Try
    End Sub

    Private Sub ClearTextBoxes()
        ' Only the boxes are cleared; the grid's selection stays as it was.
        TextNome.Text = ""
        TextCognome.Text = ""
        TextTelefono.Text = ""
        TextCitta.Text = ""
        TextEmail.Text = ""
        TextDataNascita.Text = ""
        TextAltezza.Text = ""
        TextPeso.Text = ""
        TextNoteMediche.Text = ""
        TextPunteggio.Text = ""
    End Sub
End Class
