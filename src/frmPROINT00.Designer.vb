<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPROINT00
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public WithEvents _Check1_0 As System.Windows.Forms.CheckBox
	Public WithEvents _Check1_1 As System.Windows.Forms.CheckBox
	Public WithEvents _Check1_2 As System.Windows.Forms.CheckBox
	Public WithEvents _Check1_3 As System.Windows.Forms.CheckBox
	Public WithEvents _Check1_4 As System.Windows.Forms.CheckBox
	Public WithEvents Check2 As System.Windows.Forms.CheckBox
	Public WithEvents Label8 As System.Windows.Forms.Label
	Public WithEvents Label7 As System.Windows.Forms.Label
	Public WithEvents _Label1_4 As System.Windows.Forms.Label
	Public WithEvents Label5 As System.Windows.Forms.Label
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents label2 As System.Windows.Forms.Label
#End Region
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me._Check1_0 = New System.Windows.Forms.CheckBox
		Me._Check1_1 = New System.Windows.Forms.CheckBox
		Me._Check1_2 = New System.Windows.Forms.CheckBox
		Me._Check1_3 = New System.Windows.Forms.CheckBox
		Me._Check1_4 = New System.Windows.Forms.CheckBox
		Me.Check2 = New System.Windows.Forms.CheckBox
		Me.Label8 = New System.Windows.Forms.Label
		Me.Label7 = New System.Windows.Forms.Label
		Me._Label1_4 = New System.Windows.Forms.Label
		Me.Label5 = New System.Windows.Forms.Label
		Me.Label3 = New System.Windows.Forms.Label
		Me.label2 = New System.Windows.Forms.Label
		Me.SuspendLayout()
		'
		'_Check1_0 .. _Check1_4: the phases, ww.fasi(1) to ww.fasi(5)
		'
		Dim fasi() As System.Windows.Forms.CheckBox = {Me._Check1_0, Me._Check1_1, Me._Check1_2, Me._Check1_3, Me._Check1_4}
		Dim testi() As String = {"Progetto preliminare", "Progetto definitivo", "Progetto esecutivo", "Direzione lavori", "Misura e contabilità"}
		For i As Integer = 0 To 4
			fasi(i).BackColor = System.Drawing.Color.FromArgb(255, 255, 192)
			fasi(i).FlatStyle = System.Windows.Forms.FlatStyle.Flat
			fasi(i).Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
			fasi(i).Location = New System.Drawing.Point(66, 66 + 23 * i)
			fasi(i).Name = "_Check1_" & i
			fasi(i).Size = New System.Drawing.Size(344, 23)
			fasi(i).TabIndex = 4 + i
			fasi(i).Text = testi(i)
			fasi(i).UseVisualStyleBackColor = False
		Next i
		'
		'Check2
		'
		Me.Check2.BackColor = System.Drawing.Color.FromArgb(255, 255, 192)
		Me.Check2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.Check2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Check2.Location = New System.Drawing.Point(66, 210)
		Me.Check2.Name = "Check2"
		Me.Check2.Size = New System.Drawing.Size(380, 23)
		Me.Check2.TabIndex = 10
		Me.Check2.Text = "Solo coordinamento della sicurezza nei cantieri"
		Me.Check2.UseVisualStyleBackColor = False
		'
		'Label8
		'
		Me.Label8.BackColor = System.Drawing.Color.Transparent
		Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label8.Location = New System.Drawing.Point(64, 32)
		Me.Label8.Name = "Label8"
		Me.Label8.Size = New System.Drawing.Size(385, 33)
		Me.Label8.TabIndex = 11
		Me.Label8.Text = "Indicate le fasi della prestazione integrale coordinata :"
		'
		'_Label1_4
		'
		Me._Label1_4.BackColor = System.Drawing.Color.FromArgb(255, 255, 192)
		Me._Label1_4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Label1_4.ForeColor = System.Drawing.Color.FromArgb(0, 128, 0)
		Me._Label1_4.Location = New System.Drawing.Point(82, 184)
		Me._Label1_4.Name = "_Label1_4"
		Me._Label1_4.Size = New System.Drawing.Size(241, 17)
		Me._Label1_4.TabIndex = 9
		Me._Label1_4.Text = "Tutte le fasi"
		'
		'Label7
		'
		Me.Label7.BackColor = System.Drawing.Color.Transparent
		Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label7.ForeColor = System.Drawing.Color.FromArgb(0, 128, 0)
		Me.Label7.Location = New System.Drawing.Point(64, 245)
		Me.Label7.Name = "Label7"
		Me.Label7.Size = New System.Drawing.Size(385, 40)
		Me.Label7.TabIndex = 12
		'
		'Label5
		'
		Me.Label5.BackColor = System.Drawing.Color.FromArgb(128, 128, 128)
		Me.Label5.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label5.ForeColor = System.Drawing.Color.White
		Me.Label5.Location = New System.Drawing.Point(64, 297)
		Me.Label5.Name = "Label5"
		Me.Label5.Size = New System.Drawing.Size(105, 25)
		Me.Label5.TabIndex = 3
		Me.Label5.Text = " Annulla"
		'
		'Label3
		'
		Me.Label3.BackColor = System.Drawing.Color.FromArgb(128, 128, 128)
		Me.Label3.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label3.ForeColor = System.Drawing.Color.White
		Me.Label3.Location = New System.Drawing.Point(312, 297)
		Me.Label3.Name = "Label3"
		Me.Label3.Size = New System.Drawing.Size(145, 25)
		Me.Label3.TabIndex = 2
		Me.Label3.Text = "Successivo"
		Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'label2
		'
		Me.label2.BackColor = System.Drawing.Color.Black
		Me.label2.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.label2.ForeColor = System.Drawing.Color.White
		Me.label2.Location = New System.Drawing.Point(64, 0)
		Me.label2.Name = "label2"
		Me.label2.Size = New System.Drawing.Size(393, 25)
		Me.label2.TabIndex = 0
		Me.label2.Text = "Prestazione integrale coordinata"
		'
		'frmPROINT00
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.Color.FromArgb(255, 255, 192)
		Me.ClientSize = New System.Drawing.Size(455, 320)
		Me.ControlBox = False
		Me.Controls.AddRange(fasi)
		Me.Controls.Add(Me.Check2)
		Me.Controls.Add(Me.Label8)
		Me.Controls.Add(Me.Label7)
		Me.Controls.Add(Me._Label1_4)
		Me.Controls.Add(Me.Label5)
		Me.Controls.Add(Me.Label3)
		Me.Controls.Add(Me.label2)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.KeyPreview = True
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmPROINT00"
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.ResumeLayout(False)
	End Sub
End Class
