<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSessioneV5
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
        Me.lblSezione1 = New System.Windows.Forms.Label
        Me.lblCli_denominazione = New System.Windows.Forms.Label
        Me.txtCli_denominazione = New System.Windows.Forms.TextBox
        Me.lblCli_titolo = New System.Windows.Forms.Label
        Me.txtCli_titolo = New System.Windows.Forms.TextBox
        Me.lblCli_ente = New System.Windows.Forms.Label
        Me.txtCli_ente = New System.Windows.Forms.TextBox
        Me.lblCli_indirizzo = New System.Windows.Forms.Label
        Me.txtCli_indirizzo = New System.Windows.Forms.TextBox
        Me.lblCli_cap = New System.Windows.Forms.Label
        Me.lblCli_localita = New System.Windows.Forms.Label
        Me.txtCli_cap = New System.Windows.Forms.TextBox
        Me.txtCli_localita = New System.Windows.Forms.TextBox
        Me.lblCli_fisco = New System.Windows.Forms.Label
        Me.txtCli_fisco = New System.Windows.Forms.TextBox
        Me.lblCli_iva = New System.Windows.Forms.Label
        Me.txtCli_iva = New System.Windows.Forms.TextBox
        Me.lblCli_delibera = New System.Windows.Forms.Label
        Me.txtCli_delibera = New System.Windows.Forms.TextBox
        Me.chkCli_pubblico = New System.Windows.Forms.CheckBox
        Me.lblSezione2 = New System.Windows.Forms.Label
        Me.lblPro_denominazione = New System.Windows.Forms.Label
        Me.txtPro_denominazione = New System.Windows.Forms.TextBox
        Me.lblPro_indirizzo = New System.Windows.Forms.Label
        Me.txtPro_indirizzo = New System.Windows.Forms.TextBox
        Me.lblPro_cap = New System.Windows.Forms.Label
        Me.lblPro_localita = New System.Windows.Forms.Label
        Me.txtPro_cap = New System.Windows.Forms.TextBox
        Me.txtPro_localita = New System.Windows.Forms.TextBox
        Me.lblPro_fisco = New System.Windows.Forms.Label
        Me.txtPro_fisco = New System.Windows.Forms.TextBox
        Me.lblPro_iva = New System.Windows.Forms.Label
        Me.txtPro_iva = New System.Windows.Forms.TextBox
        Me.lblPro_albo = New System.Windows.Forms.Label
        Me.txtPro_albo = New System.Windows.Forms.TextBox
        Me.lblPro_num_iscrizione = New System.Windows.Forms.Label
        Me.txtPro_num_iscrizione = New System.Windows.Forms.TextBox
        Me.lblPro_polizza = New System.Windows.Forms.Label
        Me.txtPro_polizza = New System.Windows.Forms.TextBox
        Me.lblSezione3 = New System.Windows.Forms.Label
        Me.lblOpe_denominazione = New System.Windows.Forms.Label
        Me.txtOpe_denominazione = New System.Windows.Forms.TextBox
        Me.lblOpe_indirizzo = New System.Windows.Forms.Label
        Me.txtOpe_indirizzo = New System.Windows.Forms.TextBox
        Me.lblOpe_citta = New System.Windows.Forms.Label
        Me.lblOpe_provincia = New System.Windows.Forms.Label
        Me.txtOpe_citta = New System.Windows.Forms.TextBox
        Me.txtOpe_provincia = New System.Windows.Forms.TextBox
        Me.lblImporto = New System.Windows.Forms.Label
        Me.Command1 = New System.Windows.Forms.Button
        Me.Text1 = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.lblCosto_copia = New System.Windows.Forms.Label
        Me.txtCosto_copia = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.lblDescrizione_prestazioni = New System.Windows.Forms.Label
        Me.txtDescrizione_prestazioni = New System.Windows.Forms.TextBox
        Me.lblData = New System.Windows.Forms.Label
        Me.txtData = New System.Windows.Forms.TextBox
        Me.SuspendLayout()
        '
        '_Label2_0
        '
        Me._Label2_0.BackColor = System.Drawing.Color.Black
        Me._Label2_0.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label2_0.ForeColor = System.Drawing.Color.White
        Me._Label2_0.Location = New System.Drawing.Point(63, -1)
        Me._Label2_0.Size = New System.Drawing.Size(717, 25)
        Me._Label2_0.Text = " Dati generali dell'opera"
        Me._Label2_0.Name = "_Label2_0"
        Me._Label2_0.TabIndex = 0
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(64, 410)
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
        Me.Label6.Location = New System.Drawing.Point(144, 410)
        Me.Label6.Size = New System.Drawing.Size(588, 25)
        Me.Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Font = New System.Drawing.Font("Trebuchet MS", 12!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Name = "Label6"
        Me.Label6.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(732, 410)
        Me.Label3.Size = New System.Drawing.Size(48, 25)
        Me.Label3.Text = "OK   "
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Font = New System.Drawing.Font("Trebuchet MS", 12!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Name = "Label3"
        Me.Label3.TabIndex = 3
        '
        'lblSezione1
        '
        Me.lblSezione1.Location = New System.Drawing.Point(64, 32)
        Me.lblSezione1.Size = New System.Drawing.Size(228, 17)
        Me.lblSezione1.Text = "Committente:"
        Me.lblSezione1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSezione1.Name = "lblSezione1"
        Me.lblSezione1.TabIndex = 4
        '
        'lblCli_denominazione
        '
        Me.lblCli_denominazione.Location = New System.Drawing.Point(64, 52)
        Me.lblCli_denominazione.Size = New System.Drawing.Size(228, 14)
        Me.lblCli_denominazione.Text = "Denominazione"
        Me.lblCli_denominazione.Name = "lblCli_denominazione"
        Me.lblCli_denominazione.TabIndex = 5
        '
        'txtCli_denominazione
        '
        Me.txtCli_denominazione.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCli_denominazione.Location = New System.Drawing.Point(64, 66)
        Me.txtCli_denominazione.Size = New System.Drawing.Size(228, 34)
        Me.txtCli_denominazione.Multiline = True
        Me.txtCli_denominazione.AcceptsReturn = True
        Me.txtCli_denominazione.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtCli_denominazione.Name = "txtCli_denominazione"
        Me.txtCli_denominazione.TabIndex = 6
        '
        'lblCli_titolo
        '
        Me.lblCli_titolo.Location = New System.Drawing.Point(64, 104)
        Me.lblCli_titolo.Size = New System.Drawing.Size(228, 14)
        Me.lblCli_titolo.Text = "Titolo o ruolo"
        Me.lblCli_titolo.Name = "lblCli_titolo"
        Me.lblCli_titolo.TabIndex = 7
        '
        'txtCli_titolo
        '
        Me.txtCli_titolo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCli_titolo.Location = New System.Drawing.Point(64, 118)
        Me.txtCli_titolo.Size = New System.Drawing.Size(228, 21)
        Me.txtCli_titolo.Name = "txtCli_titolo"
        Me.txtCli_titolo.TabIndex = 8
        '
        'lblCli_ente
        '
        Me.lblCli_ente.Location = New System.Drawing.Point(64, 143)
        Me.lblCli_ente.Size = New System.Drawing.Size(228, 14)
        Me.lblCli_ente.Text = "Ente"
        Me.lblCli_ente.Name = "lblCli_ente"
        Me.lblCli_ente.TabIndex = 9
        '
        'txtCli_ente
        '
        Me.txtCli_ente.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCli_ente.Location = New System.Drawing.Point(64, 157)
        Me.txtCli_ente.Size = New System.Drawing.Size(228, 21)
        Me.txtCli_ente.Name = "txtCli_ente"
        Me.txtCli_ente.TabIndex = 10
        '
        'lblCli_indirizzo
        '
        Me.lblCli_indirizzo.Location = New System.Drawing.Point(64, 182)
        Me.lblCli_indirizzo.Size = New System.Drawing.Size(228, 14)
        Me.lblCli_indirizzo.Text = "Indirizzo"
        Me.lblCli_indirizzo.Name = "lblCli_indirizzo"
        Me.lblCli_indirizzo.TabIndex = 11
        '
        'txtCli_indirizzo
        '
        Me.txtCli_indirizzo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCli_indirizzo.Location = New System.Drawing.Point(64, 196)
        Me.txtCli_indirizzo.Size = New System.Drawing.Size(228, 21)
        Me.txtCli_indirizzo.Name = "txtCli_indirizzo"
        Me.txtCli_indirizzo.TabIndex = 12
        '
        'lblCli_cap
        '
        Me.lblCli_cap.Location = New System.Drawing.Point(64, 221)
        Me.lblCli_cap.Size = New System.Drawing.Size(60, 14)
        Me.lblCli_cap.Text = "CAP"
        Me.lblCli_cap.Name = "lblCli_cap"
        Me.lblCli_cap.TabIndex = 13
        '
        'lblCli_localita
        '
        Me.lblCli_localita.Location = New System.Drawing.Point(128, 221)
        Me.lblCli_localita.Size = New System.Drawing.Size(164, 14)
        Me.lblCli_localita.Text = "Località"
        Me.lblCli_localita.Name = "lblCli_localita"
        Me.lblCli_localita.TabIndex = 14
        '
        'txtCli_cap
        '
        Me.txtCli_cap.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCli_cap.Location = New System.Drawing.Point(64, 235)
        Me.txtCli_cap.Size = New System.Drawing.Size(60, 21)
        Me.txtCli_cap.Name = "txtCli_cap"
        Me.txtCli_cap.TabIndex = 15
        '
        'txtCli_localita
        '
        Me.txtCli_localita.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCli_localita.Location = New System.Drawing.Point(128, 235)
        Me.txtCli_localita.Size = New System.Drawing.Size(164, 21)
        Me.txtCli_localita.Name = "txtCli_localita"
        Me.txtCli_localita.TabIndex = 16
        '
        'lblCli_fisco
        '
        Me.lblCli_fisco.Location = New System.Drawing.Point(64, 260)
        Me.lblCli_fisco.Size = New System.Drawing.Size(228, 14)
        Me.lblCli_fisco.Text = "Codice fiscale"
        Me.lblCli_fisco.Name = "lblCli_fisco"
        Me.lblCli_fisco.TabIndex = 17
        '
        'txtCli_fisco
        '
        Me.txtCli_fisco.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCli_fisco.Location = New System.Drawing.Point(64, 274)
        Me.txtCli_fisco.Size = New System.Drawing.Size(228, 21)
        Me.txtCli_fisco.Name = "txtCli_fisco"
        Me.txtCli_fisco.TabIndex = 18
        '
        'lblCli_iva
        '
        Me.lblCli_iva.Location = New System.Drawing.Point(64, 299)
        Me.lblCli_iva.Size = New System.Drawing.Size(228, 14)
        Me.lblCli_iva.Text = "Partita IVA"
        Me.lblCli_iva.Name = "lblCli_iva"
        Me.lblCli_iva.TabIndex = 19
        '
        'txtCli_iva
        '
        Me.txtCli_iva.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCli_iva.Location = New System.Drawing.Point(64, 313)
        Me.txtCli_iva.Size = New System.Drawing.Size(228, 21)
        Me.txtCli_iva.Name = "txtCli_iva"
        Me.txtCli_iva.TabIndex = 20
        '
        'lblCli_delibera
        '
        Me.lblCli_delibera.Location = New System.Drawing.Point(64, 338)
        Me.lblCli_delibera.Size = New System.Drawing.Size(228, 14)
        Me.lblCli_delibera.Text = "Delibera di incarico"
        Me.lblCli_delibera.Name = "lblCli_delibera"
        Me.lblCli_delibera.TabIndex = 21
        '
        'txtCli_delibera
        '
        Me.txtCli_delibera.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCli_delibera.Location = New System.Drawing.Point(64, 352)
        Me.txtCli_delibera.Size = New System.Drawing.Size(228, 21)
        Me.txtCli_delibera.Name = "txtCli_delibera"
        Me.txtCli_delibera.TabIndex = 22
        '
        'chkCli_pubblico
        '
        Me.chkCli_pubblico.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkCli_pubblico.Location = New System.Drawing.Point(64, 379)
        Me.chkCli_pubblico.Size = New System.Drawing.Size(228, 19)
        Me.chkCli_pubblico.Text = "Committente pubblico"
        Me.chkCli_pubblico.Name = "chkCli_pubblico"
        Me.chkCli_pubblico.TabIndex = 23
        '
        'lblSezione2
        '
        Me.lblSezione2.Location = New System.Drawing.Point(304, 32)
        Me.lblSezione2.Size = New System.Drawing.Size(228, 17)
        Me.lblSezione2.Text = "Professionista:"
        Me.lblSezione2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSezione2.Name = "lblSezione2"
        Me.lblSezione2.TabIndex = 24
        '
        'lblPro_denominazione
        '
        Me.lblPro_denominazione.Location = New System.Drawing.Point(304, 52)
        Me.lblPro_denominazione.Size = New System.Drawing.Size(228, 14)
        Me.lblPro_denominazione.Text = "Denominazione"
        Me.lblPro_denominazione.Name = "lblPro_denominazione"
        Me.lblPro_denominazione.TabIndex = 25
        '
        'txtPro_denominazione
        '
        Me.txtPro_denominazione.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPro_denominazione.Location = New System.Drawing.Point(304, 66)
        Me.txtPro_denominazione.Size = New System.Drawing.Size(228, 34)
        Me.txtPro_denominazione.Multiline = True
        Me.txtPro_denominazione.AcceptsReturn = True
        Me.txtPro_denominazione.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtPro_denominazione.Name = "txtPro_denominazione"
        Me.txtPro_denominazione.TabIndex = 26
        '
        'lblPro_indirizzo
        '
        Me.lblPro_indirizzo.Location = New System.Drawing.Point(304, 104)
        Me.lblPro_indirizzo.Size = New System.Drawing.Size(228, 14)
        Me.lblPro_indirizzo.Text = "Indirizzo"
        Me.lblPro_indirizzo.Name = "lblPro_indirizzo"
        Me.lblPro_indirizzo.TabIndex = 27
        '
        'txtPro_indirizzo
        '
        Me.txtPro_indirizzo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPro_indirizzo.Location = New System.Drawing.Point(304, 118)
        Me.txtPro_indirizzo.Size = New System.Drawing.Size(228, 21)
        Me.txtPro_indirizzo.Name = "txtPro_indirizzo"
        Me.txtPro_indirizzo.TabIndex = 28
        '
        'lblPro_cap
        '
        Me.lblPro_cap.Location = New System.Drawing.Point(304, 143)
        Me.lblPro_cap.Size = New System.Drawing.Size(60, 14)
        Me.lblPro_cap.Text = "CAP"
        Me.lblPro_cap.Name = "lblPro_cap"
        Me.lblPro_cap.TabIndex = 29
        '
        'lblPro_localita
        '
        Me.lblPro_localita.Location = New System.Drawing.Point(368, 143)
        Me.lblPro_localita.Size = New System.Drawing.Size(164, 14)
        Me.lblPro_localita.Text = "Località"
        Me.lblPro_localita.Name = "lblPro_localita"
        Me.lblPro_localita.TabIndex = 30
        '
        'txtPro_cap
        '
        Me.txtPro_cap.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPro_cap.Location = New System.Drawing.Point(304, 157)
        Me.txtPro_cap.Size = New System.Drawing.Size(60, 21)
        Me.txtPro_cap.Name = "txtPro_cap"
        Me.txtPro_cap.TabIndex = 31
        '
        'txtPro_localita
        '
        Me.txtPro_localita.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPro_localita.Location = New System.Drawing.Point(368, 157)
        Me.txtPro_localita.Size = New System.Drawing.Size(164, 21)
        Me.txtPro_localita.Name = "txtPro_localita"
        Me.txtPro_localita.TabIndex = 32
        '
        'lblPro_fisco
        '
        Me.lblPro_fisco.Location = New System.Drawing.Point(304, 182)
        Me.lblPro_fisco.Size = New System.Drawing.Size(228, 14)
        Me.lblPro_fisco.Text = "Codice fiscale"
        Me.lblPro_fisco.Name = "lblPro_fisco"
        Me.lblPro_fisco.TabIndex = 33
        '
        'txtPro_fisco
        '
        Me.txtPro_fisco.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPro_fisco.Location = New System.Drawing.Point(304, 196)
        Me.txtPro_fisco.Size = New System.Drawing.Size(228, 21)
        Me.txtPro_fisco.Name = "txtPro_fisco"
        Me.txtPro_fisco.TabIndex = 34
        '
        'lblPro_iva
        '
        Me.lblPro_iva.Location = New System.Drawing.Point(304, 221)
        Me.lblPro_iva.Size = New System.Drawing.Size(228, 14)
        Me.lblPro_iva.Text = "Partita IVA"
        Me.lblPro_iva.Name = "lblPro_iva"
        Me.lblPro_iva.TabIndex = 35
        '
        'txtPro_iva
        '
        Me.txtPro_iva.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPro_iva.Location = New System.Drawing.Point(304, 235)
        Me.txtPro_iva.Size = New System.Drawing.Size(228, 21)
        Me.txtPro_iva.Name = "txtPro_iva"
        Me.txtPro_iva.TabIndex = 36
        '
        'lblPro_albo
        '
        Me.lblPro_albo.Location = New System.Drawing.Point(304, 260)
        Me.lblPro_albo.Size = New System.Drawing.Size(228, 14)
        Me.lblPro_albo.Text = "Albo"
        Me.lblPro_albo.Name = "lblPro_albo"
        Me.lblPro_albo.TabIndex = 37
        '
        'txtPro_albo
        '
        Me.txtPro_albo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPro_albo.Location = New System.Drawing.Point(304, 274)
        Me.txtPro_albo.Size = New System.Drawing.Size(228, 21)
        Me.txtPro_albo.Name = "txtPro_albo"
        Me.txtPro_albo.TabIndex = 38
        '
        'lblPro_num_iscrizione
        '
        Me.lblPro_num_iscrizione.Location = New System.Drawing.Point(304, 299)
        Me.lblPro_num_iscrizione.Size = New System.Drawing.Size(228, 14)
        Me.lblPro_num_iscrizione.Text = "Numero di iscrizione all'albo"
        Me.lblPro_num_iscrizione.Name = "lblPro_num_iscrizione"
        Me.lblPro_num_iscrizione.TabIndex = 39
        '
        'txtPro_num_iscrizione
        '
        Me.txtPro_num_iscrizione.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPro_num_iscrizione.Location = New System.Drawing.Point(304, 313)
        Me.txtPro_num_iscrizione.Size = New System.Drawing.Size(228, 21)
        Me.txtPro_num_iscrizione.Name = "txtPro_num_iscrizione"
        Me.txtPro_num_iscrizione.TabIndex = 40
        '
        'lblPro_polizza
        '
        Me.lblPro_polizza.Location = New System.Drawing.Point(304, 338)
        Me.lblPro_polizza.Size = New System.Drawing.Size(228, 14)
        Me.lblPro_polizza.Text = "Polizza assicurativa"
        Me.lblPro_polizza.Name = "lblPro_polizza"
        Me.lblPro_polizza.TabIndex = 41
        '
        'txtPro_polizza
        '
        Me.txtPro_polizza.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPro_polizza.Location = New System.Drawing.Point(304, 352)
        Me.txtPro_polizza.Size = New System.Drawing.Size(228, 21)
        Me.txtPro_polizza.Name = "txtPro_polizza"
        Me.txtPro_polizza.TabIndex = 42
        '
        'lblSezione3
        '
        Me.lblSezione3.Location = New System.Drawing.Point(544, 32)
        Me.lblSezione3.Size = New System.Drawing.Size(228, 17)
        Me.lblSezione3.Text = "Opera:"
        Me.lblSezione3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSezione3.Name = "lblSezione3"
        Me.lblSezione3.TabIndex = 43
        '
        'lblOpe_denominazione
        '
        Me.lblOpe_denominazione.Location = New System.Drawing.Point(544, 52)
        Me.lblOpe_denominazione.Size = New System.Drawing.Size(228, 14)
        Me.lblOpe_denominazione.Text = "Denominazione dell'opera"
        Me.lblOpe_denominazione.Name = "lblOpe_denominazione"
        Me.lblOpe_denominazione.TabIndex = 44
        '
        'txtOpe_denominazione
        '
        Me.txtOpe_denominazione.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOpe_denominazione.Location = New System.Drawing.Point(544, 66)
        Me.txtOpe_denominazione.Size = New System.Drawing.Size(228, 48)
        Me.txtOpe_denominazione.Multiline = True
        Me.txtOpe_denominazione.AcceptsReturn = True
        Me.txtOpe_denominazione.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtOpe_denominazione.Name = "txtOpe_denominazione"
        Me.txtOpe_denominazione.TabIndex = 45
        '
        'lblOpe_indirizzo
        '
        Me.lblOpe_indirizzo.Location = New System.Drawing.Point(544, 118)
        Me.lblOpe_indirizzo.Size = New System.Drawing.Size(228, 14)
        Me.lblOpe_indirizzo.Text = "Indirizzo"
        Me.lblOpe_indirizzo.Name = "lblOpe_indirizzo"
        Me.lblOpe_indirizzo.TabIndex = 46
        '
        'txtOpe_indirizzo
        '
        Me.txtOpe_indirizzo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOpe_indirizzo.Location = New System.Drawing.Point(544, 132)
        Me.txtOpe_indirizzo.Size = New System.Drawing.Size(228, 21)
        Me.txtOpe_indirizzo.Name = "txtOpe_indirizzo"
        Me.txtOpe_indirizzo.TabIndex = 47
        '
        'lblOpe_citta
        '
        Me.lblOpe_citta.Location = New System.Drawing.Point(544, 157)
        Me.lblOpe_citta.Size = New System.Drawing.Size(164, 14)
        Me.lblOpe_citta.Text = "Città"
        Me.lblOpe_citta.Name = "lblOpe_citta"
        Me.lblOpe_citta.TabIndex = 48
        '
        'lblOpe_provincia
        '
        Me.lblOpe_provincia.Location = New System.Drawing.Point(712, 157)
        Me.lblOpe_provincia.Size = New System.Drawing.Size(60, 14)
        Me.lblOpe_provincia.Text = "Provincia"
        Me.lblOpe_provincia.Name = "lblOpe_provincia"
        Me.lblOpe_provincia.TabIndex = 49
        '
        'txtOpe_citta
        '
        Me.txtOpe_citta.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOpe_citta.Location = New System.Drawing.Point(544, 171)
        Me.txtOpe_citta.Size = New System.Drawing.Size(164, 21)
        Me.txtOpe_citta.Name = "txtOpe_citta"
        Me.txtOpe_citta.TabIndex = 50
        '
        'txtOpe_provincia
        '
        Me.txtOpe_provincia.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOpe_provincia.Location = New System.Drawing.Point(712, 171)
        Me.txtOpe_provincia.Size = New System.Drawing.Size(60, 21)
        Me.txtOpe_provincia.Name = "txtOpe_provincia"
        Me.txtOpe_provincia.TabIndex = 51
        '
        'lblImporto
        '
        Me.lblImporto.Location = New System.Drawing.Point(544, 196)
        Me.lblImporto.Size = New System.Drawing.Size(228, 14)
        Me.lblImporto.Text = "Importo totale dell'opera"
        Me.lblImporto.Name = "lblImporto"
        Me.lblImporto.TabIndex = 52
        '
        'Command1
        '
        Me.Command1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Command1.Location = New System.Drawing.Point(544, 210)
        Me.Command1.Size = New System.Drawing.Size(25, 21)
        Me.Command1.Text = "f()"
        Me.Command1.UseVisualStyleBackColor = True
        Me.Command1.Name = "Command1"
        Me.Command1.TabIndex = 53
        '
        'Text1
        '
        Me.Text1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Text1.Location = New System.Drawing.Point(573, 210)
        Me.Text1.Size = New System.Drawing.Size(160, 21)
        Me.Text1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Text1.Name = "Text1"
        Me.Text1.TabIndex = 54
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(738, 213)
        Me.Label4.Size = New System.Drawing.Size(34, 13)
        Me.Label4.Text = "Euro"
        Me.Label4.Name = "Label4"
        Me.Label4.TabIndex = 55
        '
        'lblCosto_copia
        '
        Me.lblCosto_copia.Location = New System.Drawing.Point(544, 235)
        Me.lblCosto_copia.Size = New System.Drawing.Size(228, 14)
        Me.lblCosto_copia.Text = "Costo di una copia aggiuntiva"
        Me.lblCosto_copia.Name = "lblCosto_copia"
        Me.lblCosto_copia.TabIndex = 56
        '
        'txtCosto_copia
        '
        Me.txtCosto_copia.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCosto_copia.Location = New System.Drawing.Point(573, 249)
        Me.txtCosto_copia.Size = New System.Drawing.Size(160, 21)
        Me.txtCosto_copia.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtCosto_copia.Name = "txtCosto_copia"
        Me.txtCosto_copia.TabIndex = 57
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(738, 252)
        Me.Label7.Size = New System.Drawing.Size(34, 13)
        Me.Label7.Text = "Euro"
        Me.Label7.Name = "Label7"
        Me.Label7.TabIndex = 58
        '
        'lblDescrizione_prestazioni
        '
        Me.lblDescrizione_prestazioni.Location = New System.Drawing.Point(544, 274)
        Me.lblDescrizione_prestazioni.Size = New System.Drawing.Size(228, 14)
        Me.lblDescrizione_prestazioni.Text = "Descrizione delle prestazioni"
        Me.lblDescrizione_prestazioni.Name = "lblDescrizione_prestazioni"
        Me.lblDescrizione_prestazioni.TabIndex = 59
        '
        'txtDescrizione_prestazioni
        '
        Me.txtDescrizione_prestazioni.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDescrizione_prestazioni.Location = New System.Drawing.Point(544, 288)
        Me.txtDescrizione_prestazioni.Size = New System.Drawing.Size(228, 62)
        Me.txtDescrizione_prestazioni.Multiline = True
        Me.txtDescrizione_prestazioni.AcceptsReturn = True
        Me.txtDescrizione_prestazioni.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtDescrizione_prestazioni.Name = "txtDescrizione_prestazioni"
        Me.txtDescrizione_prestazioni.TabIndex = 60
        '
        'lblData
        '
        Me.lblData.Location = New System.Drawing.Point(544, 354)
        Me.lblData.Size = New System.Drawing.Size(228, 14)
        Me.lblData.Text = "Data"
        Me.lblData.Name = "lblData"
        Me.lblData.TabIndex = 61
        '
        'txtData
        '
        Me.txtData.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtData.Location = New System.Drawing.Point(544, 368)
        Me.txtData.Size = New System.Drawing.Size(228, 21)
        Me.txtData.Name = "txtData"
        Me.txtData.TabIndex = 62
        '
        'frmSessioneV5
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(780, 434)
        Me.ControlBox = False
        Me.Controls.Add(Me.txtData)
        Me.Controls.Add(Me.lblData)
        Me.Controls.Add(Me.txtDescrizione_prestazioni)
        Me.Controls.Add(Me.lblDescrizione_prestazioni)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtCosto_copia)
        Me.Controls.Add(Me.lblCosto_copia)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Text1)
        Me.Controls.Add(Me.Command1)
        Me.Controls.Add(Me.lblImporto)
        Me.Controls.Add(Me.txtOpe_provincia)
        Me.Controls.Add(Me.txtOpe_citta)
        Me.Controls.Add(Me.lblOpe_provincia)
        Me.Controls.Add(Me.lblOpe_citta)
        Me.Controls.Add(Me.txtOpe_indirizzo)
        Me.Controls.Add(Me.lblOpe_indirizzo)
        Me.Controls.Add(Me.txtOpe_denominazione)
        Me.Controls.Add(Me.lblOpe_denominazione)
        Me.Controls.Add(Me.lblSezione3)
        Me.Controls.Add(Me.txtPro_polizza)
        Me.Controls.Add(Me.lblPro_polizza)
        Me.Controls.Add(Me.txtPro_num_iscrizione)
        Me.Controls.Add(Me.lblPro_num_iscrizione)
        Me.Controls.Add(Me.txtPro_albo)
        Me.Controls.Add(Me.lblPro_albo)
        Me.Controls.Add(Me.txtPro_iva)
        Me.Controls.Add(Me.lblPro_iva)
        Me.Controls.Add(Me.txtPro_fisco)
        Me.Controls.Add(Me.lblPro_fisco)
        Me.Controls.Add(Me.txtPro_localita)
        Me.Controls.Add(Me.txtPro_cap)
        Me.Controls.Add(Me.lblPro_localita)
        Me.Controls.Add(Me.lblPro_cap)
        Me.Controls.Add(Me.txtPro_indirizzo)
        Me.Controls.Add(Me.lblPro_indirizzo)
        Me.Controls.Add(Me.txtPro_denominazione)
        Me.Controls.Add(Me.lblPro_denominazione)
        Me.Controls.Add(Me.lblSezione2)
        Me.Controls.Add(Me.chkCli_pubblico)
        Me.Controls.Add(Me.txtCli_delibera)
        Me.Controls.Add(Me.lblCli_delibera)
        Me.Controls.Add(Me.txtCli_iva)
        Me.Controls.Add(Me.lblCli_iva)
        Me.Controls.Add(Me.txtCli_fisco)
        Me.Controls.Add(Me.lblCli_fisco)
        Me.Controls.Add(Me.txtCli_localita)
        Me.Controls.Add(Me.txtCli_cap)
        Me.Controls.Add(Me.lblCli_localita)
        Me.Controls.Add(Me.lblCli_cap)
        Me.Controls.Add(Me.txtCli_indirizzo)
        Me.Controls.Add(Me.lblCli_indirizzo)
        Me.Controls.Add(Me.txtCli_ente)
        Me.Controls.Add(Me.lblCli_ente)
        Me.Controls.Add(Me.txtCli_titolo)
        Me.Controls.Add(Me.lblCli_titolo)
        Me.Controls.Add(Me.txtCli_denominazione)
        Me.Controls.Add(Me.lblCli_denominazione)
        Me.Controls.Add(Me.lblSezione1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me._Label2_0)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSessioneV5"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents _Label2_0 As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents lblSezione1 As System.Windows.Forms.Label
    Public WithEvents lblCli_denominazione As System.Windows.Forms.Label
    Public WithEvents txtCli_denominazione As System.Windows.Forms.TextBox
    Public WithEvents lblCli_titolo As System.Windows.Forms.Label
    Public WithEvents txtCli_titolo As System.Windows.Forms.TextBox
    Public WithEvents lblCli_ente As System.Windows.Forms.Label
    Public WithEvents txtCli_ente As System.Windows.Forms.TextBox
    Public WithEvents lblCli_indirizzo As System.Windows.Forms.Label
    Public WithEvents txtCli_indirizzo As System.Windows.Forms.TextBox
    Public WithEvents lblCli_cap As System.Windows.Forms.Label
    Public WithEvents lblCli_localita As System.Windows.Forms.Label
    Public WithEvents txtCli_cap As System.Windows.Forms.TextBox
    Public WithEvents txtCli_localita As System.Windows.Forms.TextBox
    Public WithEvents lblCli_fisco As System.Windows.Forms.Label
    Public WithEvents txtCli_fisco As System.Windows.Forms.TextBox
    Public WithEvents lblCli_iva As System.Windows.Forms.Label
    Public WithEvents txtCli_iva As System.Windows.Forms.TextBox
    Public WithEvents lblCli_delibera As System.Windows.Forms.Label
    Public WithEvents txtCli_delibera As System.Windows.Forms.TextBox
    Public WithEvents chkCli_pubblico As System.Windows.Forms.CheckBox
    Public WithEvents lblSezione2 As System.Windows.Forms.Label
    Public WithEvents lblPro_denominazione As System.Windows.Forms.Label
    Public WithEvents txtPro_denominazione As System.Windows.Forms.TextBox
    Public WithEvents lblPro_indirizzo As System.Windows.Forms.Label
    Public WithEvents txtPro_indirizzo As System.Windows.Forms.TextBox
    Public WithEvents lblPro_cap As System.Windows.Forms.Label
    Public WithEvents lblPro_localita As System.Windows.Forms.Label
    Public WithEvents txtPro_cap As System.Windows.Forms.TextBox
    Public WithEvents txtPro_localita As System.Windows.Forms.TextBox
    Public WithEvents lblPro_fisco As System.Windows.Forms.Label
    Public WithEvents txtPro_fisco As System.Windows.Forms.TextBox
    Public WithEvents lblPro_iva As System.Windows.Forms.Label
    Public WithEvents txtPro_iva As System.Windows.Forms.TextBox
    Public WithEvents lblPro_albo As System.Windows.Forms.Label
    Public WithEvents txtPro_albo As System.Windows.Forms.TextBox
    Public WithEvents lblPro_num_iscrizione As System.Windows.Forms.Label
    Public WithEvents txtPro_num_iscrizione As System.Windows.Forms.TextBox
    Public WithEvents lblPro_polizza As System.Windows.Forms.Label
    Public WithEvents txtPro_polizza As System.Windows.Forms.TextBox
    Public WithEvents lblSezione3 As System.Windows.Forms.Label
    Public WithEvents lblOpe_denominazione As System.Windows.Forms.Label
    Public WithEvents txtOpe_denominazione As System.Windows.Forms.TextBox
    Public WithEvents lblOpe_indirizzo As System.Windows.Forms.Label
    Public WithEvents txtOpe_indirizzo As System.Windows.Forms.TextBox
    Public WithEvents lblOpe_citta As System.Windows.Forms.Label
    Public WithEvents lblOpe_provincia As System.Windows.Forms.Label
    Public WithEvents txtOpe_citta As System.Windows.Forms.TextBox
    Public WithEvents txtOpe_provincia As System.Windows.Forms.TextBox
    Public WithEvents lblImporto As System.Windows.Forms.Label
    Public WithEvents Command1 As System.Windows.Forms.Button
    Public WithEvents Text1 As System.Windows.Forms.TextBox
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents lblCosto_copia As System.Windows.Forms.Label
    Public WithEvents txtCosto_copia As System.Windows.Forms.TextBox
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents lblDescrizione_prestazioni As System.Windows.Forms.Label
    Public WithEvents txtDescrizione_prestazioni As System.Windows.Forms.TextBox
    Public WithEvents lblData As System.Windows.Forms.Label
    Public WithEvents txtData As System.Windows.Forms.TextBox
End Class
