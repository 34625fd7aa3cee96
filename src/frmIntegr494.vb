' PLACEHOLDER: to be written
Public Class frmIntegr494
    Inherits System.Windows.Forms.Form
End Class
