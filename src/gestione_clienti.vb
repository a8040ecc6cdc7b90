Public Class gestione_clienti
    Inherits System.Windows.Forms.Form
End Class
