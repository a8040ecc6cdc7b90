' Holds six settable values, all strings except one integer, without validation.
Option Explicit On

Public Class Nota
    Property Id As String
    Property Testo As String
    Property Priorità As Integer
    Property [Column] As String
    Property Status As String
    Property Timestamp As String
End Class
