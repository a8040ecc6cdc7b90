''' <summary>
''' Holds one record as eleven auto-implemented String properties with no validation or behavior, so
''' each value stays Nothing until a caller assigns it.
''' </summary>
Public Class Vendita
Public Property DATA As String
    Public Property ORA As String
    Public Property CLIENTE As String
    Public Property TRATTAMENTO As String
    Public Property PACCHETTO As String
    Public Property OPERATRICE As String
    ''' <summary>
    ''' Kept as text, so any number parsing or arithmetic must happen in the calling code.
    ''' </summary>
    Public Property TOTALE As String
    Public Property METODO As String
    Public Property NOTE As String
    Public Property PUNTI As String
    Public Property ID_PACCHETTO As String

End Class
