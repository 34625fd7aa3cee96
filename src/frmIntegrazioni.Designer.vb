<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmIntegrazioni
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
	Public WithEvents Text1 As System.Windows.Forms.TextBox
	Public WithEvents _Check1_16 As System.Windows.Forms.CheckBox
	Public WithEvents _Check1_15 As System.Windows.Forms.CheckBox
	Public WithEvents _Check1_14 As System.Windows.Forms.CheckBox
	Public WithEvents _Check1_13 As System.Windows.Forms.CheckBox
	Public WithEvents _Check1_12 As System.Windows.Forms.CheckBox
	Public WithEvents _Check1_11 As System.Windows.Forms.CheckBox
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
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Label6 As System.Windows.Forms.Label
	Public WithEvents Label5 As System.Windows.Forms.Label
	Public WithEvents _Label1_5 As System.Windows.Forms.Label
	Public WithEvents _Label1_4 As System.Windows.Forms.Label
	Public WithEvents _Label1_3 As System.Windows.Forms.Label
	Public WithEvents _Label1_2 As System.Windows.Forms.Label
	Public WithEvents _Label1_1 As System.Windows.Forms.Label
	Public WithEvents _Label1_0 As System.Windows.Forms.Label
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Check1 As Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray
	Public WithEvents Label1 As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.Text1 = New System.Windows.Forms.TextBox
		Me._Check1_16 = New System.Windows.Forms.CheckBox
		Me._Check1_15 = New System.Windows.Forms.CheckBox
		Me._Check1_14 = New System.Windows.Forms.CheckBox
		Me._Check1_13 = New System.Windows.Forms.CheckBox
		Me._Check1_12 = New System.Windows.Forms.CheckBox
		Me._Check1_11 = New System.Windows.Forms.CheckBox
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
		Me.Label3 = New System.Windows.Forms.Label
		Me.Label6 = New System.Windows.Forms.Label
		Me.Label5 = New System.Windows.Forms.Label
		Me._Label1_5 = New System.Windows.Forms.Label
		Me._Label1_4 = New System.Windows.Forms.Label
		Me._Label1_3 = New System.Windows.Forms.Label
		Me._Label1_2 = New System.Windows.Forms.Label
		Me._Label1_1 = New System.Windows.Forms.Label
		Me._Label1_0 = New System.Windows.Forms.Label
		Me.Label4 = New System.Windows.Forms.Label
		Me.Label2 = New System.Windows.Forms.Label
		Me.Check1 = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(components)
		Me.Label1 = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(components)
		CType(Me.Check1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		Me.Text1.AcceptsReturn = True
		Me.Text1.BackColor = System.Drawing.Color.White
		Me.Text1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.Text1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Text1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Text1.Location = New System.Drawing.Point(312, 392)
		Me.Text1.MaxLength = 0
		Me.Text1.Name = "Text1"
		Me.Text1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Text1.Size = New System.Drawing.Size(111, 20)
		Me.Text1.TabIndex = 26
		Me.Text1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me._Check1_16.BackColor = System.Drawing.Color.FromARGB(255, 255, 192)
		Me._Check1_16.Cursor = System.Windows.Forms.Cursors.Default
		Me._Check1_16.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me._Check1_16.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Check1_16.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Check1.SetIndex(_Check1_16, CType(16, Short))
		Me._Check1_16.Location = New System.Drawing.Point(104, 376)
		Me._Check1_16.Name = "_Check1_16"
		Me._Check1_16.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Check1_16.Size = New System.Drawing.Size(344, 25)
		Me._Check1_16.TabIndex = 23
		Me._Check1_16.Text = "l4) Ufficio della direzione lavori, per ogni addetto con qualifica di direttore o" & _
		"perativo, numero addetti :"
		Me._Check1_16.UseVisualStyleBackColor = false
		Me._Check1_15.BackColor = System.Drawing.Color.FromARGB(255, 255, 192)
		Me._Check1_15.Cursor = System.Windows.Forms.Cursors.Default
		Me._Check1_15.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me._Check1_15.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Check1_15.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Check1.SetIndex(_Check1_15, CType(15, Short))
		Me._Check1_15.Location = New System.Drawing.Point(104, 352)
		Me._Check1_15.Name = "_Check1_15"
		Me._Check1_15.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Check1_15.Size = New System.Drawing.Size(344, 17)
		Me._Check1_15.TabIndex = 22
		Me._Check1_15.Text = "l3) Coordinamento e supervisione dell'ufficio di direzione lavori"
		Me._Check1_15.UseVisualStyleBackColor = false
		Me._Check1_14.BackColor = System.Drawing.Color.FromARGB(255, 255, 192)
		Me._Check1_14.Cursor = System.Windows.Forms.Cursors.Default
		Me._Check1_14.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me._Check1_14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Check1_14.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Check1.SetIndex(_Check1_14, CType(14, Short))
		Me._Check1_14.Location = New System.Drawing.Point(104, 320)
		Me._Check1_14.Name = "_Check1_14"
		Me._Check1_14.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Check1_14.Size = New System.Drawing.Size(344, 25)
		Me._Check1_14.TabIndex = 21
		Me._Check1_14.Text = "l2) Controllo aggiornamento elab. di progetto, aggiornamento dei manuali d'uso e " & _
		"manutenzione"
		Me._Check1_14.UseVisualStyleBackColor = false
		Me._Check1_13.BackColor = System.Drawing.Color.FromARGB(255, 255, 192)
		Me._Check1_13.Cursor = System.Windows.Forms.Cursors.Default
		Me._Check1_13.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me._Check1_13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Check1_13.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Check1.SetIndex(_Check1_13, CType(13, Short))
		Me._Check1_13.Location = New System.Drawing.Point(104, 288)
		Me._Check1_13.Name = "_Check1_13"
		Me._Check1_13.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Check1_13.Size = New System.Drawing.Size(344, 17)
		Me._Check1_13.TabIndex = 20
		Me._Check1_13.Text = "s) Piano di manutenzione dell'opera"
		Me._Check1_13.UseVisualStyleBackColor = false
		Me._Check1_12.BackColor = System.Drawing.Color.FromARGB(255, 255, 192)
		Me._Check1_12.Cursor = System.Windows.Forms.Cursors.Default
		Me._Check1_12.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me._Check1_12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Check1_12.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Check1.SetIndex(_Check1_12, CType(12, Short))
		Me._Check1_12.Location = New System.Drawing.Point(104, 256)
		Me._Check1_12.Name = "_Check1_12"
		Me._Check1_12.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Check1_12.Size = New System.Drawing.Size(344, 17)
		Me._Check1_12.TabIndex = 19
		Me._Check1_12.Text = "r4) Relazione di indagine sismica"
		Me._Check1_12.UseVisualStyleBackColor = false
		Me._Check1_11.BackColor = System.Drawing.Color.FromARGB(255, 255, 192)
		Me._Check1_11.Cursor = System.Windows.Forms.Cursors.Default
		Me._Check1_11.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me._Check1_11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Check1_11.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Check1.SetIndex(_Check1_11, CType(11, Short))
		Me._Check1_11.Location = New System.Drawing.Point(104, 240)
		Me._Check1_11.Name = "_Check1_11"
		Me._Check1_11.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Check1_11.Size = New System.Drawing.Size(344, 17)
		Me._Check1_11.TabIndex = 18
		Me._Check1_11.Text = "r3) Relazione di indagine idraulica"
		Me._Check1_11.UseVisualStyleBackColor = false
		Me._Check1_10.BackColor = System.Drawing.Color.FromARGB(255, 255, 192)
		Me._Check1_10.Cursor = System.Windows.Forms.Cursors.Default
		Me._Check1_10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me._Check1_10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Check1_10.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Check1.SetIndex(_Check1_10, CType(10, Short))
		Me._Check1_10.Location = New System.Drawing.Point(104, 224)
		Me._Check1_10.Name = "_Check1_10"
		Me._Check1_10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Check1_10.Size = New System.Drawing.Size(344, 17)
		Me._Check1_10.TabIndex = 17
		Me._Check1_10.Text = "r2) Relazione di indagine idrologica"
		Me._Check1_10.UseVisualStyleBackColor = false
		Me._Check1_9.BackColor = System.Drawing.Color.FromARGB(255, 255, 192)
		Me._Check1_9.Cursor = System.Windows.Forms.Cursors.Default
		Me._Check1_9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me._Check1_9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Check1_9.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Check1.SetIndex(_Check1_9, CType(9, Short))
		Me._Check1_9.Location = New System.Drawing.Point(104, 208)
		Me._Check1_9.Name = "_Check1_9"
		Me._Check1_9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Check1_9.Size = New System.Drawing.Size(344, 17)
		Me._Check1_9.TabIndex = 16
		Me._Check1_9.Text = "r1) Relazione di indagine geotecnica"
		Me._Check1_9.UseVisualStyleBackColor = false
		Me._Check1_8.BackColor = System.Drawing.Color.FromARGB(255, 255, 192)
		Me._Check1_8.Cursor = System.Windows.Forms.Cursors.Default
		Me._Check1_8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me._Check1_8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Check1_8.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Check1.SetIndex(_Check1_8, CType(8, Short))
		Me._Check1_8.Location = New System.Drawing.Point(104, 192)
		Me._Check1_8.Name = "_Check1_8"
		Me._Check1_8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Check1_8.Size = New System.Drawing.Size(344, 17)
		Me._Check1_8.TabIndex = 14
		Me._Check1_8.Text = "q) Schema di contratto, capitolato speciale d'appalto (**)"
		Me._Check1_8.UseVisualStyleBackColor = false
		Me._Check1_7.BackColor = System.Drawing.Color.FromARGB(255, 255, 192)
		Me._Check1_7.Cursor = System.Windows.Forms.Cursors.Default
		Me._Check1_7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me._Check1_7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Check1_7.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Check1.SetIndex(_Check1_7, CType(7, Short))
		Me._Check1_7.Location = New System.Drawing.Point(104, 176)
		Me._Check1_7.Name = "_Check1_7"
		Me._Check1_7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Check1_7.Size = New System.Drawing.Size(344, 17)
		Me._Check1_7.TabIndex = 13
		Me._Check1_7.Text = "p) Studio di inserimento urbanistico"
		Me._Check1_7.UseVisualStyleBackColor = false
		Me._Check1_6.BackColor = System.Drawing.Color.FromARGB(255, 255, 192)
		Me._Check1_6.Cursor = System.Windows.Forms.Cursors.Default
		Me._Check1_6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me._Check1_6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Check1_6.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Check1.SetIndex(_Check1_6, CType(6, Short))
		Me._Check1_6.Location = New System.Drawing.Point(104, 144)
		Me._Check1_6.Name = "_Check1_6"
		Me._Check1_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Check1_6.Size = New System.Drawing.Size(344, 18)
		Me._Check1_6.TabIndex = 12
		Me._Check1_6.Text = "o5) Relazione di indagine archeologica"
		Me._Check1_6.UseVisualStyleBackColor = false
		Me._Check1_5.BackColor = System.Drawing.Color.FromARGB(255, 255, 192)
		Me._Check1_5.Cursor = System.Windows.Forms.Cursors.Default
		Me._Check1_5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me._Check1_5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Check1_5.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Check1.SetIndex(_Check1_5, CType(5, Short))
		Me._Check1_5.Location = New System.Drawing.Point(104, 128)
		Me._Check1_5.Name = "_Check1_5"
		Me._Check1_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Check1_5.Size = New System.Drawing.Size(344, 18)
		Me._Check1_5.TabIndex = 11
		Me._Check1_5.Text = "o4) Relazione di indagine sismica"
		Me._Check1_5.UseVisualStyleBackColor = false
		Me._Check1_4.BackColor = System.Drawing.Color.FromARGB(255, 255, 192)
		Me._Check1_4.Cursor = System.Windows.Forms.Cursors.Default
		Me._Check1_4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me._Check1_4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Check1_4.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Check1.SetIndex(_Check1_4, CType(4, Short))
		Me._Check1_4.Location = New System.Drawing.Point(104, 112)
		Me._Check1_4.Name = "_Check1_4"
		Me._Check1_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Check1_4.Size = New System.Drawing.Size(344, 18)
		Me._Check1_4.TabIndex = 9
		Me._Check1_4.Text = "o3) Relazione di indagine idraulica"
		Me._Check1_4.UseVisualStyleBackColor = false
		Me._Check1_3.BackColor = System.Drawing.Color.FromARGB(255, 255, 192)
		Me._Check1_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._Check1_3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me._Check1_3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Check1_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Check1.SetIndex(_Check1_3, CType(3, Short))
		Me._Check1_3.Location = New System.Drawing.Point(104, 96)
		Me._Check1_3.Name = "_Check1_3"
		Me._Check1_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Check1_3.Size = New System.Drawing.Size(344, 18)
		Me._Check1_3.TabIndex = 8
		Me._Check1_3.Text = "o2) Relazione di indagine idrogeologica"
		Me._Check1_3.UseVisualStyleBackColor = false
		Me._Check1_2.BackColor = System.Drawing.Color.FromARGB(255, 255, 192)
		Me._Check1_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._Check1_2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me._Check1_2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Check1_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Check1.SetIndex(_Check1_2, CType(2, Short))
		Me._Check1_2.Location = New System.Drawing.Point(104, 80)
		Me._Check1_2.Name = "_Check1_2"
		Me._Check1_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Check1_2.Size = New System.Drawing.Size(344, 18)
		Me._Check1_2.TabIndex = 7
		Me._Check1_2.Text = "o1) Relazione di indagine geotecnica"
		Me._Check1_2.UseVisualStyleBackColor = false
		Me._Check1_1.BackColor = System.Drawing.Color.FromARGB(255, 255, 192)
		Me._Check1_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._Check1_1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me._Check1_1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Check1_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Check1.SetIndex(_Check1_1, CType(1, Short))
		Me._Check1_1.Location = New System.Drawing.Point(104, 64)
		Me._Check1_1.Name = "_Check1_1"
		Me._Check1_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Check1_1.Size = New System.Drawing.Size(344, 18)
		Me._Check1_1.TabIndex = 5
		Me._Check1_1.Text = "n) Capitolato speciale e prestazionale (**)"
		Me._Check1_1.UseVisualStyleBackColor = false
		Me._Check1_0.BackColor = System.Drawing.Color.FromARGB(255, 255, 192)
		Me._Check1_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._Check1_0.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me._Check1_0.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Check1_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Check1.SetIndex(_Check1_0, CType(0, Short))
		Me._Check1_0.Location = New System.Drawing.Point(104, 48)
		Me._Check1_0.Name = "_Check1_0"
		Me._Check1_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Check1_0.Size = New System.Drawing.Size(344, 18)
		Me._Check1_0.TabIndex = 3
		Me._Check1_0.Text = "m) Piano economico e finanziario di massima (*)"
		Me._Check1_0.UseVisualStyleBackColor = false
		Me.Label3.BackColor = System.Drawing.Color.FromARGB(128, 128, 128)
		Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label3.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label3.ForeColor = System.Drawing.Color.White
		Me.Label3.Location = New System.Drawing.Point(408, 448)
		Me.Label3.Name = "Label3"
		Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label3.Size = New System.Drawing.Size(49, 25)
		Me.Label3.TabIndex = 1
		Me.Label3.Text = "OK   "
		Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
		Me.Label6.BackColor = System.Drawing.Color.FromARGB(128, 128, 128)
		Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label6.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label6.ForeColor = System.Drawing.Color.White
		Me.Label6.Location = New System.Drawing.Point(151, 448)
		Me.Label6.Name = "Label6"
		Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label6.Size = New System.Drawing.Size(258, 25)
		Me.Label6.TabIndex = 28
		Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
		Me.Label5.BackColor = System.Drawing.Color.FromARGB(128, 128, 128)
		Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label5.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label5.ForeColor = System.Drawing.Color.White
		Me.Label5.Location = New System.Drawing.Point(72, 448)
		Me.Label5.Name = "Label5"
		Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label5.Size = New System.Drawing.Size(81, 25)
		Me.Label5.TabIndex = 27
		Me.Label5.Text = " Annulla"
		Me._Label1_5.BackColor = System.Drawing.Color.FromARGB(255, 255, 192)
		Me._Label1_5.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label1_5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Label1_5.ForeColor = System.Drawing.Color.FromARGB(0, 128, 0)
		Me.Label1.SetIndex(_Label1_5, CType(5, Short))
		Me._Label1_5.Location = New System.Drawing.Point(72, 432)
		Me._Label1_5.Name = "_Label1_5"
		Me._Label1_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label1_5.Size = New System.Drawing.Size(393, 17)
		Me._Label1_5.TabIndex = 25
		Me._Label1_5.Text = "(**) Prestazione richiesta con appalti concorso o affid. di concessione di LLPP"
		Me._Label1_4.BackColor = System.Drawing.Color.FromARGB(255, 255, 192)
		Me._Label1_4.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label1_4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Label1_4.ForeColor = System.Drawing.Color.FromARGB(0, 128, 0)
		Me.Label1.SetIndex(_Label1_4, CType(4, Short))
		Me._Label1_4.Location = New System.Drawing.Point(72, 416)
		Me._Label1_4.Name = "_Label1_4"
		Me._Label1_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label1_4.Size = New System.Drawing.Size(385, 17)
		Me._Label1_4.TabIndex = 24
		Me._Label1_4.Text = "(*) Prestazione richiesta con affidamento di concessione di LLPP"
		Me._Label1_3.BackColor = System.Drawing.Color.FromARGB(255, 255, 192)
		Me._Label1_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label1_3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Label1_3.ForeColor = System.Drawing.Color.FromARGB(0, 128, 0)
		Me.Label1.SetIndex(_Label1_3, CType(3, Short))
		Me._Label1_3.Location = New System.Drawing.Point(64, 304)
		Me._Label1_3.Name = "_Label1_3"
		Me._Label1_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label1_3.Size = New System.Drawing.Size(241, 17)
		Me._Label1_3.TabIndex = 15
		Me._Label1_3.Text = "Direzione lavori"
		Me._Label1_2.BackColor = System.Drawing.Color.FromARGB(255, 255, 192)
		Me._Label1_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label1_2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Label1_2.ForeColor = System.Drawing.Color.FromARGB(0, 128, 0)
		Me.Label1.SetIndex(_Label1_2, CType(2, Short))
		Me._Label1_2.Location = New System.Drawing.Point(64, 272)
		Me._Label1_2.Name = "_Label1_2"
		Me._Label1_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label1_2.Size = New System.Drawing.Size(241, 17)
		Me._Label1_2.TabIndex = 10
		Me._Label1_2.Text = "Progetto esecutivo"
		Me._Label1_1.BackColor = System.Drawing.Color.FromARGB(255, 255, 192)
		Me._Label1_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label1_1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Label1_1.ForeColor = System.Drawing.Color.FromARGB(0, 128, 0)
		Me.Label1.SetIndex(_Label1_1, CType(1, Short))
		Me._Label1_1.Location = New System.Drawing.Point(64, 160)
		Me._Label1_1.Name = "_Label1_1"
		Me._Label1_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label1_1.Size = New System.Drawing.Size(241, 17)
		Me._Label1_1.TabIndex = 6
		Me._Label1_1.Text = "Progetto definitivo"
		Me._Label1_0.BackColor = System.Drawing.Color.FromARGB(255, 255, 192)
		Me._Label1_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label1_0.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Label1_0.ForeColor = System.Drawing.Color.FromARGB(0, 128, 0)
		Me.Label1.SetIndex(_Label1_0, CType(0, Short))
		Me._Label1_0.Location = New System.Drawing.Point(64, 32)
		Me._Label1_0.Name = "_Label1_0"
		Me._Label1_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label1_0.Size = New System.Drawing.Size(241, 17)
		Me._Label1_0.TabIndex = 4
		Me._Label1_0.Text = "Progetto preliminare"
		Me.Label4.AutoSize = true
		Me.Label4.BackColor = System.Drawing.Color.Transparent
		Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label4.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label4.Location = New System.Drawing.Point(431, 62)
		Me.Label4.Name = "Label4"
		Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label4.Size = New System.Drawing.Size(0, 13)
		Me.Label4.TabIndex = 2
		Me.Label2.BackColor = System.Drawing.Color.Black
		Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label2.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label2.ForeColor = System.Drawing.Color.White
		Me.Label2.Location = New System.Drawing.Point(63, 0)
		Me.Label2.Name = "Label2"
		Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label2.Size = New System.Drawing.Size(393, 25)
		Me.Label2.TabIndex = 0
		Me.Label2.Text = " Prestazioni integrative"
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.Color.FromARGB(255, 255, 192)
		Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
		Me.ClientSize = New System.Drawing.Size(456, 473)
		Me.ControlBox = false
		Me.Controls.Add(Text1)
		Me.Controls.Add(_Check1_16)
		Me.Controls.Add(_Check1_15)
		Me.Controls.Add(_Check1_14)
		Me.Controls.Add(_Check1_13)
		Me.Controls.Add(_Check1_12)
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
		Me.Controls.Add(Label3)
		Me.Controls.Add(Label6)
		Me.Controls.Add(Label5)
		Me.Controls.Add(_Label1_5)
		Me.Controls.Add(_Label1_4)
		Me.Controls.Add(_Label1_3)
		Me.Controls.Add(_Label1_2)
		Me.Controls.Add(_Label1_1)
		Me.Controls.Add(_Label1_0)
		Me.Controls.Add(Label4)
		Me.Controls.Add(Label2)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.KeyPreview = true
		Me.Location = New System.Drawing.Point(1, 1)
		Me.MaximizeBox = false
		Me.MinimizeBox = false
		Me.Name = "frmIntegrazioni"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ShowInTaskbar = false
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		CType(Me.Check1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(false)
		Me.PerformLayout
	End Sub
#End Region 
End Class
