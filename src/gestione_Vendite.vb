Public Class gestione_Vendite
    Inherits System.Windows.Forms.Form
End Class
