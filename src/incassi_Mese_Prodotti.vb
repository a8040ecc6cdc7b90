' Reads sales from products_sells.json in the program folder, keeps those whose date falls in the
' current month and year, and shows them in an eight-column grid with a currency total in Label1.
' Printing reads its rows back from that grid and its total from the label text, so the printout
' matches whatever the last load placed there. PrintDocument calls the page handler once per page.
' The rigaStampa field carries the resume row between those calls, and the click handler sets it
' to zero before each print.
Imports System.Drawing.Printing
Imports System.Globalization
Imports System.IO
Imports System.Web.Script.Serialization

Public Class incassi_Mese_Prodotti
    ''' <summary>
    ''' The grid row the next printed page starts from; Rows.Count when only the total is left.
    ''' </summary>
    Private rigaStampa As Integer
    Private Sub incassi_Mese_Prodotti_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Carica le vendite del mese in corso
        CaricaVenditeMeseCorrente()
    End Sub


    ''' <summary>
    ''' JavaScriptSerializer matches JSON property names to VenditaProdotto members, so the file
    ''' must hold a JSON array of objects. The load step then treats DATA and TOTALE as strings to
    ''' parse.
    ''' </summary>
    Private Function DeserializeVendite(json As String) As List(Of VenditaProdotto)
        Dim serializer = New JavaScriptSerializer()
        Return serializer.Deserialize(Of List(Of VenditaProdotto))(json)
    End Function
    ''' <summary>
    ''' Any exception stops the load where it happens and shows a message, for example a missing
    ''' file, bad JSON, an unparsable date or an unparsable total. If reading or deserializing
    ''' fails, the grid keeps its earlier contents. A later failure leaves the rows added so far in
    ''' the grid and leaves Label1 unchanged.
    ''' </summary>
    Private Sub CaricaVenditeMeseCorrente()
        Dim jsonPath As String = Path.Combine(Application.StartupPath, "products_sells.json")

        Try
            Dim jsonContent As String = File.ReadAllText(jsonPath)
            Dim venditeList = DeserializeVendite(jsonContent)

            DataGridViewMonth.Rows.Clear()

            ' Columns are rebuilt on every load in this order. The print handler reads cells by
            ' index 0 to 7, so adding or reordering a column here shifts what is printed under
            ' each heading.
            DataGridViewMonth.Columns.Clear()
            DataGridViewMonth.Columns.Add("data", "DATA")
            DataGridViewMonth.Columns.Add("ora", "ORA")
            DataGridViewMonth.Columns.Add("cliente", "CLIENTE")
            DataGridViewMonth.Columns.Add("prodotto", "PRODOTTO")
            DataGridViewMonth.Columns.Add("operatrice", "OPERATRICE")
            DataGridViewMonth.Columns.Add("totale", "TOTALE")
            DataGridViewMonth.Columns.Add("metodo", "METODO")
            DataGridViewMonth.Columns.Add("note", "NOTE")
            For Each col As DataGridViewColumn In DataGridViewMonth.Columns
                col.AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
            Next


            Dim totaleMese As Decimal = 0

            For Each vendita In venditeList
                ' The date must be exactly day/month/four-digit year with two-digit day and month.
                ' Any other shape throws and ends the whole load. The filter then needs both month
                ' and year to match, so the same month of an earlier year is left out.
                Dim dataVendita As DateTime = DateTime.ParseExact(vendita.DATA, "dd/MM/yyyy",
                                                                 CultureInfo.InvariantCulture)

                ' Filtra solo le vendite del mese corrente
                If dataVendita.Month = DateTime.Now.Month AndAlso
               dataVendita.Year = DateTime.Now.Year Then

                    ' Decimal.Parse uses the current culture, so the decimal separator in the file
                    ' must match the machine's regional settings.
                    Dim totale = Decimal.Parse(vendita.TOTALE)
                    ' The total is stored as a Decimal in the cell, and printing later turns it
                    ' into text with ToString.
                    DataGridViewMonth.Rows.Add(
                    dataVendita.ToString("dd/MM/yyyy"),
                    vendita.ORA,
                    vendita.CLIENTE,
                    vendita.PRODOTTO,
                    vendita.OPERATRICE,
                    totale,
                    vendita.METODO,
                    vendita.NOTE)

                    totaleMese += totale
                End If
            Next

            ' "C2" formats with the current culture's currency symbol and two decimals. Sales of
            ' 12.5 and 30 give 42.5, shown as the currency amount 42.50 in local format. This
            ' exact text is what the printout uses as its total line.
            Label1.Text = "Totale vendite mensili: " & totaleMese.ToString("C2")

        Catch ex As Exception
            MessageBox.Show("Errore durante il caricamento delle vendite: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' A new PrintDocument is created on each click, and the page handler is attached only to that
    ''' instance.
    ''' </summary>
    Private Sub btnStampaIncasiMese_Click(sender As Object, e As EventArgs) Handles btnStampaIncasiMese.Click
        Dim printDoc As New PrintDocument()
        AddHandler printDoc.PrintPage, AddressOf printDoc_PrintPage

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
        ' The fonts are created on every page and disposed at its end. setup.json is read again on
        ' every page, so the heading repeats on each one.
        Dim g As Graphics = e.Graphics
        ' Font personalizzati
        Dim fontTitle As New Font("Candara Light", 12, FontStyle.Bold)
        Dim fontInfo As New Font("Candara Light", 10)
        Dim fontAzienda As New Font("Candara Light", 20, FontStyle.Bold)
        Dim fontTitolare As New Font("Candara Light", 14)
        Dim lineHeight As Single = fontInfo.GetHeight(g)

        ' Recupera dati aziendali dal JSON "setup.json"
        Dim companyJsonPath As String = IO.Path.Combine(Application.StartupPath, "setup.json")
        Dim jsonContent As String = IO.File.ReadAllText(companyJsonPath)
        ' Only the first company entry is used. An empty list prints a single notice instead of
        ' the heading and rows, and HasMorePages stays false, so that print is one page.
        Dim companyList = DeserializeCompany(jsonContent)

        ' Determina intervallo: primo giorno e ultimo giorno del mese corrente
        Dim now = DateTime.Now
        Dim startDate As New DateTime(now.Year, now.Month, 1)
        ' Day 1 of the next month minus one day gives the last day of this month: the 30th or
        ' 31st, and 28 or 29 for February.
        Dim endDate = startDate.AddMonths(1).AddDays(-1)

        ' Posizione iniziale per la stampa
        Dim xPos As Single = 50.0F
        ' Printing starts at fixed coordinates, not at the page margins. Only the bottom margin is
        ' checked when placing rows.
        Dim yPos As Single = 70.0F

        ' Stampa dati aziendali (intestazione)
        If companyList.Count > 0 Then
            Dim comp = companyList(0)
            g.DrawString(comp.NOMEATTIVITA, fontAzienda, Brushes.Black, xPos, yPos)
            yPos += lineHeight + 10
            g.DrawString("Titolare: " & comp.TITOLARE, fontTitolare, Brushes.Black, xPos, yPos)
            yPos += lineHeight + 10
            g.DrawString("Indirizzo: " & comp.INDIRIZZO, fontInfo, Brushes.Black, xPos, yPos)
            yPos += lineHeight
            g.DrawString("Telefono: " & comp.TELEFONO, fontInfo, Brushes.Black, xPos, yPos)
            yPos += lineHeight
            g.DrawString("Email: " & comp.EMAIL, fontInfo, Brushes.Black, xPos, yPos)
            yPos += lineHeight
            g.DrawString("PEC: " & comp.PEC, fontInfo, Brushes.Black, xPos, yPos)
            yPos += lineHeight
            g.DrawString("P. IVA: " & comp.P_IVA, fontInfo, Brushes.Black, xPos, yPos)
            yPos += lineHeight
            g.DrawString("C. FISCALE: " & comp.C_FISCALE, fontInfo, Brushes.Black, xPos, yPos)
            yPos += lineHeight + 20

            ' Intestazione mese con intervallo di date
            g.DrawString("Incassi del mese dal " & startDate.ToShortDateString() & " al " &
                     endDate.ToShortDateString(), fontTitle, Brushes.Black, xPos, yPos)
            yPos += lineHeight + 20

            g.DrawString("DATA", fontTitle, Brushes.Black, xPos, yPos)
            ' These column offsets must stay equal to the offsets used for the cells below, or
            ' values will drift from their headings.
            g.DrawString("ORA", fontTitle, Brushes.Black, xPos + 90, yPos)
            g.DrawString("CLIENTE", fontTitle, Brushes.Black, xPos + 140, yPos)
            g.DrawString("PRODOTTO", fontTitle, Brushes.Black, xPos + 290, yPos)
            g.DrawString("OPERATRICE", fontTitle, Brushes.Black, xPos + 440, yPos)
            g.DrawString("TOTALE", fontTitle, Brushes.Black, xPos + 590, yPos)
            g.DrawString("METODO", fontTitle, Brushes.Black, xPos + 720, yPos)
            g.DrawString("NOTE", fontTitle, Brushes.Black, xPos + 800, yPos)
            yPos += lineHeight

            ' Stampa le righe del DataGridView
            For Each row As DataGridViewRow In DataGridViewMonth.Rows
                ' Skips the blank placeholder row that the grid shows when users are allowed to
                ' add rows, and the rows printed on earlier pages.
                If Not row.IsNewRow AndAlso row.Index >= rigaStampa Then
                    ' The check runs before drawing, so a row is never cut. If yPos is 1060,
                    ' lineHeight is 16 and the bottom margin is 1069, then 1076 exceeds 1069. The
                    ' row's index is saved, and the next page redraws the heading and resumes from
                    ' it.
                    If yPos + lineHeight > e.MarginBounds.Bottom Then
                        rigaStampa = row.Index
                        e.HasMorePages = True
                        Exit For
                    End If
                    ' Empty cells print as nothing instead of failing on a null value.
                    g.DrawString(If(row.Cells(0).Value IsNot Nothing, row.Cells(0).Value.ToString(), String.Empty), fontInfo, Brushes.Black, xPos, yPos)
                    g.DrawString(If(row.Cells(1).Value IsNot Nothing, row.Cells(1).Value.ToString(), String.Empty), fontInfo, Brushes.Black, xPos + 90, yPos)
                    g.DrawString(If(row.Cells(2).Value IsNot Nothing, row.Cells(2).Value.ToString(), String.Empty), fontInfo, Brushes.Black, xPos + 140, yPos)
                    g.DrawString(If(row.Cells(3).Value IsNot Nothing, row.Cells(3).Value.ToString(), String.Empty), fontInfo, Brushes.Black, xPos + 290, yPos)
                    g.DrawString(If(row.Cells(4).Value IsNot Nothing, row.Cells(4).Value.ToString(), String.Empty), fontInfo, Brushes.Black, xPos + 440, yPos)
                    g.DrawString(If(row.Cells(5).Value IsNot Nothing, row.Cells(5).Value.ToString(), String.Empty), fontInfo, Brushes.Black, xPos + 590, yPos)
                    g.DrawString(If(row.Cells(6).Value IsNot Nothing, row.Cells(6).Value.ToString(), String.Empty), fontInfo, Brushes.Black, xPos + 720, yPos)
                    g.DrawString(If(row.Cells(7).Value IsNot Nothing, row.Cells(7).Value.ToString(), String.Empty), fontInfo, Brushes.Black, xPos + 800, yPos)
                    yPos += lineHeight
                End If
            Next

            ' With no room left for its two lines, the total goes on the next page.
            If Not e.HasMorePages AndAlso yPos + 2 * lineHeight > e.MarginBounds.Bottom Then
                ' No row index reaches Rows.Count, so the next call skips every row and prints
                ' only the heading and the total. HasMorePages starts false on each call, so the
                ' total is decided afresh there.
                rigaStampa = DataGridViewMonth.Rows.Count
                e.HasMorePages = True
            End If
            ' This is reached only when every row is already printed and two lines are free: one
            ' blank line, then the total.
            If Not e.HasMorePages Then
                ' Stampa il riepilogo totale dell'incasso mensile
                yPos += lineHeight
                ' Label1.Text is printed as it stands. If the last load failed, this is whatever
                ' the label held before.
                g.DrawString(Label1.Text, fontTitle, Brushes.Black, xPos, yPos)
            End If
        Else
            ' The notice is drawn at the fixed starting height, with no heading and no rows.
            g.DrawString("Dati aziendali non disponibili.", fontTitle, Brushes.Black, xPos, 70)
        End If
        fontTitle.Dispose()
        fontInfo.Dispose()
        fontAzienda.Dispose()
        fontTitolare.Dispose()
    End Sub
    ' Funzione che restituisce la lista dei datiAzienda dal JSON
    Private Function DeserializeCompany(json As String) As List(Of CompanyInfo)
        ' The file must hold a JSON array of objects. The print handler uses only its first
        ' element.
        Dim serializer = New JavaScriptSerializer()
        Return serializer.Deserialize(Of List(Of CompanyInfo))(json)
    End Function

End Class
