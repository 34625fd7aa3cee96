' PLACEHOLDER: to be written
Public Class frmPROINT00
    Inherits System.Windows.Forms.Form
End Class
