Imports System.Text
Imports System.IO
Imports System.Windows.Forms
Imports System.Web.Script.Serialization

Public Class gestione_Cabine
    Private cabinsList As New List(Of Cabina)

#Region "AGGIORNA"
    Private Sub btnAggiorna_Click(sender As System.Object, e As System.EventArgs) Handles btnAggiorna.Click

        If DataGridViewCabins.SelectedRows.Count = 0 OrElse DataGridViewCabins.SelectedRows(0).IsNewRow Then
            MessageBox.Show("Seleziona una Cabina da aggiornare.")
            Return
        End If

        ' Effettua la lettura della riga della cabina selezionata
        Dim selectedRow As DataGridViewRow = DataGridViewCabins.SelectedRows(0)
        ' Finds the cabin by the name shown in the grid. First throws if no cabin has that name.
        ' Names stay unique: a new name must be given and must not belong to another cabin.
        Dim cabinToUpdate As Cabina = cabinsList.First(Function(cabin) cabin.NOME = selectedRow.Cells("Nome").Value.ToString())
        If String.IsNullOrWhiteSpace(TextBox1.Text) Then
            MessageBox.Show("Il Nomeè obbligatorio.")
            Return
        End If
        If TextBox1.Text <> cabinToUpdate.NOME AndAlso CheckCabinExists(TextBox1.Text) Then
            MessageBox.Show("Una cabina con questo nome esiste già.")
            Return
        End If

        ' Aggiorna i dati della cabina
        cabinToUpdate.NOME = TextBox1.Text
        cabinToUpdate.NOTE = TextBox2.Text


        ' Aggiorna la riga del DataGridView
        DataGridViewCabins.SelectedRows(0).SetValues(cabinToUpdate.NOME, cabinToUpdate.NOTE)

        ' Salva i cambiamenti nel file JSON
        SalvaCabine()

        ClearTextBoxes()
        MessageBox.Show("Cabina aggiornata con successo.")
    End Sub
#End Region

    Private Sub btnSalvaCabine_Click(sender As System.Object, e As System.EventArgs) Handles btnSalvaCabine.Click
        SalvaCabine()
    End Sub

    Private Sub gestione_Cabine_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        CaricaCabine()

    End Sub

#Region "CARICA CABINE"
    Private Sub CaricaCabine()

        Dim filePath As String = Path.Combine(Application.StartupPath, "cabins.json")

        ' Configura la DataGridView
        DataGridViewCabins.Columns.Clear()
        ' The column names "Nome" and "Note" are the keys read by Cells() in the update and
        ' selection handlers.
        DataGridViewCabins.Columns.Add("Nome", "NOME")
        DataGridViewCabins.Columns.Add("Note", "NOTE")

        ' A missing file only shows a message: cabinsList stays empty, and the columns above
        ' take the first cabin added.
        If Not File.Exists(filePath) Then
            MessageBox.Show("Il file cabins.json non è stato trovato.")
            Return
        End If

        Dim jsonString As String = File.ReadAllText(filePath)


        ' Replaces the whole in-memory list with the file contents.
        cabinsList = DeserializeCabins(jsonString)

        ' Popola la DataGridView con i dati delle cabine
        For Each cabin As Cabina In cabinsList
            Dim rowValues As String() = New String() {cabin.NOME, cabin.NOTE}
            DataGridViewCabins.Rows.Add(rowValues)
        Next

        ' Ridimensiona le colonne per adattarle ai contenuti
        DataGridViewCabins.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.AllCells)
    End Sub
#End Region

#Region "ADD"
    Private Sub btnAddUpdateCabins_Click(sender As System.Object, e As System.EventArgs) Handles btnAddUpdateCabins.Click
        Dim NOME As String = TextBox1.Text
        Dim NOTE As String = TextBox2.Text


        If String.IsNullOrWhiteSpace(NOME) Then
            MessageBox.Show("Il Nomeè obbligatorio.")
            Return
        End If

        ' Uses an exact = comparison against every stored name.
        If CheckCabinExists(NOME) Then
            MessageBox.Show("Una cabina con questo nome esiste già.")
            Return
        End If

        ' Aggiunge cabina al DataGridView e al file JSON
        Dim NewCabina = New Cabina With {.NOME = TextBox1.Text, .NOTE = TextBox2.Text}

        cabinsList.Add(NewCabina)
        DataGridViewCabins.Rows.Add(NewCabina.NOME, NewCabina.NOTE)

        ' Salva cambiamenti su file JSON
        SalvaCabine()

        ClearTextBoxes()
    End Sub

