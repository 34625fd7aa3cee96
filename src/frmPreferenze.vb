' PLACEHOLDER: to be written
Public Class frmPreferenze
    Inherits System.Windows.Forms.Form
End Class
