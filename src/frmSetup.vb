' PLACEHOLDER: to be written
Public Class frmSetup
    Inherits System.Windows.Forms.Form
End Class
