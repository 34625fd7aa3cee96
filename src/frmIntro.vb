' PLACEHOLDER: to be written
Public Class frmIntro
    Inherits System.Windows.Forms.Form
End Class
