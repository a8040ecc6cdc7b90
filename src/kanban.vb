Imports System.IO


''' <summary>
''' Each column is kept twice: a List(Of Nota) with the full note and a ListBox with only its text
''' (ListBox1 To Do, ListBox2 Doing, ListBox3 Done, ListBox4 Hold, counters Label8 to Label11 in the
''' same order). Every change must update both sides, and the pairing rests on equal text.
''' </summary>
Public Class kanban
    ' definizione campi
    Private notesToDo As New List(Of Nota)()
    Private notesDoing As New List(Of Nota)()
    Private notesDone As New List(Of Nota)()
    Private notesHold As New List(Of Nota)()

    ' Variabile per tenere traccia dell'ultimo ListBox selezionato
    Private lastSelectedList As ListBox = Nothing

    ''' <summary>
    ''' The counters are set after loading because the loader fills the list boxes without touching
    ''' Label8 to Label11.
    ''' </summary>
    Private Sub kanban_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Caricare le note dal file all'avvio
        LoadNotesFromJSON()

        ' rinfrescare i contatori delle colonne
        Label8.Text = ListBox1.Items.Count.ToString()
        Label9.Text = ListBox2.Items.Count.ToString()
        Label10.Text = ListBox3.Items.Count.ToString()
        Label11.Text = ListBox4.Items.Count.ToString()
    End Sub

    ''' <summary>
    ''' Button2 ("Cancella Nota") and the Delete menu item both go through deleteNote.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        deleteNote()
    End Sub

    ' Metodi per tenere traccia dell'ultimo ListBox selezionato
    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged
        ' Setting SelectedIndex to -1 in code also raises SelectedIndexChanged, so
        ' lastSelectedList can point at a box with no selection. Callers check SelectedIndex or
        ' SelectedItem before using it.
        lastSelectedList = ListBox1
    End Sub

    Private Sub ListBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox2.SelectedIndexChanged
        lastSelectedList = ListBox2
    End Sub

    Private Sub ListBox3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox3.SelectedIndexChanged
        lastSelectedList = ListBox3
    End Sub

    Private Sub ListBox4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox4.SelectedIndexChanged
        lastSelectedList = ListBox4
    End Sub

    ''' <summary>
    ''' "Sposta Nota" moves the selected note of the last selected column to the column picked in
    ''' ComboBox2. Picking the column it is already in leaves it in place but still deselects and
    ''' saves.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' Verifica che ci sia un ListBox selezionato
        If lastSelectedList IsNot Nothing Then
            If lastSelectedList Is Me.ListBox1 Then
                ' Testo della nota selezionata nel ListBox1
                Dim noteText As String = Convert.ToString(ListBox1.SelectedItem)

                ' Verifica che ci sia una colonna selezionata nel ComboBox2
                If ComboBox2.SelectedItem IsNot Nothing AndAlso ListBox1.SelectedIndex <> -1 Then
                    Dim selectedColumn As String = ComboBox2.SelectedItem.ToString()

                    ' Sposta la nota nella colonna selezionata nel ComboBox2
                    Select Case selectedColumn
                        ' Source and destination are the same column, so nothing is moved.
                        Case "To Do"
                            ' Colonna ToDo
                        Case "Doing"
                            ' Colonna Doing
                            MoveNoteToListBox(noteText, Me.ListBox1, Me.ListBox2, notesDoing, notesToDo, notesDone, notesHold, "Doing")
                        Case "Done"
                            ' Colonna Done
                            MoveNoteToListBox(noteText, Me.ListBox1, Me.ListBox3, notesDone, notesToDo, notesDoing, notesHold, "Done")
                        Case "Hold"
                            ' Colonna Hold
                            MoveNoteToListBox(noteText, Me.ListBox1, Me.ListBox4, notesHold, notesToDo, notesDoing, notesDone, "Hold")
                    End Select

                    ' Deseleziona dopo lo spostamento
                    Me.ListBox1.SelectedIndex = -1

                    ' Salva le note dopo lo spostamento
                    SaveNotesToJSON()
                End If
            ElseIf lastSelectedList Is Me.ListBox2 Then
                ' Testo della nota selezionata nel ListBox2
                Dim noteText As String = Convert.ToString(ListBox2.SelectedItem)

                ' Verifica che ci sia una colonna selezionata nel ComboBox2
                If ComboBox2.SelectedItem IsNot Nothing AndAlso ListBox2.SelectedIndex <> -1 Then
                    Dim selectedColumn As String = ComboBox2.SelectedItem.ToString()

                    ' Sposta la nota nella colonna selezionata nel ComboBox2
                    Select Case selectedColumn
                        Case "To Do"
                            ' Colonna ToDo
                            MoveNoteToListBox(noteText, Me.ListBox2, Me.ListBox1, notesToDo, notesDoing, notesDone, notesHold, "ToDo")
                        Case "Doing"
                            ' Colonna Doing

                        Case "Done"
                            ' Colonna Done
                            MoveNoteToListBox(noteText, Me.ListBox2, Me.ListBox3, notesDone, notesDoing, notesToDo, notesHold, "Done")
                        Case "Hold"
                            ' Colonna Hold
                            MoveNoteToListBox(noteText, Me.ListBox2, Me.ListBox4, notesHold, notesDoing, notesToDo, notesDone, "Hold")
                    End Select

                    ' Deseleziona dopo lo spostamento
                    Me.ListBox2.SelectedIndex = -1

                    ' Salva le note dopo lo spostamento
                    SaveNotesToJSON()
                End If
            ElseIf lastSelectedList Is Me.ListBox3 Then
                ' Testo della nota selezionata nel ListBox3
                Dim noteText As String = Convert.ToString(ListBox3.SelectedItem)

                ' Verifica che ci sia una colonna selezionata nel ComboBox2
                If ComboBox2.SelectedItem IsNot Nothing AndAlso ListBox3.SelectedIndex <> -1 Then
                    Dim selectedColumn As String = ComboBox2.SelectedItem.ToString()

                    ' Sposta la nota nella colonna selezionata nel ComboBox2
                    Select Case selectedColumn
                        Case "To Do"
                            ' Colonna ToDo
                            MoveNoteToListBox(noteText, Me.ListBox3, Me.ListBox1, notesToDo, notesDone, notesDoing, notesHold, "ToDo")
                        Case "Doing"
                            ' Colonna Doing
                            MoveNoteToListBox(noteText, Me.ListBox3, Me.ListBox2, notesDoing, notesDone, notesToDo, notesHold, "Doing")
                        Case "Done"
                            ' Colonna Done

                        Case "Hold"
                            ' Colonna Hold
                            MoveNoteToListBox(noteText, Me.ListBox3, Me.ListBox4, notesHold, notesDone, notesDoing, notesToDo, "Hold")
                    End Select

                    ' Deseleziona dopo lo spostamento
                    Me.ListBox3.SelectedIndex = -1

                    ' Salva le note dopo lo spostamento
                    SaveNotesToJSON()
                End If
            ElseIf lastSelectedList Is Me.ListBox4 Then
                ' Testo della nota selezionata nel ListBox4
                Dim noteText As String = Convert.ToString(ListBox4.SelectedItem)

                ' Verifica che ci sia una colonna selezionata nel ComboBox2
                If ComboBox2.SelectedItem IsNot Nothing AndAlso ListBox4.SelectedIndex <> -1 Then
                    Dim selectedColumn As String = ComboBox2.SelectedItem.ToString()

                    ' Sposta la nota nella colonna selezionata nel ComboBox2
                    Select Case selectedColumn
                        Case "To Do"
                            ' Colonna ToDo
                            MoveNoteToListBox(noteText, Me.ListBox4, Me.ListBox1, notesToDo, notesHold, notesDoing, notesDone, "ToDo")
                        Case "Doing"
                            ' Colonna Doing
                            MoveNoteToListBox(noteText, Me.ListBox4, Me.ListBox2, notesDoing, notesHold, notesDone, notesToDo, "Doing")
                        Case "Done"
                            ' Colonna Done
                            MoveNoteToListBox(noteText, Me.ListBox4, Me.ListBox3, notesDone, notesHold, notesDoing, notesToDo, "Done")
                        Case "Hold"
                            ' Colonna Hold
                    End Select

                    ' Deseleziona dopo lo spostamento
                    Me.ListBox4.SelectedIndex = -1

                    ' Salva le note dopo lo spostamento
                    SaveNotesToJSON()
                End If
            End If
        End If
        ' Aggiornare gli item count delle label dopo lo spostamento
        Label8.Text = ListBox1.Items.Count.ToString()
        ' All four counters are refreshed because a move changes two of them, and this runs
        ' whether or not a note moved.
        Label9.Text = ListBox2.Items.Count.ToString()
        Label10.Text = ListBox3.Items.Count.ToString()
        Label11.Text = ListBox4.Items.Count.ToString()
        ToolStripStatusLabel1.Text = "Note moved to new column."
    End Sub

    ' Metodo generico per spostare una nota da un ListBox all'altro
    Private Sub MoveNoteToListBox(ByVal noteText As String, ByVal originListBox As ListBox, ByVal destinationListBox As ListBox, ByVal notesList As List(Of Nota), ByVal previousList As List(Of Nota), ByVal otherList1 As List(Of Nota), ByVal otherList2 As List(Of Nota), ByVal newColumn As String)
        ' Trova la nota corrispondente nella previous list e memorizzala
        Dim selectedNote As Nota = previousList.FirstOrDefault(Function(x) x.Testo = noteText)
        ' When no note matches, neither box nor list changes and nothing is saved.
        If selectedNote IsNot Nothing Then
            ' Rimuovi la nota corrispondente dalla previous list
            previousList.Remove(selectedNote)

            ' Aggiorna la colonna della nota
            selectedNote.Column = newColumn

            ' The box item is the bare text string, so box and list stay paired only by equal
            ' text.
            destinationListBox.Items.Add(noteText)
            notesList.Add(selectedNote)
            If notesList IsNot notesDone Then
                notesDone.Remove(selectedNote)
            Else
                If notesList IsNot notesToDo Then
                    notesToDo.Remove(selectedNote)
                Else
                    If notesList IsNot notesDoing Then
                        notesDoing.Remove(selectedNote)
                    Else
                        If notesList IsNot notesHold Then
                            notesHold.Remove(selectedNote)
                        End If
                    End If
                End If
            End If
            ' The Add comes before this removal. When origin and destination are the same box, the
            ' Add appends a copy and this removes the first equal entry, so the note ends up at
            ' the bottom. The same holds for the Nota, which previousList.Remove and notesList.Add
            ' put last. With duplicate texts the first equal entry is removed, which may not be
            ' the selected one.
            originListBox.Items.Remove(noteText)
            ' Salva le note dopo lo spostamento
            SaveNotesToJSON()
        End If
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        ' Button5 ("Aggiungi Nota") adds TextBox1's text as it stands, including an empty text or
        ' the placeholder.
        Dim newNote As New Nota() ' Crea una nuova istanza di Nota
        Dim currentDateTime As DateTime = DateTime.Now
        newNote.Id = GenerateAlphanumericId() ' Genera un ID alfanumerico
        ' The text goes unescaped into a comma-separated line, so it must hold no comma, colon or
        ' line break to read back whole, and the multiline TextBox1 allows all three. For example
        ' "buy milk, eggs" reloads as "buy milk".
        newNote.Testo = TextBox1.Text
        ' Low, Mid and High map to 1, 2 and 3. With nothing chosen SelectedIndex is -1 and the
        ' priority is 0.
        newNote.Priorità = ComboBox1.SelectedIndex + 1 ' Indice per la priorità
        newNote.Status = "Active"
        newNote.Column = "ToDo"
        ' Stored as text in the current culture's format and only carried through the file, never
        ' parsed back.
        newNote.Timestamp = currentDateTime.ToString()

        If Me.ListBox1.Equals(Me.ListBox1) Then
            notesToDo.Add(newNote) ' Aggiungi la nuova nota alla lista delle note da fare
            Me.ListBox1.Items.Add(newNote.Testo)
        Else
            If Me.ListBox1.Equals(Me.ListBox2) Then
                notesDoing.Add(newNote) ' Aggiungi la nuova nota alla lista delle note in corso
                Me.ListBox2.Items.Add(newNote.Testo)
            Else
                If Me.ListBox1.Equals(Me.ListBox3) Then
                    notesDone.Add(newNote) ' Aggiungi la nuova nota alla lista delle note completate
                    Me.ListBox3.Items.Add(newNote.Testo)
                Else
                    If Me.ListBox1.Equals(Me.ListBox4) Then
                        notesHold.Add(newNote) ' Aggiungi la nuova nota alla lista delle note sospese
                        Me.ListBox4.Items.Add(newNote.Testo)
                    End If
                End If
            End If
        End If
        ToolStripStatusLabel1.Text = "New note created."

        SaveNotesToJSON() ' Salva le note nel file
        ' Only the To Do counter can change here.
        Label8.Text = ListBox1.Items.Count.ToString()
    End Sub

    ''' <summary>
    ''' Rebuilds the four lists and their list boxes from notes.json. Each line has the form written
    ''' by SaveNotesToJSON, "Id: X, Testo: Y, Priorità: N, Column: C, Status: S, Creation: T". The
    ''' line is split on commas and each key is found with Contains. Values are taken after the last
    ''' colon, except Creation: Substring(10) drops " Creation:" (ten characters, counting the
    ''' leading space left by the comma split) because the time in the timestamp itself contains
    ''' colons, and Trim drops the space after it, which the save writes again. Only "Active" lines are loaded, so a note saved as "Deleted" is gone after the next
    ''' start and is left out of the next save.
    ''' </summary>
    Private Sub LoadNotesFromJSON()
        If File.Exists("notes.json") Then
            ' If a line lacks one of the six keys, First throws InvalidOperationException, and a
            ' non-numeric priority makes Convert.ToInt32 throw. Either one stops the load partway,
            ' with the notes read so far already shown.
            Dim json As String
            Dim reader As New StreamReader("notes.json")
            ' StreamReader defaults to UTF-8, the same as the StreamWriter default used in
            ' SaveNotesToJSON, so the "à" in "Priorità" matches on reload.
            json = reader.ReadToEnd()
            reader.Close()

            ' Splitta il file in linee
            Dim lines As String() = json.Split(New String() {Environment.NewLine}, StringSplitOptions.RemoveEmptyEntries)

            ' Analizza ogni linea
            For Each line As String In lines
                ' Splitta la linea in elementi separati dalla virgola
                Dim elements As String() = line.Split(",")

                ' Estrai le informazioni dalla prima coppia chiave-valore
                Dim id As String = elements.First(Function(s) s.Contains("Id")).Split(":").Last().Trim()

                ' Estrai le informazioni dalla seconda coppia chiave-valore
                Dim testo As String = elements.First(Function(s) s.Contains("Testo")).Split(":").Last().Trim()

                ' Estrai le informazioni dalla terza coppia chiave-valore
                Dim priorita As Integer = Convert.ToInt32(elements.First(Function(s) s.Contains("Priorità")).Split(":").Last().Trim())

                ' Estrai le informazioni dalla quarta coppia chiave-valore
                Dim colonna As String = elements.First(Function(s) s.Contains("Column")).Split(":").Last().Trim()

                ' Estrai le informazioni dalla quinta coppia chiave-valore
                Dim status As String = elements.First(Function(s) s.Contains("Status")).Split(":").Last().Trim()

                ' Estrai le informazioni dalla sesta coppia chiave-valore
                Dim creazione As String = elements.First(Function(s) s.Contains("Creation")).Substring(10).Trim()

                ' Verifica se lo status della nota è attivo
                If status = "Active" Then
                    ' Crea l'oggetto nota e inizializza le proprietà con i valori estratti
                    Dim loadedNote As New Nota() With {
                        .Id = id,
                        .Testo = testo,
                        .Priorità = priorita,
                        .Column = colonna,
                        .Status = status,
                        .Timestamp = creazione
                    }

                    ' Aggiungi l'oggetto nota alla colonna corrispondente
                    Select Case loadedNote.Column
                        Case "ToDo"
                            notesToDo.Add(loadedNote)
                            Me.ListBox1.Items.Add(loadedNote.Testo)
                        Case "Doing"
                            notesDoing.Add(loadedNote)
                            Me.ListBox2.Items.Add(loadedNote.Testo)
                        Case "Done"
                            notesDone.Add(loadedNote)
                            Me.ListBox3.Items.Add(loadedNote.Testo)
                        Case "Hold"
                            notesHold.Add(loadedNote)
                            Me.ListBox4.Items.Add(loadedNote.Testo)
                    End Select
                End If
            Next
        End If
        ToolStripStatusLabel1.Text = "Ready."
    End Sub

    ''' <summary>
    ''' Marks the note "Deleted" and saves instead of removing it from its list, so it stays in
    ''' memory and in the file until the next start, when the loader skips it. The box entry is
    ''' removed by text, so the first entry with that text goes.
    ''' </summary>
    Private Sub deleteNote()
        Dim selectedNote As Nota = Nothing

        If lastSelectedList Is Me.ListBox1 Then
            ' Looks only in the list paired with the last selected box.
            selectedNote = notesToDo.FirstOrDefault(Function(x) x.Testo = ListBox1.SelectedItem)
        ElseIf lastSelectedList Is Me.ListBox2 Then
            selectedNote = notesDoing.FirstOrDefault(Function(x) x.Testo = ListBox2.SelectedItem)
        ElseIf lastSelectedList Is Me.ListBox3 Then
            selectedNote = notesDone.FirstOrDefault(Function(x) x.Testo = ListBox3.SelectedItem)
        ElseIf lastSelectedList Is Me.ListBox4 Then
            selectedNote = notesHold.FirstOrDefault(Function(x) x.Testo = ListBox4.SelectedItem)
        End If

        If selectedNote IsNot Nothing Then
            selectedNote.Status = "Deleted" ' Imposta lo status della nota selezionata su "Deleted"
            SaveNotesToJSON()

            ' Rimuovi la nota selezionata dalla ListBox appropriata
            If lastSelectedList Is Me.ListBox1 Then
                ListBox1.Items.Remove(selectedNote.Testo)
                Label8.Text = ListBox1.Items.Count.ToString()
            ElseIf lastSelectedList Is Me.ListBox2 Then
                ListBox2.Items.Remove(selectedNote.Testo)
                Label9.Text = ListBox2.Items.Count.ToString()
            ElseIf lastSelectedList Is Me.ListBox3 Then
                ListBox3.Items.Remove(selectedNote.Testo)
                Label10.Text = ListBox3.Items.Count.ToString()
            ElseIf lastSelectedList Is Me.ListBox4 Then
                ListBox4.Items.Remove(selectedNote.Testo)
                Label11.Text = ListBox4.Items.Count.ToString()
            End If
        End If
        ToolStripStatusLabel1.Text = "Note Deleted."
    End Sub

    ' Metodo per deselezionare una nota
    Private Sub deselectNote()
        ' Clears the selection only when the selected text is found in the paired list.
        ' lastSelectedList is left as it is.
        Dim selectedNote As Nota = Nothing

        If lastSelectedList Is Me.ListBox1 Then
            selectedNote = notesToDo.FirstOrDefault(Function(x) x.Testo = ListBox1.SelectedItem)
        ElseIf lastSelectedList Is Me.ListBox2 Then
            selectedNote = notesDoing.FirstOrDefault(Function(x) x.Testo = ListBox2.SelectedItem)
        ElseIf lastSelectedList Is Me.ListBox3 Then
            selectedNote = notesDone.FirstOrDefault(Function(x) x.Testo = ListBox3.SelectedItem)
        ElseIf lastSelectedList Is Me.ListBox4 Then
            selectedNote = notesHold.FirstOrDefault(Function(x) x.Testo = ListBox4.SelectedItem)
        End If

        If selectedNote IsNot Nothing Then
            ' Deseleziona l'elemento sulla ListBox corrispondente
            If lastSelectedList Is Me.ListBox1 Then
                ListBox1.SelectedIndex = -1
            ElseIf lastSelectedList Is Me.ListBox2 Then
                ListBox2.SelectedIndex = -1
            ElseIf lastSelectedList Is Me.ListBox3 Then
                ListBox3.SelectedIndex = -1
            ElseIf lastSelectedList Is Me.ListBox4 Then
                ListBox4.SelectedIndex = -1
            End If
        End If
    End Sub



    ''' <summary>
    ''' Rewrites notes.json in full on every call, in column order To Do, Doing, Done, Hold, which
    ''' is also the order each column reloads in. The path is relative to the current directory.
    ''' Notes marked "Deleted" that are still in memory are written with that status.
    ''' </summary>
    Public Sub SaveNotesToJSON()
        ' Salva le note nel file
        Using writer As New StreamWriter("notes.json")
            For Each currentNote As Nota In notesToDo
                ' The key names here are what the loader searches for with Contains, and ", " is
                ' what it splits on. A change on either side needs the same change on the other.
                writer.WriteLine("Id: " & currentNote.Id & ", Testo: " & currentNote.Testo & ", Priorità: " & currentNote.Priorità & ", Column: " & currentNote.Column & ", Status: " & currentNote.Status & ", Creation: " & currentNote.Timestamp)
            Next
            For Each currentNote As Nota In notesDoing
                writer.WriteLine("Id: " & currentNote.Id & ", Testo: " & currentNote.Testo & ", Priorità: " & currentNote.Priorità & ", Column: " & currentNote.Column & ", Status: " & currentNote.Status & ", Creation: " & currentNote.Timestamp)
            Next
            For Each currentNote As Nota In notesDone
                writer.WriteLine("Id: " & currentNote.Id & ", Testo: " & currentNote.Testo & ", Priorità: " & currentNote.Priorità & ", Column: " & currentNote.Column & ", Status: " & currentNote.Status & ", Creation: " & currentNote.Timestamp)
            Next
            For Each currentNote As Nota In notesHold
                writer.WriteLine("Id: " & currentNote.Id & ", Testo: " & currentNote.Testo & ", Priorità: " & currentNote.Priorità & ", Column: " & currentNote.Column & ", Status: " & currentNote.Status & ", Creation: " & currentNote.Timestamp)
            Next
        End Using
        ToolStripStatusLabel1.Text = "Notes saved to File."
    End Sub

    ''' <summary>
    ''' Six characters from 36 give 36^6 = 2,176,782,336 possible ids. Only letters and digits are
    ''' used, so an id never holds the comma or colon the file format splits on.
    ''' </summary>
    Private Function GenerateAlphanumericId() As String
        Dim chars As String = "ABCDEFGHIJKLMNOPQRSTUVWXYZ0123456789"
        Dim rng As New Random()
        Return New String(Enumerable.Repeat(chars, 6).Select(Function(s) s(rng.Next(s.Length))).ToArray())
    End Function

    ''' <summary>
    ''' Clears TextBox1 on every click. This removes the placeholder "Inserisci la tua nota..." and
    ''' also any text already typed.
    ''' </summary>
    Private Sub TextBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.Click
        TextBox1.Text = ""
    End Sub

    Private Sub ListBox1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListBox1.MouseDown

        If e.Button = MouseButtons.Right Then
            Dim index As Integer = ListBox1.IndexFromPoint(e.Location)
            If index <> ListBox.NoMatches Then
                ' Selezione dell'elemento sotto il mouse
                ListBox1.SelectedIndex = index
                ' Mostra il ContextMenuStrip
                ContextMenuStrip1.Show(ListBox1, e.Location)
            End If
        End If
    End Sub

    ''' <summary>
    ''' A right-click selects the item under the pointer first so the menu acts on it, and the
    ''' SelectedIndexChanged this raises updates lastSelectedList. A click below the last item gives
    ''' NoMatches and leaves the selection as it was.
    ''' </summary>
    Private Sub ListBox2_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListBox2.MouseDown
        If e.Button = MouseButtons.Right Then
            Dim index As Integer = ListBox2.IndexFromPoint(e.Location)
            If index <> ListBox.NoMatches Then
                ' Selezione dell'elemento sotto il mouse
                ListBox2.SelectedIndex = index
                ' Mostra il ContextMenuStrip
                ContextMenuStrip1.Show(ListBox2, e.Location)
            End If
        End If
    End Sub

    Private Sub ListBox3_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListBox3.MouseDown
        If e.Button = MouseButtons.Right Then
            Dim index As Integer = ListBox3.IndexFromPoint(e.Location)
            If index <> ListBox.NoMatches Then
                ' Selezione dell'elemento sotto il mouse
                ListBox3.SelectedIndex = index
                ' Mostra il ContextMenuStrip
                ContextMenuStrip1.Show(ListBox3, e.Location)
            End If
        End If
    End Sub

    Private Sub ListBox4_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListBox4.MouseDown

        If e.Button = MouseButtons.Right Then
            Dim index As Integer = ListBox4.IndexFromPoint(e.Location)
            If index <> ListBox.NoMatches Then
                ' Selezione dell'elemento sotto il mouse
                ListBox4.SelectedIndex = index
                ' Mostra il ContextMenuStrip
                ContextMenuStrip1.Show(ListBox4, e.Location)
            End If
        End If
    End Sub

    Private Sub DeleteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteToolStripMenuItem.Click
        deleteNote()
    End Sub

    Private Sub DeselectToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeselectToolStripMenuItem.Click
        deselectNote()
    End Sub

    Private Sub Label4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label4.Click

    End Sub

    ''' <summary>
    ''' The source is whichever box was last selected. Choosing the note's own column re-adds it at
    ''' the bottom of that same column.
    ''' </summary>
    Private Sub ToDoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToDoToolStripMenuItem.Click
        ' Verifica che ci sia una nota selezionata in uno qualsiasi dei ListBox
        If lastSelectedList IsNot Nothing Then
            If lastSelectedList Is Me.ListBox1 Then
                ' SelectedItem is Nothing when the last selected box has no selection, for example
                ' after Deselect, and ToString then throws. The right-click handlers select the
                ' item under the pointer before this menu opens.
                Dim noteText As String = ListBox1.SelectedItem.ToString()
                ' Sposta la nota nella lista ToDo dalla lista ToDo
                MoveNoteToListBox(noteText, Me.ListBox1, Me.ListBox1, notesToDo, notesToDo, notesDone, notesHold, "ToDo")
                ' Deseleziona dopo lo spostamento
                ListBox1.SelectedIndex = -1
                ' Salva le note dopo lo spostamento
                SaveNotesToJSON()
            ElseIf lastSelectedList Is Me.ListBox2 Then
                Dim noteText As String = ListBox2.SelectedItem.ToString()
                ' Sposta la nota nella lista ToDo dalla lista Doing
                MoveNoteToListBox(noteText, Me.ListBox2, Me.ListBox1, notesToDo, notesDoing, notesDone, notesHold, "ToDo")
                ' Deseleziona dopo lo spostamento
                ListBox2.SelectedIndex = -1
                ' Salva le note dopo lo spostamento
                SaveNotesToJSON()
            ElseIf lastSelectedList Is Me.ListBox3 Then
                Dim noteText As String = ListBox3.SelectedItem.ToString()
                ' Sposta la nota nella lista ToDo dalla lista Done
                MoveNoteToListBox(noteText, Me.ListBox3, Me.ListBox1, notesToDo, notesDone, notesDoing, notesHold, "ToDo")
                ' Deseleziona dopo lo spostamento
                ListBox3.SelectedIndex = -1
                ' Salva le note dopo lo spostamento
                SaveNotesToJSON()
            ElseIf lastSelectedList Is Me.ListBox4 Then
                Dim noteText As String = ListBox4.SelectedItem.ToString()
                ' Sposta la nota nella lista ToDo dalla lista Hold
                MoveNoteToListBox(noteText, Me.ListBox4, Me.ListBox1, notesToDo, notesHold, notesDone, notesDone, "ToDo")
                ' Deseleziona dopo lo spostamento
                ListBox4.SelectedIndex = -1
                ' Salva le note dopo lo spostamento
                SaveNotesToJSON()
            End If
        End If
        ' Aggiornare gli item count delle label dopo lo spostamento
        Label8.Text = ListBox1.Items.Count.ToString()
        Label9.Text = ListBox2.Items.Count.ToString()
        Label10.Text = ListBox3.Items.Count.ToString()
        Label11.Text = ListBox4.Items.Count.ToString()
        ToolStripStatusLabel1.Text = "Note moved to new column."
    End Sub

    Private Sub DoingToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DoingToolStripMenuItem.Click
        ' Verifica che ci sia una nota selezionata in uno qualsiasi dei ListBox
        If lastSelectedList IsNot Nothing Then
            If lastSelectedList Is Me.ListBox1 Then
                Dim noteText As String = ListBox1.SelectedItem.ToString()
                ' Sposta la nota nella lista Doing dalla lista ToDo
                MoveNoteToListBox(noteText, Me.ListBox1, Me.ListBox2, notesDoing, notesToDo, notesDone, notesHold, "Doing")
                ' Deseleziona dopo lo spostamento
                ListBox1.SelectedIndex = -1
                ' Salva le note dopo lo spostamento
                SaveNotesToJSON()
            ElseIf lastSelectedList Is Me.ListBox2 Then
                Dim noteText As String = ListBox2.SelectedItem.ToString()
                ' Sposta la nota nella lista Doing dalla lista Doing
                MoveNoteToListBox(noteText, Me.ListBox2, Me.ListBox2, notesDoing, notesDoing, notesDone, notesHold, "Doing")
                ' Deseleziona dopo lo spostamento
                ListBox2.SelectedIndex = -1
                ' Salva le note dopo lo spostamento
                SaveNotesToJSON()
            ElseIf lastSelectedList Is Me.ListBox3 Then
                Dim noteText As String = ListBox3.SelectedItem.ToString()
                ' Sposta la nota nella lista Doing dalla lista Done
                MoveNoteToListBox(noteText, Me.ListBox3, Me.ListBox2, notesDoing, notesDone, notesToDo, notesHold, "Doing")
                ' Deseleziona dopo lo spostamento
                ListBox3.SelectedIndex = -1
                ' Salva le note dopo lo spostamento
                SaveNotesToJSON()
            ElseIf lastSelectedList Is Me.ListBox4 Then
                Dim noteText As String = ListBox4.SelectedItem.ToString()
                ' Sposta la nota nella lista Doing dalla lista Hold
                MoveNoteToListBox(noteText, Me.ListBox4, Me.ListBox2, notesDoing, notesHold, notesToDo, notesDone, "Doing")
                ' Deseleziona dopo lo spostamento
                ListBox4.SelectedIndex = -1
                ' Salva le note dopo lo spostamento
                SaveNotesToJSON()
            End If
        End If
        ' Aggiornare gli item count delle label dopo lo spostamento
        Label8.Text = ListBox1.Items.Count.ToString()
        Label9.Text = ListBox2.Items.Count.ToString()
        Label10.Text = ListBox3.Items.Count.ToString()
        Label11.Text = ListBox4.Items.Count.ToString()
        ToolStripStatusLabel1.Text = "Note moved to new column."
    End Sub

    Private Sub DoneToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DoneToolStripMenuItem.Click
        ' Verifica che ci sia una nota selezionata in uno qualsiasi dei ListBox
        If lastSelectedList IsNot Nothing Then
            If lastSelectedList Is Me.ListBox1 Then
                Dim noteText As String = ListBox1.SelectedItem.ToString()
                ' Sposta la nota nella lista Done dalla lista ToDo
                MoveNoteToListBox(noteText, Me.ListBox1, Me.ListBox3, notesDone, notesToDo, notesDoing, notesHold, "Done")
                ' Deseleziona dopo lo spostamento
                ListBox1.SelectedIndex = -1
                ' Salva le note dopo lo spostamento
                SaveNotesToJSON()
            ElseIf lastSelectedList Is Me.ListBox2 Then
                Dim noteText As String = ListBox2.SelectedItem.ToString()
                ' Sposta la nota nella lista Done dalla lista Doing
                MoveNoteToListBox(noteText, Me.ListBox2, Me.ListBox3, notesDone, notesDoing, notesToDo, notesHold, "Done")
                ' Deseleziona dopo lo spostamento
                ListBox2.SelectedIndex = -1
                ' Salva le note dopo lo spostamento
                SaveNotesToJSON()
            ElseIf lastSelectedList Is Me.ListBox3 Then
                Dim noteText As String = ListBox3.SelectedItem.ToString()
                ' Sposta la nota nella lista Done dalla lista Done
                MoveNoteToListBox(noteText, Me.ListBox3, Me.ListBox3, notesDone, notesDone, notesToDo, notesHold, "Done")
                ' Deseleziona dopo lo spostamento
                ListBox3.SelectedIndex = -1
                ' Salva le note dopo lo spostamento
                SaveNotesToJSON()
            ElseIf lastSelectedList Is Me.ListBox4 Then
                Dim noteText As String = ListBox4.SelectedItem.ToString()
                ' Sposta la nota nella lista Done dalla lista Hold
                MoveNoteToListBox(noteText, Me.ListBox4, Me.ListBox3, notesDone, notesHold, notesToDo, notesDoing, "Done")
                ' Deseleziona dopo lo spostamento
                ListBox4.SelectedIndex = -1
                ' Salva le note dopo lo spostamento
                SaveNotesToJSON()
            End If
        End If
        ' Aggiornare gli item count delle label dopo lo spostamento
        Label8.Text = ListBox1.Items.Count.ToString()
        Label9.Text = ListBox2.Items.Count.ToString()
        Label10.Text = ListBox3.Items.Count.ToString()
        Label11.Text = ListBox4.Items.Count.ToString()
        ToolStripStatusLabel1.Text = "Note moved to new column."
    End Sub

    Private Sub HoldToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HoldToolStripMenuItem.Click
        ' Verifica che ci sia una nota selezionata in uno qualsiasi dei ListBox
        If lastSelectedList IsNot Nothing Then
            If lastSelectedList Is Me.ListBox1 Then
                Dim noteText As String = ListBox1.SelectedItem.ToString()
                ' Sposta la nota nella lista Hold dalla lista ToDo
                MoveNoteToListBox(noteText, Me.ListBox1, Me.ListBox4, notesHold, notesToDo, notesDoing, notesDone, "Hold")
                ' Deseleziona dopo lo spostamento
                ListBox1.SelectedIndex = -1
                ' Salva le note dopo lo spostamento
                SaveNotesToJSON()
            ElseIf lastSelectedList Is Me.ListBox2 Then
                Dim noteText As String = ListBox2.SelectedItem.ToString()
                ' Sposta la nota nella lista Hold dalla lista Doing
                MoveNoteToListBox(noteText, Me.ListBox2, Me.ListBox4, notesHold, notesDoing, notesToDo, notesDone, "Hold")
                ' Deseleziona dopo lo spostamento
                ListBox2.SelectedIndex = -1
                ' Salva le note dopo lo spostamento
                SaveNotesToJSON()
            ElseIf lastSelectedList Is Me.ListBox3 Then
                Dim noteText As String = ListBox3.SelectedItem.ToString()
                ' Sposta la nota nella lista Hold dalla lista Done
                MoveNoteToListBox(noteText, Me.ListBox3, Me.ListBox4, notesHold, notesDone, notesToDo, notesDoing, "Hold")
                ' Deseleziona dopo lo spostamento
                ListBox3.SelectedIndex = -1
                ' Salva le note dopo lo spostamento
                SaveNotesToJSON()
            ElseIf lastSelectedList Is Me.ListBox4 Then
                Dim noteText As String = ListBox4.SelectedItem.ToString()
                ' Sposta la nota nella lista Hold dalla lista Hold
                MoveNoteToListBox(noteText, Me.ListBox4, Me.ListBox4, notesHold, notesHold, notesToDo, notesDoing, "Hold")
                ' Deseleziona dopo lo spostamento
                ListBox4.SelectedIndex = -1
                ' Salva le note dopo lo spostamento
                SaveNotesToJSON()
            End If
        End If
        ' Aggiornare gli item count delle label dopo lo spostamento
        Label8.Text = ListBox1.Items.Count.ToString()
        Label9.Text = ListBox2.Items.Count.ToString()
        Label10.Text = ListBox3.Items.Count.ToString()
        Label11.Text = ListBox4.Items.Count.ToString()
        ToolStripStatusLabel1.Text = "Note moved to new column."
    End Sub

End Class
