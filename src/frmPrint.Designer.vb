<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPrint
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.BottomToolStripPanel = New System.Windows.Forms.ToolStripPanel()
        Me.TopToolStripPanel = New System.Windows.Forms.ToolStripPanel()
        Me.RightToolStripPanel = New System.Windows.Forms.ToolStripPanel()
        Me.LeftToolStripPanel = New System.Windows.Forms.ToolStripPanel()
        Me.ContentPanel = New System.Windows.Forms.ToolStripContentPanel()
        Me.ToolStripContainer1 = New System.Windows.Forms.ToolStripContainer()
        Me.c1p = New C1.Win.C1Preview.C1PreviewPane()
        Me.foglio = New C1.C1Preview.C1PrintDocument()
        Me.ToolStripContainer1_leftSplitter = New System.Windows.Forms.Splitter()
        Me.ToolStripContainer1_rightSplitter = New System.Windows.Forms.Splitter()
        Me.C1PdfDocument1 = New C1.C1Pdf.C1PdfDocument()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.tsbStampa = New System.Windows.Forms.ToolStripButton()
        Me.tsbWord = New System.Windows.Forms.ToolStripButton()
        Me.tsbPdf = New System.Windows.Forms.ToolStripButton()
        Me.tsbChiudi = New System.Windows.Forms.ToolStripButton()
        Me.sfd1 = New System.Windows.Forms.SaveFileDialog()
        Me.pd1 = New System.Windows.Forms.PrintDialog()
        Me.ToolStripContainer1.ContentPanel.SuspendLayout()
        Me.ToolStripContainer1.SuspendLayout()
        CType(Me.c1p, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'BottomToolStripPanel
        '
        Me.BottomToolStripPanel.Location = New System.Drawing.Point(0, 0)
        Me.BottomToolStripPanel.Name = "BottomToolStripPanel"
        Me.BottomToolStripPanel.Orientation = System.Windows.Forms.Orientation.Horizontal
        Me.BottomToolStripPanel.RowMargin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.BottomToolStripPanel.Size = New System.Drawing.Size(0, 0)
        '
        'TopToolStripPanel
        '
        Me.TopToolStripPanel.BackColor = System.Drawing.Color.Silver
        Me.TopToolStripPanel.Location = New System.Drawing.Point(0, 0)
        Me.TopToolStripPanel.Name = "TopToolStripPanel"
        Me.TopToolStripPanel.Orientation = System.Windows.Forms.Orientation.Horizontal
        Me.TopToolStripPanel.RowMargin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.TopToolStripPanel.Size = New System.Drawing.Size(0, 0)
        '
        'RightToolStripPanel
        '
        Me.RightToolStripPanel.Location = New System.Drawing.Point(0, 0)
        Me.RightToolStripPanel.Name = "RightToolStripPanel"
        Me.RightToolStripPanel.Orientation = System.Windows.Forms.Orientation.Horizontal
        Me.RightToolStripPanel.RowMargin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.RightToolStripPanel.Size = New System.Drawing.Size(0, 0)
        '
        'LeftToolStripPanel
        '
        Me.LeftToolStripPanel.Location = New System.Drawing.Point(0, 0)
        Me.LeftToolStripPanel.Name = "LeftToolStripPanel"
        Me.LeftToolStripPanel.Orientation = System.Windows.Forms.Orientation.Horizontal
        Me.LeftToolStripPanel.RowMargin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.LeftToolStripPanel.Size = New System.Drawing.Size(0, 0)
        '
        'ContentPanel
        '
        Me.ContentPanel.Size = New System.Drawing.Size(730, 453)
        '
        'ToolStripContainer1
        '
        '
        'ToolStripContainer1.ContentPanel
        '
        Me.ToolStripContainer1.ContentPanel.Controls.Add(Me.c1p)
        Me.ToolStripContainer1.ContentPanel.Controls.Add(Me.ToolStripContainer1_leftSplitter)
        Me.ToolStripContainer1.ContentPanel.Controls.Add(Me.ToolStripContainer1_rightSplitter)
        Me.ToolStripContainer1.ContentPanel.Size = New System.Drawing.Size(800, 800)
        Me.ToolStripContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ToolStripContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStripContainer1.Name = "ToolStripContainer1"
        Me.ToolStripContainer1.Size = New System.Drawing.Size(800, 800)
        Me.ToolStripContainer1.TabIndex = 2
        Me.ToolStripContainer1.Text = "ToolStripContainer1"
        '
        'ToolStripContainer1.TopToolStripPanel
        '
        Me.ToolStripContainer1.TopToolStripPanel.BackColor = System.Drawing.Color.Silver
        Me.ToolStripContainer1.TopToolStripPanel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ToolStripContainer1.TopToolStripPanel.ForeColor = System.Drawing.Color.Black
        Me.ToolStripContainer1.TopToolStripPanel.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStripContainer1.TopToolStripPanel.Controls.Add(Me.ToolStrip1)
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip1.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbStampa, Me.tsbWord, Me.tsbPdf, Me.tsbChiudi})
        Me.ToolStrip1.Location = New System.Drawing.Point(3, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.tsbStampa.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsbStampa.Name = "tsbStampa"
        Me.tsbStampa.Text = "Stampa"
        Me.tsbWord.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsbWord.Name = "tsbWord"
        Me.tsbWord.Text = "MS Word"
        Me.tsbPdf.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsbPdf.Name = "tsbPdf"
        Me.tsbPdf.Text = "Adobe PDF"
        Me.tsbChiudi.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsbChiudi.Name = "tsbChiudi"
        Me.tsbChiudi.Text = "Chiudi"
        '
        'pd1
        '
        Me.pd1.UseEXDialog = True
        '
        'c1p
        '
        Me.c1p.AllowDrop = True
        Me.c1p.Dock = System.Windows.Forms.DockStyle.Fill
        Me.c1p.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.c1p.Document = Me.foglio
        Me.c1p.HideMargins = CType(0, C1.Win.C1Preview.HideMarginsFlags)
        Me.c1p.IntegrateExternalTools = True
        Me.c1p.Location = New System.Drawing.Point(3, 0)
        Me.c1p.Name = "c1p"
        Me.c1p.Size = New System.Drawing.Size(794, 789)
        Me.c1p.TabIndex = 0
        Me.c1p.Tag = ""
        Me.c1p.Visible = False
        '
        'foglio
        '
        Me.foglio.PageLayouts.Default.PageSettings = New C1.C1Preview.C1PageSettings(System.Drawing.Printing.PaperKind.A4, False, "25.4mm", "25.4mm", "25.4mm", "25.4mm")
        '
        'ToolStripContainer1_leftSplitter
        '
        Me.ToolStripContainer1_leftSplitter.Location = New System.Drawing.Point(0, 0)
        Me.ToolStripContainer1_leftSplitter.Name = "ToolStripContainer1_leftSplitter"
        Me.ToolStripContainer1_leftSplitter.Size = New System.Drawing.Size(3, 800)
        Me.ToolStripContainer1_leftSplitter.TabIndex = 2
        Me.ToolStripContainer1_leftSplitter.TabStop = False
        '
        'ToolStripContainer1_rightSplitter
        '
        Me.ToolStripContainer1_rightSplitter.Dock = System.Windows.Forms.DockStyle.Right
        Me.ToolStripContainer1_rightSplitter.Location = New System.Drawing.Point(797, 0)
        Me.ToolStripContainer1_rightSplitter.Name = "ToolStripContainer1_rightSplitter"
        Me.ToolStripContainer1_rightSplitter.Size = New System.Drawing.Size(3, 800)
        Me.ToolStripContainer1_rightSplitter.TabIndex = 3
        Me.ToolStripContainer1_rightSplitter.TabStop = False
        Me.ToolStripContainer1_rightSplitter.Visible = False
        '
        'C1PdfDocument1
        '
        '
        'frmPrint
        '
        Me.AllowDrop = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Gray
        Me.ClientSize = New System.Drawing.Size(800, 800)
        Me.Controls.Add(Me.ToolStripContainer1)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPrint"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Stampa ed esportazione"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.ToolStripContainer1.ContentPanel.ResumeLayout(False)
        Me.ToolStripContainer1.ResumeLayout(False)
        Me.ToolStripContainer1.PerformLayout()
        CType(Me.c1p, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ToolStripContainer1 As System.Windows.Forms.ToolStripContainer
    Friend WithEvents foglio As C1.C1Preview.C1PrintDocument
    Friend WithEvents ToolStripContainer1_leftSplitter As System.Windows.Forms.Splitter
    Friend WithEvents ToolStripContainer1_rightSplitter As System.Windows.Forms.Splitter
    Friend WithEvents C1PdfDocument1 As C1.C1Pdf.C1PdfDocument
    Friend WithEvents BottomToolStripPanel As System.Windows.Forms.ToolStripPanel
    Friend WithEvents TopToolStripPanel As System.Windows.Forms.ToolStripPanel
    Friend WithEvents RightToolStripPanel As System.Windows.Forms.ToolStripPanel
    Friend WithEvents LeftToolStripPanel As System.Windows.Forms.ToolStripPanel
    Friend WithEvents ContentPanel As System.Windows.Forms.ToolStripContentPanel
    Friend WithEvents c1p As C1.Win.C1Preview.C1PreviewPane
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbStampa As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbWord As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbPdf As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbChiudi As System.Windows.Forms.ToolStripButton
    Friend WithEvents sfd1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents pd1 As System.Windows.Forms.PrintDialog

End Class
