<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmParziali143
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
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents _Check1_10 As System.Windows.Forms.CheckBox
	Public WithEvents _Check1_9 As System.Windows.Forms.CheckBox
	Public WithEvents _Check1_8 As System.Windows.Forms.CheckBox
	Public WithEvents _Check1_7 As System.Windows.Forms.CheckBox
	Public WithEvents _Check1_6 As System.Windows.Forms.CheckBox
	Public WithEvents _Check1_5 As System.Windows.Forms.CheckBox
	Public WithEvents _Check1_4 As System.Windows.Forms.CheckBox
	Public WithEvents _Check1_3 As System.Windows.Forms.CheckBox
	Public WithEvents _Check1_2 As System.Windows.Forms.CheckBox
	Public WithEvents _Check1_1 As System.Windows.Forms.CheckBox
	Public WithEvents _Check1_0 As System.Windows.Forms.CheckBox
	Public WithEvents Line6 As System.Windows.Forms.Label
	Public WithEvents Line5 As System.Windows.Forms.Label
	Public WithEvents Line4 As System.Windows.Forms.Label
	Public WithEvents Line3 As System.Windows.Forms.Label
	Public WithEvents Line2 As System.Windows.Forms.Label
	Public WithEvents Line1 As System.Windows.Forms.Label
	Public WithEvents _Label1_5 As System.Windows.Forms.Label
	Public WithEvents Label7 As System.Windows.Forms.Label
	Public WithEvents Label6 As System.Windows.Forms.Label
	Public WithEvents _Label1_4 As System.Windows.Forms.Label
	Public WithEvents Label5 As System.Windows.Forms.Label
	Public WithEvents _Label1_3 As System.Windows.Forms.Label
	Public WithEvents _Label1_2 As System.Windows.Forms.Label
	Public WithEvents _Label1_1 As System.Windows.Forms.Label
	Public WithEvents _Label1_0 As System.Windows.Forms.Label
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Check1 As Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray
	Public WithEvents Label1 As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me._Check1_10 = New System.Windows.Forms.CheckBox
		Me._Check1_9 = New System.Windows.Forms.CheckBox
		Me._Check1_8 = New System.Windows.Forms.CheckBox
		Me._Check1_7 = New System.Windows.Forms.CheckBox
		Me._Check1_6 = New System.Windows.Forms.CheckBox
		Me._Check1_5 = New System.Windows.Forms.CheckBox
		Me._Check1_4 = New System.Windows.Forms.CheckBox
		Me._Check1_3 = New System.Windows.Forms.CheckBox
		Me._Check1_2 = New System.Windows.Forms.CheckBox
		Me._Check1_1 = New System.Windows.Forms.CheckBox
		Me._Check1_0 = New System.Windows.Forms.CheckBox
		Me.Line6 = New System.Windows.Forms.Label
		Me.Line5 = New System.Windows.Forms.Label
		Me.Line4 = New System.Windows.Forms.Label
		Me.Line3 = New System.Windows.Forms.Label
		Me.Line2 = New System.Windows.Forms.Label
		Me.Line1 = New System.Windows.Forms.Label
		Me._Label1_5 = New System.Windows.Forms.Label
		Me.Label7 = New System.Windows.Forms.Label
		Me.Label6 = New System.Windows.Forms.Label
		Me._Label1_4 = New System.Windows.Forms.Label
		Me.Label5 = New System.Windows.Forms.Label
		Me._Label1_3 = New System.Windows.Forms.Label
		Me._Label1_2 = New System.Windows.Forms.Label
		Me._Label1_1 = New System.Windows.Forms.Label
		Me._Label1_0 = New System.Windows.Forms.Label
		Me.Label4 = New System.Windows.Forms.Label
		Me.Label3 = New System.Windows.Forms.Label
		Me.Label2 = New System.Windows.Forms.Label
		Me.Check1 = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(components)
		Me.Label1 = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(components)
		Me._Check1_11 = New System.Windows.Forms.CheckBox
		CType(Me.Check1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.Color.FromARGB(255, 255, 192)
		Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
		Me.ClientSize = New System.Drawing.Size(455, 454)
		Me.Location = New System.Drawing.Point(1, 1)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.ControlBox = False
		Me.KeyPreview = True
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ShowInTaskbar = False
		Me.Name = "frmParziali143"
		Me._Check1_10.BackColor = System.Drawing.Color.FromARGB(255, 255, 192)
		Me._Check1_10.Text = "l.Liquidazione (non valida per la classe V)"
		Me._Check1_10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Check1_10.Size = New System.Drawing.Size(344, 16)
		Me._Check1_10.Location = New System.Drawing.Point(104, 300)
		Me._Check1_10.TabIndex = 17
		Me._Check1_10.Cursor = System.Windows.Forms.Cursors.Default
		Me._Check1_10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Check1_10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me._Check1_10.ForeColor = System.Drawing.SystemColors.WindowText
		Me._Check1_10.UseVisualStyleBackColor = False
		Me._Check1_10.Name = "_Check1_10"
		Me._Check1_9.BackColor = System.Drawing.Color.FromARGB(255, 255, 192)
		Me._Check1_9.Text = "i.Assistenza al collaudo"
		Me._Check1_9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Check1_9.Size = New System.Drawing.Size(344, 16)
		Me._Check1_9.Location = New System.Drawing.Point(104, 284)
		Me._Check1_9.TabIndex = 16
		Me._Check1_9.Cursor = System.Windows.Forms.Cursors.Default
		Me._Check1_9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Check1_9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me._Check1_9.ForeColor = System.Drawing.SystemColors.WindowText
		Me._Check1_9.UseVisualStyleBackColor = False
		Me._Check1_9.Name = "_Check1_9"
		Me._Check1_8.BackColor = System.Drawing.Color.FromARGB(255, 255, 192)
		Me._Check1_8.Text = "h.Prove di officina (valida solo la classe V)"
		Me._Check1_8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Check1_8.Size = New System.Drawing.Size(344, 16)
		Me._Check1_8.Location = New System.Drawing.Point(104, 268)
		Me._Check1_8.TabIndex = 14
		Me._Check1_8.Cursor = System.Windows.Forms.Cursors.Default
		Me._Check1_8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Check1_8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me._Check1_8.ForeColor = System.Drawing.SystemColors.WindowText
		Me._Check1_8.UseVisualStyleBackColor = False
		Me._Check1_8.Name = "_Check1_8"
		Me._Check1_7.BackColor = System.Drawing.Color.FromARGB(255, 255, 192)
		Me._Check1_7.Text = "g.Direzione dei lavori"
		Me._Check1_7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Check1_7.Size = New System.Drawing.Size(344, 16)
		Me._Check1_7.Location = New System.Drawing.Point(104, 252)
		Me._Check1_7.TabIndex = 13
		Me._Check1_7.Cursor = System.Windows.Forms.Cursors.Default
		Me._Check1_7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Check1_7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me._Check1_7.ForeColor = System.Drawing.SystemColors.WindowText
		Me._Check1_7.UseVisualStyleBackColor = False
		Me._Check1_7.Name = "_Check1_7"
		Me._Check1_6.BackColor = System.Drawing.Color.FromARGB(255, 255, 192)
		Me._Check1_6.Text = "Direzione artistica (50 % DL)"
		Me._Check1_6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Check1_6.Size = New System.Drawing.Size(344, 16)
		Me._Check1_6.Location = New System.Drawing.Point(104, 236)
		Me._Check1_6.TabIndex = 12
		Me._Check1_6.Cursor = System.Windows.Forms.Cursors.Default
		Me._Check1_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Check1_6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me._Check1_6.ForeColor = System.Drawing.SystemColors.WindowText
		Me._Check1_6.UseVisualStyleBackColor = False
		Me._Check1_6.Name = "_Check1_6"
		Me._Check1_5.BackColor = System.Drawing.Color.FromARGB(255, 255, 192)
		Me._Check1_5.Text = "f.Capitolati e contratti (non valida per la classe V)"
		Me._Check1_5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Check1_5.Size = New System.Drawing.Size(328, 16)
		Me._Check1_5.Location = New System.Drawing.Point(104, 196)
		Me._Check1_5.TabIndex = 11
		Me._Check1_5.Cursor = System.Windows.Forms.Cursors.Default
		Me._Check1_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Check1_5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me._Check1_5.ForeColor = System.Drawing.SystemColors.WindowText
		Me._Check1_5.UseVisualStyleBackColor = False
		Me._Check1_5.Name = "_Check1_5"
		Me._Check1_4.BackColor = System.Drawing.Color.FromARGB(255, 255, 192)
		Me._Check1_4.Text = "e.Particolari costruttivi e decorativi"
		Me._Check1_4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Check1_4.Size = New System.Drawing.Size(192, 16)
		Me._Check1_4.Location = New System.Drawing.Point(104, 180)
		Me._Check1_4.TabIndex = 9
		Me._Check1_4.Cursor = System.Windows.Forms.Cursors.Default
		Me._Check1_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Check1_4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me._Check1_4.ForeColor = System.Drawing.SystemColors.WindowText
		Me._Check1_4.UseVisualStyleBackColor = False
		Me._Check1_4.Name = "_Check1_4"
		Me._Check1_3.BackColor = System.Drawing.Color.FromARGB(255, 255, 192)
		Me._Check1_3.Text = "d.Preventivo particolareggiato"
		Me._Check1_3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Check1_3.Size = New System.Drawing.Size(176, 16)
		Me._Check1_3.Location = New System.Drawing.Point(104, 164)
		Me._Check1_3.TabIndex = 8
		Me._Check1_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._Check1_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Check1_3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me._Check1_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me._Check1_3.UseVisualStyleBackColor = False
		Me._Check1_3.Name = "_Check1_3"
		Me._Check1_2.BackColor = System.Drawing.Color.FromARGB(255, 255, 192)
		Me._Check1_2.Text = "c.Progetto esecutivo"
		Me._Check1_2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Check1_2.Size = New System.Drawing.Size(176, 16)
		Me._Check1_2.Location = New System.Drawing.Point(104, 124)
		Me._Check1_2.TabIndex = 7
		Me._Check1_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._Check1_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Check1_2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me._Check1_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me._Check1_2.UseVisualStyleBackColor = False
		Me._Check1_2.Name = "_Check1_2"
		Me._Check1_1.BackColor = System.Drawing.Color.FromARGB(255, 255, 192)
		Me._Check1_1.Text = "b.Preventivo sommario"
		Me._Check1_1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Check1_1.Size = New System.Drawing.Size(176, 16)
		Me._Check1_1.Location = New System.Drawing.Point(104, 68)
		Me._Check1_1.TabIndex = 5
		Me._Check1_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._Check1_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Check1_1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me._Check1_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me._Check1_1.UseVisualStyleBackColor = False
		Me._Check1_1.Name = "_Check1_1"
		Me._Check1_0.BackColor = System.Drawing.Color.FromARGB(255, 255, 192)
		Me._Check1_0.Text = "a.Progetto di massima"
		Me._Check1_0.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Check1_0.Size = New System.Drawing.Size(176, 16)
		Me._Check1_0.Location = New System.Drawing.Point(104, 52)
		Me._Check1_0.TabIndex = 3
		Me._Check1_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._Check1_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Check1_0.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me._Check1_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me._Check1_0.UseVisualStyleBackColor = False
		Me._Check1_0.Name = "_Check1_0"
		Me.Line6.BackColor = System.Drawing.SystemColors.WindowText
		Me.Line6.Location = New System.Drawing.Point(88, 244)
		Me.Line6.Name = "Line6"
		Me.Line6.Size = New System.Drawing.Size(1, 17)
		Me.Line6.TabIndex = 28
		Me.Line5.BackColor = System.Drawing.SystemColors.WindowText
		Me.Line5.Location = New System.Drawing.Point(88, 260)
		Me.Line5.Margin = New System.Windows.Forms.Padding(0)
		Me.Line5.Name = "Line5"
		Me.Line5.Size = New System.Drawing.Size(16, 1)
		Me.Line5.TabIndex = 29
		Me.Line4.BackColor = System.Drawing.SystemColors.WindowText
		Me.Line4.Location = New System.Drawing.Point(88, 244)
		Me.Line4.Name = "Line4"
		Me.Line4.Size = New System.Drawing.Size(16, 1)
		Me.Line4.TabIndex = 30
		Me.Line3.BackColor = System.Drawing.SystemColors.WindowText
		Me.Line3.Location = New System.Drawing.Point(88, 116)
		Me.Line3.Name = "Line3"
		Me.Line3.Size = New System.Drawing.Size(1, 17)
		Me.Line3.TabIndex = 31
		Me.Line2.BackColor = System.Drawing.SystemColors.WindowText
		Me.Line2.Location = New System.Drawing.Point(88, 132)
		Me.Line2.Name = "Line2"
		Me.Line2.Size = New System.Drawing.Size(16, 1)
		Me.Line2.TabIndex = 32
		Me.Line1.BackColor = System.Drawing.SystemColors.WindowText
		Me.Line1.Location = New System.Drawing.Point(88, 116)
		Me.Line1.Name = "Line1"
		Me.Line1.Size = New System.Drawing.Size(16, 1)
		Me.Line1.TabIndex = 33
		Me._Label1_5.BackColor = System.Drawing.Color.FromARGB(255, 255, 192)
		Me._Label1_5.Text = "Tutte le prestazioni, tranne le prove d'officina"
		Me._Label1_5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Label1_5.ForeColor = System.Drawing.Color.FromARGB(0, 128, 0)
		Me._Label1_5.Size = New System.Drawing.Size(345, 17)
		Me._Label1_5.Location = New System.Drawing.Point(64, 336)
		Me._Label1_5.TabIndex = 26
		Me._Label1_5.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label1_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label1_5.UseMnemonic = True
		Me._Label1_5.Enabled = True
		Me._Label1_5.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me._Label1_5.AutoSize = False
		Me._Label1_5.Visible = True
		Me._Label1_5.Name = "_Label1_5"
		Me.Label7.BackColor = System.Drawing.Color.FromARGB(128, 128, 128)
		Me.Label7.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label7.ForeColor = System.Drawing.Color.White
		Me.Label7.Size = New System.Drawing.Size(257, 25)
		Me.Label7.Location = New System.Drawing.Point(136, 432)
		Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopRight
		Me.Label7.TabIndex = 21
		Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label7.UseMnemonic = True
		Me.Label7.Enabled = True
		Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Label7.AutoSize = False
		Me.Label7.Visible = True
		Me.Label7.Name = "Label7"
		Me.Label6.BackColor = System.Drawing.Color.FromARGB(128, 128, 128)
		Me.Label6.Text = " Annulla"
		Me.Label6.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label6.ForeColor = System.Drawing.Color.White
		Me.Label6.Size = New System.Drawing.Size(73, 25)
		Me.Label6.Location = New System.Drawing.Point(64, 432)
		Me.Label6.TabIndex = 20
		Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label6.UseMnemonic = True
		Me.Label6.Enabled = True
		Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Label6.AutoSize = False
		Me.Label6.Visible = True
		Me.Label6.Name = "Label6"
		Me._Label1_4.BackColor = System.Drawing.Color.FromARGB(255, 255, 192)
		Me._Label1_4.Text = "Nessuna prestazione parziale"
		Me._Label1_4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Label1_4.ForeColor = System.Drawing.Color.FromARGB(0, 128, 0)
		Me._Label1_4.Size = New System.Drawing.Size(241, 17)
		Me._Label1_4.Location = New System.Drawing.Point(64, 360)
		Me._Label1_4.TabIndex = 19
		Me._Label1_4.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label1_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label1_4.UseMnemonic = True
		Me._Label1_4.Enabled = True
		Me._Label1_4.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me._Label1_4.AutoSize = False
		Me._Label1_4.Visible = True
		Me._Label1_4.Name = "_Label1_4"
		Me.Label5.BackColor = System.Drawing.Color.Transparent
		Me.Label5.Text = "NB: Cliccare sulle parole in grassetto per selezionare o deselezionare le relati" & _
			"ve prestazioni parziali"
		Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label5.ForeColor = System.Drawing.Color.FromARGB(0, 128, 0)
		Me.Label5.Size = New System.Drawing.Size(385, 48)
		Me.Label5.Location = New System.Drawing.Point(64, 384)
		Me.Label5.TabIndex = 18
		Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label5.UseMnemonic = True
		Me.Label5.Enabled = True
		Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Label5.AutoSize = False
		Me.Label5.Visible = True
		Me.Label5.Name = "Label5"
		Me._Label1_3.BackColor = System.Drawing.Color.FromARGB(255, 255, 192)
		Me._Label1_3.Text = "Direzione lavori"
		Me._Label1_3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Label1_3.ForeColor = System.Drawing.Color.FromARGB(0, 128, 0)
		Me._Label1_3.Size = New System.Drawing.Size(241, 20)
		Me._Label1_3.Location = New System.Drawing.Point(64, 220)
		Me._Label1_3.TabIndex = 15
		Me._Label1_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label1_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label1_3.UseMnemonic = True
		Me._Label1_3.Enabled = True
		Me._Label1_3.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me._Label1_3.AutoSize = False
		Me._Label1_3.Visible = True
		Me._Label1_3.Name = "_Label1_3"
		Me._Label1_2.BackColor = System.Drawing.Color.FromARGB(255, 255, 192)
		Me._Label1_2.Text = "Progetto esecutivo"
		Me._Label1_2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Label1_2.ForeColor = System.Drawing.Color.FromARGB(0, 128, 0)
		Me._Label1_2.Size = New System.Drawing.Size(241, 20)
		Me._Label1_2.Location = New System.Drawing.Point(64, 148)
		Me._Label1_2.TabIndex = 10
		Me._Label1_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label1_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label1_2.UseMnemonic = True
		Me._Label1_2.Enabled = True
		Me._Label1_2.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me._Label1_2.AutoSize = False
		Me._Label1_2.Visible = True
		Me._Label1_2.Name = "_Label1_2"
		Me._Label1_1.BackColor = System.Drawing.Color.FromARGB(255, 255, 192)
		Me._Label1_1.Text = "Progetto definitivo"
		Me._Label1_1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Label1_1.ForeColor = System.Drawing.Color.FromARGB(0, 128, 0)
		Me._Label1_1.Size = New System.Drawing.Size(193, 20)
		Me._Label1_1.Location = New System.Drawing.Point(64, 92)
		Me._Label1_1.TabIndex = 6
		Me._Label1_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label1_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label1_1.UseMnemonic = True
		Me._Label1_1.Enabled = True
		Me._Label1_1.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me._Label1_1.AutoSize = False
		Me._Label1_1.Visible = True
		Me._Label1_1.Name = "_Label1_1"
		Me._Label1_0.BackColor = System.Drawing.Color.FromARGB(255, 255, 192)
		Me._Label1_0.Text = "Progetto preliminare"
		Me._Label1_0.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Label1_0.ForeColor = System.Drawing.Color.FromARGB(0, 128, 0)
		Me._Label1_0.Size = New System.Drawing.Size(241, 20)
		Me._Label1_0.Location = New System.Drawing.Point(64, 36)
		Me._Label1_0.TabIndex = 4
		Me._Label1_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label1_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label1_0.UseMnemonic = True
		Me._Label1_0.Enabled = True
		Me._Label1_0.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me._Label1_0.AutoSize = False
		Me._Label1_0.Visible = True
		Me._Label1_0.Name = "_Label1_0"
		Me.Label4.AutoSize = True
		Me.Label4.BackColor = System.Drawing.Color.Transparent
		Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label4.Location = New System.Drawing.Point(431, 50)
		Me.Label4.Name = "Label4"
		Me.Label4.Size = New System.Drawing.Size(0, 13)
		Me.Label4.TabIndex = 2
		Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label4.UseMnemonic = True
		Me.Label4.Visible = True
		Me.Label4.Enabled = True
		Me.Label3.BackColor = System.Drawing.Color.FromARGB(128, 128, 128)
		Me.Label3.Text = "OK   "
		Me.Label3.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label3.ForeColor = System.Drawing.Color.White
		Me.Label3.Size = New System.Drawing.Size(73, 25)
		Me.Label3.Location = New System.Drawing.Point(384, 432)
		Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
		Me.Label3.TabIndex = 1
		Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label3.UseMnemonic = True
		Me.Label3.Enabled = True
		Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Label3.AutoSize = False
		Me.Label3.Visible = True
		Me.Label3.Name = "Label3"
		Me.Label2.BackColor = System.Drawing.Color.Black
		Me.Label2.Text = " Prestazioni parziali"
		Me.Label2.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label2.ForeColor = System.Drawing.Color.White
		Me.Label2.Size = New System.Drawing.Size(393, 25)
		Me.Label2.Location = New System.Drawing.Point(63, 0)
		Me.Label2.TabIndex = 0
		Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label2.UseMnemonic = True
		Me.Label2.Enabled = True
		Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Label2.AutoSize = False
		Me.Label2.Visible = True
		Me.Label2.Name = "Label2"
		Me._Check1_11.BackColor = System.Drawing.Color.FromARGB(255, 255, 192)
		Me._Check1_11.Text = "Progetto di concessione edilizia (50 % prog. esec.)"
		Me._Check1_11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Check1_11.Size = New System.Drawing.Size(328, 16)
		Me._Check1_11.Location = New System.Drawing.Point(104, 108)
		Me._Check1_11.TabIndex = 27
		Me._Check1_11.Cursor = System.Windows.Forms.Cursors.Default
		Me._Check1_11.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Check1_11.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me._Check1_11.ForeColor = System.Drawing.SystemColors.WindowText
		Me._Check1_11.UseVisualStyleBackColor = False
		Me._Check1_11.Name = "_Check1_11"
		Me.Controls.Add(_Check1_11)
		Me.Controls.Add(_Check1_10)
		Me.Controls.Add(_Check1_9)
		Me.Controls.Add(_Check1_8)
		Me.Controls.Add(_Check1_7)
		Me.Controls.Add(_Check1_6)
		Me.Controls.Add(_Check1_5)
		Me.Controls.Add(_Check1_4)
		Me.Controls.Add(_Check1_3)
		Me.Controls.Add(_Check1_2)
		Me.Controls.Add(_Check1_1)
		Me.Controls.Add(_Check1_0)
		Me.Controls.Add(Line6)
		Me.Controls.Add(Line5)
		Me.Controls.Add(Line4)
		Me.Controls.Add(Line3)
		Me.Controls.Add(Line2)
		Me.Controls.Add(Line1)
		Me.Controls.Add(_Label1_5)
		Me.Controls.Add(Label7)
		Me.Controls.Add(Label6)
		Me.Controls.Add(_Label1_4)
		Me.Controls.Add(Label5)
		Me.Controls.Add(_Label1_3)
		Me.Controls.Add(_Label1_2)
		Me.Controls.Add(_Label1_1)
		Me.Controls.Add(_Label1_0)
		Me.Controls.Add(Label4)
		Me.Controls.Add(Label3)
		Me.Controls.Add(Label2)
		Me.Check1.SetIndex(_Check1_10, CType(10, Short))
		Me.Check1.SetIndex(_Check1_9, CType(9, Short))
		Me.Check1.SetIndex(_Check1_8, CType(8, Short))
		Me.Check1.SetIndex(_Check1_7, CType(7, Short))
		Me.Check1.SetIndex(_Check1_6, CType(6, Short))
		Me.Check1.SetIndex(_Check1_5, CType(5, Short))
		Me.Check1.SetIndex(_Check1_4, CType(4, Short))
		Me.Check1.SetIndex(_Check1_3, CType(3, Short))
		Me.Check1.SetIndex(_Check1_2, CType(2, Short))
		Me.Check1.SetIndex(_Check1_1, CType(1, Short))
		Me.Check1.SetIndex(_Check1_0, CType(0, Short))
		Me.Label1.SetIndex(_Label1_5, CType(5, Short))
		Me.Label1.SetIndex(_Label1_4, CType(4, Short))
		Me.Label1.SetIndex(_Label1_3, CType(3, Short))
		Me.Label1.SetIndex(_Label1_2, CType(2, Short))
		Me.Label1.SetIndex(_Label1_1, CType(1, Short))
		Me.Label1.SetIndex(_Label1_0, CType(0, Short))
		CType(Me.Check1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
		Me.PerformLayout()
	End Sub
	Public WithEvents _Check1_11 As System.Windows.Forms.CheckBox
#End Region 
End Class
