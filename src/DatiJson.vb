Imports System.IO
Imports System.Text
Imports System.Web.Script.Serialization

''' <summary>
''' Reading and writing the JSON lists beside the exe, for the sale, client and setup forms.
''' </summary>
Module DatiJson

    ''' <summary>
    ''' A missing file gives an empty list, so the first record written creates it.
    ''' </summary>
    Public Function LeggiLista(Of T)(nomeFile As String) As List(Of T)
        Dim filePath As String = Path.Combine(Application.StartupPath, nomeFile)
        If Not File.Exists(filePath) Then
            Return New List(Of T)
        End If
        Dim serializer As New JavaScriptSerializer()
        Return serializer.Deserialize(Of List(Of T))(File.ReadAllText(filePath))
    End Function

    ''' <summary>
    ''' Rewrites the whole file from the list, indented by FormatJson.
    ''' </summary>
    Public Sub ScriviLista(Of T)(nomeFile As String, lista As List(Of T))
        Dim serializer As New JavaScriptSerializer()
        File.WriteAllText(Path.Combine(Application.StartupPath, nomeFile), FormatJson(serializer.Serialize(lista)))
    End Sub

    ''' <summary>
    ''' Re-indents single-line JSON by 4 spaces per bracket level and copies string contents
    ''' unchanged.
    ''' </summary>
    Private Function FormatJson(json As String) As String
        Dim sb As New StringBuilder()
        Dim indent As Integer = 0
        Dim inQuotes As Boolean = False
        Dim escaped As Boolean = False

        For Each c As Char In json.ToCharArray()
            ' An escaped quote such as \" inside a string does not close it.
            If c = """"c AndAlso Not escaped Then inQuotes = Not inQuotes
            escaped = inQuotes AndAlso c = "\"c AndAlso Not escaped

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
End Module
