Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Dim nodoStatistiche As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Pannello di controllo", 11, 11)
        Dim ndDaInviare As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Da Inviare", 0, 0)
        Dim ndAttesa As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("In attesa esito", 7, 7)
        Dim ndErrori As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Errori", 2, 2)
        Dim ndMancataConsegnaDaInc As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Da Incassare", 9, 9)
        Dim ndMancataConsegnaInc As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Incassate", 8, 8)
        Dim ndMancataConsegnaAltro As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Altro", 6, 6)
        Dim ndMancataConsegna As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Mancato recapito", 10, 10, New System.Windows.Forms.TreeNode() {ndMancataConsegnaDaInc, ndMancataConsegnaInc, ndMancataConsegnaAltro})
        Dim ndDaIncassare As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Da Incassare", 9, 9)
        Dim ndIncassate As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Incassate", 8, 8)
        Dim ndAltro As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Altro", 6, 6)
        Dim ndAccettate As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Accettate", 4, 4, New System.Windows.Forms.TreeNode() {ndDaIncassare, ndIncassate, ndAltro})
        Dim ndInviate As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Inviate", 6, 6, New System.Windows.Forms.TreeNode() {ndAttesa, ndErrori, ndMancataConsegna, ndAccettate})
        Dim ndDaPagare As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Da Pagare", 9, 9)
        Dim ndPagate As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Pagate", 8, 8)
        Dim ndRicevuteAltro As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Altro", 1, 1)
        Dim ndRicevute As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Ricevute", 1, 1, New System.Windows.Forms.TreeNode() {ndDaPagare, ndPagate, ndRicevuteAltro})
        Dim ndAUDaPagare As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Da Pagare", 9, 9)
        Dim ndAUPagate As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Pagate", 8, 8)
        Dim nsAU As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Altre Uscite", 13, 13, New System.Windows.Forms.TreeNode() {ndAUDaPagare, ndAUPagate})
        Dim storicoInviiErrori As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Errori", 2, 2)
        Dim storicoInviiInviati As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Inviati", 4, 4)
        Dim storicoInvii As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Storico Invii", 12, 12, New System.Windows.Forms.TreeNode() {storicoInviiErrori, storicoInviiInviati})
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ApriArchivioToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConfigurazioneToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.EsciToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FattureToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NuovaFatturaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrivatoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CreaFatturaToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.CreaNotaDiVariazioneToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.CreaAutofatturaToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SemplificataToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.PubblicaAmministrazioneToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CreaFatturaToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.CreaNotaDiVariazioneToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.CreaAutofatturaToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImportaFattureToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ArchiviaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator()
        Me.AggiornaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TabelleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TipiPagamentoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClientiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProdottiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContiCorrentiBancariToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.GuidaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InfoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RegistraVersioneSupporterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImpostazioniPluginToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.tw = New System.Windows.Forms.TreeView()
        Me.tbtnInviaSDI = New System.Windows.Forms.ToolStrip()
        Me.tbtnDIaggiorna = New System.Windows.Forms.ToolStripSplitButton()
        Me.LeggiDaDataToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.tbtnDIInvia = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tbtnCreaFattura = New System.Windows.Forms.ToolStripDropDownButton()
        Me.tbtncreafaprivato = New System.Windows.Forms.ToolStripMenuItem()
        Me.FatturaTD01ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NoteDiVariazioneToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AutofattureToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SemplificataToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.tbntcreafatturapa = New System.Windows.Forms.ToolStripMenuItem()
        Me.CreaFatturaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CreaNotaDiVariazioneToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CreaAutofatturaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.tbtnArchivia = New System.Windows.Forms.ToolStripButton()
        Me.tbtncreaaltrauscita = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tbtnModifica = New System.Windows.Forms.ToolStripDropDownButton()
        Me.ModificaConFormToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ModificaConEditorXmlToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.tbtnElimina = New System.Windows.Forms.ToolStripButton()
        Me.tbtnVisualizza = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsFilter = New System.Windows.Forms.ToolStripButton()
        Me.ddArchivi = New System.Windows.Forms.ToolStripComboBox()
        Me.lblArchivi = New System.Windows.Forms.ToolStripLabel()
        Me.tsbtnanno = New System.Windows.Forms.ToolStripDropDownButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer()
        Me.webinfo = New System.Windows.Forms.WebBrowser()
        Me.pnlFatture = New System.Windows.Forms.Panel()
        Me.lstfatture = New System.Windows.Forms.ListView()
        Me.ColumnHeader7 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader8 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader9 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader10 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader11 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader12 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader13 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader14 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Statistiche1 = New DallaNix.statistichenew()
        Me.lstAltreUscite = New System.Windows.Forms.ListView()
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader15 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader16 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ContextMenuStrip2 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmModifica2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmElimina2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem10 = New System.Windows.Forms.ToolStripMenuItem()
        Me.lstinvii = New System.Windows.Forms.ListView()
        Me.File = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.tsprogressbar = New System.Windows.Forms.ToolStripProgressBar()
        Me.tslabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.prgBarQuota = New System.Windows.Forms.ToolStripProgressBar()
        Me.lblQuotaInfo = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmVisualizza = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmModifica = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmModificaXMLEditor = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmElimina = New System.Windows.Forms.ToolStripMenuItem()
        Me.RinominaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmDuplica = New System.Windows.Forms.ToolStripMenuItem()
        Me.SpostaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuNotaVar = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripSeparator()
        Me.EsportaListaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.pnlMainCont = New System.Windows.Forms.Panel()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.MenuStrip1.SuspendLayout()
        Me.tbtnInviaSDI.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        Me.pnlFatture.SuspendLayout()
        Me.ContextMenuStrip2.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.pnlMainCont.SuspendLayout()
        Me.SuspendLayout()
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.MenuStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.FattureToolStripMenuItem, Me.TabelleToolStripMenuItem, Me.ToolStripMenuItem1})
        Me.MenuStrip1.Location = New System.Drawing.Point(5, 5)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Padding = New System.Windows.Forms.Padding(5, 2, 0, 2)
        Me.MenuStrip1.Size = New System.Drawing.Size(1562, 28)
        Me.MenuStrip1.TabIndex = 1
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ApriArchivioToolStripMenuItem, Me.ConfigurazioneToolStripMenuItem, Me.ToolStripMenuItem2, Me.EsciToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(46, 24)
        Me.FileToolStripMenuItem.Text = "&File"
        '
        'ApriArchivioToolStripMenuItem
        '
        Me.ApriArchivioToolStripMenuItem.Name = "ApriArchivioToolStripMenuItem"
        Me.ApriArchivioToolStripMenuItem.Size = New System.Drawing.Size(206, 26)
        Me.ApriArchivioToolStripMenuItem.Text = "&Gestione archivi..."
        '
        'ConfigurazioneToolStripMenuItem
        '
        Me.ConfigurazioneToolStripMenuItem.Name = "ConfigurazioneToolStripMenuItem"
        Me.ConfigurazioneToolStripMenuItem.Size = New System.Drawing.Size(206, 26)
        Me.ConfigurazioneToolStripMenuItem.Text = "&Configurazione..."
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(203, 6)
        '
        'EsciToolStripMenuItem
        '
        Me.EsciToolStripMenuItem.Name = "EsciToolStripMenuItem"
        Me.EsciToolStripMenuItem.Size = New System.Drawing.Size(206, 26)
        Me.EsciToolStripMenuItem.Text = "&Esci"
        '
        'FattureToolStripMenuItem
        '
        Me.FattureToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NuovaFatturaToolStripMenuItem, Me.ImportaFattureToolStripMenuItem, Me.ArchiviaToolStripMenuItem, Me.ToolStripMenuItem3, Me.AggiornaToolStripMenuItem})
        Me.FattureToolStripMenuItem.Name = "FattureToolStripMenuItem"
        Me.FattureToolStripMenuItem.Size = New System.Drawing.Size(68, 24)
        Me.FattureToolStripMenuItem.Text = "&Fatture"
        '
        'NuovaFatturaToolStripMenuItem
        '
        Me.NuovaFatturaToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PrivatoToolStripMenuItem, Me.SemplificataToolStripMenuItem1, Me.PubblicaAmministrazioneToolStripMenuItem})
        Me.NuovaFatturaToolStripMenuItem.Name = "NuovaFatturaToolStripMenuItem"
        Me.NuovaFatturaToolStripMenuItem.Size = New System.Drawing.Size(203, 26)
        Me.NuovaFatturaToolStripMenuItem.Text = "&Nuova Fattura"
        '
        'PrivatoToolStripMenuItem
        '
        Me.PrivatoToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CreaFatturaToolStripMenuItem1, Me.CreaNotaDiVariazioneToolStripMenuItem1, Me.CreaAutofatturaToolStripMenuItem1})
        Me.PrivatoToolStripMenuItem.Name = "PrivatoToolStripMenuItem"
        Me.PrivatoToolStripMenuItem.Size = New System.Drawing.Size(274, 26)
        Me.PrivatoToolStripMenuItem.Text = "&Ordinaria (Privato)..."
        '
        'CreaFatturaToolStripMenuItem1
        '
        Me.CreaFatturaToolStripMenuItem1.Name = "CreaFatturaToolStripMenuItem1"
        Me.CreaFatturaToolStripMenuItem1.Size = New System.Drawing.Size(249, 26)
        Me.CreaFatturaToolStripMenuItem1.Text = "Crea &Fattura"
        '
        'CreaNotaDiVariazioneToolStripMenuItem1
        '
        Me.CreaNotaDiVariazioneToolStripMenuItem1.Name = "CreaNotaDiVariazioneToolStripMenuItem1"
        Me.CreaNotaDiVariazioneToolStripMenuItem1.Size = New System.Drawing.Size(249, 26)
        Me.CreaNotaDiVariazioneToolStripMenuItem1.Text = "Crea &Nota di Variazione"
        '
        'CreaAutofatturaToolStripMenuItem1
        '
        Me.CreaAutofatturaToolStripMenuItem1.Name = "CreaAutofatturaToolStripMenuItem1"
        Me.CreaAutofatturaToolStripMenuItem1.Size = New System.Drawing.Size(249, 26)
        Me.CreaAutofatturaToolStripMenuItem1.Text = "Crea &Autofattura"
        '
        'SemplificataToolStripMenuItem1
        '
        Me.SemplificataToolStripMenuItem1.Name = "SemplificataToolStripMenuItem1"
        Me.SemplificataToolStripMenuItem1.Size = New System.Drawing.Size(274, 26)
        Me.SemplificataToolStripMenuItem1.Text = "&Semplificata..."
        '
        'PubblicaAmministrazioneToolStripMenuItem
        '
        Me.PubblicaAmministrazioneToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CreaFatturaToolStripMenuItem2, Me.CreaNotaDiVariazioneToolStripMenuItem2, Me.CreaAutofatturaToolStripMenuItem2})
        Me.PubblicaAmministrazioneToolStripMenuItem.Name = "PubblicaAmministrazioneToolStripMenuItem"
        Me.PubblicaAmministrazioneToolStripMenuItem.Size = New System.Drawing.Size(274, 26)
        Me.PubblicaAmministrazioneToolStripMenuItem.Text = "P&ubblica Amministrazione..."
        '
        'CreaFatturaToolStripMenuItem2
        '
        Me.CreaFatturaToolStripMenuItem2.Name = "CreaFatturaToolStripMenuItem2"
        Me.CreaFatturaToolStripMenuItem2.Size = New System.Drawing.Size(249, 26)
        Me.CreaFatturaToolStripMenuItem2.Text = "Crea &Fattura"
        '
        'CreaNotaDiVariazioneToolStripMenuItem2
        '
        Me.CreaNotaDiVariazioneToolStripMenuItem2.Name = "CreaNotaDiVariazioneToolStripMenuItem2"
        Me.CreaNotaDiVariazioneToolStripMenuItem2.Size = New System.Drawing.Size(249, 26)
        Me.CreaNotaDiVariazioneToolStripMenuItem2.Text = "Crea &Nota di Variazione"
        '
        'CreaAutofatturaToolStripMenuItem2
        '
        Me.CreaAutofatturaToolStripMenuItem2.Name = "CreaAutofatturaToolStripMenuItem2"
        Me.CreaAutofatturaToolStripMenuItem2.Size = New System.Drawing.Size(249, 26)
        Me.CreaAutofatturaToolStripMenuItem2.Text = "&Crea Autofattura"
        '
        'ImportaFattureToolStripMenuItem
        '
        Me.ImportaFattureToolStripMenuItem.Name = "ImportaFattureToolStripMenuItem"
        Me.ImportaFattureToolStripMenuItem.Size = New System.Drawing.Size(203, 26)
        Me.ImportaFattureToolStripMenuItem.Text = "&Importa Fatture..."
        '
        'ArchiviaToolStripMenuItem
        '
        Me.ArchiviaToolStripMenuItem.Name = "ArchiviaToolStripMenuItem"
        Me.ArchiviaToolStripMenuItem.Size = New System.Drawing.Size(203, 26)
        Me.ArchiviaToolStripMenuItem.Text = "&Invia Fatture a..."
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(200, 6)
        '
        'AggiornaToolStripMenuItem
        '
        Me.AggiornaToolStripMenuItem.Name = "AggiornaToolStripMenuItem"
        Me.AggiornaToolStripMenuItem.Size = New System.Drawing.Size(203, 26)
        Me.AggiornaToolStripMenuItem.Text = "&Leggi PEC"
        '
        'TabelleToolStripMenuItem
        '
        Me.TabelleToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TipiPagamentoToolStripMenuItem, Me.ClientiToolStripMenuItem, Me.ProdottiToolStripMenuItem, Me.ContiCorrentiBancariToolStripMenuItem})
        Me.TabelleToolStripMenuItem.Name = "TabelleToolStripMenuItem"
        Me.TabelleToolStripMenuItem.Size = New System.Drawing.Size(70, 24)
        Me.TabelleToolStripMenuItem.Text = "&Tabelle"
        '
        'TipiPagamentoToolStripMenuItem
        '
        Me.TipiPagamentoToolStripMenuItem.Name = "TipiPagamentoToolStripMenuItem"
        Me.TipiPagamentoToolStripMenuItem.Size = New System.Drawing.Size(236, 26)
        Me.TipiPagamentoToolStripMenuItem.Text = "&Metodi di Pagamento"
        '
        'ClientiToolStripMenuItem
        '
        Me.ClientiToolStripMenuItem.Name = "ClientiToolStripMenuItem"
        Me.ClientiToolStripMenuItem.Size = New System.Drawing.Size(236, 26)
        Me.ClientiToolStripMenuItem.Text = "&Clienti/Fornitori"
        '
        'ProdottiToolStripMenuItem
        '
        Me.ProdottiToolStripMenuItem.Name = "ProdottiToolStripMenuItem"
        Me.ProdottiToolStripMenuItem.Size = New System.Drawing.Size(236, 26)
        Me.ProdottiToolStripMenuItem.Text = "&Beni e Servizi"
        '
        'ContiCorrentiBancariToolStripMenuItem
        '
        Me.ContiCorrentiBancariToolStripMenuItem.Name = "ContiCorrentiBancariToolStripMenuItem"
        Me.ContiCorrentiBancariToolStripMenuItem.Size = New System.Drawing.Size(236, 26)
        Me.ContiCorrentiBancariToolStripMenuItem.Text = "&Conti correnti bancari"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GuidaToolStripMenuItem, Me.InfoToolStripMenuItem, Me.RegistraVersioneSupporterToolStripMenuItem, Me.ImpostazioniPluginToolStripMenuItem})
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(30, 24)
        Me.ToolStripMenuItem1.Text = "&?"
        '
        'GuidaToolStripMenuItem
        '
        Me.GuidaToolStripMenuItem.Name = "GuidaToolStripMenuItem"
        Me.GuidaToolStripMenuItem.Size = New System.Drawing.Size(282, 26)
        Me.GuidaToolStripMenuItem.Text = "&Guida"
        '
        'InfoToolStripMenuItem
        '
        Me.InfoToolStripMenuItem.Name = "InfoToolStripMenuItem"
        Me.InfoToolStripMenuItem.Size = New System.Drawing.Size(282, 26)
        Me.InfoToolStripMenuItem.Text = "&Info"
        '
        'RegistraVersioneSupporterToolStripMenuItem
        '
        Me.RegistraVersioneSupporterToolStripMenuItem.Name = "RegistraVersioneSupporterToolStripMenuItem"
        Me.RegistraVersioneSupporterToolStripMenuItem.Size = New System.Drawing.Size(282, 26)
        Me.RegistraVersioneSupporterToolStripMenuItem.Text = "Registra versione supporter..."
        '
        'ImpostazioniPluginToolStripMenuItem
        '
        Me.ImpostazioniPluginToolStripMenuItem.Name = "ImpostazioniPluginToolStripMenuItem"
        Me.ImpostazioniPluginToolStripMenuItem.Size = New System.Drawing.Size(282, 26)
        Me.ImpostazioniPluginToolStripMenuItem.Text = "Impostazioni Plugin..."
        Me.ImpostazioniPluginToolStripMenuItem.Visible = False
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "send.png")
        Me.ImageList1.Images.SetKeyName(1, "down.png")
        Me.ImageList1.Images.SetKeyName(2, "Error.png")
        Me.ImageList1.Images.SetKeyName(3, "Warning.png")
        Me.ImageList1.Images.SetKeyName(4, "ok.png")
        Me.ImageList1.Images.SetKeyName(5, "books.png")
        Me.ImageList1.Images.SetKeyName(6, "inviate.png")
        Me.ImageList1.Images.SetKeyName(7, "wait.png")
        Me.ImageList1.Images.SetKeyName(8, "money16.png")
        Me.ImageList1.Images.SetKeyName(9, "money16out.png")
        Me.ImageList1.Images.SetKeyName(10, "mc.png")
        Me.ImageList1.Images.SetKeyName(11, "pie.png")
        Me.ImageList1.Images.SetKeyName(12, "send-16.png")
        Me.ImageList1.Images.SetKeyName(13, "signature-16.png")
        '
        'tw
        '
        Me.tw.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tw.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tw.HideSelection = False
        Me.tw.ImageIndex = 0
        Me.tw.ImageList = Me.ImageList1
        Me.tw.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.tw.Location = New System.Drawing.Point(1, 1)
        Me.tw.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.tw.Name = "tw"
        nodoStatistiche.ImageIndex = 11
        nodoStatistiche.Name = "ndstatistiche"
        nodoStatistiche.SelectedImageIndex = 11
        nodoStatistiche.Text = "Pannello di controllo"
        ndDaInviare.ImageIndex = 0
        ndDaInviare.Name = "ndDaInviare"
        ndDaInviare.SelectedImageIndex = 0
        ndDaInviare.Tag = "direzione=0 and esito=-1"
        ndDaInviare.Text = "Da Inviare"
        ndAttesa.ImageIndex = 7
        ndAttesa.Name = "ndAttesa"
        ndAttesa.SelectedImageIndex = 7
        ndAttesa.Tag = "direzione=0 and esito=0"
        ndAttesa.Text = "In attesa esito"
        ndErrori.ImageIndex = 2
        ndErrori.Name = "ndErrori"
        ndErrori.SelectedImageIndex = 2
        ndErrori.Tag = "direzione=0 and esito=1"
        ndErrori.Text = "Errori"
        ndMancataConsegnaDaInc.ImageIndex = 9
        ndMancataConsegnaDaInc.Name = "ndMancataConsegnaDaInc"
        ndMancataConsegnaDaInc.SelectedImageIndex = 9
        ndMancataConsegnaDaInc.Tag = "direzione=0 and esito=3 and saldata=0  and flussoCassa=1"
        ndMancataConsegnaDaInc.Text = "Da Incassare"
        ndMancataConsegnaInc.ImageIndex = 8
        ndMancataConsegnaInc.Name = "ndMancataConsegnaInc"
        ndMancataConsegnaInc.SelectedImageIndex = 8
        ndMancataConsegnaInc.Tag = "direzione=0 and esito=3 and saldata=1 and flussoCassa=1"
        ndMancataConsegnaInc.Text = "Incassate"
        ndMancataConsegnaAltro.ImageIndex = 6
        ndMancataConsegnaAltro.Name = "ndMancataConsegnaAltro"
        ndMancataConsegnaAltro.SelectedImageIndex = 6
        ndMancataConsegnaAltro.Tag = "direzione=0 and esito=3 and flussoCassa=0"
        ndMancataConsegnaAltro.Text = "Altro"
        ndMancataConsegna.ImageIndex = 10
        ndMancataConsegna.Name = "ndMancataConsegna"
        ndMancataConsegna.SelectedImageIndex = 10
        ndMancataConsegna.Tag = "direzione=0 and esito=3"
        ndMancataConsegna.Text = "Mancato recapito"
        ndDaIncassare.ImageIndex = 9
        ndDaIncassare.Name = "ndDaIncassare"
        ndDaIncassare.SelectedImageIndex = 9
        ndDaIncassare.Tag = "direzione=0 and esito=2 and saldata=0  and flussoCassa=1"
        ndDaIncassare.Text = "Da Incassare"
        ndIncassate.ImageIndex = 8
        ndIncassate.Name = "ndIncassate"
        ndIncassate.SelectedImageIndex = 8
        ndIncassate.Tag = "direzione=0 and esito=2 and saldata=1 and flussoCassa=1"
        ndIncassate.Text = "Incassate"
        ndAltro.ImageIndex = 6
        ndAltro.Name = "ndAltro"
        ndAltro.SelectedImageIndex = 6
        ndAltro.Tag = "direzione=0 and esito=2 and flussoCassa=0"
        ndAltro.Text = "Altro"
        ndAccettate.ImageIndex = 4
        ndAccettate.Name = "ndAccettate"
        ndAccettate.SelectedImageIndex = 4
        ndAccettate.Tag = "direzione=0 and esito=2"
        ndAccettate.Text = "Accettate"
        ndInviate.ImageIndex = 6
        ndInviate.Name = "ndInviate"
        ndInviate.SelectedImageIndex = 6
        ndInviate.Tag = "direzione=0 and esito <> -1"
        ndInviate.Text = "Inviate"
        ndDaPagare.ImageIndex = 9
        ndDaPagare.Name = "ndDaPagare"
        ndDaPagare.SelectedImageIndex = 9
        ndDaPagare.Tag = "direzione=1 and saldata=0  and flussoCassa=1"
        ndDaPagare.Text = "Da Pagare"
        ndPagate.ImageIndex = 8
        ndPagate.Name = "ndPagate"
        ndPagate.SelectedImageIndex = 8
        ndPagate.Tag = "direzione=1 and saldata=1 and flussoCassa=1"
        ndPagate.Text = "Pagate"
        ndRicevuteAltro.ImageIndex = 1
        ndRicevuteAltro.Name = "ndRicevuteAltro"
        ndRicevuteAltro.SelectedImageIndex = 1
        ndRicevuteAltro.Tag = "direzione=1 and flussoCassa=0"
        ndRicevuteAltro.Text = "Altro"
        ndRicevute.ImageIndex = 1
        ndRicevute.Name = "ndRicevute"
        ndRicevute.SelectedImageIndex = 1
        ndRicevute.Tag = "direzione=1"
        ndRicevute.Text = "Ricevute"
        ndAUDaPagare.ImageIndex = 9
        ndAUDaPagare.Name = "ndAUDaPagare"
        ndAUDaPagare.SelectedImageIndex = 9
        ndAUDaPagare.Tag = "Saldata=False"
        ndAUDaPagare.Text = "Da Pagare"
        ndAUPagate.ImageIndex = 8
        ndAUPagate.Name = "ndAUPagate"
        ndAUPagate.SelectedImageIndex = 8
        ndAUPagate.Tag = "Saldata=True"
        ndAUPagate.Text = "Pagate"
        nsAU.ImageIndex = 13
        nsAU.Name = "ndAU"
        nsAU.SelectedImageIndex = 13
        nsAU.Tag = "1=1"
        nsAU.Text = "Altre Uscite"
        storicoInviiErrori.ImageIndex = 2
        storicoInviiErrori.Name = "storicoInviiErrori"
        storicoInviiErrori.SelectedImageIndex = 2
        storicoInviiErrori.Tag = "tbl_invii.esitomsg is not null"
        storicoInviiErrori.Text = "Errori"
        storicoInviiInviati.ImageIndex = 4
        storicoInviiInviati.Name = "storicoInviiInviati"
        storicoInviiInviati.SelectedImageIndex = 4
        storicoInviiInviati.Tag = "tbl_invii.esitomsg is null"
        storicoInviiInviati.Text = "Inviati"
        storicoInvii.ImageIndex = 12
        storicoInvii.Name = "storicoInvii"
        storicoInvii.SelectedImageIndex = 12
        storicoInvii.Tag = "1=1"
        storicoInvii.Text = "Storico Invii"
        Me.tw.Nodes.AddRange(New System.Windows.Forms.TreeNode() {nodoStatistiche, ndDaInviare, ndInviate, ndRicevute, nsAU, storicoInvii})
        Me.tw.SelectedImageIndex = 0
        Me.tw.Size = New System.Drawing.Size(340, 471)
        Me.tw.TabIndex = 5
        '
        'tbtnInviaSDI
        '
        Me.tbtnInviaSDI.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.tbtnInviaSDI.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tbtnDIaggiorna, Me.tbtnDIInvia, Me.ToolStripSeparator1, Me.tbtnCreaFattura, Me.tbtnArchivia, Me.tbtncreaaltrauscita, Me.ToolStripSeparator2, Me.tbtnModifica, Me.tbtnElimina, Me.tbtnVisualizza, Me.ToolStripSeparator3, Me.tsFilter, Me.ddArchivi, Me.lblArchivi, Me.tsbtnanno, Me.ToolStripSeparator4})
        Me.tbtnInviaSDI.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.tbtnInviaSDI.Location = New System.Drawing.Point(5, 33)
        Me.tbtnInviaSDI.Name = "tbtnInviaSDI"
        Me.tbtnInviaSDI.Padding = New System.Windows.Forms.Padding(0, 5, 1, 5)
        Me.tbtnInviaSDI.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.tbtnInviaSDI.Size = New System.Drawing.Size(1562, 41)
        Me.tbtnInviaSDI.TabIndex = 6
        Me.tbtnInviaSDI.Text = "ToolStrip1"
        '
        'tbtnDIaggiorna
        '
        Me.tbtnDIaggiorna.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LeggiDaDataToolStripMenuItem})
        Me.tbtnDIaggiorna.Image = My.Resources.Resources._112_RefreshArrow_Green_32x32_72
        Me.tbtnDIaggiorna.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbtnDIaggiorna.Name = "tbtnDIaggiorna"
        Me.tbtnDIaggiorna.Padding = New System.Windows.Forms.Padding(0, 0, 10, 0)
        Me.tbtnDIaggiorna.Size = New System.Drawing.Size(128, 28)
        Me.tbtnDIaggiorna.Text = "&Leggi PEC"
        '
        'LeggiDaDataToolStripMenuItem
        '
        Me.LeggiDaDataToolStripMenuItem.Name = "LeggiDaDataToolStripMenuItem"
        Me.LeggiDaDataToolStripMenuItem.Size = New System.Drawing.Size(193, 26)
        Me.LeggiDaDataToolStripMenuItem.Text = "Leggi da data..."
        '
        'tbtnDIInvia
        '
        Me.tbtnDIInvia.Enabled = False
        Me.tbtnDIInvia.Image = My.Resources.Resources._112_ArrowCurve_Blue_Left_32x42_72
        Me.tbtnDIInvia.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbtnDIInvia.Name = "tbtnDIInvia"
        Me.tbtnDIInvia.Padding = New System.Windows.Forms.Padding(0, 0, 10, 0)
        Me.tbtnDIInvia.Size = New System.Drawing.Size(166, 28)
        Me.tbtnDIInvia.Text = "&Invia Fatture a SDI"
        Me.tbtnDIInvia.TextDirection = System.Windows.Forms.ToolStripTextDirection.Horizontal
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 31)
        '
        'tbtnCreaFattura
        '
        Me.tbtnCreaFattura.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tbtncreafaprivato, Me.SemplificataToolStripMenuItem, Me.tbntcreafatturapa})
        Me.tbtnCreaFattura.Image = My.Resources.Resources.NewDocument_32x32
        Me.tbtnCreaFattura.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbtnCreaFattura.Name = "tbtnCreaFattura"
        Me.tbtnCreaFattura.Size = New System.Drawing.Size(126, 28)
        Me.tbtnCreaFattura.Text = "&Crea Fattura"
        '
        'tbtncreafaprivato
        '
        Me.tbtncreafaprivato.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FatturaTD01ToolStripMenuItem, Me.NoteDiVariazioneToolStripMenuItem, Me.AutofattureToolStripMenuItem})
        Me.tbtncreafaprivato.Name = "tbtncreafaprivato"
        Me.tbtncreafaprivato.Size = New System.Drawing.Size(274, 26)
        Me.tbtncreafaprivato.Text = "Ordinaria (&Privato)..."
        '
        'FatturaTD01ToolStripMenuItem
        '
        Me.FatturaTD01ToolStripMenuItem.Name = "FatturaTD01ToolStripMenuItem"
        Me.FatturaTD01ToolStripMenuItem.Size = New System.Drawing.Size(249, 26)
        Me.FatturaTD01ToolStripMenuItem.Text = "Crea &Fattura"
        '
        'NoteDiVariazioneToolStripMenuItem
        '
        Me.NoteDiVariazioneToolStripMenuItem.Name = "NoteDiVariazioneToolStripMenuItem"
        Me.NoteDiVariazioneToolStripMenuItem.Size = New System.Drawing.Size(249, 26)
        Me.NoteDiVariazioneToolStripMenuItem.Text = "Crea &Note di Variazione"
        '
        'AutofattureToolStripMenuItem
        '
        Me.AutofattureToolStripMenuItem.Name = "AutofattureToolStripMenuItem"
        Me.AutofattureToolStripMenuItem.Size = New System.Drawing.Size(249, 26)
        Me.AutofattureToolStripMenuItem.Text = "Crea &Autofattura"
        '
        'SemplificataToolStripMenuItem
        '
        Me.SemplificataToolStripMenuItem.Name = "SemplificataToolStripMenuItem"
        Me.SemplificataToolStripMenuItem.Size = New System.Drawing.Size(274, 26)
        Me.SemplificataToolStripMenuItem.Text = "&Semplificata..."
        '
        'tbntcreafatturapa
        '
        Me.tbntcreafatturapa.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CreaFatturaToolStripMenuItem, Me.CreaNotaDiVariazioneToolStripMenuItem, Me.CreaAutofatturaToolStripMenuItem})
        Me.tbntcreafatturapa.Name = "tbntcreafatturapa"
        Me.tbntcreafatturapa.Size = New System.Drawing.Size(274, 26)
        Me.tbntcreafatturapa.Text = "P&ubblica Amministrazione..."
        '
        'CreaFatturaToolStripMenuItem
        '
        Me.CreaFatturaToolStripMenuItem.Name = "CreaFatturaToolStripMenuItem"
        Me.CreaFatturaToolStripMenuItem.Size = New System.Drawing.Size(249, 26)
        Me.CreaFatturaToolStripMenuItem.Text = "Crea &Fattura"
        '
        'CreaNotaDiVariazioneToolStripMenuItem
        '
        Me.CreaNotaDiVariazioneToolStripMenuItem.Name = "CreaNotaDiVariazioneToolStripMenuItem"
        Me.CreaNotaDiVariazioneToolStripMenuItem.Size = New System.Drawing.Size(249, 26)
        Me.CreaNotaDiVariazioneToolStripMenuItem.Text = "Crea &Nota di Variazione"
        '
        'CreaAutofatturaToolStripMenuItem
        '
        Me.CreaAutofatturaToolStripMenuItem.Name = "CreaAutofatturaToolStripMenuItem"
        Me.CreaAutofatturaToolStripMenuItem.Size = New System.Drawing.Size(249, 26)
        Me.CreaAutofatturaToolStripMenuItem.Text = "Crea &Autofattura"
        '
        'tbtnArchivia
        '
        Me.tbtnArchivia.Image = My.Resources.Resources.export_23210
        Me.tbtnArchivia.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbtnArchivia.Name = "tbtnArchivia"
        Me.tbtnArchivia.Size = New System.Drawing.Size(145, 28)
        Me.tbtnArchivia.Text = "Esporta Fatture..."
        '
        'tbtncreaaltrauscita
        '
        Me.tbtncreaaltrauscita.Image = My.Resources.Resources.NewDocument_32x32
        Me.tbtncreaaltrauscita.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbtncreaaltrauscita.Name = "tbtncreaaltrauscita"
        Me.tbtncreaaltrauscita.Size = New System.Drawing.Size(178, 28)
        Me.tbtncreaaltrauscita.Text = "&Aggiungi Altra Uscita"
        Me.tbtncreaaltrauscita.Visible = False
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 31)
        '
        'tbtnModifica
        '
        Me.tbtnModifica.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ModificaConFormToolStripMenuItem, Me.ModificaConEditorXmlToolStripMenuItem})
        Me.tbtnModifica.Enabled = False
        Me.tbtnModifica.Image = CType(resources.GetObject("tbtnModifica.Image"), System.Drawing.Image)
        Me.tbtnModifica.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbtnModifica.Name = "tbtnModifica"
        Me.tbtnModifica.Size = New System.Drawing.Size(106, 28)
        Me.tbtnModifica.Text = "M&odifica"
        '
        'ModificaConFormToolStripMenuItem
        '
        Me.ModificaConFormToolStripMenuItem.Name = "ModificaConFormToolStripMenuItem"
        Me.ModificaConFormToolStripMenuItem.Size = New System.Drawing.Size(253, 26)
        Me.ModificaConFormToolStripMenuItem.Text = "Modifica con &Form"
        '
        'ModificaConEditorXmlToolStripMenuItem
        '
        Me.ModificaConEditorXmlToolStripMenuItem.Name = "ModificaConEditorXmlToolStripMenuItem"
        Me.ModificaConEditorXmlToolStripMenuItem.Size = New System.Drawing.Size(253, 26)
        Me.ModificaConEditorXmlToolStripMenuItem.Text = "Modifica con Editor &Xml"
        '
        'tbtnElimina
        '
        Me.tbtnElimina.Enabled = False
        Me.tbtnElimina.Image = CType(resources.GetObject("tbtnElimina.Image"), System.Drawing.Image)
        Me.tbtnElimina.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbtnElimina.Name = "tbtnElimina"
        Me.tbtnElimina.Size = New System.Drawing.Size(86, 28)
        Me.tbtnElimina.Text = "&Elimina"
        '
        'tbtnVisualizza
        '
        Me.tbtnVisualizza.Enabled = False
        Me.tbtnVisualizza.Image = CType(resources.GetObject("tbtnVisualizza.Image"), System.Drawing.Image)
        Me.tbtnVisualizza.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbtnVisualizza.Name = "tbtnVisualizza"
        Me.tbtnVisualizza.Size = New System.Drawing.Size(102, 28)
        Me.tbtnVisualizza.Text = "&Visualizza"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 31)
        '
        'tsFilter
        '
        Me.tsFilter.Image = My.Resources.Resources.filter_16x16
        Me.tsFilter.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsFilter.Name = "tsFilter"
        Me.tsFilter.Size = New System.Drawing.Size(70, 28)
        Me.tsFilter.Tag = "0"
        Me.tsFilter.Text = "&Filtra"
        '
        'ddArchivi
        '
        Me.ddArchivi.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ddArchivi.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddArchivi.Name = "ddArchivi"
        Me.ddArchivi.Size = New System.Drawing.Size(75, 31)
        Me.ddArchivi.Sorted = True
        '
        'lblArchivi
        '
        Me.lblArchivi.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.lblArchivi.Name = "lblArchivi"
        Me.lblArchivi.Size = New System.Drawing.Size(57, 28)
        Me.lblArchivi.Text = "Archivi:"
        '
        'tsbtnanno
        '
        Me.tsbtnanno.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsbtnanno.Image = CType(resources.GetObject("tsbtnanno.Image"), System.Drawing.Image)
        Me.tsbtnanno.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtnanno.Name = "tsbtnanno"
        Me.tsbtnanno.Size = New System.Drawing.Size(123, 28)
        Me.tsbtnanno.Text = "Anno esercizio:"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 31)
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.SplitContainer2)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.pnlFatture)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Statistiche1)
        Me.SplitContainer1.Panel2.Controls.Add(Me.lstAltreUscite)
        Me.SplitContainer1.Panel2.Controls.Add(Me.lstinvii)
        Me.SplitContainer1.Size = New System.Drawing.Size(1562, 705)
        Me.SplitContainer1.SplitterDistance = 342
        Me.SplitContainer1.SplitterWidth = 5
        Me.SplitContainer1.TabIndex = 7
        '
        'SplitContainer2
        '
        Me.SplitContainer2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer2.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer2.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.SplitContainer2.Name = "SplitContainer2"
        Me.SplitContainer2.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer2.Panel1
        '
        Me.SplitContainer2.Panel1.BackColor = System.Drawing.Color.Gainsboro
        Me.SplitContainer2.Panel1.Controls.Add(Me.tw)
        Me.SplitContainer2.Panel1.Padding = New System.Windows.Forms.Padding(1)
        '
        'SplitContainer2.Panel2
        '
        Me.SplitContainer2.Panel2.BackColor = System.Drawing.Color.Gainsboro
        Me.SplitContainer2.Panel2.Controls.Add(Me.webinfo)
        Me.SplitContainer2.Panel2.Padding = New System.Windows.Forms.Padding(1)
        Me.SplitContainer2.Size = New System.Drawing.Size(342, 705)
        Me.SplitContainer2.SplitterDistance = 473
        Me.SplitContainer2.TabIndex = 6
        '
        'webinfo
        '
        Me.webinfo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.webinfo.Location = New System.Drawing.Point(1, 1)
        Me.webinfo.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.webinfo.MinimumSize = New System.Drawing.Size(27, 25)
        Me.webinfo.Name = "webinfo"
        Me.webinfo.Size = New System.Drawing.Size(340, 226)
        Me.webinfo.TabIndex = 0
        '
        'pnlFatture
        '
        Me.pnlFatture.BackColor = System.Drawing.Color.Gainsboro
        Me.pnlFatture.Controls.Add(Me.lstfatture)
        Me.pnlFatture.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlFatture.Location = New System.Drawing.Point(0, 0)
        Me.pnlFatture.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.pnlFatture.Name = "pnlFatture"
        Me.pnlFatture.Padding = New System.Windows.Forms.Padding(1)
        Me.pnlFatture.Size = New System.Drawing.Size(1215, 705)
        Me.pnlFatture.TabIndex = 6
        '
        'lstfatture
        '
        Me.lstfatture.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lstfatture.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader7, Me.ColumnHeader8, Me.ColumnHeader9, Me.ColumnHeader10, Me.ColumnHeader11, Me.ColumnHeader12, Me.ColumnHeader13, Me.ColumnHeader14})
        Me.lstfatture.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstfatture.FullRowSelect = True
        Me.lstfatture.HideSelection = False
        Me.lstfatture.Location = New System.Drawing.Point(1, 1)
        Me.lstfatture.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.lstfatture.Name = "lstfatture"
        Me.lstfatture.Size = New System.Drawing.Size(1213, 703)
        Me.lstfatture.SmallImageList = Me.ImageList1
        Me.lstfatture.TabIndex = 10
        Me.lstfatture.UseCompatibleStateImageBehavior = False
        Me.lstfatture.View = System.Windows.Forms.View.Details
        Me.lstfatture.VirtualMode = True
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Tag = "File"
        Me.ColumnHeader7.Text = "File"
        Me.ColumnHeader7.Width = 34
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Tag = "Data"
        Me.ColumnHeader8.Text = "Data"
        Me.ColumnHeader8.Width = 41
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Tag = "Numero"
        Me.ColumnHeader9.Text = "Numero"
        Me.ColumnHeader9.Width = 140
        '
        'ColumnHeader10
        '
        Me.ColumnHeader10.Tag = "Tipo"
        Me.ColumnHeader10.Text = "Tipo"
        Me.ColumnHeader10.Width = 100
        '
        'ColumnHeader11
        '
        Me.ColumnHeader11.Tag = "DataRicezioneInvio"
        Me.ColumnHeader11.Text = "Data Invio"
        Me.ColumnHeader11.Width = 107
        '
        'ColumnHeader12
        '
        Me.ColumnHeader12.Tag = "ImportoTotaleDocumento"
        Me.ColumnHeader12.Text = "Importo"
        Me.ColumnHeader12.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader12.Width = 71
        '
        'ColumnHeader13
        '
        Me.ColumnHeader13.Tag = "CCDenominazione"
        Me.ColumnHeader13.Text = "Cliente"
        '
        'ColumnHeader14
        '
        Me.ColumnHeader14.Tag = "saldata"
        Me.ColumnHeader14.Text = "Pagamento"
        '
        'Statistiche1
        '
        Me.Statistiche1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Statistiche1.Location = New System.Drawing.Point(0, 0)
        Me.Statistiche1.Margin = New System.Windows.Forms.Padding(5, 5, 5, 5)
        Me.Statistiche1.Name = "Statistiche1"
        Me.Statistiche1.Size = New System.Drawing.Size(1215, 705)
        Me.Statistiche1.TabIndex = 5
        '
        'lstAltreUscite
        '
        Me.lstAltreUscite.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lstAltreUscite.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader6, Me.ColumnHeader15, Me.ColumnHeader16})
        Me.lstAltreUscite.ContextMenuStrip = Me.ContextMenuStrip2
        Me.lstAltreUscite.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstAltreUscite.FullRowSelect = True
        Me.lstAltreUscite.HideSelection = False
        Me.lstAltreUscite.Location = New System.Drawing.Point(0, 0)
        Me.lstAltreUscite.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.lstAltreUscite.Name = "lstAltreUscite"
        Me.lstAltreUscite.Size = New System.Drawing.Size(1215, 705)
        Me.lstAltreUscite.SmallImageList = Me.ImageList1
        Me.lstAltreUscite.TabIndex = 7
        Me.lstAltreUscite.UseCompatibleStateImageBehavior = False
        Me.lstAltreUscite.View = System.Windows.Forms.View.Details
        Me.lstAltreUscite.VirtualMode = True
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Tag = "NumeroRif"
        Me.ColumnHeader3.Text = "Numero Riferimento"
        Me.ColumnHeader3.Width = 128
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Tag = "DataRif"
        Me.ColumnHeader4.Text = "Data Riferimento"
        Me.ColumnHeader4.Width = 137
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Tag = "Denominazione"
        Me.ColumnHeader5.Text = "Fornitore"
        Me.ColumnHeader5.Width = 121
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Tag = "Descrizione"
        Me.ColumnHeader6.Text = "Descrizione"
        Me.ColumnHeader6.Width = 167
        '
        'ColumnHeader15
        '
        Me.ColumnHeader15.Tag = "ImportoTotaleDocumento"
        Me.ColumnHeader15.Text = "Importo"
        Me.ColumnHeader15.Width = 108
        '
        'ColumnHeader16
        '
        Me.ColumnHeader16.Tag = "Saldata"
        Me.ColumnHeader16.Text = "Saldata"
        '
        'ContextMenuStrip2
        '
        Me.ContextMenuStrip2.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ContextMenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmModifica2, Me.tsmElimina2, Me.ToolStripSeparator5, Me.ToolStripMenuItem10})
        Me.ContextMenuStrip2.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip2.Size = New System.Drawing.Size(172, 82)
        '
        'tsmModifica2
        '
        Me.tsmModifica2.Name = "tsmModifica2"
        Me.tsmModifica2.Size = New System.Drawing.Size(171, 24)
        Me.tsmModifica2.Text = "&Modifica"
        '
        'tsmElimina2
        '
        Me.tsmElimina2.Name = "tsmElimina2"
        Me.tsmElimina2.Size = New System.Drawing.Size(171, 24)
        Me.tsmElimina2.Text = "&Elimina"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(168, 6)
        '
        'ToolStripMenuItem10
        '
        Me.ToolStripMenuItem10.Name = "ToolStripMenuItem10"
        Me.ToolStripMenuItem10.Size = New System.Drawing.Size(171, 24)
        Me.ToolStripMenuItem10.Text = "&Esporta Lista..."
        '
        'lstinvii
        '
        Me.lstinvii.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lstinvii.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.File, Me.ColumnHeader1, Me.ColumnHeader2})
        Me.lstinvii.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstinvii.FullRowSelect = True
        Me.lstinvii.HideSelection = False
        Me.lstinvii.Location = New System.Drawing.Point(0, 0)
        Me.lstinvii.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.lstinvii.Name = "lstinvii"
        Me.lstinvii.Size = New System.Drawing.Size(1215, 705)
        Me.lstinvii.SmallImageList = Me.ImageList1
        Me.lstinvii.TabIndex = 4
        Me.lstinvii.UseCompatibleStateImageBehavior = False
        Me.lstinvii.View = System.Windows.Forms.View.Details
        Me.lstinvii.VirtualMode = True
        '
        'File
        '
        Me.File.Tag = "File"
        Me.File.Text = "File"
        Me.File.Width = 34
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Tag = "DataInvio"
        Me.ColumnHeader1.Text = "Data invio"
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Numero Fatture"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsprogressbar, Me.tslabel, Me.prgBarQuota, Me.lblQuotaInfo})
        Me.StatusStrip1.Location = New System.Drawing.Point(5, 779)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Padding = New System.Windows.Forms.Padding(1, 0, 19, 0)
        Me.StatusStrip1.Size = New System.Drawing.Size(1562, 25)
        Me.StatusStrip1.TabIndex = 8
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'tsprogressbar
        '
        Me.tsprogressbar.Name = "tsprogressbar"
        Me.tsprogressbar.Size = New System.Drawing.Size(133, 17)
        '
        'tslabel
        '
        Me.tslabel.Name = "tslabel"
        Me.tslabel.Size = New System.Drawing.Size(0, 19)
        '
        'prgBarQuota
        '
        Me.prgBarQuota.Name = "prgBarQuota"
        Me.prgBarQuota.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.prgBarQuota.Size = New System.Drawing.Size(133, 17)
        Me.prgBarQuota.ToolTipText = "Spazio occupato casella PEC"
        '
        'lblQuotaInfo
        '
        Me.lblQuotaInfo.Name = "lblQuotaInfo"
        Me.lblQuotaInfo.Size = New System.Drawing.Size(0, 19)
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmVisualizza, Me.tsmModifica, Me.tsmModificaXMLEditor, Me.tsmElimina, Me.RinominaToolStripMenuItem, Me.tsmDuplica, Me.SpostaToolStripMenuItem, Me.mnuNotaVar, Me.ToolStripMenuItem5, Me.EsportaListaToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(258, 226)
        '
        'tsmVisualizza
        '
        Me.tsmVisualizza.Name = "tsmVisualizza"
        Me.tsmVisualizza.Size = New System.Drawing.Size(257, 24)
        Me.tsmVisualizza.Text = "&Visualizza"
        '
        'tsmModifica
        '
        Me.tsmModifica.Name = "tsmModifica"
        Me.tsmModifica.Size = New System.Drawing.Size(257, 24)
        Me.tsmModifica.Text = "&Modifica con Form..."
        '
        'tsmModificaXMLEditor
        '
        Me.tsmModificaXMLEditor.Name = "tsmModificaXMLEditor"
        Me.tsmModificaXMLEditor.Size = New System.Drawing.Size(257, 24)
        Me.tsmModificaXMLEditor.Text = "&Modifica con XML Editor..."
        '
        'tsmElimina
        '
        Me.tsmElimina.Name = "tsmElimina"
        Me.tsmElimina.Size = New System.Drawing.Size(257, 24)
        Me.tsmElimina.Text = "&Elimina"
        '
        'RinominaToolStripMenuItem
        '
        Me.RinominaToolStripMenuItem.Name = "RinominaToolStripMenuItem"
        Me.RinominaToolStripMenuItem.Size = New System.Drawing.Size(257, 24)
        Me.RinominaToolStripMenuItem.Text = "&Rinomina..."
        '
        'tsmDuplica
        '
        Me.tsmDuplica.Name = "tsmDuplica"
        Me.tsmDuplica.Size = New System.Drawing.Size(257, 24)
        Me.tsmDuplica.Text = "&Duplica"
        '
        'SpostaToolStripMenuItem
        '
        Me.SpostaToolStripMenuItem.Name = "SpostaToolStripMenuItem"
        Me.SpostaToolStripMenuItem.Size = New System.Drawing.Size(257, 24)
        Me.SpostaToolStripMenuItem.Text = "&Sposta..."
        '
        'mnuNotaVar
        '
        Me.mnuNotaVar.Name = "mnuNotaVar"
        Me.mnuNotaVar.Size = New System.Drawing.Size(257, 24)
        Me.mnuNotaVar.Text = "Emetti Nota di &Variazione..."
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(254, 6)
        '
        'EsportaListaToolStripMenuItem
        '
        Me.EsportaListaToolStripMenuItem.Name = "EsportaListaToolStripMenuItem"
        Me.EsportaListaToolStripMenuItem.Size = New System.Drawing.Size(257, 24)
        Me.EsportaListaToolStripMenuItem.Text = "&Esporta Lista..."
        '
        'pnlMainCont
        '
        Me.pnlMainCont.Controls.Add(Me.SplitContainer1)
        Me.pnlMainCont.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlMainCont.Location = New System.Drawing.Point(5, 74)
        Me.pnlMainCont.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.pnlMainCont.Name = "pnlMainCont"
        Me.pnlMainCont.Size = New System.Drawing.Size(1562, 705)
        Me.pnlMainCont.TabIndex = 9
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1572, 809)
        Me.Controls.Add(Me.pnlMainCont)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.tbtnInviaSDI)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.MinimumSize = New System.Drawing.Size(317, 303)
        Me.Name = "frmMain"
        Me.Padding = New System.Windows.Forms.Padding(5, 5, 5, 5)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.tbtnInviaSDI.ResumeLayout(False)
        Me.tbtnInviaSDI.PerformLayout()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer2.ResumeLayout(False)
        Me.pnlFatture.ResumeLayout(False)
        Me.ContextMenuStrip2.ResumeLayout(False)
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.pnlMainCont.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
