Public Class gestione_Vendite_Prodotti
    Inherits System.Windows.Forms.Form
End Class
