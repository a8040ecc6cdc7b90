' Builds a sales-statistics form that lists past sales from a JSON file, filtered by one client,
' operator, treatment or package at a time. On load, four combo boxes are filled from separate
' JSON files in the application folder. Choosing an entry in any box runs its loader, which
' rereads sells.json, rebuilds DataGridView1 from scratch and keeps only the sales whose field
' equals the selected text. The loader then counts the grid rows and sums their totals into Label5
' and Label6. All four loaders share the same grid and labels, so the latest selection in any box
' decides what is shown, and nothing is cached between selections.
Imports System.IO
Imports System.Web.Script.Serialization
Imports System.Globalization

Public Class stats_vendite
    ''' <summary>
    ''' Each box is filled independently, so a missing file for one box shows its message and leaves
    ''' that box unfilled while the others still load.
    ''' </summary>
    Private Sub stats_vendite_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        PopolaComboBoxClients()
        PopolaComboBoxOperators()
        PopolaComboBoxTreatments()
        PopolaComboBoxPackages()
    End Sub
    ''' <summary>
    ''' Fills ComboBox2 with operator names as plain strings, which CaricaVenditeOperatrici later
    ''' compares with the OPERATRICE field of each sale.
    ''' </summary>
    Private Sub PopolaComboBoxOperators()
        Dim filePath As String = Path.Combine(Application.StartupPath, "operators.json")

        ' Without the file the method returns before clearing, so the box keeps whatever items it
        ' already had.
        If Not File.Exists(filePath) Then
            MessageBox.Show("Nessun file 'operators.json' trovato.")
            Exit Sub
        End If

        Dim jsonText As String = File.ReadAllText(filePath)
        Dim serializer As New JavaScriptSerializer()
        Dim listaOperatori As List(Of Operatore) = serializer.Deserialize(Of List(Of Operatore))(jsonText)

        ' Clearing first means a repeated call replaces the list instead of appending duplicates,
        ' and an empty JSON array leaves the box empty.
        ComboBox2.Items.Clear()
        For Each o In listaOperatori
            ComboBox2.Items.Add(o.NOMINATIVO)
        Next
    End Sub
    ''' <summary>
    ''' Unlike the other three boxes, ComboBox1 holds whole Client objects, so both the text shown
    ''' and the text used for filtering come from Client.ToString(), and that string must equal the
    ''' CLIENTE field stored in a sale for it to match.
    ''' </summary>
    Private Sub PopolaComboBoxClients()
        Dim filePath As String = Path.Combine(Application.StartupPath, "clients.json")

        If Not File.Exists(filePath) Then
            MessageBox.Show("Nessun file 'clients.json' trovato.")
            Exit Sub
        End If

        Dim jsonText As String = File.ReadAllText(filePath)
        Dim serializer As New JavaScriptSerializer()
        Dim lista As List(Of Client) = serializer.Deserialize(Of List(Of Client))(jsonText)

        ComboBox1.Items.Clear()
        For Each c In lista
            ComboBox1.Items.Add(c)
        Next
    End Sub
    Private Sub PopolaComboBoxPackages()
        Dim filePath As String = Path.Combine(Application.StartupPath, "packages.json")

        If Not File.Exists(filePath) Then
            MessageBox.Show("Nessun file 'packages.json' trovato.")
            Exit Sub
        End If

        Dim jsonText As String = File.ReadAllText(filePath)
        Dim serializer As New JavaScriptSerializer()
        Dim lista As List(Of Pacchetto) = serializer.Deserialize(Of List(Of Pacchetto))(jsonText)

        ' Package names go in as strings and are compared with the PACCHETTO field of each sale.
        ComboBox4.Items.Clear()
        For Each p In lista
            ComboBox4.Items.Add(p.NOME_PACCHETTO)
        Next
    End Sub
    Private Sub PopolaComboBoxTreatments()
        Dim filePath As String = Path.Combine(Application.StartupPath, "treatments.json")

        If Not File.Exists(filePath) Then
            MessageBox.Show("Nessun file 'treatments.json' trovato.")
            Exit Sub
        End If

        Dim jsonText As String = File.ReadAllText(filePath)
        Dim serializer As New JavaScriptSerializer()
        Dim lista As List(Of Trattamento) = serializer.Deserialize(Of List(Of Trattamento))(jsonText)

        ' Treatment names go in as strings and are compared with the TRATTAMENTO field of each
        ' sale.
        ComboBox3.Items.Clear()
        For Each t In lista
            ComboBox3.Items.Add(t.NOME_TRATTAMENTO)
        Next
    End Sub
    ''' <summary>
    ''' Each box drives its own loader, and selecting in one box replaces the grid built from
    ''' another.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged
        CaricaVenditeClienti()
    End Sub
    Private Sub ComboBox2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox2.SelectedIndexChanged
        CaricaVenditeOperatrici()
    End Sub
    Private Sub ComboBox3_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox3.SelectedIndexChanged
        CaricaVenditeTrattamenti()
    End Sub
    Private Sub ComboBox4_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox4.SelectedIndexChanged
        CaricaVenditePacchetti()
    End Sub
    ''' <summary>
    ''' Shows the sales of the client selected in ComboBox1 and refreshes the count and sum labels.
    ''' The other three loaders follow the same steps and differ only in the field they filter on
    ''' and in how the date is shown.
    ''' </summary>
    Private Sub CaricaVenditeClienti()
        Try
            Dim filePath As String = IO.Path.Combine(Application.StartupPath, "sells.json")

            ' Configura colonne
            DataGridView1.Columns.Clear()
            ' Column order matters: the sum below reads the total from cell index 6, which is the
            ' TOTALE column added here, and every Rows.Add must pass values in this same order.
            DataGridView1.Columns.Add("Data", "DATA")
            DataGridView1.Columns.Add("Ora", "ORA")
            DataGridView1.Columns.Add("Cliente", "CLIENTE")
            DataGridView1.Columns.Add("Trattamento", "TRATTAMENTO")
            DataGridView1.Columns.Add("Pacchetto", "PACCHETTO")
            DataGridView1.Columns.Add("Operatrice", "OPERATRICE")
            DataGridView1.Columns.Add("Totale", "TOTALE")
            DataGridView1.Columns.Add("Metodo", "METODO")
            DataGridView1.Columns.Add("Note", "NOTE")

            ' Each column sizes itself to its widest cell, header included, so widths follow
            ' whatever rows get added.
            For Each col As DataGridViewColumn In DataGridView1.Columns
                col.AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
            Next

            ' If sells.json is missing, the grid keeps its headers but has no rows, so the labels
            ' below report 0 sales and a zero sum.
            If IO.File.Exists(filePath) Then
                Dim json As String = IO.File.ReadAllText(filePath)
                Dim serializer As New JavaScriptSerializer()
                ' The whole file is read and deserialized again on every selection, so edits made
                ' to sells.json elsewhere show up on the next pick.
                Dim vendite As List(Of Vendita) = serializer.Deserialize(Of List(Of Vendita))(json)

                ' Filtra per cliente selezionato
                For Each v As Vendita In vendite
                    ' The match is a whole-string comparison with =, so a client written
                    ' differently in the sale than in the combo text is not listed. SelectedItem
                    ' is read for every sale and must not be Nothing when this runs.
                    If v.CLIENTE = ComboBox1.SelectedItem.ToString() Then
                        ' Keeps only hours and minutes, so "14:30:00" becomes "14:30". The
                        ' backslash escapes the colon, which TimeSpan custom formats require. A
                        ' value that TimeSpan.Parse cannot read throws and ends the whole load in
                        ' the Catch below.
                        Dim ora = TimeSpan.Parse(v.ORA).ToString("hh\:mm")
                        ' DATA is shown exactly as stored here, whereas the treatment and package
                        ' views reparse and reformat it.
                        DataGridView1.Rows.Add(v.DATA, ora, v.CLIENTE, v.TRATTAMENTO, v.PACCHETTO, v.OPERATRICE, v.TOTALE, v.METODO, v.NOTE)
                    End If
                Next
            Else
                MessageBox.Show("Il file 'sells.json' non esiste.")
            End If

            Dim countTotal As Integer = 0
            Dim sumTotal As Decimal = 0

            ' Counting and summing read back from the grid rather than from the deserialized list,
            ' so they cover exactly the rows shown.
            For Each row As DataGridViewRow In DataGridView1.Rows
                ' The placeholder row for user input is skipped so that it is neither counted nor
                ' parsed.
                If Not row.IsNewRow Then
                    countTotal += 1
                    Dim val As Decimal
                    ' The total is parsed with Italian formatting, where the comma is the decimal
                    ' separator and the dot groups thousands, so "1.250,50" gives 1250.50. A cell
                    ' that does not parse still counts as a sale but adds nothing to the sum.
                    If Decimal.TryParse(row.Cells(6).Value.ToString(), NumberStyles.Any, New CultureInfo("it-IT"), val) Then
                        sumTotal += val
                    End If
                End If
            Next

            ' Aggiorna descrizioni label
            Label5.Text = "Totale vendite: " & countTotal.ToString()
            ' "C" formats the sum as currency in the current thread culture, which need not match
            ' the it-IT culture used to parse the totals.
            Label6.Text = "Somma guadagni: " & sumTotal.ToString("C")


        Catch ex As Exception
            ' Any exception lands here, including a failed time parse or unreadable JSON. Rows
            ' added before the failure stay in the grid, and the labels keep their previous text
            ' because they are set only at the end.
            MessageBox.Show("Errore nel caricamento delle vendite: " & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Same steps as CaricaVenditeClienti, filtering on OPERATRICE against the name string picked
    ''' in ComboBox2.
    ''' </summary>
    Private Sub CaricaVenditeOperatrici()
        Try
            Dim filePath As String = IO.Path.Combine(Application.StartupPath, "sells.json")

            ' Configura colonne
            DataGridView1.Columns.Clear()
            DataGridView1.Columns.Add("Data", "DATA")
            DataGridView1.Columns.Add("Ora", "ORA")
            DataGridView1.Columns.Add("Cliente", "CLIENTE")
            DataGridView1.Columns.Add("Trattamento", "TRATTAMENTO")
            DataGridView1.Columns.Add("Pacchetto", "PACCHETTO")
            DataGridView1.Columns.Add("Operatrice", "OPERATRICE")
            DataGridView1.Columns.Add("Totale", "TOTALE")
            DataGridView1.Columns.Add("Metodo", "METODO")
            DataGridView1.Columns.Add("Note", "NOTE")

            For Each col As DataGridViewColumn In DataGridView1.Columns
                col.AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
            Next

            If IO.File.Exists(filePath) Then
                Dim json As String = IO.File.ReadAllText(filePath)
                Dim serializer As New JavaScriptSerializer()
                Dim vendite As List(Of Vendita) = serializer.Deserialize(Of List(Of Vendita))(json)

                ' Filtra per operatrice selezionata
                For Each v As Vendita In vendite
                    Dim nomeOperatrice As String = v.OPERATRICE
                    ' An exact match on the stored operator name is required, and the matched name
                    ' is written to the grid from the local copy.
                    If nomeOperatrice = ComboBox2.SelectedItem.ToString() Then
                        Dim ora = TimeSpan.Parse(v.ORA).ToString("hh\:mm")
                        DataGridView1.Rows.Add(v.DATA, ora, v.CLIENTE, v.TRATTAMENTO, v.PACCHETTO, nomeOperatrice, v.TOTALE, v.METODO, v.NOTE)
                    End If
                Next
            Else
                MessageBox.Show("Il file 'sells.json' non esiste.")
            End If

            Dim countTotal As Integer = 0
            Dim sumTotal As Decimal = 0

            For Each row As DataGridViewRow In DataGridView1.Rows
                If Not row.IsNewRow Then
                    countTotal += 1
                    Dim val As Decimal
                    ' Index 6 is TOTALE, and the parsing and counting rules are the same as in the
                    ' client view.
                    If Decimal.TryParse(row.Cells(6).Value.ToString(), NumberStyles.Any, New CultureInfo("it-IT"), val) Then
                        sumTotal += val
                    End If
                End If
            Next

            ' Aggiorna descrizioni label
            Label5.Text = "Totale vendite: " & countTotal.ToString()
            Label6.Text = "Somma guadagni: " & sumTotal.ToString("C")

        Catch ex As Exception
            MessageBox.Show("Errore nel caricamento delle vendite: " & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Same steps again, filtering on TRATTAMENTO against the name picked in ComboBox3.
    ''' </summary>
    Private Sub CaricaVenditeTrattamenti()
        Try
            Dim filePath As String = IO.Path.Combine(Application.StartupPath, "sells.json")

            ' Configura colonne
            DataGridView1.Columns.Clear()
            DataGridView1.Columns.Add("Data", "DATA")
            DataGridView1.Columns.Add("Ora", "ORA")
            DataGridView1.Columns.Add("Cliente", "CLIENTE")
            DataGridView1.Columns.Add("Trattamento", "TRATTAMENTO")
            DataGridView1.Columns.Add("Pacchetto", "PACCHETTO")
            DataGridView1.Columns.Add("Operatrice", "OPERATRICE")
            DataGridView1.Columns.Add("Totale", "TOTALE")
            DataGridView1.Columns.Add("Metodo", "METODO")
            DataGridView1.Columns.Add("Note", "NOTE")

            For Each col As DataGridViewColumn In DataGridView1.Columns
                col.AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
            Next

            If IO.File.Exists(filePath) Then
                Dim json As String = IO.File.ReadAllText(filePath)
                Dim serializer As New JavaScriptSerializer()
                Dim vendite As List(Of Vendita) = serializer.Deserialize(Of List(Of Vendita))(json)

                ' Filtra per trattamento selezionato
                For Each v As Vendita In vendite
                    Dim nomeTrattamento As String = v.TRATTAMENTO
                    If nomeTrattamento = ComboBox3.SelectedItem.ToString() Then
                        ' The stored date text is parsed with the current culture and redisplayed
                        ' with ToShortDateString, so what is shown follows that culture rather
                        ' than the stored text. A date that cannot be parsed throws into the
                        ' Catch.
                        Dim data = DateTime.Parse(v.DATA)
                        Dim ora = TimeSpan.Parse(v.ORA).ToString("hh\:mm")
                        DataGridView1.Rows.Add(data.ToShortDateString(), ora, v.CLIENTE, nomeTrattamento, v.PACCHETTO, v.OPERATRICE, v.TOTALE, v.METODO, v.NOTE)
                    End If
                Next
            Else
                MessageBox.Show("Il file 'sells.json' non esiste.")
            End If

            Dim countTotal As Integer = 0
            Dim sumTotal As Decimal = 0
            For Each row As DataGridViewRow In DataGridView1.Rows
                If Not row.IsNewRow Then
                    countTotal += 1
                    Dim val As Decimal
                    ' Sums column 6 with it-IT parsing, exactly as the other loaders do, so all
                    ' four views report comparable totals.
                    If Decimal.TryParse(row.Cells(6).Value.ToString(), NumberStyles.Any, New CultureInfo("it-IT"), val) Then
                        sumTotal += val
                    End If
                End If
            Next

            ' Aggiorna descrizioni label
            Label5.Text = "Totale vendite: " & countTotal.ToString()
            Label6.Text = "Somma guadagni: " & sumTotal.ToString("C")

        Catch ex As Exception
            MessageBox.Show("Errore nel caricamento delle vendite: " & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Mirrors the treatment view, filtering on PACCHETTO against ComboBox4 and reformatting the
    ''' date the same way.
    ''' </summary>
    Private Sub CaricaVenditePacchetti()
        Try
            Dim filePath As String = IO.Path.Combine(Application.StartupPath, "sells.json")

            ' Configura colonne
            DataGridView1.Columns.Clear()
            DataGridView1.Columns.Add("Data", "DATA")
            DataGridView1.Columns.Add("Ora", "ORA")
            DataGridView1.Columns.Add("Cliente", "CLIENTE")
            DataGridView1.Columns.Add("Trattamento", "TRATTAMENTO")
            DataGridView1.Columns.Add("Pacchetto", "PACCHETTO")
            DataGridView1.Columns.Add("Operatrice", "OPERATRICE")
            DataGridView1.Columns.Add("Totale", "TOTALE")
            DataGridView1.Columns.Add("Metodo", "METODO")
            DataGridView1.Columns.Add("Note", "NOTE")

            For Each col As DataGridViewColumn In DataGridView1.Columns
                col.AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
            Next

            If IO.File.Exists(filePath) Then
                Dim json As String = IO.File.ReadAllText(filePath)
                Dim serializer As New JavaScriptSerializer()
                Dim vendite As List(Of Vendita) = serializer.Deserialize(Of List(Of Vendita))(json)

                ' Filtra per pacchetto selezionato
                For Each v As Vendita In vendite
                    Dim nomePacchetto As String = v.PACCHETTO
                    If nomePacchetto = ComboBox4.SelectedItem.ToString() Then
                        ' As in the treatment view, both parsing and display of the date depend on
                        ' the current culture.
                        Dim data = DateTime.Parse(v.DATA)
                        Dim ora = TimeSpan.Parse(v.ORA).ToString("hh\:mm")
                        DataGridView1.Rows.Add(data.ToShortDateString(), ora, v.CLIENTE, v.TRATTAMENTO, nomePacchetto, v.OPERATRICE, v.TOTALE, v.METODO, v.NOTE)
                    End If
                Next
            Else
                MessageBox.Show("Il file 'sells.json' non esiste.")
            End If

            Dim countTotal As Integer = 0
            Dim sumTotal As Decimal = 0
            For Each row As DataGridViewRow In DataGridView1.Rows
                If Not row.IsNewRow Then
                    countTotal += 1
                    Dim val As Decimal
                    ' Unparsable totals are skipped in the sum but still counted in countTotal.
                    If Decimal.TryParse(row.Cells(6).Value.ToString(), NumberStyles.Any, New CultureInfo("it-IT"), val) Then
                        sumTotal += val
                    End If
                End If
            Next

            ' Aggiorna descrizioni label
            Label5.Text = "Totale vendite: " & countTotal.ToString()
            Label6.Text = "Somma guadagni: " & sumTotal.ToString("C")

        Catch ex As Exception
            ' Same handling as the other loaders: partial rows remain visible and the labels are
            ' left unchanged.
            MessageBox.Show("Errore nel caricamento delle vendite: " & ex.Message)
        End Try
    End Sub
End Class
