' Keeps a list of treatments in treatments.json in the application folder and shows it in a grid.
' On load the grid columns are rebuilt, the file is read with JavaScriptSerializer and each
' treatment becomes one row. The list and the grid are kept in step by hand: adding appends to
' both, and updating edits the list object found by name and overwrites the selected row. Every
' change rewrites the whole file from the list after re-indenting the serializer's compact output.
' Selecting a row copies its cells into the text boxes that the add and update buttons read, and
' names act as the key throughout.
Imports System.IO
Imports System.Web.Script.Serialization
Imports System.Text

Public Class gestione_Trattamenti

    ''' <summary>
    ''' Loading, adding, updating and saving all share this list. Saving writes this list, not the
    ''' grid, so a change shown only in the grid would not be saved.
    ''' </summary>
    Private treatmentsList As New List(Of Trattamento)
    
    Private Sub gestione_Trattamenti_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        CaricaTrattamenti()
    End Sub

    Private Sub CaricaTrattamenti()
        Dim filePath As String = Path.Combine(Application.StartupPath, "treatments.json")

        ' Pulisce le righe esistenti prima di aggiungere quelle nuove
        DataGridViewTreatment.Columns.Clear()

        ' Imposta le colonne del DataGridView
        DataGridViewTreatment.Columns.Add("NomeTrattamento", "NOME TRATTAMENTO")
        DataGridViewTreatment.Columns.Add("Durata", "DURATA")
        DataGridViewTreatment.Columns.Add("Prezzo", "PREZZO")
        DataGridViewTreatment.Columns.Add("Note", "NOTE")
        DataGridViewTreatment.Columns.Add("Punti", "PUNTI")

        ' With no file the list stays empty, and the columns above take the first treatment added.
        If Not File.Exists(filePath) Then
            MessageBox.Show("Il file treatments.json non è stato trovato.")
            Return
        End If

        Dim json As String = File.ReadAllText(filePath)

        ' Deserializza il file JSON
        treatmentsList = DeserializeTreatments(json)

        ' Rows.Add fills cells by position, so the values follow the order in which the columns
        ' were added above.
        For Each trt As Trattamento In treatmentsList
            Dim row As String() = New String() {trt.NOME_TRATTAMENTO, trt.DURATA, trt.PREZZO, trt.NOTE, trt.PUNTI}
            DataGridViewTreatment.Rows.Add(row)
        Next
    End Sub

    Private Function DeserializeTreatments(json As String) As List(Of Trattamento)
        Dim serializer As New JavaScriptSerializer()
        ' Malformed JSON makes Deserialize throw, and the load does not catch it.
        Return serializer.Deserialize(Of List(Of Trattamento))(json)
    End Function

    Private Sub btnAddUpdateTreatments_Click(sender As Object, e As EventArgs) Handles btnAddUpdateTreatments.Click
        Dim nomeTrattamento As String = TextNome.Text
        If String.IsNullOrWhiteSpace(nomeTrattamento) Then
            MessageBox.Show("Nome Trattamento obbligatorio.")
            Return
        End If
        ' A name already in the list stops the add, so the same name cannot be entered twice. The
        ' match is CheckTreatmentExists' = comparison on the name.
        Dim trtExist As Boolean = CheckTreatmentExists(nomeTrattamento)
        If trtExist Then
            MessageBox.Show("Un trattamento con questo nome esiste già.")
            Return
        End If
        Dim newTrt As New Trattamento With {
            .NOME_TRATTAMENTO = nomeTrattamento,
            .DURATA = TextDurata.Text,
            .PREZZO = TextPrezzo.Text,
            .NOTE = TextNote.Text,
            .PUNTI = TextPunti.Text
        }

        ' The object goes into the list before saving, because SalvaTrattamenti serializes the
        ' list.
        treatmentsList.Add(newTrt)
        DataGridViewTreatment.Rows.Add(newTrt.NOME_TRATTAMENTO, newTrt.DURATA, newTrt.PREZZO, newTrt.NOTE, newTrt.PUNTI)

        SalvaTrattamenti()
        ClearTextBoxes()

    End Sub

    Private Function CheckTreatmentExists(nomeTrattamento As String) As Boolean
        Return treatmentsList.Any(Function(trt) trt.NOME_TRATTAMENTO = nomeTrattamento)
    End Function

    Private Sub ClearTextBoxes()
        TextNome.Text = ""
        TextDurata.Text = ""
        TextPrezzo.Text = ""
        TextNote.Text = ""
        TextPunti.Text = ""

    End Sub

    Private Sub btnAggiorna_Click(sender As Object, e As EventArgs) Handles btnAggiorna.Click
        If DataGridViewTreatment.SelectedRows.Count = 0 OrElse DataGridViewTreatment.SelectedRows(0).IsNewRow Then
            MessageBox.Show("Seleziona un Trattamento da aggiornare.")
            Return
        End If

        Dim selectedRow As DataGridViewRow = DataGridViewTreatment.SelectedRows(0)
        ' The row's name cell is matched back to its list object, which works only while names are
        ' unique. First throws if no treatment has that name.
        Dim selectedTrt As Trattamento = treatmentsList.First(Function(trt) trt.NOME_TRATTAMENTO = selectedRow.Cells("NomeTrattamento").Value.ToString())
        ' The name stays mandatory and unique, as when adding, so later lookups find this treatment.
        If String.IsNullOrWhiteSpace(TextNome.Text) Then
            MessageBox.Show("Nome Trattamento obbligatorio.")
            Return
        End If
        ' Keeping the current name passes. Renaming "A" to "B" is refused only when another
        ' treatment is already called "B".
        If TextNome.Text <> selectedTrt.NOME_TRATTAMENTO AndAlso CheckTreatmentExists(TextNome.Text) Then
            MessageBox.Show("Un trattamento con questo nome esiste già.")
            Return
        End If

        ' The object is changed in place inside treatmentsList, so the following save writes the
        ' new values without replacing any list entry.
        selectedTrt.NOME_TRATTAMENTO = TextNome.Text
        selectedTrt.DURATA = TextDurata.Text
        selectedTrt.PREZZO = TextPrezzo.Text
        selectedTrt.NOTE = TextNote.Text
        selectedTrt.PUNTI = TextPunti.Text

        ' SetValues also fills cells by position, in the column order set when loading.
        selectedRow.SetValues(selectedTrt.NOME_TRATTAMENTO, selectedTrt.DURATA, selectedTrt.PREZZO, selectedTrt.NOTE, selectedTrt.PUNTI)
        SalvaTrattamenti()

        ClearTextBoxes()
        MessageBox.Show("Trattamento aggiornato con successo.")
    End Sub

    Private Sub btnSalvaTrattamenti_Click(sender As System.Object, e As System.EventArgs) Handles btnSalvaTrattamenti.Click
        SalvaTrattamenti()
    End Sub


    ''' <summary>
    ''' Adds four spaces of indent per nesting level outside strings. For example,
    ''' [{"a":"1","b":"2"}] becomes "[" on one line, "{" indented 4, each pair indented 8 on its own
    ''' line, "}" at 4 and "]" at 0. An empty [] becomes "[", a line of four spaces, then "]".
    ''' </summary>
    Private Function FormatJson(ByVal json As String) As String
        Dim stringBuilder As New StringBuilder()
        Dim indentLevel As Integer = 0
        Dim inString As Boolean = False
        Dim escaped As Boolean = False

        For Each c As Char In json.ToCharArray()
            ' Every quote but an escaped one (\") flips inString, so braces, brackets and commas
            ' inside text values are copied unchanged.
            If c = """"c AndAlso Not escaped Then
                inString = Not inString
            End If
            ' Only a backslash inside a string that is not itself escaped sets this, so in "a\\"
            ' the second backslash clears it and the following quote still closes the string.
            escaped = inString AndAlso c = "\"c AndAlso Not escaped

            If Not inString Then
                If c = "{"c Or c = "["c Then
                    stringBuilder.AppendLine(c)
                    indentLevel += 4
                    stringBuilder.Append(New String(" "c, indentLevel))
                ElseIf c = "}"c Or c = "]"c Then
                    stringBuilder.AppendLine()
                    ' Each closing bracket undoes the +4 of its opening one, so balanced input
                    ' returns to indent 0.
                    indentLevel -= 4
                    stringBuilder.Append(New String(" "c, indentLevel))
                    stringBuilder.Append(c)
                ElseIf c = ","c Then
                    stringBuilder.Append(c)
                    stringBuilder.AppendLine()
                    stringBuilder.Append(New String(" "c, indentLevel))
                Else
                    stringBuilder.Append(c)
                End If
            Else
                stringBuilder.Append(c)
            End If
        Next

        Return stringBuilder.ToString()
    End Function

    ''' <summary>
    ''' The list is serialized, formatted and written in that order. An error in any step is shown
    ''' in a message and not rethrown, and the in-memory list keeps its edits.
    ''' </summary>
    Private Sub SalvaTrattamenti()
        Dim filePath As String = Path.Combine(Application.StartupPath, "treatments.json")
        Try
            Dim json As String = SerializeTreatments(treatmentsList)
            Dim formattedJson As String = FormatJson(json)
            ' WriteAllText replaces the file's whole content each time.
            File.WriteAllText(filePath, formattedJson)
            MessageBox.Show("Trattamenti salvati con successo nel file JSON.")
        Catch ex As Exception
            MessageBox.Show("Errore durante il salvataggio dei Trattamenti: " & ex.Message)
        End Try
    End Sub

    Private Function SerializeTreatments(trtList As List(Of Trattamento)) As String
        Dim serializer As New JavaScriptSerializer()
        Return serializer.Serialize(trtList)
    End Function


    ''' <summary>
    ''' The update button reads these text boxes, so they must be filled from the row that is still
    ''' selected when it is clicked.
    ''' </summary>
    Private Sub DataGridViewTreatment_SelectionChanged(sender As Object, e As EventArgs) Handles DataGridViewTreatment.SelectionChanged
        ' Skips the grid's placeholder row, whose cell values are Nothing. CStr gives empty text for
        ' a field missing in the file.
        If DataGridViewTreatment.SelectedRows.Count > 0 AndAlso Not DataGridViewTreatment.SelectedRows(0).IsNewRow Then
            Dim selectedRow As DataGridViewRow = DataGridViewTreatment.SelectedRows(0)

            TextNome.Text = CStr(selectedRow.Cells("NomeTrattamento").Value)
            TextDurata.Text = CStr(selectedRow.Cells("Durata").Value)
            TextPrezzo.Text = CStr(selectedRow.Cells("Prezzo").Value)
            TextNote.Text = CStr(selectedRow.Cells("Note").Value)
            TextPunti.Text = CStr(selectedRow.Cells("Punti").Value)
        End If
    End Sub
End Class
