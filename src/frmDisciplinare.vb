''' <summary>
''' Shows a C1Preview document on an A4 portrait page in a window whose labels act as buttons:
''' close, maximize/restore, export to Word or PDF, and opening pd1's dialog. The resize handler
''' lays out four labels as an equal-width bottom row and fits the preview between the top label and
''' that row. Zoom grows by half on double-click and follows the mouse wheel while Ctrl is held.
''' Exports close the form and then open the saved file, and checking CheckBox1 closes the form and
''' calls Esegui_macro.
''' </summary>
Public Class frmDisciplinare

    ''' <summary>
    ''' Ctrl state set by the key handlers; the wheel handler re-reads the live modifier keys before
    ''' relying on it.
    ''' </summary>
    Dim CTRL_premuto As Boolean = False

    Private Sub frmDisciplinare_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.Control Then
            CTRL_premuto = True
        End If
    End Sub

    Private Sub frmDisciplinare_KeyUp(sender As Object, e As KeyEventArgs) Handles Me.KeyUp
        ' The flag follows the Ctrl modifier still held after the released key.
        CTRL_premuto = e.Control
    End Sub


    Private Sub Label4_Click(sender As Object, e As EventArgs) Handles Label4.Click
        Me.Close()
    End Sub
    Private Sub Label6_Click(sender As Object, e As EventArgs) Handles Label6.Click
        If Me.WindowState = FormWindowState.Normal Then
            Me.WindowState = FormWindowState.Maximized
            Label6.Text = "<"
        Else
            Me.WindowState = FormWindowState.Normal
            Label6.Text = ">"
        End If
    End Sub
    Private Sub frmDisciplinare_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        Label1.Width = Me.Width - Label1.Left - Label6.Width
        Label6.Left = Me.Width - Label6.Width
        ' Splits the width to the right of Label2 into four cells, e.g. width 810 and left 10 give
        ' 200 each, placing the labels at 10, 210, 410 and 610.
        Label2.Width = (Me.Width - Label2.Left) / 4
        Label2.Top = Me.Height - Label2.Height
        Label3.Width = Label2.Width
        Label3.Left = Label2.Left + 1 * Label2.Width
        Label3.Top = Label2.Top
        Label4.Width = Label2.Width
        Label4.Left = Label2.Left + 2 * Label2.Width
        Label4.Top = Label2.Top
        Label5.Width = Label2.Width
        Label5.Left = Label2.Left + 3 * Label2.Width
        Label5.Top = Label2.Top
        With C1p2
            .Left = Label2.Left - 3
            .Top = Label1.Top + Label1.Height + 5
            .Width = Me.Width - .Left - 3
            .Height = Me.Height - Label6.Height * 2 - 5
        End With
        CheckBox1.Top = Me.Height - Label6.Height * 2 - 20
    End Sub

    Private Sub Label3_Click(sender As Object, e As EventArgs) Handles Label3.Click
        sfd1.Filter = "Documento Adobe pdf (*.pdf)|*.pdf"
        sfd1.ShowDialog()
        ' An empty file name means no file was chosen, so nothing is exported.
        If sfd1.FileName = "" Then
            Exit Sub
        End If
        C1p2.Document.Export(sfd1.FileName, C1.C1Preview.Export.ExportProviders.PdfExportProvider, C1.C1Preview.OutputRange.All, True)
        ' The form closes before the exported file opens in the application registered for its
        ' extension.
        Close()
        Process.Start(sfd1.FileName)
    End Sub

    Private Sub Label2_Click(sender As Object, e As EventArgs) Handles Label2.Click
        sfd1.Filter = "Documento Microsoft word (*.docx)|*.docx"
        sfd1.ShowDialog()
        If sfd1.FileName = "" Then
            Exit Sub
        End If
        C1p2.Document.Export(sfd1.FileName, C1.C1Preview.Export.ExportProviders.DocxExportProvider, C1.C1Preview.OutputRange.All, True)
        Close()
        Process.Start(sfd1.FileName)
    End Sub

    Private Sub Label5_Click(sender As Object, e As EventArgs) Handles Label5.Click
        pd1.ShowDialog()
    End Sub


    Private Sub frmDisciplinare_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        C1p2.Document.DefaultUnit = C1.C1Preview.UnitTypeEnum.Point
        C1p2.Document.AllowNonReflowableDocs = True

        With C1p2.Document.PageLayout.PageSettings
            .PaperKind = System.Drawing.Printing.PaperKind.A4
            .Landscape = True
            .Landscape = False
        End With
    End Sub

    Private Sub c1p2_DoubleClick(sender As Object, e As EventArgs) Handles C1p2.DoubleClick
        C1p2.ZoomFactor = C1p2.ZoomFactor * 1.5
    End Sub

    Private Sub frmDisciplinare_MouseWheel(sender As Object, e As MouseEventArgs) Handles Me.MouseWheel
        CTRL_premuto = (Control.ModifierKeys And Keys.Control) = Keys.Control
        If CTRL_premuto Then
            ' Each wheel step scales the zoom by the delta, e.g. a delta of 120 multiplies it by
            ' 1.12 and -120 by 0.88.
            C1p2.ZoomFactor = C1p2.ZoomFactor * (1 + 0.001 * e.Delta)
        End If
    End Sub

    Private Sub CheckBox1_CheckStateChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckStateChanged
        ' The form closes first, then the named macro runs.
        Me.Close()
        Esegui_macro(".crea disciplinare")
    End Sub

End Class
