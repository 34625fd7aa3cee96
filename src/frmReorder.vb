' PLACEHOLDER: to be written
Public Class frmReorder
    Inherits System.Windows.Forms.Form
    Friend c1f As New C1.Win.C1FlexGrid.C1FlexGrid
    Friend CheckBox1 As New CheckBox
End Class
