Public Class setup
    Inherits System.Windows.Forms.Form
End Class
