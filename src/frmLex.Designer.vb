<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLex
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
        Me.List1 = New System.Windows.Forms.ListBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Black
        Me.Label2.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Bold)
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(0, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(640, 25)
        Me.Label2.Text = " Riferimenti normativi"
        '
        'List1
        '
        Me.List1.BackColor = System.Drawing.Color.FromArgb(255, 255, 192)
        Me.List1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.List1.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.List1.HorizontalScrollbar = True
        Me.List1.Items.AddRange(New Object() {
            "L. 17.08.1942 n. 1150 - Legge urbanistica (pianificazione e programmazione)",
            "L. 2.03.1949 n. 143 - Tariffa degli ingegneri e degli architetti (artt. 2, 13, 17, 18, 21, 22 e tab. A)",
            "DM 22608/1955 - art. 10, stralcio del progetto esecutivo",
            "DM 16.02.1982 - Prevenzione incendi",
            "L. 10/91, Dlgs 311/2006 - Contenimento dei consumi di energia",
            "L. 447/95, DPCM 5.12.1997 - Requisiti acustici degli edifici",
            "DL 295/96 - art. 4, contributo previdenziale del 4%",
            "DM 4.04.2001 - Corrispettivi delle attività di progettazione e delle altre attività (art. 3, tab. A, tab. B2)",
            "DPR 327/2001 - Espropriazioni per pubblica utilità",
            "Dlgs 42/2004 - Codice dei beni culturali e del paesaggio",
            "Dlgs 152/2006 - Norme in materia ambientale",
            "Dlgs 163/2006 - Codice dei contratti pubblici",
            "DM 14.01.2008 - Norme tecniche per le costruzioni",
            "DM 22.01.2008 n. 37 - Impianti negli edifici",
            "DPR 207/2010 - Regolamento del codice dei contratti pubblici",
            "DM 140/2012 - Parametri per la liquidazione dei compensi da parte di un organo giurisdizionale",
            "DM 143/2013 - Corrispettivi a base di gara per l'affidamento dei servizi di ingegneria e architettura"})
        Me.List1.Location = New System.Drawing.Point(8, 34)
        Me.List1.Name = "List1"
        Me.List1.SelectionMode = System.Windows.Forms.SelectionMode.None
        Me.List1.Size = New System.Drawing.Size(624, 260)
        Me.List1.TabIndex = 0
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(128, 128, 128)
        Me.Label3.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(0, 300)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(640, 25)
        Me.Label3.Text = "OK   "
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'frmLex
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(255, 255, 192)
        Me.ClientSize = New System.Drawing.Size(640, 325)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.List1)
        Me.Controls.Add(Me.Label2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmLex"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents List1 As System.Windows.Forms.ListBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
End Class
