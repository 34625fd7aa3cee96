''' <summary>
''' "?" > Preferenze: the settings Registry() reads at start, under BELLANIX/Layout. They also take
''' effect at once.
''' </summary>
Public Class frmSetup

    ''' <summary>
    ''' Loads the form from the shared settings, so it opens showing the values now in use. The font
    ''' list is rebuilt from the installed families on each open.
    ''' </summary>
    Private Sub frmSetup_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        CheckBox1.Checked = Auto_insert
        CheckBox2.Checked = Show_yellow
        Text1.Text = Autofile
        Combo1.Items.Clear()
        For Each f As FontFamily In FontFamily.Families
            Combo1.Items.Add(f.Name)
        Next
        Combo1.Text = fonte
        ' NumericUpDown.Value throws outside Minimum..Maximum, so the stored size is clamped
        ' first. A size above Maximum shows as Maximum and is saved that way on OK.
        NumericUpDown1.Value = Math.Max(NumericUpDown1.Minimum, Math.Min(NumericUpDown1.Maximum, fonte_size))
    End Sub

    Private Sub Command1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Command1.Click
        If ofd1.ShowDialog() = DialogResult.OK Then Text1.Text = ofd1.FileName
    End Sub

    ''' <summary>
    ''' Acts as OK. The shared settings are updated before saving, so they take effect without a
    ''' restart. The show-yellow setting is stored under the key "Yellow". Label4 and Esc close
    ''' without any of this, which discards the edits.
    ''' </summary>
    Private Sub Label3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label3.Click
        Auto_insert = CheckBox1.Checked
        Show_yellow = CheckBox2.Checked
        Autofile = Text1.Text
        fonte = Combo1.Text
        fonte_size = NumericUpDown1.Value
        SaveSetting("BELLANIX", "Layout", "Auto_insert", Auto_insert)
        SaveSetting("BELLANIX", "Layout", "Yellow", Show_yellow)
        SaveSetting("BELLANIX", "Layout", "Autofile", Autofile)
        SaveSetting("BELLANIX", "Layout", "Font", fonte)
        SaveSetting("BELLANIX", "Layout", "FontSize", fonte_size)
        Close()
    End Sub

    Private Sub Label4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label4.Click
        Close()
    End Sub

    Private Sub frmSetup_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Close()
    End Sub
End Class
