' PLACEHOLDER: to be written
Public Class frmDisciplinare2
    Inherits System.Windows.Forms.Form
End Class
