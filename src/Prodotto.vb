''' <summary>
''' Two plain data holders with only auto-properties and no logic, every value stored as a String.
''' </summary>
Public Class VenditaProdotto
    Public Property DATA As String
    Public Property ORA As String
    Public Property CLIENTE As String
    Public Property PRODOTTO As String
    Public Property OPERATRICE As String
    ''' <summary>
    ''' Amounts are text, so arithmetic or numeric sorting needs an explicit conversion first.
    ''' </summary>
    Public Property TOTALE As String
    Public Property METODO As String
    Public Property NOTE As String
    Public Property PUNTI As String
End Class

''' <summary>
''' Shares NOTE and PUNTI with VenditaProdotto but is an unrelated type.
''' </summary>
Public Class Prodotto
    Public Property NOME_PRODOTTO As String
    Public Property TIPOLOGIA As String
    Public Property PREZZO As String
    Public Property NOTE As String
    Public Property PUNTI As String
End Class
