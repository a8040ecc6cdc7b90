''' <summary>
''' Plain data holder carrying one string property, NOME, with no behaviour.
''' </summary>
Public Class Cabin
    Public Property NOME As String
End Class
