''' <summary>
''' Holds one record as public read-write auto-properties with no logic or validation; only
''' SEDUTE_MANCANTI (Integer) and DATA (Date) are not strings.
''' </summary>
Public Class Pacchetto
    Public Property ID_PACCHETTO As String
    Public Property NOME_PACCHETTO As String
    Public Property CLIENTE As String
    Public Property SEDUTE_MANCANTI As Integer
    Public Property DATA As Date
    Public Property NUMERO_SEDUTE As String
    Public Property PREZZO As String
    Public Property NOTE As String
    Public Property PUNTI As String


End Class
