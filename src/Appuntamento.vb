''' <summary>
''' Plain data holder of four string properties, with no parsing, validation or behaviour.
''' </summary>
Public Class Appuntamento
    Public Property Data As String
    Public Property Ora As String
    Public Property Dettagli As String
    Public Property stato As String

End Class
