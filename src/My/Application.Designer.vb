Namespace My
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.BELLANIX.frmTarifa
        End Sub
    End Class
End Namespace
