<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmIntegr494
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
        Me.components = New System.ComponentModel.Container
        Me._Label2_0 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me._Check1_0 = New System.Windows.Forms.CheckBox
        Me._Check1_1 = New System.Windows.Forms.CheckBox
        Me._Check1_2 = New System.Windows.Forms.CheckBox
        Me.Check1 = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(Me.components)
        CType(Me.Check1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        '_Label2_0
        '
        Me._Label2_0.BackColor = System.Drawing.Color.Black
        Me._Label2_0.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label2_0.ForeColor = System.Drawing.Color.White
        Me._Label2_0.Location = New System.Drawing.Point(63, -1)
        Me._Label2_0.Size = New System.Drawing.Size(393, 25)
        Me._Label2_0.Text = " Incrementi sicurezza cantieri"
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
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(64, 32)
        Me.Label8.Size = New System.Drawing.Size(384, 20)
        Me.Label8.Text = "Incrementi percentuali, vedi tab.B2 del DM 4.04.2001:"
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Name = "Label8"
        Me.Label8.TabIndex = 4
        '
        '_Check1_0
        '
        Me._Check1_0.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me._Check1_0.Location = New System.Drawing.Point(64, 56)
        Me._Check1_0.Size = New System.Drawing.Size(384, 40)
        Me._Check1_0.Text = "Edifici soggetti a vincolo (applicabile solo alle prestazioni dei coordinatori)"
        Me.Check1.SetIndex(Me._Check1_0, CType(0, Short))
        Me._Check1_0.Name = "_Check1_0"
        Me._Check1_0.TabIndex = 5
        '
        '_Check1_1
        '
        Me._Check1_1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me._Check1_1.Location = New System.Drawing.Point(64, 100)
        Me._Check1_1.Size = New System.Drawing.Size(384, 40)
        Me._Check1_1.Text = "Adeguamento del piano e del fascicolo (applicabile solo alle prestazioni del coordinatore per l'esecuzione), art. 5/1/b"
        Me.Check1.SetIndex(Me._Check1_1, CType(1, Short))
        Me._Check1_1.Name = "_Check1_1"
        Me._Check1_1.TabIndex = 6
        '
        '_Check1_2
        '
        Me._Check1_2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me._Check1_2.Location = New System.Drawing.Point(64, 144)
        Me._Check1_2.Size = New System.Drawing.Size(384, 40)
        Me._Check1_2.Text = "Coordinamento ed organizzazione attività ed informazione (applicabile solo alle prestazioni del coordinatore per l'esecuzione), art. 5/1/c"
        Me.Check1.SetIndex(Me._Check1_2, CType(2, Short))
        Me._Check1_2.Name = "_Check1_2"
        Me._Check1_2.TabIndex = 7
        '
        'frmIntegr494
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(456, 233)
        Me.ControlBox = False
        Me.Controls.Add(Me._Check1_2)
        Me.Controls.Add(Me._Check1_1)
        Me.Controls.Add(Me._Check1_0)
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
        Me.Name = "frmIntegr494"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        CType(Me.Check1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents _Label2_0 As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents _Check1_0 As System.Windows.Forms.CheckBox
    Public WithEvents _Check1_1 As System.Windows.Forms.CheckBox
    Public WithEvents _Check1_2 As System.Windows.Forms.CheckBox
    Public WithEvents Check1 As Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray
End Class
