' PLACEHOLDER: to be written
Public Class frmArt17
    Inherits System.Windows.Forms.Form
End Class
