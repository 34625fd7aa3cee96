' PLACEHOLDER: to be written
Public Class frmOggetto
    Inherits System.Windows.Forms.Form
End Class
