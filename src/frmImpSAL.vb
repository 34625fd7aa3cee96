' PLACEHOLDER: to be written
Public Class frmImpSAL
    Inherits System.Windows.Forms.Form
End Class
