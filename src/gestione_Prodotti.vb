' Keeps a product catalogue in products.json beside the executable, shown in a grid and edited
' through text boxes and a type combo filled from product_types.json. The productsList field is
' the in-memory copy. Each grid row mirrors one of its entries, and the product name is the key
' between them. Adding or updating changes both the list and the grid, then SalvaProdotti rewrites
' the whole file as indented JSON. Selecting a row copies its values into the editors that the
' update reads back. Export copies the grid into a new Excel workbook through COM interop.
Imports System.Web.Script.Serialization
Imports System.Text
Imports System.Drawing.Printing
Imports System.Drawing.Imaging
Imports Microsoft.Office.Interop
Imports System.IO
Imports System.Runtime.InteropServices

Imports Excel = Microsoft.Office.Interop.Excel

Public Class gestione_Prodotti

    ''' <summary>
    ''' Source of truth for saving; names are kept unique, because the update handler finds an entry
    ''' by the name in the selected row.
    ''' </summary>
    Dim productsList As New List(Of Prodotto)

    ''' <summary>
    ''' Types load first, so the combo already holds its items before any row selection copies a
    ''' type into it.
    ''' </summary>
    Private Sub gestione_Prodotti_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        PopolaComboBoxTipo()
        CaricaProdotti()
    End Sub

    ''' <summary>
    ''' Reads product_types.json as Prodotto objects and uses only each TIPOLOGIA; a duplicate type
    ''' in the file appears twice in the combo.
    ''' </summary>
    Private Sub PopolaComboBoxTipo()
        Dim jsonFilePath As String = IO.Path.Combine(Application.StartupPath, "product_types.json")

        If Not File.Exists(jsonFilePath) Then
            MessageBox.Show("Nessun file 'product_types.json' trovato.")
            Return
        End If

        Dim json As String = File.ReadAllText(jsonFilePath)
        Dim serializer As New JavaScriptSerializer()
        Dim tipologie As List(Of Prodotto) = serializer.Deserialize(Of List(Of Prodotto))(json)

        ComboBoxTipo.Items.Clear()
        For Each tipo As Prodotto In tipologie
            ComboBoxTipo.Items.Add(tipo.TIPOLOGIA)
        Next
    End Sub
    Private Sub CaricaProdotti()
        Dim jsonFilePath As String = IO.Path.Combine(Application.StartupPath, "products.json")

        ' Columns are rebuilt on each call, and their names ("NomeProdotto" and so on) are the
        ' keys the other handlers use to read cells.
        DataGridView1.Columns.Clear()

        DataGridView1.Columns.Add("NomeProdotto", "NOME PRODOTTO")
        DataGridView1.Columns.Add("Tipologia", "TIPOLOGIA")
        DataGridView1.Columns.Add("Prezzo", "PREZZO")
        DataGridView1.Columns.Add("Note", "NOTE")
        DataGridView1.Columns.Add("Punti", "PUNTI")

        ' With no file the list stays empty, and the columns above take the first product added.
        If Not File.Exists(jsonFilePath) Then
            MessageBox.Show("Il file products.json non è stato trovato.")
            Return
        End If

        Dim json As String = File.ReadAllText(jsonFilePath)
        ' Replaces the whole list; the file must hold a JSON array of objects whose keys match
        ' Prodotto's properties.
        productsList = DeserializeProducts(json)

        For Each prod As Prodotto In productsList
            ' Values follow the column order added above.
            Dim row As String() = {prod.NOME_PRODOTTO, prod.TIPOLOGIA, prod.PREZZO, prod.NOTE, prod.PUNTI}
            DataGridView1.Rows.Add(row)
        Next

        For Each column As DataGridViewColumn In DataGridView1.Columns
            column.AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
            DataGridView1.RowTemplate.Height = 30
        Next
    End Sub
    Private Function DeserializeProducts(json As String) As List(Of Prodotto)
        Dim serializer As New JavaScriptSerializer()
        Return serializer.Deserialize(Of List(Of Prodotto))(json)
    End Function

    ''' <summary>
    ''' Validates the name, then appends the product to both the list and the grid, so their orders
    ''' stay aligned, and saves the full list.
    ''' </summary>
    Private Sub btnAddUpdateProducts_Click(sender As Object, e As EventArgs) Handles btnAddUpdateProducts.Click
        Dim nomeProdotto As String = TextNome.Text
        If String.IsNullOrWhiteSpace(nomeProdotto) Then
            MessageBox.Show("Nome Prodotto obbligatorio.")
            Return
        End If

        ' The name is compared as typed, without trimming.
        If CheckProductExists(nomeProdotto) Then
            MessageBox.Show("Un prodotto con questo nome esiste già.")
            Return
        End If

        Dim newProduct As New Prodotto With {
            .NOME_PRODOTTO = nomeProdotto,
            .TIPOLOGIA = CStr(ComboBoxTipo.SelectedItem),
            .PREZZO = TextPrezzo.Text,
            .NOTE = TextNote.Text,
            .PUNTI = TextPunti.Text
        }

        productsList.Add(newProduct)
        DataGridView1.Rows.Add(newProduct.NOME_PRODOTTO, newProduct.TIPOLOGIA, newProduct.PREZZO, newProduct.NOTE, newProduct.PUNTI)

        ' SalvaProdotti reports its own success or failure message.
        SalvaProdotti()
        ClearTextBoxes()
    End Sub

    Private Function CheckProductExists(nomeProdotto As String) As Boolean
        Return productsList.Any(Function(prod) prod.NOME_PRODOTTO = nomeProdotto)
    End Function

    Private Sub ClearTextBoxes()
        TextNome.Text = ""
        ComboBoxTipo.SelectedItem = ""
        TextPrezzo.Text = ""
        TextNote.Text = ""
        TextPunti.Text = ""
    End Sub

    ''' <summary>
    ''' Edits the selected product in place and rejects the change before touching anything if the
    ''' name is blank or taken.
    ''' </summary>
    Private Sub btnAggiorna_Click(sender As Object, e As EventArgs) Handles btnAggiorna.Click
        If DataGridView1.SelectedRows.Count = 0 OrElse DataGridView1.SelectedRows(0).IsNewRow Then
            MessageBox.Show("Seleziona un prodotto da aggiornare.")
            Return
        End If

        Dim selectedRow As DataGridViewRow = DataGridView1.SelectedRows(0)
        ' First throws if no entry has the row's name, so grid names must always match list names.
        Dim prodotto As Prodotto = productsList.First(Function(prod) prod.NOME_PRODOTTO = selectedRow.Cells("NomeProdotto").Value.ToString())
        ' The name stays mandatory and unique, as when adding, so later lookups find this product.
        If String.IsNullOrWhiteSpace(TextNome.Text) Then
            MessageBox.Show("Nome Prodotto obbligatorio.")
            Return
        End If
        ' Keeping the same name skips the check, since the product would otherwise match itself;
        ' renaming "Pane" to an existing "Latte" is refused.
        If TextNome.Text <> prodotto.NOME_PRODOTTO AndAlso CheckProductExists(TextNome.Text) Then
            MessageBox.Show("Un prodotto con questo nome esiste già.")
            Return
        End If

        ' The object inside productsList is mutated, so saving picks up the change without
        ' replacing the list element.
        prodotto.NOME_PRODOTTO = TextNome.Text
        prodotto.TIPOLOGIA = CStr(ComboBoxTipo.SelectedItem)
        prodotto.PREZZO = TextPrezzo.Text
        prodotto.NOTE = TextNote.Text
        prodotto.PUNTI = TextPunti.Text

        selectedRow.SetValues(prodotto.NOME_PRODOTTO, prodotto.TIPOLOGIA, prodotto.PREZZO, prodotto.NOTE, prodotto.PUNTI)

        SalvaProdotti()
        ClearTextBoxes()
        MessageBox.Show("Prodotto aggiornato con successo.")
    End Sub

    Private Sub btnSalvaProdotti_Click(sender As System.Object, e As System.EventArgs) Handles btnSalvaProdotti.Click
        SalvaProdotti()
    End Sub
    ''' <summary>
    ''' Writes the entire list on every save; any exception while serializing or writing is caught
    ''' and shown as a generic error.
    ''' </summary>
    Private Sub SalvaProdotti()
        Dim jsonFilePath As String = IO.Path.Combine(Application.StartupPath, "products.json")
        Try
            Dim json As String = SerializeProducts(productsList)
            Dim formattedJson As String = FormatJson(json)
            File.WriteAllText(jsonFilePath, formattedJson)
            MessageBox.Show("Prodotti salvati con successo nel file JSON.")
        Catch ex As Exception
            MessageBox.Show("Errore durante il salvataggio dei Prodotti.")
        End Try
    End Sub
    Private Function FormatJson(json As String) As String
        Dim sb As New StringBuilder()
        Dim indentLevel As Integer = 0
        Dim inQuotes As Boolean = False
        Dim escaped As Boolean = False

        For Each ch As Char In json.ToCharArray()
            ' Every double quote but an escaped one (\") flips the flag, so brackets and commas
            ' inside string values are copied unchanged rather than treated as structure.
            If ch = """"c AndAlso Not escaped Then inQuotes = Not inQuotes
            ' Only a backslash inside a string that is not itself escaped sets the flag, so in
            ' "a\\" the second backslash clears it and the next quote closes the string.
            escaped = inQuotes AndAlso ch = "\"c AndAlso Not escaped
            If Not inQuotes Then
                If ch = "{"c Or ch = "["c Then
                    sb.AppendLine(ch)
                    indentLevel += 4
                    sb.Append(New String(" "c, indentLevel))
                ElseIf ch = "}"c Or ch = "]"c Then
                    sb.AppendLine()
                    indentLevel -= 4
                    sb.Append(New String(" "c, indentLevel))
                    sb.Append(ch)
                ElseIf ch = ","c Then
                    sb.Append(ch)
                    sb.AppendLine()
                    sb.Append(New String(" "c, indentLevel))
                Else
                    sb.Append(ch)
                End If
            Else
                sb.Append(ch)
            End If
        Next

        Return sb.ToString()
    End Function
    ''' <summary>
    ''' The serializer emits no whitespace, so FormatJson only has to handle structural characters.
    ''' </summary>
    Private Function SerializeProducts(prodList As List(Of Prodotto)) As String
        Dim serializer As New JavaScriptSerializer()
        Return serializer.Serialize(prodList)
    End Function
    ''' <summary>
    ''' Fills the editors from the first selected row, reading cells by column name.
    ''' </summary>
    Private Sub DataGridView1_SelectionChanged(sender As Object, e As EventArgs) Handles DataGridView1.SelectionChanged
        If DataGridView1.SelectedRows.Count > 0 Then
            Dim selectedRow As DataGridViewRow = DataGridView1.SelectedRows(0)

            ' CStr gives empty text for the new row's cells and for a field missing in the file.
            TextNome.Text = CStr(selectedRow.Cells("NomeProdotto").Value)
            ComboBoxTipo.SelectedItem = CStr(selectedRow.Cells("Tipologia").Value)
            TextPrezzo.Text = CStr(selectedRow.Cells("Prezzo").Value)
            TextNote.Text = CStr(selectedRow.Cells("Note").Value)
            TextPunti.Text = CStr(selectedRow.Cells("Punti").Value)

        End If
    End Sub

    ''' <summary>
    ''' Row 1 of the sheet holds the headers and the data starts at row 2; Excel cells are 1-based,
    ''' hence the +1 on both indexes.
    ''' </summary>
    Private Sub EsportaInExcel()
        ' Crea una nuova istanza dell'applicazione Excel
        Dim excelApp As New Microsoft.Office.Interop.Excel.Application()
        Dim excelWorkbook As Microsoft.Office.Interop.Excel.Workbook = excelApp.Workbooks.Add()
        Dim excelWorksheet As Microsoft.Office.Interop.Excel.Worksheet = excelWorkbook.Worksheets(1)

        ' Excel is closed and released in the Finally, also when the dialog is cancelled or
        ' filling the cells fails.
        Try
            ' Esporta le intestazioni delle colonne
            For colIndex As Integer = 0 To DataGridView1.Columns.Count - 1
                excelWorksheet.Cells(1, colIndex + 1) = DataGridView1.Columns(colIndex).HeaderText
            Next

            ' Esporta i dati delle righe
            For rowIndex As Integer = 0 To DataGridView1.Rows.Count - 1
                ' Like the header loop above, the data rows cover every column, PUNTI included.
                For colIndex As Integer = 0 To DataGridView1.Columns.Count - 1
                    ' Grid row 0 goes to sheet row 2, so grid row n lands on sheet row n + 2.
                    excelWorksheet.Cells(rowIndex + 2, colIndex + 1) = DataGridView1.Rows(rowIndex).Cells(colIndex).Value
                Next
            Next

            ' Crea una finestra di dialogo per il salvataggio del file
            Dim saveFileDialog As New SaveFileDialog()
            saveFileDialog.Filter = "Excel files (*.xls)|*.xls|Excel files (*.xlsx)|*.xlsx"
            saveFileDialog.Title = "Salva il file Excel"

            ' Nothing is written if the dialog is cancelled, and the workbook is still closed in
            ' the Finally.
            If saveFileDialog.ShowDialog() = DialogResult.OK Then
                ' Salva il file nella posizione scelta
                excelWorkbook.SaveAs(saveFileDialog.FileName)
                MessageBox.Show("Esportazione completata con successo!", "Successo", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            MessageBox.Show("Errore durante il salvataggio del file: " & ex.Message, "Errore", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Chiudi e rilascia le risorse
            excelWorkbook.Close()
            excelApp.Quit()
            ReleaseObject(excelWorksheet)
            ReleaseObject(excelWorkbook)
            ReleaseObject(excelApp)
        End Try
    End Sub

    ' Funzione per rilasciare le risorse
    Private Sub ReleaseObject(ByVal obj As Object)
        Try
            Marshal.ReleaseComObject(obj)
            obj = Nothing
        Catch ex As Exception
            obj = Nothing
        Finally
            GC.Collect()
        End Try
    End Sub

    ''' <summary>
    ''' Export reads the grid, not productsList, so it copies exactly the rows currently shown.
    ''' </summary>
    Private Sub btnExport_Click(sender As Object, e As EventArgs) Handles btnExport.Click
        EsportaInExcel()
    End Sub
End Class
