' Keeps a list of operators in an operators.json file beside the executable and lets a form show,
' add, edit and save them through a grid and a set of text boxes. On load the file is deserialized
' into an in-memory list and mirrored into the grid row by row. Selecting a row copies its cells
' into the text boxes. The add and update handlers validate the boxes, change the list and the
' grid together, then rewrite the whole file through the serializer and an indenting pass.
' NOMINATIVO, built as name, space and surname, acts together with RUOLO as the key for duplicates
' and for finding a row's operator.
Imports System.Text
Imports System.Web.Script.Serialization

Public Class gestione_Operatori

    ''' <summary>
    ''' The in-memory list is what gets written to disk, and the grid only displays it. Loading
    ''' replaces it with the deserialized list, and the add and update handlers change it before
    ''' saving.
    ''' </summary>
    Private operatorsList As New List(Of Operatore)

    Private Sub gestione_Operatori_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        CaricaOperatori()
    End Sub

    ''' <summary>
    ''' The column names given here, not the header texts, are the keys the other handlers pass to
    ''' Cells(...).
    ''' </summary>
    Private Sub CaricaOperatori()
        Dim jsonPath As String = IO.Path.Combine(Application.StartupPath, "operators.json")

        DataGridViewOperators.Columns.Clear()
        DataGridViewOperators.Columns.Add("Nominativo", "NOMINATIVO")
        DataGridViewOperators.Columns.Add("Nome", "NOME")
        DataGridViewOperators.Columns.Add("Cognome", "COGNOME")
        DataGridViewOperators.Columns.Add("Telefono", "TELEFONO")
        DataGridViewOperators.Columns.Add("Ruolo", "RUOLO")
        DataGridViewOperators.Columns.Add("DataAssunzione", "DATA ASSUNZIONE")
        DataGridViewOperators.Columns.Add("DataScadenza", "DATA SCADENZA")
        DataGridViewOperators.Columns.Add("Note", "NOTE")

        ' With no file, the list stays empty and the columns above take the first operator added.
        If Not IO.File.Exists(jsonPath) Then
            MessageBox.Show("Il file operators.json non è stato trovato.")
            Return
        End If

        Dim json As String = IO.File.ReadAllText(jsonPath)
        ' Any exception from reading or parsing the file is not caught here and leaves the Load
        ' handler.
        operatorsList = DeserializeOperators(json)

        For Each op In operatorsList
            ' The value order must match the column order above. The rows built in the add and
            ' update handlers follow the same order. The serializer reads dates back in UTC, so they
            ' are shown in local time, as they were typed.
            Dim row As String() = New String() {
            op.NOMINATIVO, op.NOME, op.COGNOME, op.TELEFONO, op.RUOLO,
            op.DATA_ASSUNZIONE.ToLocalTime().ToString("dd/MM/yyyy"),
            op.DATA_SCADENZA.ToLocalTime().ToString("dd/MM/yyyy"),
            op.NOTE
        }
            DataGridViewOperators.Rows.Add(row)
        Next
    End Sub

    Private Sub DataGridViewOperators_SelectionChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DataGridViewOperators.SelectionChanged
        ' The grid's placeholder new row has empty cell values, and calling ToString on them would
        ' fail. CStr gives empty text for a field missing in the file.
        If DataGridViewOperators.SelectedRows.Count > 0 AndAlso Not DataGridViewOperators.SelectedRows(0).IsNewRow Then
            ' NOMINATIVO is not copied into a box, because the add and update handlers rebuild it
            ' from name and surname.
            Dim selectedRow As DataGridViewRow = DataGridViewOperators.SelectedRows(0)

            ' Popola le caselle di testo con i dati dell'Operatore selezionato
            TextNome.Text = CStr(selectedRow.Cells("Nome").Value)
            TextCognome.Text = CStr(selectedRow.Cells("Cognome").Value)
            TextTelefono.Text = CStr(selectedRow.Cells("Telefono").Value)
            TextRuolo.Text = CStr(selectedRow.Cells("Ruolo").Value)
            TextDataAssunzione.Text = CStr(selectedRow.Cells("DataAssunzione").Value)
            TextDataScadenza.Text = CStr(selectedRow.Cells("DataScadenza").Value)
            TextNote.Text = CStr(selectedRow.Cells("Note").Value)
        End If
    End Sub

    ''' <summary>
    ''' A new operator is accepted only if name, surname and role are non-blank, both dates parse,
    ''' and no operator has the same NOMINATIVO and RUOLO. Each refusal shows a message and leaves
    ''' the boxes filled for correction.
    ''' </summary>
    Private Sub btnAddUpdateOperators_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddUpdateOperators.Click
        ' Name and surname are checked each on its own, since the joining space would let
        ' "Mario" with an empty surname pass as "Mario ".
        Dim nominativo As String = TextNome.Text & " " & TextCognome.Text
        Dim ruolo As String = TextRuolo.Text

        If String.IsNullOrWhiteSpace(TextNome.Text) OrElse String.IsNullOrWhiteSpace(TextCognome.Text) OrElse String.IsNullOrWhiteSpace(ruolo) Then
            MessageBox.Show("Nome, cognome e ruolo sono obbligatori.")
            Return
        End If
        Dim dataAssunzione, dataScadenza As DateTime
        ' TryParse uses the current culture, so the dd/MM/yyyy text that selecting a row puts in
        ' the boxes parses back to the same day only where that culture reads the day before the
        ' month.
        If Not DateTime.TryParse(TextDataAssunzione.Text, dataAssunzione) OrElse Not DateTime.TryParse(TextDataScadenza.Text, dataScadenza) Then
            MessageBox.Show("Date di assunzione e scadenza non valide.")
            Return
        End If

        If CheckOperatorExists(nominativo, ruolo) Then
            MessageBox.Show("Un Operatore con questo nome e ruolo esiste già.")
        Else
            Dim newOp As New Operatore With {
            .NOMINATIVO = nominativo,
            .NOME = TextNome.Text,
            .COGNOME = TextCognome.Text,
            .TELEFONO = TextTelefono.Text,
            .RUOLO = TextRuolo.Text,
            .DATA_ASSUNZIONE = dataAssunzione,
            .DATA_SCADENZA = dataScadenza,
            .NOTE = TextNote.Text
        }
            operatorsList.Add(newOp)

            ' Dates go in without ToLocalTime because they are still the local values just parsed,
            ' not ones read back from the file.
            DataGridViewOperators.Rows.Add(newOp.NOMINATIVO, newOp.NOME, newOp.COGNOME, newOp.TELEFONO, newOp.RUOLO, newOp.DATA_ASSUNZIONE.ToString("dd/MM/yyyy"), newOp.DATA_SCADENZA.ToString("dd/MM/yyyy"), newOp.NOTE)
            ' The whole list is rewritten on every add, and SalvaOperatori shows its own success
            ' or error message.
            SalvaOperatori()
            ClearTextBoxes()
        End If
    End Sub

    ''' <summary>
    ''' A match needs both values equal as stored, so the same NOMINATIVO with another role counts
    ''' as a different operator.
    ''' </summary>
    Private Function CheckOperatorExists(nominativo As String, ruolo As String) As Boolean
        Return operatorsList.Any(Function(op) op.NOMINATIVO = nominativo AndAlso op.RUOLO = ruolo)
    End Function

    Private Sub btnAggiorna_Click(sender As Object, e As EventArgs) Handles btnAggiorna.Click
        If DataGridViewOperators.SelectedRows.Count = 0 OrElse DataGridViewOperators.SelectedRows(0).IsNewRow Then
            MessageBox.Show("Seleziona un Operatore da aggiornare.")
            Return
        End If

        Dim selectedRow As DataGridViewRow = DataGridViewOperators.SelectedRows(0)
        ' The match uses NOMINATIVO and RUOLO, the pair that adding keeps unique, so among
        ' same-named operators the one with the row's role is taken. If no operator matches, First
        ' throws InvalidOperationException.
        Dim op As Operatore = operatorsList.First(Function(o) o.NOMINATIVO = selectedRow.Cells("Nominativo").Value.ToString() AndAlso o.RUOLO = CStr(selectedRow.Cells("Ruolo").Value))

        ' Everything is checked before a field changes, so a refused update leaves the operator
        ' as it was.
        Dim nominativo As String = TextNome.Text & " " & TextCognome.Text
        If String.IsNullOrWhiteSpace(TextNome.Text) OrElse String.IsNullOrWhiteSpace(TextCognome.Text) OrElse String.IsNullOrWhiteSpace(TextRuolo.Text) Then
            MessageBox.Show("Nome, cognome e ruolo sono obbligatori.")
            Return
        End If
        ' The duplicate check runs only when the key changes. Otherwise the operator being edited
        ' would match itself, and every update that keeps name and role would be refused.
        If (nominativo <> op.NOMINATIVO OrElse TextRuolo.Text <> op.RUOLO) AndAlso CheckOperatorExists(nominativo, TextRuolo.Text) Then
            MessageBox.Show("Un Operatore con questo nome e ruolo esiste già.")
            Return
        End If
        Dim dataAssunzione, dataScadenza As DateTime
        If Not DateTime.TryParse(TextDataAssunzione.Text, dataAssunzione) OrElse Not DateTime.TryParse(TextDataScadenza.Text, dataScadenza) Then
            MessageBox.Show("Date di assunzione e scadenza non valide.")
            Return
        End If

        ' The operator is changed in place inside the list, so nothing needs reinserting before
        ' saving.
        op.NOMINATIVO = nominativo

        op.NOME = TextNome.Text
        op.COGNOME = TextCognome.Text
        op.TELEFONO = TextTelefono.Text
        op.RUOLO = TextRuolo.Text
        op.DATA_ASSUNZIONE = dataAssunzione
        op.DATA_SCADENZA = dataScadenza
        op.NOTE = TextNote.Text

        ' SetValues fills cells in column order, so the values follow the layout set in
        ' CaricaOperatori. The row is edited in place and keeps its position.
        selectedRow.SetValues(op.NOMINATIVO, op.NOME, op.COGNOME, op.TELEFONO, op.RUOLO, op.DATA_ASSUNZIONE.ToString("dd/MM/yyyy"), op.DATA_SCADENZA.ToString("dd/MM/yyyy"), op.NOTE)

        SalvaOperatori()
        ClearTextBoxes()
        MessageBox.Show("Operatore aggiornato con successo.")
    End Sub

    ''' <summary>
    ''' Saves the list as it stands, the same write that add and update perform after each change.
    ''' </summary>
    Private Sub btnSalvaOperatori_Click(sender As System.Object, e As System.EventArgs) Handles btnSalvaOperatori.Click
        SalvaOperatori()
    End Sub

    ''' <summary>
    ''' Indents compact JSON by scanning characters. Outside strings, an opening brace or bracket
    ''' starts a new line four spaces deeper, and a closing one goes on a new line four spaces
    ''' shallower. A comma breaks the line at the current depth. For example {"a":1,"b":[2]} becomes
    ''' six lines indented 0, 4, 4, 8, 4 and 0 spaces: the brace, "a":1, then "b":[, then 2, then ],
    ''' then }. An empty [] still spans three lines.
    ''' </summary>
    Private Function FormatJson(json As String) As String
        Dim indentedJson As New StringBuilder()
        Dim indentLevel As Integer = 0
        Dim inQuotes As Boolean = False
        Dim escaped As Boolean = False
        For Each c As Char In json.ToCharArray()
            ' Inside a string a backslash marks the next character as escaped, so an escaped quote
            ' does not toggle inQuotes and end the string early. The serializer's \/Date(...)\/
            ' form contains such backslashes.
            If inQuotes AndAlso escaped Then
                escaped = False
            ElseIf inQuotes AndAlso c = "\"c Then
                escaped = True
            ElseIf c = ControlChars.Quote Then
                inQuotes = Not inQuotes
            End If
            ' Characters inside strings go out unchanged, including the opening quote, so braces
            ' or commas typed in a note never add line breaks.
            If Not inQuotes Then
                If c = "{"c Or c = "["c Then
                    indentedJson.AppendLine(c)
                    indentLevel += 4
                    indentedJson.Append(New String(" "c, indentLevel))
                ElseIf c = "}"c Or c = "]"c Then
                    indentedJson.AppendLine()
                    indentLevel -= 4
                    indentedJson.Append(New String(" "c, indentLevel))
                    indentedJson.Append(c)
                ElseIf c = ","c Then
                    indentedJson.Append(c)
                    indentedJson.AppendLine()
                    indentedJson.Append(New String(" "c, indentLevel))
                Else
                    indentedJson.Append(c)
                End If
            Else
                indentedJson.Append(c)
            End If
        Next
        Return indentedJson.ToString()
    End Function

    Private Sub SalvaOperatori()
        Dim jsonPath As String = IO.Path.Combine(Application.StartupPath, "operators.json")
        ' Failures in serializing, indenting or writing are all caught here and shown as one
        ' generic message. The calling handler still goes on to clear the boxes.
        Try
            Dim json As String = SerializeOperators(operatorsList)
            Dim indentedJson As String = FormatJson(json)
            ' WriteAllText replaces the whole file with the current list.
            IO.File.WriteAllText(jsonPath, indentedJson)
            MessageBox.Show("Operatori salvati con successo nel file JSON.")
        Catch ex As Exception
            MessageBox.Show("Errore durante il salvataggio degli Operatori.")
        End Try
    End Sub

    ''' <summary>
    ''' JavaScriptSerializer writes public properties and encodes each DateTime as
    ''' \/Date(milliseconds)\/ counted in UTC, which is why loading converts dates back to local
    ''' time.
    ''' </summary>
    Private Function SerializeOperators(ops As List(Of Operatore)) As String
        Dim serializer As New JavaScriptSerializer()
        Return serializer.Serialize(ops)
    End Function

    Private Function DeserializeOperators(json As String) As List(Of Operatore)
        Dim serializer As New JavaScriptSerializer()
        Return serializer.Deserialize(Of List(Of Operatore))(json)
    End Function

    ''' <summary>
    ''' Called only after a successful add or update, so refused input stays in the boxes.
    ''' </summary>
    Private Sub ClearTextBoxes()
        TextNome.Text = ""
        TextCognome.Text = ""
        TextTelefono.Text = ""
        TextRuolo.Text = ""
        TextDataAssunzione.Text = ""
        TextDataScadenza.Text = ""
        TextNote.Text = ""
    End Sub
End Class
