''' <summary>
''' Holds one record as five auto-implemented String properties, with no validation or conversion.
''' </summary>
Public Class Trattamento
    Public Property NOME_TRATTAMENTO As String
    Public Property DURATA As String
    Public Property PREZZO As String
    Public Property NOTE As String
    Public Property PUNTI As String
End Class
