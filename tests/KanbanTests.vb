Imports System.Reflection

''' <summary>
''' A single test drives the kanban form from main and checks both the lists and notes.json,
''' deleting the file before and after.
''' </summary>
Public Class KanbanTests
    ' Job 23: aggiunge, sposta (combo e menu del tasto destro), deseleziona e cancella note; notes.json
    ' (nella cartella corrente) ha il formato della riga e ricaricandolo tornano le colonne, senza le note cancellate.
    <Fact>
    Public Sub KanbanNote()
        ' The file lives in the current directory, not Application.StartupPath, which is why
        ' ScriviDati and CancellaDati are not used.
        Dim file = IO.Path.Combine(Environment.CurrentDirectory, "notes.json")
        IO.File.Delete(file)
        Esegui(Sub()
                   Try
                       Dim m = prisaRex.My.MyProject.Forms.main
                       m.Show()
                       m.Button12.PerformClick()
                       Dim k = prisaRex.My.MyProject.Forms.kanban
                       ' ComboBox1 indexes 2 and 0 correspond to the priorities 3 and 1 checked in
                       ' the file lines.
                       For Each nota In {Tuple.Create("Ordinare creme", 2), Tuple.Create("Chiamare fornitore", 0)}
                           k.TextBox1.Text = nota.Item1
                           k.ComboBox1.SelectedIndex = nota.Item2
                           k.Button5.PerformClick()
                       Next
                       ' Both notes go into ListBox1 in insertion order, whatever their priority.
                       Assert.Equal({"Ordinare creme", "Chiamare fornitore"}, k.ListBox1.Items.Cast(Of String)())

                       k.ListBox1.SelectedIndex = 0
                       k.ComboBox2.SelectedItem = "Doing"
                       k.Button3.PerformClick()
                       Assert.Equal({"Ordinare creme"}, k.ListBox2.Items.Cast(Of String)())

                       ' Tasto destro sulla colonna To Do: seleziona la nota sotto il mouse e apre il menu.
                       Dim punto = k.ListBox1.GetItemRectangle(0).Location + New Drawing.Size(5, 5)
                       ' OnMouseDown is protected, so reflection raises the right-click directly,
                       ' at 5 pixels inside the first item's rectangle, which holds the note still
                       ' left in the column.
                       GetType(Control).GetMethod("OnMouseDown", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(k.ListBox1, {New MouseEventArgs(MouseButtons.Right, 1, punto.X, punto.Y, 0)})
                       Assert.Equal(0, k.ListBox1.SelectedIndex)
                       Assert.True(k.ContextMenuStrip1.Visible)
                       k.HoldToolStripMenuItem.PerformClick()
                       ' Closing the strip keeps the menu from staying open for the rest of the
                       ' test.
                       k.ContextMenuStrip1.Close()
                       Assert.Empty(k.ListBox1.Items)
                       Assert.Equal({"Chiamare fornitore"}, k.ListBox4.Items.Cast(Of String)())

                       k.ListBox2.SelectedIndex = 0
                       k.DeselectToolStripMenuItem.PerformClick()
                       Assert.Equal(-1, k.ListBox2.SelectedIndex)
                       k.ListBox4.SelectedIndex = 0
                       ' The deleted note leaves ListBox4 but stays in the file with Status
                       ' Deleted, which is why two lines are expected.
                       k.Button2.PerformClick()
                       Assert.Empty(k.ListBox4.Items)

                       Dim righe = IO.File.ReadAllLines(file)
                       Assert.Equal(2, righe.Length)
                       Assert.Matches("^Id: [A-Z0-9]{6}, Testo: Ordinare creme, Priorità: 3, Column: Doing, Status: Active, Creation: .+$", righe(0))
                       Assert.Matches("^Id: [A-Z0-9]{6}, Testo: Chiamare fornitore, Priorità: 1, Column: Hold, Status: Deleted, Creation: .+$", righe(1))

                       k.Close()
                       ' After Close, My.Forms builds a new kanban instance, so the lists below
                       ' come from reloading notes.json and not from the old form.
                       m.Button12.PerformClick()
                       k = prisaRex.My.MyProject.Forms.kanban
                       Assert.Equal({"Ordinare creme"}, k.ListBox2.Items.Cast(Of String)())
                       ' One count per list; the deleted note is not loaded back into any of them.
                       Assert.Equal({0, 1, 0, 0}, {k.ListBox1, k.ListBox2, k.ListBox3, k.ListBox4}.Select(Function(l) l.Items.Count))
                       Assert.Equal("1", k.Label9.Text)
                   Finally
                       IO.File.Delete(file)
                   End Try
               End Sub)
    End Sub
End Class
