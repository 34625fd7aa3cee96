' PLACEHOLDER: to be written
Public Class frmCategorieOpere
    Inherits System.Windows.Forms.Form
End Class
