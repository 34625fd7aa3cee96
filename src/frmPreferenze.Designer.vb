<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPreferenze
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Combo1 = New System.Windows.Forms.ComboBox()
        Me.NumericUpDown1 = New System.Windows.Forms.NumericUpDown()
        Me.chkBold = New System.Windows.Forms.CheckBox()
        Me.chkItalic = New System.Windows.Forms.CheckBox()
        Me.chkNumPage = New System.Windows.Forms.CheckBox()
        Me.chkDocName = New System.Windows.Forms.CheckBox()
        Me.chkShowMargins = New System.Windows.Forms.CheckBox()
        Me.chkShowHelp = New System.Windows.Forms.CheckBox()
        Me.chkShowDate = New System.Windows.Forms.CheckBox()
        Me.chkShowSignature = New System.Windows.Forms.CheckBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Black
        Me.Label2.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Bold)
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(0, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(456, 25)
        Me.Label2.Text = " Impostazioni del foglio"
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Label5.Location = New System.Drawing.Point(20, 36)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(420, 16)
        Me.Label5.Text = "Carattere e dimensione:"
        '
        'Combo1
        '
        Me.Combo1.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Combo1.Location = New System.Drawing.Point(20, 54)
        Me.Combo1.Name = "Combo1"
        Me.Combo1.Size = New System.Drawing.Size(340, 21)
        Me.Combo1.Sorted = True
        Me.Combo1.TabIndex = 0
        '
        'NumericUpDown1
        '
        Me.NumericUpDown1.Location = New System.Drawing.Point(370, 54)
        Me.NumericUpDown1.Maximum = New Decimal(New Integer() {36, 0, 0, 0})
        Me.NumericUpDown1.Minimum = New Decimal(New Integer() {6, 0, 0, 0})
        Me.NumericUpDown1.Name = "NumericUpDown1"
        Me.NumericUpDown1.Size = New System.Drawing.Size(70, 21)
        Me.NumericUpDown1.TabIndex = 1
        Me.NumericUpDown1.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'chkBold
        '
        Me.chkBold.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.chkBold.Location = New System.Drawing.Point(20, 84)
        Me.chkBold.Name = "chkBold"
        Me.chkBold.Size = New System.Drawing.Size(200, 20)
        Me.chkBold.TabIndex = 2
        Me.chkBold.Text = "Grassetto"
        '
        'chkItalic
        '
        Me.chkItalic.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.chkItalic.Location = New System.Drawing.Point(240, 84)
        Me.chkItalic.Name = "chkItalic"
        Me.chkItalic.Size = New System.Drawing.Size(200, 20)
        Me.chkItalic.TabIndex = 3
        Me.chkItalic.Text = "Corsivo"
        '
        'chkNumPage
        '
        Me.chkNumPage.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.chkNumPage.Location = New System.Drawing.Point(20, 114)
        Me.chkNumPage.Name = "chkNumPage"
        Me.chkNumPage.Size = New System.Drawing.Size(200, 20)
        Me.chkNumPage.TabIndex = 4
        Me.chkNumPage.Text = "Numero di pagina"
        '
        'chkDocName
        '
        Me.chkDocName.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.chkDocName.Location = New System.Drawing.Point(240, 114)
        Me.chkDocName.Name = "chkDocName"
        Me.chkDocName.Size = New System.Drawing.Size(200, 20)
        Me.chkDocName.TabIndex = 5
        Me.chkDocName.Text = "Nome del documento"
        '
        'chkShowMargins
        '
        Me.chkShowMargins.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.chkShowMargins.Location = New System.Drawing.Point(20, 138)
        Me.chkShowMargins.Name = "chkShowMargins"
        Me.chkShowMargins.Size = New System.Drawing.Size(200, 20)
        Me.chkShowMargins.TabIndex = 6
        Me.chkShowMargins.Text = "Mostra i margini"
        '
        'chkShowHelp
        '
        Me.chkShowHelp.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.chkShowHelp.Location = New System.Drawing.Point(240, 138)
        Me.chkShowHelp.Name = "chkShowHelp"
        Me.chkShowHelp.Size = New System.Drawing.Size(200, 20)
        Me.chkShowHelp.TabIndex = 7
        Me.chkShowHelp.Text = "Mostra l'aiuto"
        '
        'chkShowDate
        '
        Me.chkShowDate.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.chkShowDate.Location = New System.Drawing.Point(20, 162)
        Me.chkShowDate.Name = "chkShowDate"
        Me.chkShowDate.Size = New System.Drawing.Size(200, 20)
        Me.chkShowDate.TabIndex = 8
        Me.chkShowDate.Text = "Mostra la data"
        '
        'chkShowSignature
        '
        Me.chkShowSignature.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.chkShowSignature.Location = New System.Drawing.Point(240, 162)
        Me.chkShowSignature.Name = "chkShowSignature"
        Me.chkShowSignature.Size = New System.Drawing.Size(200, 20)
        Me.chkShowSignature.TabIndex = 9
        Me.chkShowSignature.Text = "Mostra la firma"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.FromArgb(128, 128, 128)
        Me.Label4.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(0, 208)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(399, 25)
        Me.Label4.Text = " Annulla"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(128, 128, 128)
        Me.Label3.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(399, 208)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(57, 25)
        Me.Label3.Text = "OK   "
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'frmPreferenze
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(255, 255, 192)
        Me.ClientSize = New System.Drawing.Size(456, 233)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.chkShowSignature)
        Me.Controls.Add(Me.chkShowDate)
        Me.Controls.Add(Me.chkShowHelp)
        Me.Controls.Add(Me.chkShowMargins)
        Me.Controls.Add(Me.chkDocName)
        Me.Controls.Add(Me.chkNumPage)
        Me.Controls.Add(Me.chkItalic)
        Me.Controls.Add(Me.chkBold)
        Me.Controls.Add(Me.NumericUpDown1)
        Me.Controls.Add(Me.Combo1)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPreferenze"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Combo1 As System.Windows.Forms.ComboBox
    Friend WithEvents NumericUpDown1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents chkBold As System.Windows.Forms.CheckBox
    Friend WithEvents chkItalic As System.Windows.Forms.CheckBox
    Friend WithEvents chkNumPage As System.Windows.Forms.CheckBox
    Friend WithEvents chkDocName As System.Windows.Forms.CheckBox
    Friend WithEvents chkShowMargins As System.Windows.Forms.CheckBox
    Friend WithEvents chkShowHelp As System.Windows.Forms.CheckBox
    Friend WithEvents chkShowDate As System.Windows.Forms.CheckBox
    Friend WithEvents chkShowSignature As System.Windows.Forms.CheckBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
End Class
