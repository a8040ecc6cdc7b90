''' <summary>
''' Holds a client record as twelve string properties with no validation or conversion, and gives
''' the NOMINATIVO value alone as its text form.
''' </summary>
Public Class Client
    Public Property NOMINATIVO As String

    Public Property NOME As String

    Public Property COGNOME As String

    Public Property TELEFONO As String

    Public Property CITTA As String

    Public Property EMAIL As String

    Public Property DATA_NASCITA As String

    Public Property ALTEZZA As String

    Public Property PESO As String

    Public Property NOTE_MEDICHE As String

    Public Property DATA_REGISTRAZIONE As String

    Public Property PUNTEGGIO As String

    ''' <summary>
    ''' Anything that calls ToString gets only NOMINATIVO, and gets Nothing if that property was
    ''' never set.
    ''' </summary>
    Public Overrides Function ToString() As String
        Return Me.NOMINATIVO
    End Function

End Class
