' PLACEHOLDER: to be written
Public Class frmEaster
    Inherits System.Windows.Forms.Form
End Class
