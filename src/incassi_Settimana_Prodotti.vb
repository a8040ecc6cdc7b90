Imports System.IO
Imports System.Web.Script.Serialization
Imports System.Drawing.Printing
Imports System.Globalization

Public Class incassi_Settimana_Prodotti
    ''' <summary>
    ''' The grid row the next printed page starts from; Rows.Count when only the total is left.
    ''' </summary>
    Private rigaStampa As Integer
    Private Sub incassi_Settimana_Prodotti_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        CaricaVenditeSettimanaCorrente()
    End Sub

    ' Funzione per deserializzare il JSON nella lista di vendite
    Private Function DeserializeVendite(ByVal json As String) As List(Of VenditaProdotto)
        Dim serializer As New JavaScriptSerializer()
        Return serializer.Deserialize(Of List(Of VenditaProdotto))(json)
    End Function

    ' Funzione per caricare le vendite per la settimana corrente
    Private Sub CaricaVenditeSettimanaCorrente()
        Dim path As String = System.IO.Path.Combine(Application.StartupPath, "products_sells.json")

        Try
            ' Leggi il file
            Dim json As String = File.ReadAllText(path)
            Dim vendite As List(Of VenditaProdotto) = DeserializeVendite(json)

            ' Columns are rebuilt on each load, so the rows are cleared first.
            DataGridViewWeek.Rows.Clear()
            DataGridViewWeek.Columns.Clear()

            ' Configura colonne
            DataGridViewWeek.Columns.Add("data", "DATA")
            DataGridViewWeek.Columns.Add("ora", "ORA")
            DataGridViewWeek.Columns.Add("cliente", "CLIENTE")
            DataGridViewWeek.Columns.Add("prodotto", "PRODOTTO")
            DataGridViewWeek.Columns.Add("operatrice", "OPERATRICE")
            DataGridViewWeek.Columns.Add("totale", "TOTALE")
            DataGridViewWeek.Columns.Add("metodo", "METODO")
            DataGridViewWeek.Columns.Add("note", "NOTE")

            For Each col As DataGridViewColumn In DataGridViewWeek.Columns
                col.AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
            Next

            ' Calcolo inizio (lunedì) e fine (domenica) della settimana corrente
            Dim now As DateTime = DateTime.Now
            ' (DayOfWeek + 6) Mod 7 counts days back to Monday, with Sunday (0) giving 6.
            ' Wednesday is 3, so (3 + 6) Mod 7 = 2 days back. Taking .Date makes the start
            ' midnight.
            Dim startOfWeek As DateTime = now.Date.AddDays(-((CInt(now.DayOfWeek) + 6) Mod 7)) ' lunedì
            Dim endOfWeek As DateTime = startOfWeek.AddDays(6) ' domenica
            ' Parsed sale dates carry no time, so the inclusive compare against Sunday at midnight
            ' still takes all of Sunday.
            endOfWeek = endOfWeek.Date

            Dim totaleSettimana As Decimal = 0

            ' Filtra e aggiungi vendite
            For Each vendita As VenditaProdotto In vendite
                ' A DATA that is not exactly dd/MM/yyyy throws and ends the whole load in the
                ' Catch below. Rows added before it stay in the grid.
                Dim dataVendita As DateTime = DateTime.ParseExact(vendita.DATA, "dd/MM/yyyy", CultureInfo.InvariantCulture)

                If dataVendita >= startOfWeek AndAlso dataVendita <= endOfWeek Then
                    ' Prova a convertire TOTALE in Decimal per una corretta somma
                    Dim totaleVal As Decimal = 0
                    ' TryParse uses the current culture. A sale whose TOTALE does not parse is
                    ' left out of both the grid and the total.
                    If Decimal.TryParse(vendita.TOTALE, totaleVal) Then
                        DataGridViewWeek.Rows.Add(
                            dataVendita.ToString("dd/MM/yyyy"),
                            vendita.ORA,
                            vendita.CLIENTE,
                            vendita.PRODOTTO,
                            vendita.OPERATRICE,
                            totaleVal,
                            vendita.METODO,
                            vendita.NOTE
                        )
                        totaleSettimana += totaleVal
                    End If
                End If
            Next

            ' Aggiorna la Label con il totale
            Label1.Text = "Totale vendite settimana: " & totaleSettimana.ToString("C2")

        Catch ex As Exception
            MessageBox.Show("Errore durante il caricamento delle vendite: " & ex.Message)
        End Try
    End Sub

    Private Sub btnStampaIncasiSettimana_Click(sender As Object, e As EventArgs) Handles btnStampaIncasiSettimana.Click
        Dim printDoc As New System.Drawing.Printing.PrintDocument()
        ' A new document is built and the handler attached on every click.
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
    ''' with the heading again. Column offsets are fixed and text is not wrapped.
    ''' </summary>
    Private Sub printDoc_PrintPage(sender As Object, e As PrintPageEventArgs)
        Dim g As Graphics = e.Graphics

        Dim fontBold As New Font("Candara Light", 12, FontStyle.Bold)
        Dim font As New Font("Candara Light", 10)
        Dim fontTitle As New Font("Candara Light", 20, FontStyle.Bold)
        Dim fontSub As New Font("Candara Light", 14)

        ' Every step down the page, headings included, uses the height of the 10pt font.
        Dim lineHeight As Single = font.GetHeight(g)

        ' Carica i dati dell'azienda dal file setup.json
        Dim path As String = System.IO.Path.Combine(Application.StartupPath, "setup.json")
        ' This is not inside a Try, so a missing or unreadable setup.json throws out of Print, and
        ' the click handler shows it.
        Dim json As String = File.ReadAllText(path)

        ' Deserializza il JSON nella lista di CompanyInfo
        Dim company As List(Of CompanyInfo) = DeserializeCompany(json)

        ' Calcolo inizio (lunedì) e fine (domenica) della settimana corrente
        Dim now As DateTime = DateTime.Now
        ' Unlike the load, this keeps the time of day. Only the short dates reach the heading, so
        ' the time never prints.
        Dim startOfWeek As DateTime = now.AddDays(-((CInt(now.DayOfWeek) + 6) Mod 7)) ' lunedì
        Dim endOfWeek As DateTime = startOfWeek.AddDays(6) ' domenica

        Dim x As Single = 50
        Dim y As Single = 70

        ' Stampa i dati dell'azienda
        If company.Count > 0 Then
            ' Only the first entry in setup.json is used.
            Dim info = company(0)
            g.DrawString(info.NOMEATTIVITA, fontTitle, Brushes.Black, x, y) : y += lineHeight + 10
            g.DrawString("Titolare: " & info.TITOLARE, fontSub, Brushes.Black, x, y) : y += lineHeight + 10
            g.DrawString("Indirizzo: " & info.INDIRIZZO, font, Brushes.Black, x, y) : y += lineHeight
            g.DrawString("Telefono: " & info.TELEFONO, font, Brushes.Black, x, y) : y += lineHeight
            g.DrawString("Email: " & info.EMAIL, font, Brushes.Black, x, y) : y += lineHeight
            g.DrawString("PEC: " & info.PEC, font, Brushes.Black, x, y) : y += lineHeight
            g.DrawString("P. IVA: " & info.P_IVA, font, Brushes.Black, x, y) : y += lineHeight
            g.DrawString("C. FISCALE: " & info.C_FISCALE, font, Brushes.Black, x, y) : y += lineHeight + 20

            ' Intestazione della tabella
            g.DrawString("Incassi dal " & startOfWeek.ToShortDateString() & " al " & endOfWeek.ToShortDateString(), fontBold, Brushes.Black, x, y) : y += lineHeight + 20
            g.DrawString("DATA", fontBold, Brushes.Black, x, y)
            g.DrawString("ORA", fontBold, Brushes.Black, x + 100, y)
            g.DrawString("CLIENTE", fontBold, Brushes.Black, x + 150, y)
            g.DrawString("PRODOTTO", fontBold, Brushes.Black, x + 300, y)
            g.DrawString("OPERATRICE", fontBold, Brushes.Black, x + 450, y)
            g.DrawString("TOTALE", fontBold, Brushes.Black, x + 650, y)
            g.DrawString("METODO", fontBold, Brushes.Black, x + 750, y)
            g.DrawString("NOTE", fontBold, Brushes.Black, x + 850, y)
            y += lineHeight

            ' Stampa le righe dalle celle del DataGridView
            For Each row As DataGridViewRow In DataGridViewWeek.Rows
                ' Rows printed on earlier pages are skipped.
                If Not row.IsNewRow AndAlso row.Index >= rigaStampa Then
                    If y + lineHeight > e.MarginBounds.Bottom Then
                        rigaStampa = row.Index
                        e.HasMorePages = True
                        Exit For
                    End If
                    ' Cells are read by index, so the column order added in
                    ' CaricaVenditeSettimanaCorrente fixes what prints under each heading.
                    g.DrawString(If(row.Cells(0).Value IsNot Nothing, row.Cells(0).Value.ToString(), String.Empty), font, Brushes.Black, x, y)
                    g.DrawString(If(row.Cells(1).Value IsNot Nothing, row.Cells(1).Value.ToString(), String.Empty), font, Brushes.Black, x + 100, y)
                    g.DrawString(If(row.Cells(2).Value IsNot Nothing, row.Cells(2).Value.ToString(), String.Empty), font, Brushes.Black, x + 150, y)
                    g.DrawString(If(row.Cells(3).Value IsNot Nothing, row.Cells(3).Value.ToString(), String.Empty), font, Brushes.Black, x + 300, y)
                    g.DrawString(If(row.Cells(4).Value IsNot Nothing, row.Cells(4).Value.ToString(), String.Empty), font, Brushes.Black, x + 450, y)
                    g.DrawString(If(row.Cells(5).Value IsNot Nothing, row.Cells(5).Value.ToString(), String.Empty), font, Brushes.Black, x + 650, y)
                    g.DrawString(If(row.Cells(6).Value IsNot Nothing, row.Cells(6).Value.ToString(), String.Empty), font, Brushes.Black, x + 750, y)
                    g.DrawString(If(row.Cells(7).Value IsNot Nothing, row.Cells(7).Value.ToString(), String.Empty), font, Brushes.Black, x + 850, y)
                    y += lineHeight
                End If
            Next

            ' With no room left for its two lines, the total goes on the next page.
            If Not e.HasMorePages AndAlso y + 2 * lineHeight > e.MarginBounds.Bottom Then
                rigaStampa = DataGridViewWeek.Rows.Count
                e.HasMorePages = True
            End If
            If Not e.HasMorePages Then
                ' The printed total is whatever text the load last put in Label1. If the load
                ' failed, the designer text prints instead.
                y = y + lineHeight

                g.DrawString(Label1.Text, fontBold, Brushes.Black, x, y)
            End If
        Else
            ' With no company entry, only this message prints and the sales table is skipped.
            g.DrawString("Dati aziendali non disponibili.", fontBold, Brushes.Black, x, 70)
        End If
        fontBold.Dispose()
        font.Dispose()
        fontTitle.Dispose()
        fontSub.Dispose()
    End Sub

    'DESERIALIZE JSON
    ' Funzione per deserializzare il JSON nella lista di azienda
    Private Function DeserializeCompany(ByVal json As String) As List(Of CompanyInfo)
        Dim serializer As New JavaScriptSerializer()
        Return serializer.Deserialize(Of List(Of CompanyInfo))(json)
    End Function
End Class

''' <summary>
''' Property names must match the keys in setup.json for the serializer to fill them. Unmatched ones
''' stay Nothing.
''' </summary>
Public Class CompanyInfo
    Public Property NOMEATTIVITA As String
    Public Property TITOLARE As String
    Public Property INDIRIZZO As String
    Public Property TELEFONO As String
    Public Property EMAIL As String
    Public Property PEC As String
    Public Property P_IVA As String
    Public Property C_FISCALE As String
End Class
