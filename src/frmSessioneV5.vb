' PLACEHOLDER: to be written
Public Class frmSessioneV5
    Inherits System.Windows.Forms.Form
End Class
