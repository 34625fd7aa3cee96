' PLACEHOLDER: to be written
Public Class frmTipoCTU
    Inherits System.Windows.Forms.Form
End Class
