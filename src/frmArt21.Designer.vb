<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmArt21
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
        Me.Label7 = New System.Windows.Forms.Label
        Me.Text1 = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Text2 = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Text3 = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        '_Label2_0
        '
        Me._Label2_0.BackColor = System.Drawing.Color.Black
        Me._Label2_0.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label2_0.ForeColor = System.Drawing.Color.White
        Me._Label2_0.Location = New System.Drawing.Point(63, -1)
        Me._Label2_0.Size = New System.Drawing.Size(393, 25)
        Me._Label2_0.Text = " Maggiorazioni art.21"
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
        Me.Label1.Size = New System.Drawing.Size(384, 17)
        Me.Label1.Text = "Maggiorazioni in base all'art.21 della Legge 143/1949:"
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 4
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(64, 54)
        Me.Label7.Size = New System.Drawing.Size(300, 44)
        Me.Label7.Text = "per soluzioni diverse e distinte richieste dal committente, sulle sole voci a) e b) della tab.B (prog. preliminare)"
        Me.Label7.Name = "Label7"
        Me.Label7.TabIndex = 5
        '
        'Text1
        '
        Me.Text1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Text1.Location = New System.Drawing.Point(370, 54)
        Me.Text1.Size = New System.Drawing.Size(55, 21)
        Me.Text1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Text1.Name = "Text1"
        Me.Text1.TabIndex = 6
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(430, 57)
        Me.Label10.Size = New System.Drawing.Size(18, 13)
        Me.Label10.Text = "%"
        Me.Label10.Name = "Label10"
        Me.Label10.TabIndex = 7
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(64, 102)
        Me.Label8.Size = New System.Drawing.Size(300, 44)
        Me.Label8.Text = "per elaborati superiori al normale, per difficoltà di progetto e di esecuzione o per particolari prescrizioni di legge"
        Me.Label8.Name = "Label8"
        Me.Label8.TabIndex = 8
        '
        'Text2
        '
        Me.Text2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Text2.Location = New System.Drawing.Point(370, 102)
        Me.Text2.Size = New System.Drawing.Size(55, 21)
        Me.Text2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Text2.Name = "Text2"
        Me.Text2.TabIndex = 9
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(430, 105)
        Me.Label11.Size = New System.Drawing.Size(18, 13)
        Me.Label11.Text = "%"
        Me.Label11.Name = "Label11"
        Me.Label11.TabIndex = 10
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(64, 150)
        Me.Label9.Size = New System.Drawing.Size(300, 44)
        Me.Label9.Text = "per maggiori prestazioni di assistenza ai lavori dovute a interventi di trasformazione di fabbricati e impianti, sulle sole voci a), c) e l) della tab.B"
        Me.Label9.Name = "Label9"
        Me.Label9.TabIndex = 11
        '
        'Text3
        '
        Me.Text3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Text3.Location = New System.Drawing.Point(370, 150)
        Me.Text3.Size = New System.Drawing.Size(55, 21)
        Me.Text3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Text3.Name = "Text3"
        Me.Text3.TabIndex = 12
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(430, 153)
        Me.Label12.Size = New System.Drawing.Size(18, 13)
        Me.Label12.Text = "%"
        Me.Label12.Name = "Label12"
        Me.Label12.TabIndex = 13
        '
        'frmArt21
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(456, 233)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Text3)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Text2)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Text1)
        Me.Controls.Add(Me.Label7)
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
        Me.Name = "frmArt21"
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
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents Text1 As System.Windows.Forms.TextBox
    Public WithEvents Label10 As System.Windows.Forms.Label
    Public WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents Text2 As System.Windows.Forms.TextBox
    Public WithEvents Label11 As System.Windows.Forms.Label
    Public WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents Text3 As System.Windows.Forms.TextBox
    Public WithEvents Label12 As System.Windows.Forms.Label
End Class
