Imports System.IO
Imports System.Web.Script.Serialization
Imports System.Text

Public Class gestione_Pacchetti

    Private packagesList As New List(Of Pacchetto)
    Private Sub gestione_Pacchetti_Load(sender As Object, e As EventArgs) Handles Me.Load
        CaricaPacchetti()
    End Sub

    Private Sub CaricaPacchetti()
        ' Percorso del file JSON nella cartella dell'eseguibile
        Dim filePath As String = Path.Combine(Application.StartupPath, "packages.json")

        ' Pulisce la DataGridView
        DataGridViewPackages.Columns.Clear()

        ' Aggiunge le colonne alla DataGridView
        DataGridViewPackages.Columns.Add("NomePacchetto", "NOME PACCHETTO")
        ' These column names are the keys read by the selection and update handlers, so renaming
        ' one means changing those reads too.
        DataGridViewPackages.Columns.Add("NumeroSedute", "NUMERO SEDUTE")
        DataGridViewPackages.Columns.Add("Prezzo", "PREZZO")
        DataGridViewPackages.Columns.Add("Note", "NOTE")
        DataGridViewPackages.Columns.Add("Punti", "PUNTI")

        ' Verifica se il file JSON esiste
        If Not File.Exists(filePath) Then
            MessageBox.Show("Il file packages.json non è stato trovato.")
            ' If the file is missing, packagesList stays empty and the columns above take the
            ' first package added.
            Exit Sub
        End If

        ' Leggi il file JSON
        Dim jsonString As String = File.ReadAllText(filePath)

        ' Deserializza il JSON in una lista di Pacchetti
        packagesList = DeserializePackages(jsonString)

        ' Popola la DataGridView con i dati
        For Each pkg As Pacchetto In packagesList
            Dim row As String() = {pkg.NOME_PACCHETTO, pkg.NUMERO_SEDUTE, pkg.PREZZO, pkg.NOTE, pkg.PUNTI}
            DataGridViewPackages.Rows.Add(row)
        Next
    End Sub

    Private Function DeserializePackages(json As String) As List(Of Pacchetto)
        Dim serializer As New JavaScriptSerializer()
        Return serializer.Deserialize(Of List(Of Pacchetto))(json)
    End Function

    Private Sub btnAddUpdatePackages_Click(sender As Object, e As EventArgs) Handles btnAddUpdatePackages.Click
        ' Verifica che TextNome sia compilato
        Dim nomePacchetto As String = TextNome.Text

        If String.IsNullOrWhiteSpace(nomePacchetto) Then
            MessageBox.Show("Nome Pacchetto obbligatorio.")
            Exit Sub
        End If

        ' Verifica se il pacchetto è già presente
        Dim pacchettoExists As Boolean = CheckPackageExists(nomePacchetto)

        If pacchettoExists Then
            ' On a duplicate nothing is added and the text boxes keep their values so the name can
            ' be changed.
            MessageBox.Show("Un Pacchetto con questo nome esiste già.")
        Else
            ' Aggiungi il pacchetto alla JSON
            Dim newPackage As New Pacchetto With {
                .NOME_PACCHETTO = nomePacchetto,
                .NUMERO_SEDUTE = TextSedute.Text,
                .PREZZO = TextPrezzo.Text,
                .NOTE = TextNote.Text,
                .PUNTI = TextPunti.Text
            }

            ' Aggiungi alla lista e serializza
            packagesList.Add(newPackage)

            ' Aggiungi la riga alla DataGridView
            DataGridViewPackages.Rows.Add(newPackage.NOME_PACCHETTO, newPackage.NUMERO_SEDUTE, newPackage.PREZZO, newPackage.NOTE, newPackage.PUNTI)

            ' Salva le modifiche nel file JSON
            SalvaPacchetti()

            ClearTextBoxes()
        End If
    End Sub

    Private Function CheckPackageExists(nomePacchetto As String) As Boolean
        ' The names are compared as typed, with no trimming.
        Return packagesList.Any(Function(pkg) pkg.NOME_PACCHETTO = nomePacchetto)
    End Function

    Private Sub ClearTextBoxes()
        TextNome.Text = ""
        TextSedute.Text = ""
        TextPrezzo.Text = ""
        TextNote.Text = ""
        TextPunti.Text = ""
    End Sub

    Private Sub btnAggiorna_Click(sender As Object, e As EventArgs) Handles btnAggiorna.Click
        ' Verifica che sia selezionato un Pacchetto nella DataGridView
        If DataGridViewPackages.SelectedRows.Count = 0 OrElse DataGridViewPackages.SelectedRows(0).IsNewRow Then
            MessageBox.Show("Seleziona un Pacchetto da aggiornare.")
            Exit Sub
        End If

        ' Ottieni il pacchetto selezionato
        Dim selectedRow As DataGridViewRow = DataGridViewPackages.SelectedRows(0)
        ' The lookup by the grid's old name must run before the fields are overwritten. It relies
        ' on each grid row holding the name of a package in packagesList.
        Dim selectedPackage As Pacchetto = packagesList.First(Function(pkg) pkg.NOME_PACCHETTO = selectedRow.Cells("NomePacchetto").Value.ToString())
        ' The name stays mandatory and unique, as when adding, so later lookups find this package.
        If String.IsNullOrWhiteSpace(TextNome.Text) Then
            MessageBox.Show("Nome Pacchetto obbligatorio.")
            Exit Sub
        End If
        If TextNome.Text <> selectedPackage.NOME_PACCHETTO AndAlso CheckPackageExists(TextNome.Text) Then
            MessageBox.Show("Un Pacchetto con questo nome esiste già.")
            Exit Sub
        End If

        ' Aggiorna i dettagli del pacchetto con i nuovi valori
        selectedPackage.NOME_PACCHETTO = TextNome.Text
        selectedPackage.NUMERO_SEDUTE = TextSedute.Text
        selectedPackage.PREZZO = TextPrezzo.Text
        selectedPackage.NOTE = TextNote.Text
        selectedPackage.PUNTI = TextPunti.Text

        ' Aggiorna la riga nella DataGridView
        selectedRow.SetValues(selectedPackage.NOME_PACCHETTO, selectedPackage.NUMERO_SEDUTE, selectedPackage.PREZZO, selectedPackage.NOTE, selectedPackage.PUNTI)

        ' Salva le modifiche nel file JSON
        SalvaPacchetti()
        ClearTextBoxes()

        MessageBox.Show("Pacchetto aggiornato con successo.")
    End Sub

    Private Sub btnSalvaPacchetti_Click(sender As System.Object, e As System.EventArgs) Handles btnSalvaPacchetti.Click
        SalvaPacchetti()
    End Sub

    Private Function FormatJson(json As String) As String
        Dim sb As New StringBuilder()
        Dim indent As Integer = 0
        Dim inQuotes As Boolean = False
        Dim escaped As Boolean = False

        ' Analizza ogni carattere della stringa JSON
        For Each c As Char In json.ToCharArray()
            ' The quote toggle reads the escape state left by the previous character, so it must
            ' run before escaped is updated. An escaped quote such as \" inside a string does not
            ' close it.
            If c = """"c AndAlso Not escaped Then inQuotes = Not inQuotes
            ' A backslash marks the next character as escaped only inside quotes and only if it is
            ' not itself escaped, so \\ followed by " still closes the string.
            escaped = inQuotes AndAlso c = "\"c AndAlso Not escaped

            ' Braces, brackets and commas inside string values are copied as they are. Outside
            ' strings each level adds 4 spaces: {"a":1} becomes "{", then "    "a":1", then "}".
            If Not inQuotes Then
                If c = "{"c Or c = "["c Then
                    sb.AppendLine(c)
                    indent += 4
                    sb.Append(New String(" "c, indent))
                ElseIf c = "}"c Or c = "]"c Then
                    sb.AppendLine()
                    indent -= 4
                    sb.Append(New String(" "c, indent))
                    sb.Append(c)
                ElseIf c = ","c Then
                    sb.Append(c)
                    sb.AppendLine()
                    sb.Append(New String(" "c, indent))
                Else
                    sb.Append(c)
                End If
            Else
                sb.Append(c)
            End If
        Next

        Return sb.ToString()
    End Function

    Private Sub SalvaPacchetti()
        ' Percorso del file JSON nella cartella dell'eseguibile
        Dim filePath As String = Path.Combine(Application.StartupPath, "packages.json")

        Try
            ' Serializza i dati dei Pacchetti e formattali
            Dim jsonString As String = SerializePackages(packagesList)
            Dim formattedJson As String = FormatJson(jsonString)
            ' The whole list is written again on every save, replacing the file.
            File.WriteAllText(filePath, formattedJson)
            MessageBox.Show("Pacchetti salvati con successo nel file JSON.")
        Catch ex As Exception
            ' The error is only shown, so the list and the grid keep the change even when the file
            ' was not written.
            MessageBox.Show("Errore durante il salvataggio dei Pacchetti: " & ex.Message)
        End Try
    End Sub

    Private Function SerializePackages(pkgList As List(Of Pacchetto)) As String
        Dim serializer As New JavaScriptSerializer()
        Return serializer.Serialize(pkgList)
    End Function

    Private Sub DataGridViewPackage_SelectionChanged(sender As Object, e As EventArgs) Handles DataGridViewPackages.SelectionChanged
        ' Controlla se è selezionata una riga nella DataGridView
        If DataGridViewPackages.SelectedRows.Count > 0 Then
            Dim selectedRow As DataGridViewRow = DataGridViewPackages.SelectedRows(0)
            ' Filling the text boxes from the selected row gives Aggiorna the values to edit. CStr
            ' gives empty text for the new row's cells and for a field missing in the file.
            TextNome.Text = CStr(selectedRow.Cells("NomePacchetto").Value)
            TextSedute.Text = CStr(selectedRow.Cells("NumeroSedute").Value)
            TextPrezzo.Text = CStr(selectedRow.Cells("Prezzo").Value)
            TextNote.Text = CStr(selectedRow.Cells("Note").Value)
            TextPunti.Text = CStr(selectedRow.Cells("Punti").Value)
        End If
    End Sub
End Class
