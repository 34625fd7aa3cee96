' PLACEHOLDER: to be written
Public Class frmConsole
    Inherits System.Windows.Forms.Form
    Friend Label1, Label2, Label3 As New Label
    Friend ListBox1, ListBox2 As New ListBox
End Class
