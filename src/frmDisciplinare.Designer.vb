<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDisciplinare
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.c1PreviewControl = New System.Windows.Forms.ToolStripContainer()
        Me.c1PreviewControl_leftSplitter = New System.Windows.Forms.Splitter()
        Me.c1PreviewControl_rightSplitter = New System.Windows.Forms.Splitter()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.sfd1 = New System.Windows.Forms.SaveFileDialog()
        Me.pd1 = New System.Windows.Forms.PrintDialog()
        Me.C1p2 = New C1.Win.C1Preview.C1PreviewPane()
        Me.C1PrintDocument1 = New C1.C1Preview.C1PrintDocument()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.c1PreviewControl.ContentPanel.SuspendLayout()
        Me.c1PreviewControl.SuspendLayout()
        CType(Me.C1p2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'c1PreviewControl
        '
        Me.c1PreviewControl.Anchor = System.Windows.Forms.AnchorStyles.None
        '
        'c1PreviewControl.ContentPanel
        '
        Me.c1PreviewControl.ContentPanel.Controls.Add(Me.c1PreviewControl_leftSplitter)
        Me.c1PreviewControl.ContentPanel.Controls.Add(Me.c1PreviewControl_rightSplitter)
        Me.c1PreviewControl.ContentPanel.Size = New System.Drawing.Size(661, 291)
        Me.c1PreviewControl.Location = New System.Drawing.Point(87, 35)
        Me.c1PreviewControl.Name = "c1PreviewControl"
        Me.c1PreviewControl.Size = New System.Drawing.Size(661, 316)
        Me.c1PreviewControl.TabIndex = 2
        '
        'c1PreviewControl.TopToolStripPanel
        '
        Me.c1PreviewControl.TopToolStripPanel.BackColor = System.Drawing.Color.Silver
        Me.c1PreviewControl.TopToolStripPanel.Enabled = False
        '
        'c1PreviewControl_leftSplitter
        '
        Me.c1PreviewControl_leftSplitter.Location = New System.Drawing.Point(0, 0)
        Me.c1PreviewControl_leftSplitter.Name = "c1PreviewControl_leftSplitter"
        Me.c1PreviewControl_leftSplitter.Size = New System.Drawing.Size(3, 291)
        Me.c1PreviewControl_leftSplitter.TabIndex = 3
        Me.c1PreviewControl_leftSplitter.TabStop = False
        '
        'c1PreviewControl_rightSplitter
        '
        Me.c1PreviewControl_rightSplitter.Dock = System.Windows.Forms.DockStyle.Right
        Me.c1PreviewControl_rightSplitter.Location = New System.Drawing.Point(658, 0)
        Me.c1PreviewControl_rightSplitter.Name = "c1PreviewControl_rightSplitter"
        Me.c1PreviewControl_rightSplitter.Size = New System.Drawing.Size(3, 291)
        Me.c1PreviewControl_rightSplitter.TabIndex = 4
        Me.c1PreviewControl_rightSplitter.TabStop = False
        Me.c1PreviewControl_rightSplitter.Visible = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Black
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.Label1.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(88, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(630, 29)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "   Disciplinare di incarico"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Black
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.Label2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label2.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(89, 384)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(163, 29)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "MS Word"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Black
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.Label3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label3.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(249, 384)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(163, 29)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Adobe PDF"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Black
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.Label4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label4.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(409, 384)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(181, 29)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Annulla"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Black
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.Label5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label5.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(586, 384)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(163, 29)
        Me.Label5.TabIndex = 7
        Me.Label5.Text = "Stampa"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Black
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.Label6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label6.Font = New System.Drawing.Font("Trebuchet MS", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(715, -1)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(34, 30)
        Me.Label6.TabIndex = 8
        Me.Label6.Text = ">"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pd1
        '
        Me.pd1.UseEXDialog = True
        '
        'C1p2
        '
        Me.C1p2.AllowDrop = True
        Me.C1p2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.C1p2.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.C1p2.Document = Me.C1PrintDocument1
        Me.C1p2.HideMargins = CType(0, C1.Win.C1Preview.HideMarginsFlags)
        Me.C1p2.Location = New System.Drawing.Point(87, 60)
        Me.C1p2.Name = "C1p2"
        Me.C1p2.PageLayout = C1.Win.C1Preview.PageLayoutEnum.Continuous
        Me.C1p2.PreviewCursors.HandGrab = System.Windows.Forms.Cursors.Hand
        Me.C1p2.PreviewCursors.HandHover = System.Windows.Forms.Cursors.Hand
        Me.C1p2.ShowRulers = CType(0, C1.Win.C1Preview.ShowRulersFlags)
        Me.C1p2.Size = New System.Drawing.Size(662, 321)
        Me.C1p2.TabIndex = 9
        '
        'C1PrintDocument1.PageLayouts
        '
        Me.C1PrintDocument1.PageLayouts.Default.PageSettings = New C1.C1Preview.C1PageSettings(System.Drawing.Printing.PaperKind.A4, False, "25.4mm", "25.4mm", "25.4mm", "25.4mm")
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(12, 32)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(132, 17)
        Me.CheckBox1.TabIndex = 11
        Me.CheckBox1.Text = "Disciplinare dettagliato"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'frmDisciplinare
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(749, 413)
        Me.ControlBox = False
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.C1p2)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.c1PreviewControl)
        Me.Cursor = System.Windows.Forms.Cursors.No
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDisciplinare"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.c1PreviewControl.ContentPanel.ResumeLayout(False)
        Me.c1PreviewControl.ResumeLayout(False)
        Me.c1PreviewControl.PerformLayout()
        CType(Me.C1p2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents c1PreviewControl As System.Windows.Forms.ToolStripContainer
    Friend WithEvents c1PreviewControl_leftSplitter As System.Windows.Forms.Splitter
    Friend WithEvents c1PreviewControl_rightSplitter As System.Windows.Forms.Splitter
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents sfd1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents pd1 As System.Windows.Forms.PrintDialog
    Friend WithEvents C1p2 As C1.Win.C1Preview.C1PreviewPane
    Friend WithEvents C1PrintDocument1 As C1.C1Preview.C1PrintDocument
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
End Class
