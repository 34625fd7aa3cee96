<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTipoCTU
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me._Label2_0 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me._Option1_1 = New System.Windows.Forms.RadioButton
        Me._Option1_2 = New System.Windows.Forms.RadioButton
        Me._Option1_3 = New System.Windows.Forms.RadioButton
        Me._Option1_4 = New System.Windows.Forms.RadioButton
        Me._Option1_5 = New System.Windows.Forms.RadioButton
        Me._Option1_6 = New System.Windows.Forms.RadioButton
        Me._Option1_7 = New System.Windows.Forms.RadioButton
        Me._Option1_8 = New System.Windows.Forms.RadioButton
        Me._Option1_9 = New System.Windows.Forms.RadioButton
        Me.SuspendLayout()
        '
        '_Label2_0
        '
        Me._Label2_0.BackColor = System.Drawing.Color.Black
        Me._Label2_0.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label2_0.ForeColor = System.Drawing.Color.White
        Me._Label2_0.Location = New System.Drawing.Point(63, -1)
        Me._Label2_0.Size = New System.Drawing.Size(457, 25)
        Me._Label2_0.Text = " Tipo della perizia"
        Me._Label2_0.Name = "_Label2_0"
        Me._Label2_0.TabIndex = 0
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(64, 250)
        Me.Label5.Size = New System.Drawing.Size(80, 25)
        Me.Label5.Text = " Annulla"
        Me.Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Font = New System.Drawing.Font("Trebuchet MS", 12!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Name = "Label5"
        Me.Label5.TabIndex = 1
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(144, 250)
        Me.Label6.Size = New System.Drawing.Size(328, 25)
        Me.Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Font = New System.Drawing.Font("Trebuchet MS", 12!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Name = "Label6"
        Me.Label6.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(472, 250)
        Me.Label3.Size = New System.Drawing.Size(48, 25)
        Me.Label3.Text = "OK   "
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Font = New System.Drawing.Font("Trebuchet MS", 12!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Name = "Label3"
        Me.Label3.TabIndex = 3
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(64, 32)
        Me.Label8.Size = New System.Drawing.Size(448, 20)
        Me.Label8.Text = "Tipologia della prestazione:"
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Name = "Label8"
        Me.Label8.TabIndex = 4
        '
        '_Option1_1
        '
        Me._Option1_1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me._Option1_1.Location = New System.Drawing.Point(64, 54)
        Me._Option1_1.Size = New System.Drawing.Size(448, 19)
        Me._Option1_1.Text = "Valutazione di aziende, enti, patrimoni, avviamento, diritti e beni mobili (art.3)"
        Me._Option1_1.Name = "_Option1_1"
        Me._Option1_1.TabIndex = 5
        '
        '_Option1_2
        '
        Me._Option1_2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me._Option1_2.Location = New System.Drawing.Point(64, 75)
        Me._Option1_2.Size = New System.Drawing.Size(448, 19)
        Me._Option1_2.Text = "Opere di pittura, scultura (art.9)"
        Me._Option1_2.Name = "_Option1_2"
        Me._Option1_2.TabIndex = 6
        '
        '_Option1_3
        '
        Me._Option1_3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me._Option1_3.Location = New System.Drawing.Point(64, 96)
        Me._Option1_3.Size = New System.Drawing.Size(448, 19)
        Me._Option1_3.Text = "Costruzioni edilizie, impianti, ferrovie, strade, opere idrauliche, ponti e simili (art.11)"
        Me._Option1_3.Name = "_Option1_3"
        Me._Option1_3.TabIndex = 7
        '
        '_Option1_4
        '
        Me._Option1_4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me._Option1_4.Location = New System.Drawing.Point(64, 117)
        Me._Option1_4.Size = New System.Drawing.Size(448, 19)
        Me._Option1_4.Text = "Verifica di rispondenza tecnica, collaudo, misura e contabilità, revisione prezzi (art.12)"
        Me._Option1_4.Name = "_Option1_4"
        Me._Option1_4.TabIndex = 8
        '
        '_Option1_5
        '
        Me._Option1_5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me._Option1_5.Location = New System.Drawing.Point(64, 138)
        Me._Option1_5.Size = New System.Drawing.Size(448, 19)
        Me._Option1_5.Text = "Rilievi topografici, planimetrici e altimetrici (art.12)"
        Me._Option1_5.Name = "_Option1_5"
        Me._Option1_5.TabIndex = 9
        '
        '_Option1_6
        '
        Me._Option1_6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me._Option1_6.Location = New System.Drawing.Point(64, 159)
        Me._Option1_6.Size = New System.Drawing.Size(448, 19)
        Me._Option1_6.Text = "Estimo (art.13)"
        Me._Option1_6.Name = "_Option1_6"
        Me._Option1_6.TabIndex = 10
        '
        '_Option1_7
        '
        Me._Option1_7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me._Option1_7.Location = New System.Drawing.Point(64, 180)
        Me._Option1_7.Size = New System.Drawing.Size(448, 19)
        Me._Option1_7.Text = "Cave e miniere, minerali, sostanze solide, liquide e gassose (art.14)"
        Me._Option1_7.Name = "_Option1_7"
        Me._Option1_7.TabIndex = 11
        '
        '_Option1_8
        '
        Me._Option1_8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me._Option1_8.Location = New System.Drawing.Point(64, 201)
        Me._Option1_8.Size = New System.Drawing.Size(448, 19)
        Me._Option1_8.Text = "Funzioni contabili amministrative, equo canone, stima danni, tabelle millesimali (art.16)"
        Me._Option1_8.Name = "_Option1_8"
        Me._Option1_8.TabIndex = 12
        '
        '_Option1_9
        '
        Me._Option1_9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me._Option1_9.Location = New System.Drawing.Point(64, 222)
        Me._Option1_9.Size = New System.Drawing.Size(448, 19)
        Me._Option1_9.Text = "Geomorfologia applicata, idrogeologia, geologia applicata e stabilità dei pendii (art.17)"
        Me._Option1_9.Name = "_Option1_9"
        Me._Option1_9.TabIndex = 13
        '
        'frmTipoCTU
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(520, 274)
        Me.ControlBox = False
        Me.Controls.Add(Me._Option1_9)
        Me.Controls.Add(Me._Option1_8)
        Me.Controls.Add(Me._Option1_7)
        Me.Controls.Add(Me._Option1_6)
        Me.Controls.Add(Me._Option1_5)
        Me.Controls.Add(Me._Option1_4)
        Me.Controls.Add(Me._Option1_3)
        Me.Controls.Add(Me._Option1_2)
        Me.Controls.Add(Me._Option1_1)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me._Label2_0)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmTipoCTU"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents _Label2_0 As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents _Option1_1 As System.Windows.Forms.RadioButton
    Public WithEvents _Option1_2 As System.Windows.Forms.RadioButton
    Public WithEvents _Option1_3 As System.Windows.Forms.RadioButton
    Public WithEvents _Option1_4 As System.Windows.Forms.RadioButton
    Public WithEvents _Option1_5 As System.Windows.Forms.RadioButton
    Public WithEvents _Option1_6 As System.Windows.Forms.RadioButton
    Public WithEvents _Option1_7 As System.Windows.Forms.RadioButton
    Public WithEvents _Option1_8 As System.Windows.Forms.RadioButton
    Public WithEvents _Option1_9 As System.Windows.Forms.RadioButton
End Class
