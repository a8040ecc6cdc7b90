''' <summary>
''' Holds one cabin's name and free-text notes, stored as JSON.
''' </summary>
Public Class Cabina
#Region "PROPRIETA"
    Public Property NOME As String
    Public Property NOTE As String
#End Region
End Class
