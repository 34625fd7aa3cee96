' PLACEHOLDER: to be written
Public Class frmSpePerc
    Inherits System.Windows.Forms.Form
End Class
