' Main window of the program: it opens the other windows from its menu items and buttons, and it
' fills two lists from the clients.json file that sits next to the executable. findbirthdays and
' FindClientsByScore follow the same path: they read the whole file as text, turn it into Client
' records through DeserializeJson, then add a row for each record that passes a filter. Several
' buttons and menu items share one handler target, so a change to a filter or a window in one
' place covers both ways in.
Imports System.IO
Imports System.Web.Script.Serialization
Public Class main

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' Each handler only calls Show on the named window and keeps no state of its own, so this
        ' form does not track which windows are already open.
        cal_settimanale.Show()
    End Sub

    Private Sub AppuntamentiSettimanaliToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AppuntamentiSettimanaliToolStripMenuItem.Click
        cal_settimanale.Show()
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs)
        cal_settimanale.Show()
    End Sub

    Private Sub ClientiToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ClientiToolStripMenuItem.Click
        gestione_clienti.Show()
    End Sub

    Private Sub DipendentiToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DipendentiToolStripMenuItem.Click
        gestione_Operatori.Show()
    End Sub

    Private Sub TrattamentiToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles TrattamentiToolStripMenuItem1.Click
        gestione_Trattamenti.Show()
    End Sub

    Private Sub PacchettiToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles PacchettiToolStripMenuItem1.Click
        gestione_Pacchetti.Show()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        gestione_clienti.Show()
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        gestione_Vendite.Show()
    End Sub

    Private Sub IncassiSettimanaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles IncassiSettimanaToolStripMenuItem.Click
        incassi_Settimana.Show()
    End Sub

    Private Sub IncassiMeseToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles IncassiMeseToolStripMenuItem.Click
        incassi_Mese_Prodotti.Show()
    End Sub

    Private Sub RegistrazioneVenditaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RegistrazioneVenditaToolStripMenuItem.Click
        gestione_Vendite.Show()
    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        incassi_Settimana.Show()
    End Sub

    Private Sub SetupAttivitàToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SetupAttivitàToolStripMenuItem.Click
        setup.Show()
    End Sub

    Private Sub VistaMensileToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VistaMensileToolStripMenuItem.Click
        cal_mensile.Show()
    End Sub

    Private Sub VenditePerClienteToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VenditePerClienteToolStripMenuItem.Click
        stats_vendite.Show()
    End Sub

    Private Sub Button4_Click_1(sender As Object, e As EventArgs) Handles Button4.Click
        stats_vendite.Show()
    End Sub

    Private Sub GestioneVenditeProdottiToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles GestioneVenditeProdottiToolStripMenuItem.Click
        gestione_Vendite_Prodotti.Show()
    End Sub

    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        gestione_Vendite_Prodotti.Show()
    End Sub

    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        incassi_Settimana_Prodotti.Show()
    End Sub

    Private Sub IncassiSettimanaProdottiToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles IncassiSettimanaProdottiToolStripMenuItem.Click
        incassi_Settimana_Prodotti.Show()
    End Sub


    Private Sub CompleanniClientiToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CompleanniClientiToolStripMenuItem.Click
        findbirthdays()
    End Sub
    Private Sub findbirthdays()
        Dim filePath As String = System.IO.Path.Combine(Application.StartupPath, "clients.json")
        ' Today at midnight, so a birthday today, also moved to midnight, is in the window.
        Dim currentDate As DateTime = DateTime.Today
        Dim maxDate As DateTime = currentDate.AddDays(7)
        ' Clear removes the columns as well as the rows, so the four columns below can be added
        ' again on each call without piling up.
        ListView1.Clear()

        ' Set the view to Details and add columns
        ListView1.View = View.Details
        ListView1.Columns.Add("Nominativo", 200)
        ListView1.Columns.Add("Compleanno", 100)
        ListView1.Columns.Add("Punti", 50)
        ListView1.Columns.Add("Telefono", 100)
        Try
            Dim jsonData As String = File.ReadAllText(filePath)
            ' If the file is malformed, DeserializeJson returns Nothing, and the For Each below
            ' then throws; the Catch turns that into a message box.
            Dim clients As Client() = DeserializeJson(jsonData)

            For Each cliente As Client In clients
                If Not String.IsNullOrEmpty(cliente.DATA_NASCITA) Then
                    Dim birthDate As DateTime
                    ' TryParse reads the date using the current culture, so the stored text must
                    ' match the machine's date format; a record whose date cannot be parsed is
                    ' skipped and raises no error.
                    If DateTime.TryParse(cliente.DATA_NASCITA, birthDate) Then
                        ' Set the birth date to the current year to compare only the month and day
                        Dim thisYearBirthDate As DateTime = birthDate.Date.AddYears(currentDate.Year - birthDate.Year)
                        ' A birthday already past this year falls next year, so late in December
                        ' the first days of January are in the window too.
                        If thisYearBirthDate < currentDate Then thisYearBirthDate = thisYearBirthDate.AddYears(1)

                        ' Both bounds are inclusive. Run on 10 March, the window is 10 March to
                        ' 17 March.
                        If thisYearBirthDate >= currentDate AndAlso thisYearBirthDate <= maxDate Then
                            ' The Compleanno column shows the stored birth date, year included,
                            ' not the date the birthday falls on in the window.
                            ListView1.Items.Add(New ListViewItem(New String() {cliente.NOMINATIVO, birthDate.ToShortDateString(), cliente.PUNTEGGIO, cliente.TELEFONO}))
                        End If
                    End If
                End If
            Next
        Catch ex As Exception
            MessageBox.Show("Errore: " & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' On Error Resume Next means a failure in Deserialize or ToArray does not throw: the Return is
    ''' skipped and the function ends with its default value, Nothing.
    ''' </summary>
    Private Function DeserializeJson(json As String) As Client()
        On Error Resume Next
        ' Utilizzo System.Web.Script.Serialization.JavaScriptSerializer
        Dim serializer As New JavaScriptSerializer()
        Return serializer.Deserialize(Of List(Of Client))(json).ToArray()

    End Function


    Private Sub btnBirthdays_Click(sender As Object, e As EventArgs) Handles btnBirthdays.Click
        findbirthdays()
    End Sub

    ''' <summary>
    ''' Lists clients whose integer score lies in minScore to maxScore, both ends included, in
    ''' ListView2. The three tiers that call this (30 to 50, 51 to 75, 76 to 500) meet without gaps,
    ''' so a score of 51 shows only in the second tier, and scores below 30 or above 500 are never
    ''' listed.
    ''' </summary>
    Private Sub FindClientsByScore(minScore As Integer, maxScore As Integer)
        Dim filePath As String = System.IO.Path.Combine(Application.StartupPath, "clients.json")
        ListView2.View = View.Details
        ' Columns and rows are cleared one by one here, not with Clear as in findbirthdays; either
        ' way, running the method again does not add more columns.
        ListView2.Columns.Clear()
        ListView2.Columns.Add("Nominativo", 200)
        ListView2.Columns.Add("Punteggio", 100)
        ListView2.Columns.Add("Telefono", 100)
        ListView2.Items.Clear()

        Try
            Dim jsonData As String = File.ReadAllText(filePath)
            Dim clients As Client() = DeserializeJson(jsonData)

            For Each cliente As Client In clients
                ' A client whose name, score or phone is missing is left out entirely, even if the
                ' score is in range.
                If Not String.IsNullOrEmpty(cliente.NOMINATIVO) AndAlso Not String.IsNullOrEmpty(cliente.PUNTEGGIO) AndAlso Not String.IsNullOrEmpty(cliente.TELEFONO) Then
                    Dim punteggio As Integer

                    ' A score that is not a whole number, such as "40.5" or "abc", fails TryParse
                    ' and the row is dropped.
                    If Integer.TryParse(cliente.PUNTEGGIO, punteggio) AndAlso punteggio >= minScore AndAlso punteggio <= maxScore Then
                        ' The score is written back with punteggio.ToString(), so text such as "
                        ' 42" or "042" is shown as 42.
                        ListView2.Items.Add(New ListViewItem(New String() {cliente.NOMINATIVO, punteggio.ToString(), cliente.TELEFONO}))
                    End If

                End If
            Next
        Catch ex As Exception
            MessageBox.Show("Errore: " & ex.Message)
        End Try
    End Sub

    Private Sub Silver3050ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Silver3050ToolStripMenuItem.Click
        ' The menu items here and Button10, Button8 and Button9 below pass the same ranges, so a
        ' tier boundary has to be changed in both places.
        FindClientsByScore(30, 50)
    End Sub

    Private Sub Gold5175ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Gold5175ToolStripMenuItem.Click
        FindClientsByScore(51, 75)
    End Sub

    Private Sub Diamond100ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Diamond100ToolStripMenuItem.Click
        FindClientsByScore(76, 500)
    End Sub

    Private Sub Button10_Click(sender As Object, e As EventArgs) Handles Button10.Click
        FindClientsByScore(30, 50)
    End Sub

    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        FindClientsByScore(51, 75)
    End Sub

    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click
        FindClientsByScore(76, 500)
    End Sub

    Private Sub Button11_Click(sender As Object, e As EventArgs) Handles Button11.Click
        chatbot.Show()
    End Sub

    Private Sub CabineToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CabineToolStripMenuItem.Click
        gestione_Cabine.Show()
    End Sub

    Private Sub Button12_Click(sender As Object, e As EventArgs) Handles Button12.Click
        kanban.Show()
    End Sub
End Class
