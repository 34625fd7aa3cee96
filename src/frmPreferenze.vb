''' <summary>
''' Lavoro > Preferenze (hidden item): the layout settings Registry() reads at start, under
''' BELLANIX/Layout. The flags are stored as "Vero"/"Falso", the text Registry() compares with.
''' </summary>
Public Class frmPreferenze

    Private Sub frmPreferenze_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Combo1.Items.Clear()
        ' The combo is rebuilt on each load from the installed font families, so it lists only
        ' fonts present on this machine.
        For Each f As FontFamily In FontFamily.Families
            Combo1.Items.Add(f.Name)
        Next
        ' The stored name is set as the text even when that family is missing here.
        Combo1.Text = fonte
        ' Setting Value outside the control's range throws, so the stored size is clamped first: a
        ' stored 200 with a Maximum of 72 shows as 72.
        NumericUpDown1.Value = Math.Max(NumericUpDown1.Minimum, Math.Min(NumericUpDown1.Maximum, fonte_size))
        chkBold.Checked = fonte_bold
        chkItalic.Checked = fonte_italic
        chkNumPage.Checked = Inserisci_numpag
        chkDocName.Checked = Inserisci_docname
        chkShowMargins.Checked = Mostra_margini
        chkShowHelp.Checked = Mostra_help
        chkShowDate.Checked = Mostra_data
        chkShowSignature.Checked = Mostra_certificazione
    End Sub

    Private Sub Label3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label3.Click
        fonte = Combo1.Text
        ' The size is taken as the Decimal the control holds.
        fonte_size = NumericUpDown1.Value
        ' Each setting goes to application BELLANIX, section Layout, under its own key.
        SaveSetting("BELLANIX", "Layout", "Font", fonte)
        SaveSetting("BELLANIX", "Layout", "FontSize", fonte_size)
        SaveSetting("BELLANIX", "Layout", "FontBold", If(chkBold.Checked, "Vero", "Falso"))
        SaveSetting("BELLANIX", "Layout", "FontItalic", If(chkItalic.Checked, "Vero", "Falso"))
        SaveSetting("BELLANIX", "Layout", "NumPage", If(chkNumPage.Checked, "Vero", "Falso"))
        SaveSetting("BELLANIX", "Layout", "DocName", If(chkDocName.Checked, "Vero", "Falso"))
        SaveSetting("BELLANIX", "Layout", "ShowMargins", If(chkShowMargins.Checked, "Vero", "Falso"))
        SaveSetting("BELLANIX", "Layout", "ShowHelp", If(chkShowHelp.Checked, "Vero", "Falso"))
        SaveSetting("BELLANIX", "Layout", "ShowDate", If(chkShowDate.Checked, "Vero", "Falso"))
        SaveSetting("BELLANIX", "Layout", "ShowSignature", If(chkShowSignature.Checked, "Vero", "Falso"))
        ' The globals receive the values just written, so the running session and the stored
        ' settings agree once OK is pressed.
        fonte_bold = chkBold.Checked
        fonte_italic = chkItalic.Checked
        Inserisci_numpag = chkNumPage.Checked
        Inserisci_docname = chkDocName.Checked
        Mostra_margini = chkShowMargins.Checked
        Mostra_help = chkShowHelp.Checked
        Mostra_data = chkShowDate.Checked
        Mostra_certificazione = chkShowSignature.Checked
        Close()
    End Sub

    ''' <summary>
    ''' Closing here writes nothing, so both the globals and the stored settings stay as they were.
    ''' </summary>
    Private Sub Label4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label4.Click
        Close()
    End Sub

    Private Sub frmPreferenze_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Close()
    End Sub
End Class
