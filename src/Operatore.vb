''' <summary>
''' Plain data holder of string and DateTime auto-properties with no validation; unset dates stay
''' DateTime.MinValue.
''' </summary>
Public Class Operatore

    Public Property NOMINATIVO As String
    Public Property NOME As String
    Public Property COGNOME As String
    Public Property TELEFONO As String
    Public Property RUOLO As String
    Public Property DATA_ASSUNZIONE As DateTime
    Public Property DATA_SCADENZA As DateTime
    Public Property NOTE As String

End Class
