<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmImpSAL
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
        Me.Label1 = New System.Windows.Forms.Label
        Me.Text1 = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me._Option1_0 = New System.Windows.Forms.RadioButton
        Me._Option1_1 = New System.Windows.Forms.RadioButton
        Me._Option1_2 = New System.Windows.Forms.RadioButton
        Me.SuspendLayout()
        '
        '_Label2_0
        '
        Me._Label2_0.BackColor = System.Drawing.Color.Black
        Me._Label2_0.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label2_0.ForeColor = System.Drawing.Color.White
        Me._Label2_0.Location = New System.Drawing.Point(63, -1)
        Me._Label2_0.Size = New System.Drawing.Size(393, 25)
        Me._Label2_0.Text = " Importo parziale delle opere"
        Me._Label2_0.Name = "_Label2_0"
        Me._Label2_0.TabIndex = 0
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(64, 209)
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
        Me.Label6.Location = New System.Drawing.Point(144, 209)
        Me.Label6.Size = New System.Drawing.Size(264, 25)
        Me.Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Font = New System.Drawing.Font("Trebuchet MS", 12!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Name = "Label6"
        Me.Label6.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(408, 209)
        Me.Label3.Size = New System.Drawing.Size(48, 25)
        Me.Label3.Text = "OK   "
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Font = New System.Drawing.Font("Trebuchet MS", 12!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Name = "Label3"
        Me.Label3.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(64, 32)
        Me.Label1.Size = New System.Drawing.Size(384, 32)
        Me.Label1.Text = ""
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 4
        '
        'Text1
        '
        Me.Text1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Text1.Location = New System.Drawing.Point(64, 70)
        Me.Text1.Size = New System.Drawing.Size(344, 21)
        Me.Text1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Text1.Name = "Text1"
        Me.Text1.TabIndex = 5
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(415, 73)
        Me.Label4.Size = New System.Drawing.Size(35, 13)
        Me.Label4.Text = "Euro"
        Me.Label4.Name = "Label4"
        Me.Label4.TabIndex = 6
        '
        '_Option1_0
        '
        Me._Option1_0.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me._Option1_0.Location = New System.Drawing.Point(64, 110)
        Me._Option1_0.Size = New System.Drawing.Size(384, 19)
        Me._Option1_0.Text = "Opere relative allo Stato di Avanzamento dei Lavori"
        Me._Option1_0.Name = "_Option1_0"
        Me._Option1_0.TabIndex = 7
        '
        '_Option1_1
        '
        Me._Option1_1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me._Option1_1.Location = New System.Drawing.Point(64, 132)
        Me._Option1_1.Size = New System.Drawing.Size(384, 19)
        Me._Option1_1.Text = "Opere progettate e non eseguite (rif art. 22 Legge 143/49)"
        Me._Option1_1.Name = "_Option1_1"
        Me._Option1_1.TabIndex = 8
        '
        '_Option1_2
        '
        Me._Option1_2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me._Option1_2.Location = New System.Drawing.Point(64, 154)
        Me._Option1_2.Size = New System.Drawing.Size(384, 19)
        Me._Option1_2.Text = "Opere relative a questa fase"
        Me._Option1_2.Name = "_Option1_2"
        Me._Option1_2.TabIndex = 9
        '
        'frmImpSAL
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(456, 233)
        Me.ControlBox = False
        Me.Controls.Add(Me._Option1_2)
        Me.Controls.Add(Me._Option1_1)
        Me.Controls.Add(Me._Option1_0)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Text1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me._Label2_0)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmImpSAL"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents _Label2_0 As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Text1 As System.Windows.Forms.TextBox
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents _Option1_0 As System.Windows.Forms.RadioButton
    Public WithEvents _Option1_1 As System.Windows.Forms.RadioButton
    Public WithEvents _Option1_2 As System.Windows.Forms.RadioButton
End Class
