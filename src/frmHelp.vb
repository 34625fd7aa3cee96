' PLACEHOLDER: to be written
Public Class frmHelp
    Inherits System.Windows.Forms.Form
End Class
