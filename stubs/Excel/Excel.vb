' Stand-in for Microsoft Excel (Microsoft.Office.Interop.Excel): Excel is a host program and there is
' no COM here. It keeps only what gestione_Prodotti calls; SaveAs writes the cells it was given to the
' file, one row a line, tab-separated.
Namespace Microsoft.Office.Interop.Excel

    Public Class Application
        Public ReadOnly Property Workbooks As New Workbooks()

        Public Sub Quit()
        End Sub
    End Class

    Public Class Workbooks
        Public Function Add() As Workbook
            Return New Workbook()
        End Function
    End Class

    Public Class Workbook
        Private ReadOnly fogli As New List(Of Worksheet) From {New Worksheet()}

        ' Worksheets(1) is the first sheet, as in Excel.
        Public ReadOnly Property Worksheets(index As Integer) As Worksheet
            Get
                Return fogli(index - 1)
            End Get
        End Property

        Public Sub SaveAs(fileName As String)
            IO.File.WriteAllText(fileName, fogli(0).Cells.ToText())
        End Sub

        Public Sub Close()
        End Sub
    End Class

    Public Class Worksheet
        Public ReadOnly Property Cells As New Range()
    End Class

    Public Class Range
        Private ReadOnly valori As New Dictionary(Of Tuple(Of Integer, Integer), Object)

        ' Cells(row, col), both from 1.
        Default Public Property Item(row As Integer, col As Integer) As Object
            Get
                Dim valore As Object = Nothing
                valori.TryGetValue(Tuple.Create(row, col), valore)
                Return valore
            End Get
            Set(value As Object)
                valori(Tuple.Create(row, col)) = value
            End Set
        End Property

        Friend Function ToText() As String
            If valori.Count = 0 Then Return ""
            Dim righe As Integer = valori.Keys.Max(Function(k) k.Item1)
            Dim colonne As Integer = valori.Keys.Max(Function(k) k.Item2)
            Dim testo As New Text.StringBuilder()
            For r As Integer = 1 To righe
                Dim riga As Integer = r
                testo.AppendLine(String.Join(vbTab, Enumerable.Range(1, colonne).Select(Function(c) Convert.ToString(Item(riga, c)))))
            Next
            Return testo.ToString()
        End Function
    End Class

End Namespace
