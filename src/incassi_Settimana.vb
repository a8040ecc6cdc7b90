' Shows and prints the sales recorded for the current Monday-to-Sunday week. On load, sales are
' read from sells.json beside the executable, filtered to this week, put into the grid, and their
' sum is written to Label1. Printing then works only from that grid and label: the page handler
' draws the company header from setup.json, then the rows, then the label text. The field
' rigaStampa carries the position between page calls, so it must be reset before each print.
Imports System.Drawing.Printing
Imports System.Web.Script.Serialization
Imports System.IO
Public Class incassi_Settimana
    ''' <summary>
    ''' The grid row the next printed page starts from; Rows.Count when only the total is left.
    ''' </summary>
    Private rigaStampa As Integer
    Private Sub incassi_Settimana_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' The grid is rebuilt from the file on every load, so it reflects sells.json as it was
        ' when the form opened.
        CaricaVenditeSettimanaCorrente()
    End Sub

    ''' <summary>
    ''' The JSON must be an array of objects whose property names match the fields of Vendita.
    ''' </summary>
    Private Function DeserializeVendite(json As String) As List(Of Vendita)
        Dim serializer As New JavaScriptSerializer()
        Return serializer.Deserialize(Of List(Of Vendita))(json)
    End Function
    Private Sub CaricaVenditeSettimanaCorrente()
        Dim filePath As String = Path.Combine(Application.StartupPath, "sells.json")

        Try
            ' A missing or unreadable file, or JSON that does not deserialize, ends up in the
            ' catch below, and the grid keeps its earlier contents.
            Dim json As String = System.IO.File.ReadAllText(filePath)
            Dim vendite As List(Of Vendita) = DeserializeVendite(json)

            ' Pulisci eventuali dati precedenti
            DataGridViewWeek.Rows.Clear()
            ' Columns are recreated as well as rows, so the cell order below (0 to 8) is fixed
            ' here and the page handler's Cells(0)..Cells(8) depend on it.
            DataGridViewWeek.Columns.Clear()

            ' Definisci colonne desiderate
            DataGridViewWeek.Columns.Add("data", "DATA")
            DataGridViewWeek.Columns.Add("ora", "ORA")
            DataGridViewWeek.Columns.Add("cliente", "CLIENTE")
            DataGridViewWeek.Columns.Add("trattamento", "TRATTAMENTO")
            DataGridViewWeek.Columns.Add("pacchetto", "PACCHETTO")
            DataGridViewWeek.Columns.Add("operatrice", "OPERATRICE")
            DataGridViewWeek.Columns.Add("totale", "TOTALE")
            DataGridViewWeek.Columns.Add("metodo", "METODO")
            DataGridViewWeek.Columns.Add("note", "NOTE")

            For Each col As DataGridViewColumn In DataGridViewWeek.Columns
                col.AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
            Next

            ' Calcolo intervallo settimana corrente (lun-dom)
            Dim oggi As Date = DateTime.Now.Date
            ' DayOfWeek counts Sunday as 0, and (n + 6) Mod 7 turns that into days since Monday.
            ' For a Wednesday, (3 + 6) Mod 7 = 2 days back. For a Sunday, (0 + 6) Mod 7 = 6.
            Dim inizioSettimana As Date = oggi.AddDays(-((CInt(oggi.DayOfWeek) + 6) Mod 7))
            ' Both bounds are at midnight, and parsed sale dates are too, so the <= test below
            ' still includes every Sunday sale.
            Dim fineSettimana As Date = inizioSettimana.AddDays(6)

            Dim totaleVendite As Decimal = 0

            For Each vendita In vendite
                ' An entry whose DATA is not exactly dd/MM/yyyy throws. The loop then stops, and
                ' rows already added stay in the grid without a total.
                Dim dataVendita As Date = Date.ParseExact(vendita.DATA, "dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture)

                If dataVendita >= inizioSettimana AndAlso dataVendita <= fineSettimana Then
                    ' TOTALE is parsed with the current culture, so its decimal separator must
                    ' match the machine's settings.
                    Dim totaleRiga As Decimal = Decimal.Parse(vendita.TOTALE)
                    DataGridViewWeek.Rows.Add(dataVendita.ToString("dd/MM/yyyy"), vendita.ORA, vendita.CLIENTE, vendita.TRATTAMENTO, vendita.PACCHETTO, vendita.OPERATRICE, totaleRiga, vendita.METODO, vendita.NOTE)
                    totaleVendite += totaleRiga
                End If
            Next

            ' The page handler prints this label text as the total line, so what is printed is
            ' exactly what is shown here.
            Label1.Text = "Totale vendite settimana: " & totaleVendite.ToString("C2")

        Catch ex As Exception
            MessageBox.Show("Errore durante il caricamento delle vendite: " & ex.Message)
        End Try
    End Sub

    Private Sub btnStampaIncasiSettimana_Click(sender As Object, e As EventArgs) Handles btnStampaIncasiSettimana.Click
        ' Crea il PrintDocument
        Dim printDoc As New PrintDocument()
        ' A new document is built on every click, so the handler is attached only once per print
        ' job.
        AddHandler printDoc.PrintPage, AddressOf printDoc_PrintPage

        ' Mostra la finestra di stampa
        Using printDialog As New PrintDialog()
            printDialog.Document = printDoc
            If printDialog.ShowDialog() = DialogResult.OK Then
                ' A missing or unreadable setup.json throws out of the page handler; it is shown
                ' here. Each print starts from the first row.
                Try
                    rigaStampa = 0
                    printDoc.Print()
                Catch ex As Exception
                    MessageBox.Show("Errore durante la stampa: " & ex.Message)
                End Try
            End If
        End Using
    End Sub


    ''' <summary>
    ''' Rows that would pass the bottom margin, and the total after them, go on further pages, each
    ''' with the heading again.
    ''' </summary>
    Private Sub printDoc_PrintPage(sender As Object, e As PrintPageEventArgs)
        Dim g As Graphics = e.Graphics
        Dim fontTabella As New Font("Candara Light", 12, FontStyle.Bold)
        Dim fontCorpo As New Font("Candara Light", 10)
        Dim fontTitolo As New Font("Candara Light", 20, FontStyle.Bold)
        Dim fontAzienda As New Font("Candara Light", 14)
        ' Body-line height is used for every vertical step, including after the larger title
        ' fonts, which is why some steps add extra points.
        Dim lineHeight As Single = fontCorpo.GetHeight(g)

        Dim pathSetup As String = Path.Combine(Application.StartupPath, "setup.json")
        ' The setup file is read again on every page, and each page repeats the full company
        ' header.
        Dim jsonSetup As String = System.IO.File.ReadAllText(pathSetup)
        Dim listaAziende As List(Of CompanyInfo) = DeserializeCompany(jsonSetup)
        Dim oggi As Date = DateTime.Now
        ' Unlike the loader, this uses the time of day as well. Only the date part is printed, so
        ' the range matches the grid.
        Dim inizioSettimana As Date = oggi.AddDays(-((CInt(oggi.DayOfWeek) + 6) Mod 7))
        Dim fineSettimana As Date = inizioSettimana.AddDays(6)
        Dim x As Single = 50
        Dim y As Single = 70
        ' Only the first company in the list is used. With an empty list, only a notice is printed
        ' and HasMorePages stays False, so printing ends.
        If listaAziende.Count > 0 Then
            Dim company = listaAziende(0)
            g.DrawString(company.NOMEATTIVITA, fontTitolo, Brushes.Black, x, y)
            y += lineHeight + 10
            g.DrawString("Titolare: " & company.TITOLARE, fontAzienda, Brushes.Black, x, y)
            y += lineHeight + 10
            g.DrawString("Indirizzo: " & company.INDIRIZZO, fontCorpo, Brushes.Black, x, y)
            y += lineHeight
            g.DrawString("Telefono: " & company.TELEFONO, fontCorpo, Brushes.Black, x, y)
            y += lineHeight
            g.DrawString("Email: " & company.EMAIL, fontCorpo, Brushes.Black, x, y)
            y += lineHeight
            g.DrawString("PEC: " & company.PEC, fontCorpo, Brushes.Black, x, y)
            y += lineHeight
            g.DrawString("P. IVA: " & company.P_IVA, fontCorpo, Brushes.Black, x, y)
            y += lineHeight
            g.DrawString("C. FISCALE: " & company.C_FISCALE, fontCorpo, Brushes.Black, x, y)
            y += lineHeight + 20


            ' Titolo della tabella
            g.DrawString("Incassi dal " & inizioSettimana.ToShortDateString() & " al " & fineSettimana.ToShortDateString(), fontTabella, Brushes.Black, x, y)
            y += lineHeight + 20
            ' Intestazioni
            g.DrawString("DATA", fontTabella, Brushes.Black, x, y)
            ' These x offsets must match the ones used for each cell below, or values will not
            ' line up under their headings.
            g.DrawString("ORA", fontTabella, Brushes.Black, x + 90, y)
            g.DrawString("CLIENTE", fontTabella, Brushes.Black, x + 140, y)
            g.DrawString("TRATTAMENTO", fontTabella, Brushes.Black, x + 290, y)
            g.DrawString("PACCHETTO", fontTabella, Brushes.Black, x + 440, y)
            g.DrawString("OPERATRICE", fontTabella, Brushes.Black, x + 590, y)
            g.DrawString("TOTALE", fontTabella, Brushes.Black, x + 720, y)
            g.DrawString("METODO", fontTabella, Brushes.Black, x + 800, y)
            g.DrawString("NOTE", fontTabella, Brushes.Black, x + 900, y)
            y += lineHeight

            ' Righe dati
            For Each row As DataGridViewRow In DataGridViewWeek.Rows
                ' This skips the blank row the grid shows for user entry, and the rows printed on
                ' earlier pages.
                If Not row.IsNewRow AndAlso row.Index >= rigaStampa Then
                    ' A row is drawn only if a full body line fits above the bottom margin.
                    ' Otherwise its index is saved, and the next page starts from it.
                    If y + lineHeight > e.MarginBounds.Bottom Then
                        rigaStampa = row.Index
                        e.HasMorePages = True
                        Exit For
                    End If
                    ' Empty cells print as blanks. TOTALE holds a Decimal, so it prints in its
                    ' default format, not the currency format used in the label.
                    g.DrawString(If(row.Cells(0).Value IsNot Nothing, row.Cells(0).Value.ToString(), String.Empty), fontCorpo, Brushes.Black, x, y)
                    g.DrawString(If(row.Cells(1).Value IsNot Nothing, row.Cells(1).Value.ToString(), String.Empty), fontCorpo, Brushes.Black, x + 90, y)
                    g.DrawString(If(row.Cells(2).Value IsNot Nothing, row.Cells(2).Value.ToString(), String.Empty), fontCorpo, Brushes.Black, x + 140, y)
                    g.DrawString(If(row.Cells(3).Value IsNot Nothing, row.Cells(3).Value.ToString(), String.Empty), fontCorpo, Brushes.Black, x + 290, y)
                    g.DrawString(If(row.Cells(4).Value IsNot Nothing, row.Cells(4).Value.ToString(), String.Empty), fontCorpo, Brushes.Black, x + 440, y)
                    g.DrawString(If(row.Cells(5).Value IsNot Nothing, row.Cells(5).Value.ToString(), String.Empty), fontCorpo, Brushes.Black, x + 590, y)
                    g.DrawString(If(row.Cells(6).Value IsNot Nothing, row.Cells(6).Value.ToString(), String.Empty), fontCorpo, Brushes.Black, x + 720, y)
                    g.DrawString(If(row.Cells(7).Value IsNot Nothing, row.Cells(7).Value.ToString(), String.Empty), fontCorpo, Brushes.Black, x + 800, y)
                    g.DrawString(If(row.Cells(8).Value IsNot Nothing, row.Cells(8).Value.ToString(), String.Empty), fontCorpo, Brushes.Black, x + 900, y)

                    y += lineHeight
                End If
            Next

            ' With no room left for its two lines, the total goes on the next page.
            If Not e.HasMorePages AndAlso y + 2 * lineHeight > e.MarginBounds.Bottom Then
                ' Setting the index past the last row makes the next page skip every row and print
                ' only the header and the total. For example, 30 rows gives index 30, and no row
                ' has index 30 or above.
                rigaStampa = DataGridViewWeek.Rows.Count
                e.HasMorePages = True
            End If
            If Not e.HasMorePages Then
                ' The blank line before the total is the second of the two lines reserved in the
                ' check above.
                y += lineHeight
                g.DrawString(Label1.Text, fontTabella, Brushes.Black, x, y)
            End If
        Else
            g.DrawString("Dati aziendali non disponibili.", fontTabella, Brushes.Black, x, 70)
        End If
        ' Fonts are created again on each page call, so they are released here each time as well.
        fontTabella.Dispose()
        fontCorpo.Dispose()
        fontTitolo.Dispose()
        fontAzienda.Dispose()
    End Sub

    ''' <summary>
    ''' Expects a JSON array. Only its first element is read by the page handler.
    ''' </summary>
    Private Function DeserializeCompany(json As String) As List(Of CompanyInfo)
        Dim serializer As New JavaScriptSerializer()
        Return serializer.Deserialize(Of List(Of CompanyInfo))(json)
    End Function
End Class
