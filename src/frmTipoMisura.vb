' PLACEHOLDER: to be written
Public Class frmTipoMisura
    Inherits System.Windows.Forms.Form
End Class
