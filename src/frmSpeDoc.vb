' PLACEHOLDER: to be written
Public Class frmSpeDoc
    Inherits System.Windows.Forms.Form
End Class
