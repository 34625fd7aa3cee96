' PLACEHOLDER: to be written
Public Class frmRiferimenti
    Inherits System.Windows.Forms.Form
End Class
