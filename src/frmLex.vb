' PLACEHOLDER: to be written
Public Class frmLex
    Inherits System.Windows.Forms.Form
End Class
