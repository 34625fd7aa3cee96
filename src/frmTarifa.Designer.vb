Partial Class frmTarifa
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTarifa))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.VAFFANCULOToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NuovoToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ApriToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SalvaLavoroToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.StampaTuttoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.PreferenzeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImpostaIlFoglioToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.FineToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem8 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem9 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem10 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem11 = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrestazioniToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TornaAlRiepilogoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrestazionePrecedenteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrestazioneSuccessivaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ValAllultimaPrestazioneToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripSeparator()
        Me.DuplicaLaPrestazioneCorrenteToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SalvaLaPrestazioneCorrenteToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.EliminaLaPrestazioneCorrenteToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.EliminaTutteLePrestazioniToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.RiferimentiNormativiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem12 = New System.Windows.Forms.ToolStripSeparator()
        Me.PreferenzeToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NuovoLavoroToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ApriToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SalvaLavoroToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.StampaLavoroToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EsportaInMSWordToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.EsportaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.PreferenzeToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImpostaIlFoglioToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.FineToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrestazioniToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AggiungiPrestazioneToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SalvaLaPrestazioneCorrenteToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.DuplicaLaPrestazioneCorrenteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EliminaLaPrestazioneCorrenteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.StampaLaPrestazioneCorrenteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EsportaQuestaPrestazioneInMSWordToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EsportaLaPrestazioneInAdobePDFToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.VaiAlRiepilogoDellePrestazioniToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.LicenzaDusoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InformazioniToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MostraConsoleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.c1p = New C1.Win.C1Preview.C1PreviewPane()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.foglio = New C1.C1Preview.C1PrintDocument()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.ImageListMini = New System.Windows.Forms.ImageList(Me.components)
        Me.lista = New System.Windows.Forms.ListView()
        Me.label1 = New System.Windows.Forms.Label()
        Me.picnext = New System.Windows.Forms.PictureBox()
        Me.piclast = New System.Windows.Forms.PictureBox()
        Me.picback = New System.Windows.Forms.PictureBox()
        Me.picfirst = New System.Windows.Forms.PictureBox()
        Me.ofd1 = New System.Windows.Forms.OpenFileDialog()
        Me.ComeRegistrarsiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.sfd1 = New System.Windows.Forms.SaveFileDialog()
        Me.pd1 = New System.Windows.Forms.PrintPreviewDialog()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.titolo = New System.Windows.Forms.PictureBox()
        Me.frame1 = New System.Windows.Forms.PictureBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.MenuStrip1.SuspendLayout()
        CType(Me.c1p, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picnext, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.piclast, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picback, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picfirst, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.titolo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.frame1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.VAFFANCULOToolStripMenuItem, Me.PrestazioniToolStripMenuItem, Me.ToolStripMenuItem1})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.MenuStrip1.Size = New System.Drawing.Size(1031, 24)
        Me.MenuStrip1.TabIndex = 5
        '
        'VAFFANCULOToolStripMenuItem
        '
        Me.VAFFANCULOToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NuovoToolStripMenuItem1, Me.ApriToolStripMenuItem, Me.SalvaLavoroToolStripMenuItem, Me.ToolStripSeparator1, Me.StampaTuttoToolStripMenuItem, Me.ToolStripSeparator2, Me.PreferenzeToolStripMenuItem, Me.ImpostaIlFoglioToolStripMenuItem1, Me.ToolStripSeparator3, Me.FineToolStripMenuItem, Me.ToolStripSeparator4, Me.ToolStripMenuItem8, Me.ToolStripMenuItem9, Me.ToolStripMenuItem10, Me.ToolStripMenuItem11})
        Me.VAFFANCULOToolStripMenuItem.Name = "VAFFANCULOToolStripMenuItem"
        Me.VAFFANCULOToolStripMenuItem.Size = New System.Drawing.Size(55, 20)
        Me.VAFFANCULOToolStripMenuItem.Text = "Lavoro"
        '
        'NuovoToolStripMenuItem1
        '
        Me.NuovoToolStripMenuItem1.Name = "NuovoToolStripMenuItem1"
        Me.NuovoToolStripMenuItem1.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.NuovoToolStripMenuItem1.Size = New System.Drawing.Size(233, 22)
        Me.NuovoToolStripMenuItem1.Text = "Nuovo"
        '
        'ApriToolStripMenuItem
        '
        Me.ApriToolStripMenuItem.Name = "ApriToolStripMenuItem"
        Me.ApriToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.ApriToolStripMenuItem.Size = New System.Drawing.Size(233, 22)
        Me.ApriToolStripMenuItem.Text = "Apri lavoro esistente"
        '
        'SalvaLavoroToolStripMenuItem
        '
        Me.SalvaLavoroToolStripMenuItem.Name = "SalvaLavoroToolStripMenuItem"
        Me.SalvaLavoroToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.SalvaLavoroToolStripMenuItem.Size = New System.Drawing.Size(233, 22)
        Me.SalvaLavoroToolStripMenuItem.Text = "Salva lavoro"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(230, 6)
        '
        'StampaTuttoToolStripMenuItem
        '
        Me.StampaTuttoToolStripMenuItem.Name = "StampaTuttoToolStripMenuItem"
        Me.StampaTuttoToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.StampaTuttoToolStripMenuItem.Size = New System.Drawing.Size(233, 22)
        Me.StampaTuttoToolStripMenuItem.Text = "Stampa/Esporta"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(230, 6)
        '
        'PreferenzeToolStripMenuItem
        '
        Me.PreferenzeToolStripMenuItem.Name = "PreferenzeToolStripMenuItem"
        Me.PreferenzeToolStripMenuItem.Size = New System.Drawing.Size(233, 22)
        Me.PreferenzeToolStripMenuItem.Text = "Preferenze"
        Me.PreferenzeToolStripMenuItem.Visible = False
        '
        'ImpostaIlFoglioToolStripMenuItem1
        '
        Me.ImpostaIlFoglioToolStripMenuItem1.Name = "ImpostaIlFoglioToolStripMenuItem1"
        Me.ImpostaIlFoglioToolStripMenuItem1.Size = New System.Drawing.Size(233, 22)
        Me.ImpostaIlFoglioToolStripMenuItem1.Text = "Imposta il foglio"
        Me.ImpostaIlFoglioToolStripMenuItem1.Visible = False
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(230, 6)
        Me.ToolStripSeparator3.Visible = False
        '
        'FineToolStripMenuItem
        '
        Me.FineToolStripMenuItem.Name = "FineToolStripMenuItem"
        Me.FineToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Q), System.Windows.Forms.Keys)
        Me.FineToolStripMenuItem.Size = New System.Drawing.Size(233, 22)
        Me.FineToolStripMenuItem.Text = "Fine"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(230, 6)
        '
        'ToolStripMenuItem8
        '
        Me.ToolStripMenuItem8.Name = "ToolStripMenuItem8"
        Me.ToolStripMenuItem8.Size = New System.Drawing.Size(233, 22)
        Me.ToolStripMenuItem8.Text = "..."
        '
        'ToolStripMenuItem9
        '
        Me.ToolStripMenuItem9.Name = "ToolStripMenuItem9"
        Me.ToolStripMenuItem9.Size = New System.Drawing.Size(233, 22)
        Me.ToolStripMenuItem9.Text = "..."
        '
        'ToolStripMenuItem10
        '
        Me.ToolStripMenuItem10.Name = "ToolStripMenuItem10"
        Me.ToolStripMenuItem10.Size = New System.Drawing.Size(233, 22)
        Me.ToolStripMenuItem10.Text = "..."
        '
        'ToolStripMenuItem11
        '
        Me.ToolStripMenuItem11.Name = "ToolStripMenuItem11"
        Me.ToolStripMenuItem11.Size = New System.Drawing.Size(233, 22)
        Me.ToolStripMenuItem11.Text = "..."
        '
        'PrestazioniToolStripMenuItem
        '
        Me.PrestazioniToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TornaAlRiepilogoToolStripMenuItem, Me.PrestazionePrecedenteToolStripMenuItem, Me.PrestazioneSuccessivaToolStripMenuItem, Me.ValAllultimaPrestazioneToolStripMenuItem, Me.ToolStripMenuItem7, Me.DuplicaLaPrestazioneCorrenteToolStripMenuItem1, Me.SalvaLaPrestazioneCorrenteToolStripMenuItem2, Me.EliminaLaPrestazioneCorrenteToolStripMenuItem1, Me.EliminaTutteLePrestazioniToolStripMenuItem})
        Me.PrestazioniToolStripMenuItem.Name = "PrestazioniToolStripMenuItem"
        Me.PrestazioniToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Left), System.Windows.Forms.Keys)
        Me.PrestazioniToolStripMenuItem.Size = New System.Drawing.Size(76, 20)
        Me.PrestazioniToolStripMenuItem.Text = "Prestazioni"
        '
        'TornaAlRiepilogoToolStripMenuItem
        '
        Me.TornaAlRiepilogoToolStripMenuItem.Name = "TornaAlRiepilogoToolStripMenuItem"
        Me.TornaAlRiepilogoToolStripMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
                    Or System.Windows.Forms.Keys.Left), System.Windows.Forms.Keys)
        Me.TornaAlRiepilogoToolStripMenuItem.Size = New System.Drawing.Size(349, 22)
        Me.TornaAlRiepilogoToolStripMenuItem.Text = "Torna al riepilogo"
        '
        'PrestazionePrecedenteToolStripMenuItem
        '
        Me.PrestazionePrecedenteToolStripMenuItem.Name = "PrestazionePrecedenteToolStripMenuItem"
        Me.PrestazionePrecedenteToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Left), System.Windows.Forms.Keys)
        Me.PrestazionePrecedenteToolStripMenuItem.Size = New System.Drawing.Size(349, 22)
        Me.PrestazionePrecedenteToolStripMenuItem.Text = "Prestazione precedente"
        '
        'PrestazioneSuccessivaToolStripMenuItem
        '
        Me.PrestazioneSuccessivaToolStripMenuItem.Name = "PrestazioneSuccessivaToolStripMenuItem"
        Me.PrestazioneSuccessivaToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Right), System.Windows.Forms.Keys)
        Me.PrestazioneSuccessivaToolStripMenuItem.Size = New System.Drawing.Size(349, 22)
        Me.PrestazioneSuccessivaToolStripMenuItem.Text = "Prestazione successiva"
        '
        'ValAllultimaPrestazioneToolStripMenuItem
        '
        Me.ValAllultimaPrestazioneToolStripMenuItem.Name = "ValAllultimaPrestazioneToolStripMenuItem"
        Me.ValAllultimaPrestazioneToolStripMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
                    Or System.Windows.Forms.Keys.Right), System.Windows.Forms.Keys)
        Me.ValAllultimaPrestazioneToolStripMenuItem.Size = New System.Drawing.Size(349, 22)
        Me.ValAllultimaPrestazioneToolStripMenuItem.Text = "Val all'ultima prestazione"
        '
        'ToolStripMenuItem7
        '
        Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        Me.ToolStripMenuItem7.Size = New System.Drawing.Size(346, 6)
        '
        'DuplicaLaPrestazioneCorrenteToolStripMenuItem1
        '
        Me.DuplicaLaPrestazioneCorrenteToolStripMenuItem1.Name = "DuplicaLaPrestazioneCorrenteToolStripMenuItem1"
        Me.DuplicaLaPrestazioneCorrenteToolStripMenuItem1.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.K), System.Windows.Forms.Keys)
        Me.DuplicaLaPrestazioneCorrenteToolStripMenuItem1.Size = New System.Drawing.Size(349, 22)
        Me.DuplicaLaPrestazioneCorrenteToolStripMenuItem1.Text = "Duplica la prestazione corrente"
        '
        'SalvaLaPrestazioneCorrenteToolStripMenuItem2
        '
        Me.SalvaLaPrestazioneCorrenteToolStripMenuItem2.Name = "SalvaLaPrestazioneCorrenteToolStripMenuItem2"
        Me.SalvaLaPrestazioneCorrenteToolStripMenuItem2.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
                    Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.SalvaLaPrestazioneCorrenteToolStripMenuItem2.Size = New System.Drawing.Size(349, 22)
        Me.SalvaLaPrestazioneCorrenteToolStripMenuItem2.Text = "Salva solo la prestazione corrente"
        '
        'EliminaLaPrestazioneCorrenteToolStripMenuItem1
        '
        Me.EliminaLaPrestazioneCorrenteToolStripMenuItem1.Name = "EliminaLaPrestazioneCorrenteToolStripMenuItem1"
        Me.EliminaLaPrestazioneCorrenteToolStripMenuItem1.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D), System.Windows.Forms.Keys)
        Me.EliminaLaPrestazioneCorrenteToolStripMenuItem1.Size = New System.Drawing.Size(349, 22)
        Me.EliminaLaPrestazioneCorrenteToolStripMenuItem1.Text = "Elimina la prestazione corrente"
        '
        'EliminaTutteLePrestazioniToolStripMenuItem
        '
        Me.EliminaTutteLePrestazioniToolStripMenuItem.Name = "EliminaTutteLePrestazioniToolStripMenuItem"
        Me.EliminaTutteLePrestazioniToolStripMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
                    Or System.Windows.Forms.Keys.D), System.Windows.Forms.Keys)
        Me.EliminaTutteLePrestazioniToolStripMenuItem.Size = New System.Drawing.Size(349, 22)
        Me.EliminaTutteLePrestazioniToolStripMenuItem.Text = "Elimina tutte le prestazioni"
        Me.EliminaTutteLePrestazioniToolStripMenuItem.Visible = False
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RiferimentiNormativiToolStripMenuItem, Me.ToolStripMenuItem12, Me.PreferenzeToolStripMenuItem2})
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(24, 20)
        Me.ToolStripMenuItem1.Text = "?"
        '
        'RiferimentiNormativiToolStripMenuItem
        '
        Me.RiferimentiNormativiToolStripMenuItem.Name = "RiferimentiNormativiToolStripMenuItem"
        Me.RiferimentiNormativiToolStripMenuItem.Size = New System.Drawing.Size(273, 22)
        Me.RiferimentiNormativiToolStripMenuItem.Text = "Manuale d'uso e riferimenti normativi"
        '
        'ToolStripMenuItem12
        '
        Me.ToolStripMenuItem12.Name = "ToolStripMenuItem12"
        Me.ToolStripMenuItem12.Size = New System.Drawing.Size(270, 6)
        '
        'PreferenzeToolStripMenuItem2
        '
        Me.PreferenzeToolStripMenuItem2.Name = "PreferenzeToolStripMenuItem2"
        Me.PreferenzeToolStripMenuItem2.Size = New System.Drawing.Size(273, 22)
        Me.PreferenzeToolStripMenuItem2.Text = "Preferenze"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NuovoLavoroToolStripMenuItem1, Me.ApriToolStripMenuItem1, Me.SalvaLavoroToolStripMenuItem1, Me.ToolStripSeparator6, Me.StampaLavoroToolStripMenuItem, Me.EsportaInMSWordToolStripMenuItem1, Me.EsportaToolStripMenuItem, Me.ToolStripSeparator7, Me.PreferenzeToolStripMenuItem1, Me.ImpostaIlFoglioToolStripMenuItem, Me.ToolStripSeparator8, Me.FineToolStripMenuItem1, Me.ToolStripSeparator9, Me.ToolStripMenuItem3, Me.ToolStripMenuItem4, Me.ToolStripMenuItem5, Me.ToolStripMenuItem6})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(52, 20)
        Me.FileToolStripMenuItem.Text = "Lavoro"
        '
        'NuovoLavoroToolStripMenuItem1
        '
        Me.NuovoLavoroToolStripMenuItem1.Name = "NuovoLavoroToolStripMenuItem1"
        Me.NuovoLavoroToolStripMenuItem1.Size = New System.Drawing.Size(188, 22)
        Me.NuovoLavoroToolStripMenuItem1.Text = "Nuovo lavoro"
        '
        'ApriToolStripMenuItem1
        '
        Me.ApriToolStripMenuItem1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ApriToolStripMenuItem1.Name = "ApriToolStripMenuItem1"
        Me.ApriToolStripMenuItem1.Size = New System.Drawing.Size(188, 22)
        Me.ApriToolStripMenuItem1.Text = "Apri lavoro esistente"
        '
        'SalvaLavoroToolStripMenuItem1
        '
        Me.SalvaLavoroToolStripMenuItem1.Name = "SalvaLavoroToolStripMenuItem1"
        Me.SalvaLavoroToolStripMenuItem1.Size = New System.Drawing.Size(188, 22)
        Me.SalvaLavoroToolStripMenuItem1.Text = "Salva lavoro"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(185, 6)
        '
        'StampaLavoroToolStripMenuItem
        '
        Me.StampaLavoroToolStripMenuItem.Name = "StampaLavoroToolStripMenuItem"
        Me.StampaLavoroToolStripMenuItem.Size = New System.Drawing.Size(188, 22)
        Me.StampaLavoroToolStripMenuItem.Text = "Stampa lavoro"
        '
        'EsportaInMSWordToolStripMenuItem1
        '
        Me.EsportaInMSWordToolStripMenuItem1.Name = "EsportaInMSWordToolStripMenuItem1"
        Me.EsportaInMSWordToolStripMenuItem1.Size = New System.Drawing.Size(188, 22)
        Me.EsportaInMSWordToolStripMenuItem1.Text = "Esporta in MS-Word"
        '
        'EsportaToolStripMenuItem
        '
        Me.EsportaToolStripMenuItem.Name = "EsportaToolStripMenuItem"
        Me.EsportaToolStripMenuItem.Size = New System.Drawing.Size(188, 22)
        Me.EsportaToolStripMenuItem.Text = "Esporta in Adobe PDF"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(185, 6)
        '
        'PreferenzeToolStripMenuItem1
        '
        Me.PreferenzeToolStripMenuItem1.Name = "PreferenzeToolStripMenuItem1"
        Me.PreferenzeToolStripMenuItem1.Size = New System.Drawing.Size(188, 22)
        Me.PreferenzeToolStripMenuItem1.Text = "Preferenze"
        '
        'ImpostaIlFoglioToolStripMenuItem
        '
        Me.ImpostaIlFoglioToolStripMenuItem.Name = "ImpostaIlFoglioToolStripMenuItem"
        Me.ImpostaIlFoglioToolStripMenuItem.Size = New System.Drawing.Size(188, 22)
        Me.ImpostaIlFoglioToolStripMenuItem.Text = "Imposta il foglio"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(185, 6)
        '
        'FineToolStripMenuItem1
        '
        Me.FineToolStripMenuItem1.Name = "FineToolStripMenuItem1"
        Me.FineToolStripMenuItem1.Size = New System.Drawing.Size(188, 22)
        Me.FineToolStripMenuItem1.Text = "Fine"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(185, 6)
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(188, 22)
        Me.ToolStripMenuItem3.Text = "1"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(188, 22)
        Me.ToolStripMenuItem4.Text = "2"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(188, 22)
        Me.ToolStripMenuItem5.Text = "3"
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(188, 22)
        Me.ToolStripMenuItem6.Text = "4"
        '
        'PrestazioniToolStripMenuItem1
        '
        Me.PrestazioniToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AggiungiPrestazioneToolStripMenuItem, Me.SalvaLaPrestazioneCorrenteToolStripMenuItem1, Me.DuplicaLaPrestazioneCorrenteToolStripMenuItem, Me.EliminaLaPrestazioneCorrenteToolStripMenuItem, Me.ToolStripSeparator10, Me.StampaLaPrestazioneCorrenteToolStripMenuItem, Me.EsportaQuestaPrestazioneInMSWordToolStripMenuItem, Me.EsportaLaPrestazioneInAdobePDFToolStripMenuItem, Me.ToolStripSeparator11, Me.VaiAlRiepilogoDellePrestazioniToolStripMenuItem})
        Me.PrestazioniToolStripMenuItem1.Name = "PrestazioniToolStripMenuItem1"
        Me.PrestazioniToolStripMenuItem1.Size = New System.Drawing.Size(71, 20)
        Me.PrestazioniToolStripMenuItem1.Text = "Prestazioni"
        '
        'AggiungiPrestazioneToolStripMenuItem
        '
        Me.AggiungiPrestazioneToolStripMenuItem.Name = "AggiungiPrestazioneToolStripMenuItem"
        Me.AggiungiPrestazioneToolStripMenuItem.Size = New System.Drawing.Size(263, 22)
        Me.AggiungiPrestazioneToolStripMenuItem.Text = "Aggiungi prestazione da file"
        '
        'SalvaLaPrestazioneCorrenteToolStripMenuItem1
        '
        Me.SalvaLaPrestazioneCorrenteToolStripMenuItem1.Name = "SalvaLaPrestazioneCorrenteToolStripMenuItem1"
        Me.SalvaLaPrestazioneCorrenteToolStripMenuItem1.Size = New System.Drawing.Size(263, 22)
        Me.SalvaLaPrestazioneCorrenteToolStripMenuItem1.Text = "Salva la prestazione corrente"
        '
        'DuplicaLaPrestazioneCorrenteToolStripMenuItem
        '
        Me.DuplicaLaPrestazioneCorrenteToolStripMenuItem.Name = "DuplicaLaPrestazioneCorrenteToolStripMenuItem"
        Me.DuplicaLaPrestazioneCorrenteToolStripMenuItem.Size = New System.Drawing.Size(263, 22)
        Me.DuplicaLaPrestazioneCorrenteToolStripMenuItem.Text = "Duplica la prestazione corrente"
        '
        'EliminaLaPrestazioneCorrenteToolStripMenuItem
        '
        Me.EliminaLaPrestazioneCorrenteToolStripMenuItem.Name = "EliminaLaPrestazioneCorrenteToolStripMenuItem"
        Me.EliminaLaPrestazioneCorrenteToolStripMenuItem.Size = New System.Drawing.Size(263, 22)
        Me.EliminaLaPrestazioneCorrenteToolStripMenuItem.Text = "Elimina la prestazione corrente"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(260, 6)
        '
        'StampaLaPrestazioneCorrenteToolStripMenuItem
        '
        Me.StampaLaPrestazioneCorrenteToolStripMenuItem.Name = "StampaLaPrestazioneCorrenteToolStripMenuItem"
        Me.StampaLaPrestazioneCorrenteToolStripMenuItem.Size = New System.Drawing.Size(263, 22)
        Me.StampaLaPrestazioneCorrenteToolStripMenuItem.Text = "Stampa la prestazione corrente"
        '
        'EsportaQuestaPrestazioneInMSWordToolStripMenuItem
        '
        Me.EsportaQuestaPrestazioneInMSWordToolStripMenuItem.Name = "EsportaQuestaPrestazioneInMSWordToolStripMenuItem"
        Me.EsportaQuestaPrestazioneInMSWordToolStripMenuItem.Size = New System.Drawing.Size(263, 22)
        Me.EsportaQuestaPrestazioneInMSWordToolStripMenuItem.Text = "Esporta la prestazione in MS-Word"
        '
        'EsportaLaPrestazioneInAdobePDFToolStripMenuItem
        '
        Me.EsportaLaPrestazioneInAdobePDFToolStripMenuItem.Name = "EsportaLaPrestazioneInAdobePDFToolStripMenuItem"
        Me.EsportaLaPrestazioneInAdobePDFToolStripMenuItem.Size = New System.Drawing.Size(263, 22)
        Me.EsportaLaPrestazioneInAdobePDFToolStripMenuItem.Text = "Esporta la prestazione in Adobe PDF"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(260, 6)
        '
        'VaiAlRiepilogoDellePrestazioniToolStripMenuItem
        '
        Me.VaiAlRiepilogoDellePrestazioniToolStripMenuItem.Name = "VaiAlRiepilogoDellePrestazioniToolStripMenuItem"
        Me.VaiAlRiepilogoDellePrestazioniToolStripMenuItem.Size = New System.Drawing.Size(263, 22)
        Me.VaiAlRiepilogoDellePrestazioniToolStripMenuItem.Text = "Vai al riepilogo delle prestazioni"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(24, 20)
        Me.ToolStripMenuItem2.Text = "?"
        '
        'LicenzaDusoToolStripMenuItem
        '
        Me.LicenzaDusoToolStripMenuItem.Name = "LicenzaDusoToolStripMenuItem"
        Me.LicenzaDusoToolStripMenuItem.Size = New System.Drawing.Size(163, 22)
        Me.LicenzaDusoToolStripMenuItem.Text = "Licenza d'uso"
        '
        'InformazioniToolStripMenuItem
        '
        Me.InformazioniToolStripMenuItem.Name = "InformazioniToolStripMenuItem"
        Me.InformazioniToolStripMenuItem.Size = New System.Drawing.Size(163, 22)
        Me.InformazioniToolStripMenuItem.Text = "Informazioni"
        '
        'MostraConsoleToolStripMenuItem
        '
        Me.MostraConsoleToolStripMenuItem.Name = "MostraConsoleToolStripMenuItem"
        Me.MostraConsoleToolStripMenuItem.Size = New System.Drawing.Size(163, 22)
        Me.MostraConsoleToolStripMenuItem.Text = "mostra console"
        '
        'c1p
        '
        Me.c1p.AllowDrop = True
        Me.c1p.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.c1p.BackColor = System.Drawing.Color.Transparent
        Me.c1p.Document = Me.foglio
        Me.c1p.HandleKeyboard = False
        Me.c1p.HideMargins = CType(0, C1.Win.C1Preview.HideMarginsFlags)
        Me.c1p.Location = New System.Drawing.Point(279, 161)
        Me.c1p.Name = "c1p"
        Me.c1p.PageLayout = CType(2, C1.Win.C1Preview.PageLayoutEnum)
        Me.c1p.PreviewCursors.HandGrab = System.Windows.Forms.Cursors.Hand
        Me.c1p.PreviewCursors.HandHover = System.Windows.Forms.Cursors.Hand
        Me.c1p.ShowRulers = CType(0, C1.Win.C1Preview.ShowRulersFlags)
        Me.c1p.Size = New System.Drawing.Size(448, 325)
        Me.c1p.TabIndex = 6
        Me.c1p.ZoomMode = CType(1, C1.Win.C1Preview.ZoomModeEnum)
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(61, 4)
        '
        'foglio
        '
        Me.foglio.DocumentInfo.Creator = "C1Reports Engine version 2.6.20112.54408"
        Me.foglio.TagsInputDialogClass = Nothing
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "vuotachiusa.bmp")
        Me.ImageList1.Images.SetKeyName(1, "vuotaaperta.bmp")
        Me.ImageList1.Images.SetKeyName(2, "pienachiusa.bmp")
        Me.ImageList1.Images.SetKeyName(3, "pienaaperta.bmp")
        Me.ImageList1.Images.SetKeyName(4, "parcella disabilitata.bmp")
        Me.ImageList1.Images.SetKeyName(5, "fogliobianco.bmp")
        Me.ImageList1.Images.SetKeyName(6, "parcella.bmp")
        Me.ImageList1.Images.SetKeyName(7, "disabilitata.bmp")
        Me.ImageList1.Images.SetKeyName(8, "parcelle.bmp")
        Me.ImageList1.Images.SetKeyName(9, "wizard.bmp")
        Me.ImageList1.Images.SetKeyName(10, "buco.bmp")
        Me.ImageList1.Images.SetKeyName(11, "disciplinare.bmp")
        '
        'ImageListMini
        '
        Me.ImageListMini.ImageStream = CType(resources.GetObject("ImageListMini.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageListMini.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageListMini.Images.SetKeyName(0, "pienachiusahandlemini.bmp")
        Me.ImageListMini.Images.SetKeyName(1, "fogliobiancohandlemini.bmp")
        '
        'lista
        '
        Me.lista.Activation = System.Windows.Forms.ItemActivation.OneClick
        Me.lista.AllowDrop = True
        Me.lista.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lista.BackColor = System.Drawing.Color.Silver
        Me.lista.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lista.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lista.HotTracking = True
        Me.lista.HoverSelection = True
        Me.lista.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lista.LargeImageList = Me.ImageList1
        Me.lista.Location = New System.Drawing.Point(0, 184)
        Me.lista.MultiSelect = False
        Me.lista.Name = "lista"
        Me.lista.Size = New System.Drawing.Size(170, 112)
        Me.lista.SmallImageList = Me.ImageListMini
        Me.lista.TabIndex = 8
        Me.lista.UseCompatibleStateImageBehavior = False
        '
        'label1
        '
        Me.label1.BackColor = System.Drawing.Color.Silver
        Me.label1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label1.Location = New System.Drawing.Point(12, 139)
        Me.label1.Name = "label1"
        Me.label1.Size = New System.Drawing.Size(189, 83)
        Me.label1.TabIndex = 9
        '
        'picnext
        '
        Me.picnext.ErrorImage = Nothing
        Me.picnext.Image = CType(resources.GetObject("picnext.Image"), System.Drawing.Image)
        Me.picnext.Location = New System.Drawing.Point(940, 626)
        Me.picnext.Name = "picnext"
        Me.picnext.Size = New System.Drawing.Size(32, 32)
        Me.picnext.TabIndex = 13
        Me.picnext.TabStop = False
        Me.picnext.Visible = False
        '
        'piclast
        '
        Me.piclast.ErrorImage = Nothing
        Me.piclast.Image = CType(resources.GetObject("piclast.Image"), System.Drawing.Image)
        Me.piclast.Location = New System.Drawing.Point(987, 626)
        Me.piclast.Name = "piclast"
        Me.piclast.Size = New System.Drawing.Size(32, 32)
        Me.piclast.TabIndex = 12
        Me.piclast.TabStop = False
        Me.piclast.Visible = False
        '
        'picback
        '
        Me.picback.ErrorImage = Nothing
        Me.picback.Image = CType(resources.GetObject("picback.Image"), System.Drawing.Image)
        Me.picback.Location = New System.Drawing.Point(279, 626)
        Me.picback.Name = "picback"
        Me.picback.Size = New System.Drawing.Size(32, 32)
        Me.picback.TabIndex = 11
        Me.picback.TabStop = False
        Me.picback.Visible = False
        '
        'picfirst
        '
        Me.picfirst.ErrorImage = Nothing
        Me.picfirst.Image = CType(resources.GetObject("picfirst.Image"), System.Drawing.Image)
        Me.picfirst.Location = New System.Drawing.Point(235, 626)
        Me.picfirst.Name = "picfirst"
        Me.picfirst.Size = New System.Drawing.Size(32, 32)
        Me.picfirst.TabIndex = 10
        Me.picfirst.TabStop = False
        Me.picfirst.Visible = False
        '
        'ofd1
        '
        Me.ofd1.CheckFileExists = False
        Me.ofd1.CheckPathExists = False
        Me.ofd1.Filter = "File .tp6|*.tp6|File .tp2|*.tp2"
        '
        'ComeRegistrarsiToolStripMenuItem
        '
        Me.ComeRegistrarsiToolStripMenuItem.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ComeRegistrarsiToolStripMenuItem.Name = "ComeRegistrarsiToolStripMenuItem"
        Me.ComeRegistrarsiToolStripMenuItem.Size = New System.Drawing.Size(163, 22)
        Me.ComeRegistrarsiToolStripMenuItem.Text = "Come registrarsi"
        '
        'sfd1
        '
        Me.sfd1.Filter = "File .tp6|*.tp6"
        '
        'pd1
        '
        Me.pd1.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.pd1.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.pd1.ClientSize = New System.Drawing.Size(400, 300)
        Me.pd1.Enabled = True
        Me.pd1.Icon = CType(resources.GetObject("pd1.Icon"), System.Drawing.Icon)
        Me.pd1.Name = "pd1"
        Me.pd1.Visible = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(457, -267)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(1132, 843)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 14
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Visible = False
        '
        'titolo
        '
        Me.titolo.BackColor = System.Drawing.Color.White
        Me.titolo.Dock = System.Windows.Forms.DockStyle.Top
        Me.titolo.Location = New System.Drawing.Point(0, 24)
        Me.titolo.Name = "titolo"
        Me.titolo.Size = New System.Drawing.Size(1031, 97)
        Me.titolo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.titolo.TabIndex = 4
        Me.titolo.TabStop = False
        '
        'frame1
        '
        Me.frame1.BackColor = System.Drawing.Color.Silver
        Me.frame1.Location = New System.Drawing.Point(0, 118)
        Me.frame1.Name = "frame1"
        Me.frame1.Size = New System.Drawing.Size(220, 352)
        Me.frame1.TabIndex = 7
        Me.frame1.TabStop = False
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.White
        Me.Label2.Font = New System.Drawing.Font("Trebuchet MS", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(213, 28)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(1041, 40)
        Me.Label2.TabIndex = 15
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.White
        Me.Label3.Font = New System.Drawing.Font("Trebuchet MS", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(213, 68)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(1041, 40)
        Me.Label3.TabIndex = 16
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.White
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Image = My.Resources.Resources.sylalor_logo_new
        Me.Label4.Location = New System.Drawing.Point(4, 28)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(208, 87)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "-"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.Color.Snow
        Me.Label5.Location = New System.Drawing.Point(303, 0)
        Me.Label5.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(39, 13)
        Me.Label5.TabIndex = 17
        Me.Label5.Text = "Label5"
        Me.Label5.Visible = False
        '
        'frmTarifa
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(1031, 680)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.picnext)
        Me.Controls.Add(Me.piclast)
        Me.Controls.Add(Me.picback)
        Me.Controls.Add(Me.picfirst)
        Me.Controls.Add(Me.label1)
        Me.Controls.Add(Me.lista)
        Me.Controls.Add(Me.c1p)
        Me.Controls.Add(Me.titolo)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.frame1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmTarifa"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        CType(Me.c1p, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picnext, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.piclast, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picback, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picfirst, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.titolo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.frame1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