#End Region

#Region "SALVA"
    Private Sub SalvaCabine()
        'Salva cambiamenti su file JSON
        Dim filePath As String = Path.Combine(Application.StartupPath, "cabins.json")
        ' Any serialization or write error shows only a generic message. The in-memory list keeps
        ' its changes either way.
        Try
            Dim jsonString As String = SerializeCabins(cabinsList)
            Dim formattedJson As String = FormatJson(jsonString)
            File.WriteAllText(filePath, formattedJson)
            MessageBox.Show("Cabine salvate con successo nel file JSON.")
        Catch ex As Exception
            MessageBox.Show("Errore durante il salvataggio delle cabine.")
        End Try
    End Sub
#End Region

    Private Sub ClearTextBoxes()
        TextBox1.Text = ""
        TextBox2.Text = ""
    End Sub

    Private Function CheckCabinExists(ByVal nome As String) As Boolean
        Return cabinsList.Any(Function(cabin) cabin.NOME = nome)
    End Function


    Private Sub DataGridViewCabins_SelectionChanged(sender As System.Object, e As System.EventArgs) Handles DataGridViewCabins.SelectionChanged
        ' Controllo che le righe selezionate siano effettivamente presenti
        If DataGridViewCabins.SelectedRows.Count > 0 Then
            ' Ottengo la riga attiva
            Dim selectedRow As DataGridViewRow = DataGridViewCabins.SelectedRows(0)

            ' Popola i TextBox con i valori della riga selezionata. CStr turns the empty cells of the
            ' new row, or a note missing in the file, into empty text.
            TextBox1.Text = CStr(selectedRow.Cells("Nome").Value)
            TextBox2.Text = CStr(selectedRow.Cells("Note").Value)
        End If
    End Sub

    ' Formattazione manuale del JSON prodotto da JavaScriptSerializer
    Private Function FormatJson(ByVal json As String) As String
        Dim result As New StringBuilder()
        Dim indentLevel As Integer = 0
        Dim inQuotes As Boolean = False
        Dim escaped As Boolean = False

        ' Tracks whether we are inside a JSON string, so braces, brackets and commas typed into a
        ' name or note are copied unchanged. A backslash only escapes inside a string, so an
        ' escaped quote does not toggle inQuotes.
        For Each ch As Char In json.ToCharArray()
            If escaped Then
                escaped = False
            ElseIf ch = "\"c Then
                escaped = inQuotes
            ElseIf ch = """"c Then
                inQuotes = Not inQuotes
            End If
            If Not inQuotes Then
                ' Each opening bracket adds 4 spaces of indent. For example,
                ' [{"NOME":"A","NOTE":"b"}] becomes "[", "{" at 4 spaces, each pair at 8 spaces,
                ' "}" at 4 and "]" at 0.
                If ch = "{"c Or ch = "["c Then
                    result.AppendLine(ch)
                    indentLevel += 4
                    result.Append(New String(" "c, indentLevel))
                ElseIf ch = "}"c Or ch = "]"c Then
                    result.AppendLine()
                    indentLevel -= 4
                    result.Append(New String(" "c, indentLevel))
                    result.Append(ch)
                ElseIf ch = ","c Then
                    result.Append(ch)
                    result.AppendLine()
                    result.Append(New String(" "c, indentLevel))
                Else
                    result.Append(ch)
                End If
            Else
                result.Append(ch)
            End If
        Next

        Return result.ToString()
    End Function

    Private Function SerializeCabins(ByVal cabin As List(Of Cabina)) As String
        Dim serializer As JavaScriptSerializer = New JavaScriptSerializer()
        Return serializer.Serialize(cabin)
    End Function

    Private Function DeserializeCabins(ByVal json As String) As List(Of Cabina)
        Dim serializer As JavaScriptSerializer = New JavaScriptSerializer()
        Return serializer.Deserialize(Of List(Of Cabina))(json)
    End Function
End Class
