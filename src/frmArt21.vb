' PLACEHOLDER: to be written
Public Class frmArt21
    Inherits System.Windows.Forms.Form
End Class
