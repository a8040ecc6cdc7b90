' Shows one client's packages from a JSON file beside the executable and lets the user deduct one
' session from a selected package. The constructor fills the two name boxes before loading,
' because loading builds the client key from them. Loading fills the shared pacchetti list and the
' grid. The click handler reads the selected grid row, updates the matching item in that list,
' redraws the grid and writes the whole list back, so other clients' records stay in the file.
Imports System.IO
Imports System.Web.Script.Serialization
Imports System.ComponentModel
Imports System.Text

Public Class pacchettiCliente
    ''' <summary>
    ''' Holds every package read from the file, for all clients; this is the list saved back after a
    ''' change.
    ''' </summary>
    Dim pacchetti As List(Of Pacchetto)
    ''' <summary>
    ''' First and last name joined by one space, so "A" and "B" give "A B"; it must equal CLIENTE
    ''' exactly for a package to appear.
    ''' </summary>
    Dim nominativo As String
    Dim filePath As String = Path.Combine(Application.StartupPath, "situazione_pacchetti.json")

    Public Sub New(nome As String, cognome As String)
        InitializeComponent()
        TextBox1.Text = nome
        TextBox2.Text = cognome
        ' Must follow the two TextBox assignments, since loading reads the names from them.
        CaricaPacchettiDaJson()
    End Sub

    Private Function SerializePackages(pkgList As List(Of Pacchetto)) As String
        Dim serializer As New JavaScriptSerializer()
        Return serializer.Serialize(pkgList)
    End Function

    ''' <summary>
    ''' Tracks whether it is inside a quoted string; outside, braces and brackets open or close a
    ''' level of four spaces and commas start a new line. For {"a":1} it yields "{", then "
    ''' "a":1", then "}" on three lines.
    ''' </summary>
    Private Function FormatJson(json As String) As String
        Dim stringBuilder As New StringBuilder()
        Dim indentationLevel As Integer = 0
        Dim inQuotes As Boolean = False

        For Each c As Char In json
            If c = """"c Then
                inQuotes = Not inQuotes
            End If

            If Not inQuotes Then
                If c = "{"c Or c = "["c Then
                    stringBuilder.AppendLine(c)
                    indentationLevel += 4
                    stringBuilder.Append(New String(" "c, indentationLevel))
                ElseIf c = "}"c Or c = "]"c Then
                    stringBuilder.AppendLine()
                    indentationLevel -= 4
                    stringBuilder.Append(New String(" "c, indentationLevel))
                    stringBuilder.Append(c)
                ElseIf c = ","c Then
                    stringBuilder.Append(c)
                    stringBuilder.AppendLine()
                    stringBuilder.Append(New String(" "c, indentationLevel))
                Else
                    stringBuilder.Append(c)
                End If
            Else
                stringBuilder.Append(c)
            End If
        Next

        Return stringBuilder.ToString()
    End Function

    Private Function ConvertToDateTime(dateString As String) As DateTime
        Dim parsedDate As DateTime

        ' Day-first text is tried first, so "05/03" parts mean day 5, month 3; anything else falls
        ' back to the current culture's parsing, and a string neither accepts throws
        ' FormatException.
        If DateTime.TryParseExact(dateString, "dd/MM/yyyy", Nothing, Globalization.DateTimeStyles.None, parsedDate) Then
            Return parsedDate
        ElseIf DateTime.TryParse(dateString, parsedDate) Then
            Return parsedDate
        Else
            Throw New FormatException("La data  non è valida.")
        End If
    End Function

    Private Sub CaricaPacchettiDaJson()
        nominativo = TextBox1.Text + " " + TextBox2.Text

        ' Columns are rebuilt on each load; their names are the keys the click handler and the
        ' sort use to find cells.
        DataGridView1.Columns.Clear()
        DataGridView1.Columns.Add("id", "ID")
        DataGridView1.Columns.Add("nomePacchetto", "NOME PACCHETTO")
        DataGridView1.Columns.Add("cliente", "CLIENTE")
        DataGridView1.Columns.Add("seduteMancanti", "SEDUTE MANCANTI")
        DataGridView1.Columns.Add("data", "DATA")

        For Each column As DataGridViewColumn In DataGridView1.Columns
            column.AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
        Next

        If File.Exists(filePath) Then
            Dim json As String = File.ReadAllText(filePath)

            ' An empty file gives an empty list, so the grid stays empty and later saves start
            ' from nothing.
            If String.IsNullOrEmpty(json) Then
                MessageBox.Show("Il file JSON è vuoto.")
                pacchetti = New List(Of Pacchetto)()
            Else
                Try
                    Dim serializer As New JavaScriptSerializer()
                    pacchetti = serializer.Deserialize(Of List(Of Pacchetto))(json)

                    ' Each date is turned to text and parsed again; one failure lands in the
                    ' Catch, which discards every package, not just the bad one.
                    For Each pacchetto In pacchetti
                        pacchetto.DATA = ConvertToDateTime(pacchetto.DATA.ToString())
                    Next

                Catch ex As Exception
                    MessageBox.Show("Errore nella deserializzazione del JSON: " & ex.Message)
                    pacchetti = New List(Of Pacchetto)()
                End Try
            End If

            If pacchetti IsNot Nothing Then
                For Each pacchetto As Pacchetto In pacchetti
                    ' Only packages whose client matches the key are shown, but all stay in
                    ' pacchetti.
                    If pacchetto.CLIENTE = nominativo Then
                        DataGridView1.Rows.Add(pacchetto.ID_PACCHETTO, pacchetto.NOME_PACCHETTO, pacchetto.CLIENTE, pacchetto.SEDUTE_MANCANTI, pacchetto.DATA.ToString("dd/MM/yyyy"))
                    End If
                Next

                DataGridView1.Sort(DataGridView1.Columns("id"), ListSortDirection.Ascending)
            Else
                MessageBox.Show("Nessun pacchetto trovato per il cliente selezionato.")
            End If
        Else
            MessageBox.Show("Il file 'situazione_pacchetti.json' non esiste.")
        End If
    End Sub
    Private Sub btnScalaSeduta_Click(sender As Object, e As EventArgs) Handles btnScalaSeduta.Click
        If DataGridView1.SelectedRows.Count = 0 Then
            MessageBox.Show("Selezionare prima una riga dalla DataGridView.")
            Exit Sub
        End If

        ' Values come from the first selected row's cells, so they reflect the grid as last drawn.
        Dim idPacchetto As String = DataGridView1.SelectedRows(0).Cells("id").Value.ToString()
        Dim nomePacchetto As String = DataGridView1.SelectedRows(0).Cells("nomePacchetto").Value.ToString()
        Dim cliente As String = DataGridView1.SelectedRows(0).Cells("cliente").Value.ToString()
        Dim seduteMancanti As Integer = Convert.ToInt32(DataGridView1.SelectedRows(0).Cells("seduteMancanti").Value)
        ' The grid shows the date day-first, so it is read back by ConvertToDateTime's rules.
        Dim data As DateTime = ConvertToDateTime(DataGridView1.SelectedRows(0).Cells("data").Value.ToString())

        ' With zero or fewer sessions left, nothing changes and the file is not written.
        If seduteMancanti <= 0 Then
            MessageBox.Show("Non ci sono più sedute disponibili per il pacchetto selezionato.")
            Exit Sub
        End If

        seduteMancanti -= 1

        ' Matches on both ID and client; if nothing matches, the list is unchanged yet still
        ' written back.
        Dim pacchettoSelezionato As Pacchetto = pacchetti.Find(Function(p) p.ID_PACCHETTO = idPacchetto AndAlso p.CLIENTE = cliente)
        If pacchettoSelezionato IsNot Nothing Then
            pacchettoSelezionato.SEDUTE_MANCANTI = seduteMancanti
            ' The date becomes the moment of this deduction, replacing the stored one.
            pacchettoSelezionato.DATA = DateTime.Now

            ' Rows are redrawn from the list without the ascending sort applied at load.
            DataGridView1.Rows.Clear()
            For Each pacchetto As Pacchetto In pacchetti
                If pacchetto.CLIENTE = nominativo Then
                    DataGridView1.Rows.Add(pacchetto.ID_PACCHETTO, pacchetto.NOME_PACCHETTO, pacchetto.CLIENTE, pacchetto.SEDUTE_MANCANTI, pacchetto.DATA.ToString("dd/MM/yyyy"))
                End If
            Next
        End If

        ' The whole list, every client included, is serialized as compact JSON and overwrites the
        ' file.
        Dim json As String = SerializePackages(pacchetti)
        File.WriteAllText(filePath, json)

        MessageBox.Show("Seduta scalata con successo.")
    End Sub

End Class
