Imports System.Web.Script.Serialization ' Namespace per la serializzazione
Imports System.IO ' Import necessario per lavorare con i file
Partial Public Class cal_mensile
    Private currentDate As Date
    Private appuntamentiList As New List(Of Appuntamento) ' Lista degli appuntamenti serializzati

    Public Sub New()
        InitializeComponent()
        AddHandler Me.Load, AddressOf cal_mensile_Load
    End Sub

    Private Sub cal_mensile_Load(sender As Object, e As EventArgs)
        currentDate = Date.Today
        ' Una colonna per ogni giorno del mese corrente: AggiornaCalendario ne imposta solo le intestazioni
        For day As Integer = 1 To Date.DaysInMonth(currentDate.Year, currentDate.Month)
            DataGridView1.Columns.Add("Giorno" & day, day.ToString())
        Next
        AggiornaCalendario()
        CaricaAppuntamenti()
    End Sub

    Private Sub AggiornaCalendario()
        ' Pulisci le righe e aggiorna le intestazioni delle colonne con i giorni del mese corrente
        DataGridView1.Rows.Clear()
        ' Imposta le intestazioni delle ore con intervalli di 30 minuti
        For row As Integer = 0 To 18
            ' Aggiungi riga vuota per ogni intervallo di mezz'ora
            Dim rowValues(DataGridView1.Columns.Count - 1) As String ' Array per i valori delle celle
            ' The grid was just cleared, so the new row's index equals the loop counter.
            DataGridView1.Rows.Add(rowValues)

            ' Imposta l'intestazione della riga con l'ora
            If row Mod 2 = 0 Then
                DataGridView1.Rows(row).HeaderCell.Value = (9 + row \ 2).ToString() & ":00"
            Else
                DataGridView1.Rows(row).HeaderCell.Value = (9 + (row - 1) \ 2).ToString() & ":30"
            End If

            ' Imposta la larghezza della colonna delle ore e adatta l'altezza delle righe
            DataGridView1.RowHeadersWidth = 80
            DataGridView1.AutoResizeRow(row, DataGridViewAutoSizeRowMode.AllCells)
        Next

        ' Aggiungi i giorni del mese corrente come colonne nell'intestazione
        For day As Integer = 1 To Date.DaysInMonth(currentDate.Year, currentDate.Month)
            Dim giorno As New DateTime(currentDate.Year, currentDate.Month, day)
            Dim formattoGiorno As String = giorno.ToString("dd/MM/yyyy")
            ' Columns are only indexed here, never added, so the grid must already hold at least
            ' as many columns as the month has days.
            DataGridView1.Columns(day - 1).HeaderText = formattoGiorno

            ' Colora la colonna se è sabato o domenica
            If giorno.DayOfWeek = DayOfWeek.Saturday Then
                DataGridView1.Columns(day - 1).DefaultCellStyle.BackColor = Color.Yellow ' Sabato
            ElseIf giorno.DayOfWeek = DayOfWeek.Sunday Then
                DataGridView1.Columns(day - 1).DefaultCellStyle.BackColor = Color.Red ' Domenica
            End If
        Next
        For Each column As DataGridViewColumn In DataGridView1.Columns
            column.AutoSizeMode = DataGridViewAutoSizeColumnMode.ColumnHeader
        Next
    End Sub


    Private Sub CaricaAppuntamenti()
        Dim filePath As String = Path.Combine(Application.StartupPath, "appuntamenti.json")

        ' Verifica se il file esiste
        If Not File.Exists(filePath) Then
            MessageBox.Show("Nessun file di appuntamenti trovato nella cartella dell'applicazione.")
            Return
        End If

        Dim json As String = File.ReadAllText(filePath)
        Dim jsonSerializer As New JavaScriptSerializer()
        appuntamentiList = jsonSerializer.Deserialize(Of List(Of Appuntamento))(json)

        ' Svuota la griglia prima di inserire gli appuntamenti
        ResetDataGridView()

        ' Definisci il primo e l'ultimo giorno del mese corrente
        Dim firstDayOfMonth As New DateTime(currentDate.Year, currentDate.Month, 1)
        ' Stepping back one day from the next month's first day gives the last day, e.g. 1 March
        ' 2024 minus one day is 29 February.
        Dim lastDayOfMonth As DateTime = firstDayOfMonth.AddMonths(1).AddDays(-1)

        ' Filtra gli appuntamenti per mese e anno
        For Each appuntamento As Appuntamento In appuntamentiList
            ' Read back in the dd/MM/yyyy form that the weekly view writes.
            Dim dataAppuntamento As DateTime = DateTime.ParseExact(appuntamento.Data, "dd/MM/yyyy", Nothing)

            ' Verifica se l'appuntamento è all'interno del mese corrente
            If dataAppuntamento.Date >= firstDayOfMonth.Date AndAlso dataAppuntamento.Date <= lastDayOfMonth.Date Then
                ' Calcola l'ora e l'indice della riga
                Dim dayOfMonth As Integer = dataAppuntamento.Day - 1
                Dim oraIndex As Integer = CalcolaOraIndex(appuntamento.Ora)

                ' Popola la cella corrispondente nella griglia
                If dayOfMonth >= 0 AndAlso dayOfMonth < DataGridView1.Columns.Count AndAlso oraIndex >= 0 AndAlso oraIndex < DataGridView1.Rows.Count Then
                    DataGridView1.Rows(oraIndex).Cells(dayOfMonth).Value = appuntamento.Dettagli
                    DataGridView1.AutoResizeRow(oraIndex, DataGridViewAutoSizeRowMode.AllCells)
                    ' Imposta il colore della cella in base allo stato dell'appuntamento
                    DataGridView1.Rows(oraIndex).Cells(dayOfMonth).Style.BackColor = GetColorForStatus(appuntamento.stato)
                End If
            End If
        Next
    End Sub
    Public Function CalcolaOraIndex(ora As String) As Integer
        Dim time As DateTime = DateTime.Parse(ora)
        Dim hour As Integer = time.Hour
        Dim minute As Integer = time.Minute

        ' Calcola l'indice della riga in base all'ora e ai minuti (intervalli di 30 minuti)
        Return (hour - 9) * 2 + If(minute = 30, 1, 0)
    End Function

    Public Function GetColorForStatus(stato As String) As Color
        ' Status matching ignores case.
        Select Case stato.ToLower()
            Case "completato", "terminato"
                Return Color.LightGreen
            Case "in sospeso"
                Return Color.Yellow
            Case "cancellato"
                Return Color.LightCoral
            Case Else
                ' Plum is also the form's background colour.
                Return Color.Plum ' Colore predefinito se lo stato non è riconosciuto
        End Select
    End Function
    Private Sub ResetDataGridView()
        For row As Integer = 0 To DataGridView1.Rows.Count - 1
            For col As Integer = 0 To DataGridView1.Columns.Count - 1
                DataGridView1.Rows(row).Cells(col).Value = Nothing
            Next
        Next
    End Sub

End Class
