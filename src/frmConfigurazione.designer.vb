Partial Class frmConfigurazione
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmConfigurazione))
        Me.tabs = New System.Windows.Forms.TabControl
        Me.TabPage5 = New System.Windows.Forms.TabPage
        Me.piclogo = New System.Windows.Forms.PictureBox
        Me.TextBox14 = New System.Windows.Forms.TextBox
        Me.Label57 = New System.Windows.Forms.Label
        Me.SocioUnico = New DallaNix.customcombobox
        Me.Label58 = New System.Windows.Forms.Label
        Me.StatoLiquidazione = New DallaNix.customcombobox
        Me.lblStatoLiquidazione = New System.Windows.Forms.Label
        Me.CapitaleSociale = New System.Windows.Forms.TextBox
        Me.Label56 = New System.Windows.Forms.Label
        Me.Ufficio = New DallaNix.customcombobox
        Me.Label55 = New System.Windows.Forms.Label
        Me.NumeroREA = New System.Windows.Forms.TextBox
        Me.Label54 = New System.Windows.Forms.Label
        Me.TextBox13 = New System.Windows.Forms.TextBox
        Me.CPAlboProvincia = New DallaNix.customcombobox
        Me.TextBox12 = New System.Windows.Forms.TextBox
        Me.TextBox11 = New System.Windows.Forms.TextBox
        Me.txtcognome = New System.Windows.Forms.TextBox
        Me.txtnome = New System.Windows.Forms.TextBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Label10 = New System.Windows.Forms.Label
        Me.ddregimefiscale = New DallaNix.customcombobox
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.idPaeseDatiAnagrafici = New System.Windows.Forms.ComboBox
        Me.nazioneSede = New DallaNix.customcombobox
        Me.provinciaSede = New DallaNix.customcombobox
        Me.comuneSede = New System.Windows.Forms.TextBox
        Me.capSede = New System.Windows.Forms.TextBox
        Me.numeroCivicoSede = New System.Windows.Forms.TextBox
        Me.indirizzoSede = New System.Windows.Forms.TextBox
        Me.txtdenominazione = New System.Windows.Forms.TextBox
        Me.codiceFiscale = New System.Windows.Forms.TextBox
        Me.idCodiceDatiAnagrafici = New System.Windows.Forms.TextBox
        Me.Label53 = New System.Windows.Forms.Label
        Me.Label52 = New System.Windows.Forms.Label
        Me.Label51 = New System.Windows.Forms.Label
        Me.Label50 = New System.Windows.Forms.Label
        Me.Label47 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.pnlParametriEmail = New System.Windows.Forms.Panel
        Me.lblCercaEmail = New System.Windows.Forms.Label
        Me.txtEmailPec = New System.Windows.Forms.TextBox
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Label29 = New System.Windows.Forms.Label
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.btnTestConn = New System.Windows.Forms.Button
        Me.txtPECpassword = New System.Windows.Forms.TextBox
        Me.txtPECEmail = New System.Windows.Forms.TextBox
        Me.txtPECPortaOUT = New System.Windows.Forms.TextBox
        Me.txtPECServerOUT = New System.Windows.Forms.TextBox
        Me.txtPECPortaIN = New System.Windows.Forms.TextBox
        Me.txtPECServerIN = New System.Windows.Forms.TextBox
        Me.Label44 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.chkdelfatentrata = New System.Windows.Forms.CheckBox
        Me.chkdelnotifiche = New System.Windows.Forms.CheckBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.ddemailsmtpSSO = New DallaNix.customcombobox
        Me.ddemailSSO = New DallaNix.customcombobox
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.grpNmail = New System.Windows.Forms.GroupBox
        Me.Label48 = New System.Windows.Forms.Label
        Me.TextBox9 = New System.Windows.Forms.TextBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.TextBox5 = New System.Windows.Forms.TextBox
        Me.TextBox6 = New System.Windows.Forms.TextBox
        Me.TextBox7 = New System.Windows.Forms.TextBox
        Me.TextBox8 = New System.Windows.Forms.TextBox
        Me.Label43 = New System.Windows.Forms.Label
        Me.CheckBox5 = New System.Windows.Forms.CheckBox
        Me.Label45 = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.Label39 = New System.Windows.Forms.Label
        Me.Label40 = New System.Windows.Forms.Label
        Me.Label41 = New System.Windows.Forms.Label
        Me.Label42 = New System.Windows.Forms.Label
        Me.chkNMail = New System.Windows.Forms.CheckBox
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.Label28 = New System.Windows.Forms.Label
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Label30 = New System.Windows.Forms.Label
        Me.txtcertsn = New System.Windows.Forms.TextBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.btntestFirma = New System.Windows.Forms.Button
        Me.lblcertinfo = New System.Windows.Forms.TextBox
        Me.brtnCertRefresh = New System.Windows.Forms.Button
        Me.Label11 = New System.Windows.Forms.Label
        Me.lstviewcert = New System.Windows.Forms.ListView
        Me.emesso_da = New System.Windows.Forms.ColumnHeader
        Me.nome = New System.Windows.Forms.ColumnHeader
        Me.sn = New System.Windows.Forms.ColumnHeader
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.chkFirma = New System.Windows.Forms.CheckBox
        Me.TabPage6 = New System.Windows.Forms.TabPage
        Me.Label46 = New System.Windows.Forms.Label
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel
        Me.chkArchiviazioneSostitutiva = New System.Windows.Forms.CheckBox
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.TextBox10 = New System.Windows.Forms.TextBox
        Me.TextBox3 = New System.Windows.Forms.TextBox
        Me.CheckBox2 = New System.Windows.Forms.CheckBox
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.txtdestbrowse = New System.Windows.Forms.TextBox
        Me.Label49 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.dddecimali = New DallaNix.customcombobox
        Me.btnAvanti = New System.Windows.Forms.Button
        Me.btnIndietro = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.fldbrs = New System.Windows.Forms.FolderBrowserDialog
        Me.btnFine = New System.Windows.Forms.Button
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.OpenFileDialog2 = New System.Windows.Forms.OpenFileDialog
        Me.tabs.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        CType(Me.piclogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.pnlParametriEmail.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.grpNmail.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.SuspendLayout()
        '
        'tabs
        '
        Me.tabs.Controls.Add(Me.TabPage5)
        Me.tabs.Controls.Add(Me.TabPage1)
        Me.tabs.Controls.Add(Me.TabPage2)
        Me.tabs.Controls.Add(Me.TabPage3)
        Me.tabs.Controls.Add(Me.TabPage6)
        Me.tabs.Controls.Add(Me.TabPage4)
        Me.tabs.Location = New System.Drawing.Point(12, 11)
        Me.tabs.Name = "tabs"
        Me.tabs.SelectedIndex = 0
        Me.tabs.Size = New System.Drawing.Size(757, 467)
        Me.tabs.TabIndex = 0
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.piclogo)
        Me.TabPage5.Controls.Add(Me.TextBox14)
        Me.TabPage5.Controls.Add(Me.Label57)
        Me.TabPage5.Controls.Add(Me.SocioUnico)
        Me.TabPage5.Controls.Add(Me.Label58)
        Me.TabPage5.Controls.Add(Me.StatoLiquidazione)
        Me.TabPage5.Controls.Add(Me.lblStatoLiquidazione)
        Me.TabPage5.Controls.Add(Me.CapitaleSociale)
        Me.TabPage5.Controls.Add(Me.Label56)
        Me.TabPage5.Controls.Add(Me.Ufficio)
        Me.TabPage5.Controls.Add(Me.Label55)
        Me.TabPage5.Controls.Add(Me.NumeroREA)
        Me.TabPage5.Controls.Add(Me.Label54)
        Me.TabPage5.Controls.Add(Me.TextBox13)
        Me.TabPage5.Controls.Add(Me.CPAlboProvincia)
        Me.TabPage5.Controls.Add(Me.TextBox12)
        Me.TabPage5.Controls.Add(Me.TextBox11)
        Me.TabPage5.Controls.Add(Me.txtcognome)
        Me.TabPage5.Controls.Add(Me.txtnome)
        Me.TabPage5.Controls.Add(Me.Panel1)
        Me.TabPage5.Controls.Add(Me.ddregimefiscale)
        Me.TabPage5.Controls.Add(Me.TextBox2)
        Me.TabPage5.Controls.Add(Me.idPaeseDatiAnagrafici)
        Me.TabPage5.Controls.Add(Me.nazioneSede)
        Me.TabPage5.Controls.Add(Me.provinciaSede)
        Me.TabPage5.Controls.Add(Me.comuneSede)
        Me.TabPage5.Controls.Add(Me.capSede)
        Me.TabPage5.Controls.Add(Me.numeroCivicoSede)
        Me.TabPage5.Controls.Add(Me.indirizzoSede)
        Me.TabPage5.Controls.Add(Me.txtdenominazione)
        Me.TabPage5.Controls.Add(Me.codiceFiscale)
        Me.TabPage5.Controls.Add(Me.idCodiceDatiAnagrafici)
        Me.TabPage5.Controls.Add(Me.Label53)
        Me.TabPage5.Controls.Add(Me.Label52)
        Me.TabPage5.Controls.Add(Me.Label51)
        Me.TabPage5.Controls.Add(Me.Label50)
        Me.TabPage5.Controls.Add(Me.Label47)
        Me.TabPage5.Controls.Add(Me.Label35)
        Me.TabPage5.Controls.Add(Me.Label34)
        Me.TabPage5.Controls.Add(Me.Label36)
        Me.TabPage5.Controls.Add(Me.Label1)
        Me.TabPage5.Controls.Add(Me.Label15)
        Me.TabPage5.Controls.Add(Me.Label18)
        Me.TabPage5.Controls.Add(Me.Label19)
        Me.TabPage5.Controls.Add(Me.Label20)
        Me.TabPage5.Controls.Add(Me.Label21)
        Me.TabPage5.Controls.Add(Me.Label22)
        Me.TabPage5.Controls.Add(Me.Label23)
        Me.TabPage5.Controls.Add(Me.Label24)
        Me.TabPage5.Controls.Add(Me.Label25)
        Me.TabPage5.Controls.Add(Me.Label26)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(749, 441)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "Dati Cedente/Prestatore"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'piclogo
        '
        Me.piclogo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.piclogo.Location = New System.Drawing.Point(6, 6)
        Me.piclogo.Name = "piclogo"
        Me.piclogo.Size = New System.Drawing.Size(187, 130)
        Me.piclogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.piclogo.TabIndex = 88
        Me.piclogo.TabStop = False
        '
        'TextBox14
        '
        Me.TextBox14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.TextBox14.Location = New System.Drawing.Point(655, 189)
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.Size = New System.Drawing.Size(80, 20)
        Me.TextBox14.TabIndex = 86
        Me.TextBox14.Tag = "CPTitolo"
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.471698!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.Location = New System.Drawing.Point(656, 173)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(31, 13)
        Me.Label57.TabIndex = 87
        Me.Label57.Text = "Titolo"
        '
        'SocioUnico
        '
        Me.SocioUnico.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.SocioUnico.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.SocioUnico.FormattingEnabled = True
        Me.SocioUnico.Location = New System.Drawing.Point(642, 412)
        Me.SocioUnico.Name = "SocioUnico"
        Me.SocioUnico.Size = New System.Drawing.Size(93, 21)
        Me.SocioUnico.TabIndex = 84
        Me.SocioUnico.Tag = "CPSocioUnico"
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.471698!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label58.Location = New System.Drawing.Point(639, 398)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(62, 13)
        Me.Label58.TabIndex = 85
        Me.Label58.Text = "Socio Unico"
        '
        'StatoLiquidazione
        '
        Me.StatoLiquidazione.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.StatoLiquidazione.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.StatoLiquidazione.FormattingEnabled = True
        Me.StatoLiquidazione.Location = New System.Drawing.Point(527, 412)
        Me.StatoLiquidazione.Name = "StatoLiquidazione"
        Me.StatoLiquidazione.Size = New System.Drawing.Size(112, 21)
        Me.StatoLiquidazione.TabIndex = 82
        Me.StatoLiquidazione.Tag = "CPStatoLiquidazione"
        '
        'lblStatoLiquidazione
        '
        Me.lblStatoLiquidazione.AutoSize = True
        Me.lblStatoLiquidazione.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.471698!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStatoLiquidazione.Location = New System.Drawing.Point(524, 398)
        Me.lblStatoLiquidazione.Name = "lblStatoLiquidazione"
        Me.lblStatoLiquidazione.Size = New System.Drawing.Size(94, 13)
        Me.lblStatoLiquidazione.TabIndex = 83
        Me.lblStatoLiquidazione.Text = "Stato Liquidazione"
        '
        'CapitaleSociale
        '
        Me.CapitaleSociale.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.CapitaleSociale.Location = New System.Drawing.Point(434, 413)
        Me.CapitaleSociale.Name = "CapitaleSociale"
        Me.CapitaleSociale.Size = New System.Drawing.Size(87, 20)
        Me.CapitaleSociale.TabIndex = 80
        Me.CapitaleSociale.Tag = "CPCapitaleSociale"
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.471698!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label56.Location = New System.Drawing.Point(431, 399)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(82, 13)
        Me.Label56.TabIndex = 81
        Me.Label56.Text = "Capitale Sociale"
        '
        'Ufficio
        '
        Me.Ufficio.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Ufficio.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Ufficio.FormattingEnabled = True
        Me.Ufficio.Location = New System.Drawing.Point(331, 412)
        Me.Ufficio.Name = "Ufficio"
        Me.Ufficio.Size = New System.Drawing.Size(97, 21)
        Me.Ufficio.TabIndex = 78
        Me.Ufficio.Tag = "CPUfficio"
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.471698!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.Location = New System.Drawing.Point(328, 398)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(35, 13)
        Me.Label55.TabIndex = 79
        Me.Label55.Text = "Ufficio"
        '
        'NumeroREA
        '
        Me.NumeroREA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.NumeroREA.Location = New System.Drawing.Point(199, 413)
        Me.NumeroREA.Name = "NumeroREA"
        Me.NumeroREA.Size = New System.Drawing.Size(126, 20)
        Me.NumeroREA.TabIndex = 76
        Me.NumeroREA.Tag = "CPNumeroREA"
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.471698!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.Location = New System.Drawing.Point(196, 399)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(67, 13)
        Me.Label54.TabIndex = 77
        Me.Label54.Text = "Numero REA"
        '
        'TextBox13
        '
        Me.TextBox13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.TextBox13.Location = New System.Drawing.Point(199, 371)
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.Size = New System.Drawing.Size(152, 20)
        Me.TextBox13.TabIndex = 75
        Me.TextBox13.Tag = "CPAlbo"
        '
        'CPAlboProvincia
        '
        Me.CPAlboProvincia.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CPAlboProvincia.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CPAlboProvincia.FormattingEnabled = True
        Me.CPAlboProvincia.Location = New System.Drawing.Point(592, 371)
        Me.CPAlboProvincia.Name = "CPAlboProvincia"
        Me.CPAlboProvincia.Size = New System.Drawing.Size(143, 21)
        Me.CPAlboProvincia.TabIndex = 73
        Me.CPAlboProvincia.Tag = "CPAlboProvincia"
        '
        'TextBox12
        '
        Me.TextBox12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.TextBox12.Location = New System.Drawing.Point(460, 371)
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.Size = New System.Drawing.Size(126, 20)
        Me.TextBox12.TabIndex = 71
        Me.TextBox12.Tag = "CPAlboNumero"
        '
        'TextBox11
        '
        Me.TextBox11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.TextBox11.Location = New System.Drawing.Point(355, 371)
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Size = New System.Drawing.Size(99, 20)
        Me.TextBox11.TabIndex = 69
        Me.TextBox11.Tag = "CPAlboData"
        '
        'txtcognome
        '
        Me.txtcognome.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.txtcognome.Location = New System.Drawing.Point(400, 189)
        Me.txtcognome.Name = "txtcognome"
        Me.txtcognome.Size = New System.Drawing.Size(249, 20)
        Me.txtcognome.TabIndex = 7
        Me.txtcognome.Tag = "CPCognome"
        '
        'txtnome
        '
        Me.txtnome.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.txtnome.Location = New System.Drawing.Point(205, 189)
        Me.txtnome.Name = "txtnome"
        Me.txtnome.Size = New System.Drawing.Size(188, 20)
        Me.txtnome.TabIndex = 6
        Me.txtnome.Tag = "CPNome"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Location = New System.Drawing.Point(6, 142)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(187, 293)
        Me.Panel1.TabIndex = 61
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(3, 35)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(179, 388)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = resources.GetString("Label10.Text")
        '
        'ddregimefiscale
        '
        Me.ddregimefiscale.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddregimefiscale.DropDownWidth = 600
        Me.ddregimefiscale.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ddregimefiscale.FormattingEnabled = True
        Me.ddregimefiscale.Location = New System.Drawing.Point(496, 32)
        Me.ddregimefiscale.Name = "ddregimefiscale"
        Me.ddregimefiscale.Size = New System.Drawing.Size(239, 21)
        Me.ddregimefiscale.TabIndex = 1
        Me.ddregimefiscale.Tag = "CPregimefiscale"
        '
        'TextBox2
        '
        Me.TextBox2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.TextBox2.Location = New System.Drawing.Point(202, 33)
        Me.TextBox2.MaxLength = 16
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(280, 20)
        Me.TextBox2.TabIndex = 0
        Me.TextBox2.Tag = "CDFAmministratore"
        '
        'idPaeseDatiAnagrafici
        '
        Me.idPaeseDatiAnagrafici.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.idPaeseDatiAnagrafici.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.idPaeseDatiAnagrafici.FormattingEnabled = True
        Me.idPaeseDatiAnagrafici.Location = New System.Drawing.Point(204, 88)
        Me.idPaeseDatiAnagrafici.Name = "idPaeseDatiAnagrafici"
        Me.idPaeseDatiAnagrafici.Size = New System.Drawing.Size(97, 21)
        Me.idPaeseDatiAnagrafici.TabIndex = 2
        Me.idPaeseDatiAnagrafici.Tag = "CPPREIVA"
        '
        'nazioneSede
        '
        Me.nazioneSede.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.nazioneSede.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.nazioneSede.FormattingEnabled = True
        Me.nazioneSede.Location = New System.Drawing.Point(202, 332)
        Me.nazioneSede.Name = "nazioneSede"
        Me.nazioneSede.Size = New System.Drawing.Size(533, 21)
        Me.nazioneSede.TabIndex = 13
        Me.nazioneSede.Tag = "CPNazione"
        '
        'provinciaSede
        '
        Me.provinciaSede.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.provinciaSede.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.provinciaSede.FormattingEnabled = True
        Me.provinciaSede.Location = New System.Drawing.Point(592, 292)
        Me.provinciaSede.Name = "provinciaSede"
        Me.provinciaSede.Size = New System.Drawing.Size(143, 21)
        Me.provinciaSede.TabIndex = 12
        Me.provinciaSede.Tag = "CPProvincia"
        '
        'comuneSede
        '
        Me.comuneSede.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.comuneSede.Location = New System.Drawing.Point(308, 290)
        Me.comuneSede.Name = "comuneSede"
        Me.comuneSede.Size = New System.Drawing.Size(264, 20)
        Me.comuneSede.TabIndex = 11
        Me.comuneSede.Tag = "CPComune"
        '
        'capSede
        '
        Me.capSede.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.capSede.Location = New System.Drawing.Point(202, 290)
        Me.capSede.Name = "capSede"
        Me.capSede.Size = New System.Drawing.Size(99, 20)
        Me.capSede.TabIndex = 10
        Me.capSede.Tag = "CPCap"
        '
        'numeroCivicoSede
        '
        Me.numeroCivicoSede.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.numeroCivicoSede.Location = New System.Drawing.Point(592, 251)
        Me.numeroCivicoSede.Name = "numeroCivicoSede"
        Me.numeroCivicoSede.Size = New System.Drawing.Size(143, 20)
        Me.numeroCivicoSede.TabIndex = 9
        Me.numeroCivicoSede.Tag = "CPCivico"
        '
        'indirizzoSede
        '
        Me.indirizzoSede.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.indirizzoSede.Location = New System.Drawing.Point(202, 251)
        Me.indirizzoSede.Name = "indirizzoSede"
        Me.indirizzoSede.Size = New System.Drawing.Size(370, 20)
        Me.indirizzoSede.TabIndex = 8
        Me.indirizzoSede.Tag = "CPIndirizzo"
        '
        'txtdenominazione
        '
        Me.txtdenominazione.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.txtdenominazione.Location = New System.Drawing.Point(205, 142)
        Me.txtdenominazione.Name = "txtdenominazione"
        Me.txtdenominazione.Size = New System.Drawing.Size(530, 20)
        Me.txtdenominazione.TabIndex = 5
        Me.txtdenominazione.Tag = "CPDenominazione"
        '
        'codiceFiscale
        '
        Me.codiceFiscale.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.codiceFiscale.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.codiceFiscale.Location = New System.Drawing.Point(496, 88)
        Me.codiceFiscale.Name = "codiceFiscale"
        Me.codiceFiscale.Size = New System.Drawing.Size(239, 20)
        Me.codiceFiscale.TabIndex = 4
        Me.codiceFiscale.Tag = "CPCDF"
        '
        'idCodiceDatiAnagrafici
        '
        Me.idCodiceDatiAnagrafici.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.idCodiceDatiAnagrafici.Location = New System.Drawing.Point(308, 88)
        Me.idCodiceDatiAnagrafici.Name = "idCodiceDatiAnagrafici"
        Me.idCodiceDatiAnagrafici.Size = New System.Drawing.Size(182, 20)
        Me.idCodiceDatiAnagrafici.TabIndex = 3
        Me.idCodiceDatiAnagrafici.Tag = "CPPIVA"
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.471698!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.Location = New System.Drawing.Point(589, 357)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(50, 13)
        Me.Label53.TabIndex = 74
        Me.Label53.Text = "Provincia"
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.471698!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label52.Location = New System.Drawing.Point(457, 357)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(89, 13)
        Me.Label52.TabIndex = 72
        Me.Label52.Text = "Numero Iscrizione"
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.471698!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.Location = New System.Drawing.Point(352, 357)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(76, 13)
        Me.Label51.TabIndex = 70
        Me.Label51.Text = "Data Iscrizione"
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.471698!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.Location = New System.Drawing.Point(199, 355)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(94, 13)
        Me.Label50.TabIndex = 68
        Me.Label50.Text = "Albo Professionale"
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.Location = New System.Drawing.Point(202, 212)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(394, 12)
        Me.Label47.TabIndex = 66
        Me.Label47.Text = "NB: Compilare Nome e Cognome solo in caso di persona fisica e in alternativa a De" & _
            "nominazione"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.471698!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(402, 173)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(52, 13)
        Me.Label35.TabIndex = 65
        Me.Label35.Text = "Cognome"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.471698!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(202, 170)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(34, 13)
        Me.Label34.TabIndex = 63
        Me.Label34.Text = "Nome"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.471698!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label36.Location = New System.Drawing.Point(308, 69)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(57, 13)
        Me.Label36.TabIndex = 62
        Me.Label36.Text = "Partita IVA"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.471698!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(493, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(77, 13)
        Me.Label1.TabIndex = 52
        Me.Label1.Text = "Regime Fiscale"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.471698!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label15.Location = New System.Drawing.Point(202, 14)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(254, 13)
        Me.Label15.TabIndex = 49
        Me.Label15.Text = "Cod. Fisc. Amministratore (Identificativo Trasmittente):"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.471698!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label18.Location = New System.Drawing.Point(199, 315)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(45, 13)
        Me.Label18.TabIndex = 47
        Me.Label18.Text = "Nazione"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.471698!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label19.Location = New System.Drawing.Point(589, 276)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(50, 13)
        Me.Label19.TabIndex = 45
        Me.Label19.Text = "Provincia"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.471698!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label20.Location = New System.Drawing.Point(305, 276)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(46, 13)
        Me.Label20.TabIndex = 42
        Me.Label20.Text = "Comune"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.471698!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label21.Location = New System.Drawing.Point(199, 276)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(28, 13)
        Me.Label21.TabIndex = 40
        Me.Label21.Text = "CAP"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.471698!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label22.Location = New System.Drawing.Point(589, 235)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(74, 13)
        Me.Label22.TabIndex = 38
        Me.Label22.Text = "Numero Civico"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.471698!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label23.Location = New System.Drawing.Point(199, 235)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(45, 13)
        Me.Label23.TabIndex = 36
        Me.Label23.Text = "Indirizzo"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.471698!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(202, 126)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(80, 13)
        Me.Label24.TabIndex = 34
        Me.Label24.Text = "Denominazione"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.471698!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label25.Location = New System.Drawing.Point(493, 71)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(77, 13)
        Me.Label25.TabIndex = 32
        Me.Label25.Text = "Codice Fiscale:"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.471698!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label26.Location = New System.Drawing.Point(199, 69)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(90, 13)
        Me.Label26.TabIndex = 30
        Me.Label26.Text = "Paese Partita IVA"
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.pnlParametriEmail)
        Me.TabPage1.Controls.Add(Me.txtEmailPec)
        Me.TabPage1.Controls.Add(Me.Panel2)
        Me.TabPage1.Controls.Add(Me.TextBox1)
        Me.TabPage1.Controls.Add(Me.btnTestConn)
        Me.TabPage1.Controls.Add(Me.txtPECpassword)
        Me.TabPage1.Controls.Add(Me.txtPECEmail)
        Me.TabPage1.Controls.Add(Me.txtPECPortaOUT)
        Me.TabPage1.Controls.Add(Me.txtPECServerOUT)
        Me.TabPage1.Controls.Add(Me.txtPECPortaIN)
        Me.TabPage1.Controls.Add(Me.txtPECServerIN)
        Me.TabPage1.Controls.Add(Me.Label44)
        Me.TabPage1.Controls.Add(Me.Label37)
        Me.TabPage1.Controls.Add(Me.chkdelfatentrata)
        Me.TabPage1.Controls.Add(Me.chkdelnotifiche)
        Me.TabPage1.Controls.Add(Me.Label14)
        Me.TabPage1.Controls.Add(Me.Label13)
        Me.TabPage1.Controls.Add(Me.Label9)
        Me.TabPage1.Controls.Add(Me.Label8)
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.TabPage1.Controls.Add(Me.Label7)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.ddemailsmtpSSO)
        Me.TabPage1.Controls.Add(Me.ddemailSSO)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(749, 441)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Posta Certificata (PEC)"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'pnlParametriEmail
        '
        Me.pnlParametriEmail.Controls.Add(Me.lblCercaEmail)
        Me.pnlParametriEmail.Location = New System.Drawing.Point(199, 53)
        Me.pnlParametriEmail.Name = "pnlParametriEmail"
        Me.pnlParametriEmail.Size = New System.Drawing.Size(535, 213)
        Me.pnlParametriEmail.TabIndex = 68
        '
        'lblCercaEmail
        '
        Me.lblCercaEmail.AutoSize = True
        Me.lblCercaEmail.Location = New System.Drawing.Point(159, 103)
        Me.lblCercaEmail.Name = "lblCercaEmail"
        Me.lblCercaEmail.Size = New System.Drawing.Size(222, 13)
        Me.lblCercaEmail.TabIndex = 0
        Me.lblCercaEmail.Text = "Ricerca parametri di configurazione in corso..."
        Me.lblCercaEmail.Visible = False
        '
        'txtEmailPec
        '
        Me.txtEmailPec.Location = New System.Drawing.Point(293, 24)
        Me.txtEmailPec.Name = "txtEmailPec"
        Me.txtEmailPec.Size = New System.Drawing.Size(441, 20)
        Me.txtEmailPec.TabIndex = 14
        Me.txtEmailPec.Tag = "emailaddress"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.White
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.Label29)
        Me.Panel2.Location = New System.Drawing.Point(6, 14)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(187, 421)
        Me.Panel2.TabIndex = 62
        '
        'Label29
        '
        Me.Label29.Location = New System.Drawing.Point(3, 35)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(179, 371)
        Me.Label29.TabIndex = 0
        Me.Label29.Text = resources.GetString("Label29.Text")
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(331, 293)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(283, 20)
        Me.TextBox1.TabIndex = 21
        Me.TextBox1.Tag = "emailDestinatario"
        '
        'btnTestConn
        '
        Me.btnTestConn.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.btnTestConn.FlatAppearance.MouseOverBackColor = System.Drawing.Color.AliceBlue
        Me.btnTestConn.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnTestConn.Location = New System.Drawing.Point(609, 352)
        Me.btnTestConn.Name = "btnTestConn"
        Me.btnTestConn.Size = New System.Drawing.Size(134, 23)
        Me.btnTestConn.TabIndex = 22
        Me.btnTestConn.Text = "&Test connessione"
        Me.btnTestConn.UseVisualStyleBackColor = True
        '
        'txtPECpassword
        '
        Me.txtPECpassword.Location = New System.Drawing.Point(575, 60)
        Me.txtPECpassword.Name = "txtPECpassword"
        Me.txtPECpassword.Size = New System.Drawing.Size(158, 20)
        Me.txtPECpassword.TabIndex = 16
        Me.txtPECpassword.Tag = "emailpassword"
        Me.txtPECpassword.UseSystemPasswordChar = True
        '
        'txtPECEmail
        '
        Me.txtPECEmail.Location = New System.Drawing.Point(293, 59)
        Me.txtPECEmail.Name = "txtPECEmail"
        Me.txtPECEmail.Size = New System.Drawing.Size(196, 20)
        Me.txtPECEmail.TabIndex = 15
        Me.txtPECEmail.Tag = "emailuser"
        '
        'txtPECPortaOUT
        '
        Me.txtPECPortaOUT.Location = New System.Drawing.Point(677, 220)
        Me.txtPECPortaOUT.Name = "txtPECPortaOUT"
        Me.txtPECPortaOUT.Size = New System.Drawing.Size(56, 20)
        Me.txtPECPortaOUT.TabIndex = 20
        Me.txtPECPortaOUT.Tag = "emailsmtpport"
        Me.txtPECPortaOUT.Text = "465"
        '
        'txtPECServerOUT
        '
        Me.txtPECServerOUT.Location = New System.Drawing.Point(331, 220)
        Me.txtPECServerOUT.Name = "txtPECServerOUT"
        Me.txtPECServerOUT.Size = New System.Drawing.Size(283, 20)
        Me.txtPECServerOUT.TabIndex = 19
        Me.txtPECServerOUT.Tag = "emailsmtpserver"
        '
        'txtPECPortaIN
        '
        Me.txtPECPortaIN.Location = New System.Drawing.Point(677, 133)
        Me.txtPECPortaIN.Name = "txtPECPortaIN"
        Me.txtPECPortaIN.Size = New System.Drawing.Size(56, 20)
        Me.txtPECPortaIN.TabIndex = 18
        Me.txtPECPortaIN.Tag = "emailport"
        Me.txtPECPortaIN.Text = "993"
        '
        'txtPECServerIN
        '
        Me.txtPECServerIN.Location = New System.Drawing.Point(331, 133)
        Me.txtPECServerIN.Name = "txtPECServerIN"
        Me.txtPECServerIN.Size = New System.Drawing.Size(283, 20)
        Me.txtPECServerIN.TabIndex = 17
        Me.txtPECServerIN.Tag = "emailserver"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(290, 82)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(177, 13)
        Me.Label44.TabIndex = 65
        Me.Label44.Text = "Spesso coincide con l'indirizzo email"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label37.Location = New System.Drawing.Point(195, 27)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(100, 13)
        Me.Label37.TabIndex = 64
        Me.Label37.Text = "Indirizzo Email PEC:"
        '
        'chkdelfatentrata
        '
        Me.chkdelfatentrata.AutoSize = True
        Me.chkdelfatentrata.Location = New System.Drawing.Point(199, 325)
        Me.chkdelfatentrata.Name = "chkdelfatentrata"
        Me.chkdelfatentrata.Size = New System.Drawing.Size(305, 17)
        Me.chkdelfatentrata.TabIndex = 24
        Me.chkdelfatentrata.Tag = "emailEliminaFattureIn"
        Me.chkdelfatentrata.Text = "Cancella le email delle Fatture in entrata una volta acquisite"
        Me.chkdelfatentrata.UseVisualStyleBackColor = True
        Me.chkdelfatentrata.Visible = False
        '
        'chkdelnotifiche
        '
        Me.chkdelnotifiche.AutoSize = True
        Me.chkdelnotifiche.Location = New System.Drawing.Point(199, 348)
        Me.chkdelnotifiche.Name = "chkdelnotifiche"
        Me.chkdelnotifiche.Size = New System.Drawing.Size(265, 17)
        Me.chkdelnotifiche.TabIndex = 23
        Me.chkdelnotifiche.Tag = "emailEliminaNotifiche"
        Me.chkdelnotifiche.Text = "Cancella le email delle notifiche una volta acquisite"
        Me.chkdelnotifiche.UseVisualStyleBackColor = True
        Me.chkdelnotifiche.Visible = False
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label14.Location = New System.Drawing.Point(222, 296)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(95, 13)
        Me.Label14.TabIndex = 22
        Me.Label14.Text = "Email a cui inviare:"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(233, 269)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(100, 13)
        Me.Label13.TabIndex = 21
        Me.Label13.Text = "Destinatario SDI"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label9.Location = New System.Drawing.Point(513, 63)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(56, 13)
        Me.Label9.TabIndex = 17
        Me.Label9.Text = "Password:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label8.Location = New System.Drawing.Point(222, 60)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(73, 13)
        Me.Label8.TabIndex = 15
        Me.Label8.Text = "Nome Utente:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(636, 223)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(35, 13)
        Me.Label5.TabIndex = 11
        Me.Label5.Text = "Porta:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(276, 223)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(41, 13)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "Server:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(242, 194)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(91, 13)
        Me.Label7.TabIndex = 8
        Me.Label7.Text = "Posta in uscita"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(636, 136)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(35, 13)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "Porta:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(276, 136)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(41, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Server:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(244, 110)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(205, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Posta in arrivo (usare server IMAP)"
        '
        'ddemailsmtpSSO
        '
        Me.ddemailsmtpSSO.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddemailsmtpSSO.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ddemailsmtpSSO.FormattingEnabled = True
        Me.ddemailsmtpSSO.Location = New System.Drawing.Point(331, 245)
        Me.ddemailsmtpSSO.Name = "ddemailsmtpSSO"
        Me.ddemailsmtpSSO.Size = New System.Drawing.Size(143, 21)
        Me.ddemailsmtpSSO.TabIndex = 67
        Me.ddemailsmtpSSO.Tag = "emailsmtpSSO"
        Me.ddemailsmtpSSO.Visible = False
        '
        'ddemailSSO
        '
        Me.ddemailSSO.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddemailSSO.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ddemailSSO.FormattingEnabled = True
        Me.ddemailSSO.Location = New System.Drawing.Point(331, 159)
        Me.ddemailSSO.Name = "ddemailSSO"
        Me.ddemailSSO.Size = New System.Drawing.Size(158, 21)
        Me.ddemailSSO.TabIndex = 66
        Me.ddemailSSO.Tag = "emailSSO"
        Me.ddemailSSO.Visible = False
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.grpNmail)
        Me.TabPage2.Controls.Add(Me.chkNMail)
        Me.TabPage2.Controls.Add(Me.Panel4)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(749, 441)
        Me.TabPage2.TabIndex = 5
        Me.TabPage2.Text = "Email"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'grpNmail
        '
        Me.grpNmail.Controls.Add(Me.Label48)
        Me.grpNmail.Controls.Add(Me.TextBox9)
        Me.grpNmail.Controls.Add(Me.Button1)
        Me.grpNmail.Controls.Add(Me.TextBox5)
        Me.grpNmail.Controls.Add(Me.TextBox6)
        Me.grpNmail.Controls.Add(Me.TextBox7)
        Me.grpNmail.Controls.Add(Me.TextBox8)
        Me.grpNmail.Controls.Add(Me.Label43)
        Me.grpNmail.Controls.Add(Me.CheckBox5)
        Me.grpNmail.Controls.Add(Me.Label45)
        Me.grpNmail.Controls.Add(Me.Label38)
        Me.grpNmail.Controls.Add(Me.Label39)
        Me.grpNmail.Controls.Add(Me.Label40)
        Me.grpNmail.Controls.Add(Me.Label41)
        Me.grpNmail.Controls.Add(Me.Label42)
        Me.grpNmail.Enabled = False
        Me.grpNmail.Location = New System.Drawing.Point(217, 54)
        Me.grpNmail.Name = "grpNmail"
        Me.grpNmail.Size = New System.Drawing.Size(526, 307)
        Me.grpNmail.TabIndex = 86
        Me.grpNmail.TabStop = False
        Me.grpNmail.Text = "Parametri:"
        '
        'Label48
        '
        Me.Label48.Location = New System.Drawing.Point(6, 19)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(507, 38)
        Me.Label48.TabIndex = 93
        Me.Label48.Text = resources.GetString("Label48.Text")
        '
        'TextBox9
        '
        Me.TextBox9.Location = New System.Drawing.Point(132, 59)
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New System.Drawing.Size(381, 20)
        Me.TextBox9.TabIndex = 23
        Me.TextBox9.Tag = "nemailaddress"
        '
        'Button1
        '
        Me.Button1.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.Button1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.AliceBlue
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Location = New System.Drawing.Point(379, 273)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(134, 23)
        Me.Button1.TabIndex = 28
        Me.Button1.Text = "&Test connessione"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'TextBox5
        '
        Me.TextBox5.Location = New System.Drawing.Point(132, 147)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(381, 20)
        Me.TextBox5.TabIndex = 25
        Me.TextBox5.Tag = "nmailpassword"
        Me.TextBox5.UseSystemPasswordChar = True
        '
        'TextBox6
        '
        Me.TextBox6.Location = New System.Drawing.Point(132, 98)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(381, 20)
        Me.TextBox6.TabIndex = 24
        Me.TextBox6.Tag = "nmailuser"
        '
        'TextBox7
        '
        Me.TextBox7.Location = New System.Drawing.Point(457, 216)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(56, 20)
        Me.TextBox7.TabIndex = 27
        Me.TextBox7.Tag = "nmailporta"
        '
        'TextBox8
        '
        Me.TextBox8.Location = New System.Drawing.Point(132, 216)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(267, 20)
        Me.TextBox8.TabIndex = 26
        Me.TextBox8.Tag = "nmailSMTP"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.Location = New System.Drawing.Point(27, 190)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(91, 13)
        Me.Label43.TabIndex = 80
        Me.Label43.Text = "Posta in uscita"
        '
        'CheckBox5
        '
        Me.CheckBox5.AutoSize = True
        Me.CheckBox5.Location = New System.Drawing.Point(132, 242)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.Size = New System.Drawing.Size(149, 17)
        Me.CheckBox5.TabIndex = 79
        Me.CheckBox5.Tag = "nmailSSL"
        Me.CheckBox5.Text = "Connessione protetta SSL"
        Me.CheckBox5.UseVisualStyleBackColor = True
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(129, 121)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(177, 13)
        Me.Label45.TabIndex = 92
        Me.Label45.Text = "Spesso coincide con l'indirizzo email"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(43, 62)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(75, 13)
        Me.Label38.TabIndex = 91
        Me.Label38.Text = "Indirizzo email:"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(62, 147)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(56, 13)
        Me.Label39.TabIndex = 88
        Me.Label39.Text = "Password:"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(45, 101)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(73, 13)
        Me.Label40.TabIndex = 86
        Me.Label40.Text = "Nome Utente:"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(421, 219)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(35, 13)
        Me.Label41.TabIndex = 83
        Me.Label41.Text = "Porta:"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(77, 219)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(41, 13)
        Me.Label42.TabIndex = 82
        Me.Label42.Text = "Server:"
        '
        'chkNMail
        '
        Me.chkNMail.AutoSize = True
        Me.chkNMail.Location = New System.Drawing.Point(217, 26)
        Me.chkNMail.Name = "chkNMail"
        Me.chkNMail.Size = New System.Drawing.Size(350, 17)
        Me.chkNMail.TabIndex = 85
        Me.chkNMail.Tag = "nmailattiva"
        Me.chkNMail.Text = "Utilizza la posta elettronica normale per l'invio delle copie delle fatture"
        Me.chkNMail.UseVisualStyleBackColor = True
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.White
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Controls.Add(Me.Label28)
        Me.Panel4.Location = New System.Drawing.Point(6, 10)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(187, 425)
        Me.Panel4.TabIndex = 84
        '
        'Label28
        '
        Me.Label28.Location = New System.Drawing.Point(3, 35)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(179, 378)
        Me.Label28.TabIndex = 0
        Me.Label28.Text = resources.GetString("Label28.Text")
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.Panel3)
        Me.TabPage3.Controls.Add(Me.txtcertsn)
        Me.TabPage3.Controls.Add(Me.GroupBox1)
        Me.TabPage3.Controls.Add(Me.chkFirma)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(749, 441)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Firma Digitale"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.White
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.Label30)
        Me.Panel3.Location = New System.Drawing.Point(3, 15)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(146, 423)
        Me.Panel3.TabIndex = 63
        '
        'Label30
        '
        Me.Label30.Location = New System.Drawing.Point(3, 35)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(127, 377)
        Me.Label30.TabIndex = 0
        Me.Label30.Text = "Per il momento è obbligatorio firmare solo le fatture inviate alla pubblica ammin" & _
            "istrazione, accertatevi di avere inserito la chiavetta nella porta USB e selezio" & _
            "nate il certificato corretto."
        '
        'txtcertsn
        '
        Me.txtcertsn.Location = New System.Drawing.Point(327, 40)
        Me.txtcertsn.Name = "txtcertsn"
        Me.txtcertsn.Size = New System.Drawing.Size(100, 20)
        Me.txtcertsn.TabIndex = 5
        Me.txtcertsn.Tag = "certfirma"
        Me.txtcertsn.Visible = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btntestFirma)
        Me.GroupBox1.Controls.Add(Me.lblcertinfo)
        Me.GroupBox1.Controls.Add(Me.brtnCertRefresh)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.lstviewcert)
        Me.GroupBox1.Enabled = False
        Me.GroupBox1.Location = New System.Drawing.Point(155, 75)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(585, 291)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "&Seleziona il certificato da utilizzare"
        '
        'btntestFirma
        '
        Me.btntestFirma.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.btntestFirma.FlatAppearance.MouseOverBackColor = System.Drawing.Color.AliceBlue
        Me.btntestFirma.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btntestFirma.Location = New System.Drawing.Point(495, 248)
        Me.btntestFirma.Name = "btntestFirma"
        Me.btntestFirma.Size = New System.Drawing.Size(75, 23)
        Me.btntestFirma.TabIndex = 7
        Me.btntestFirma.Text = "&Test Firma..."
        Me.btntestFirma.UseVisualStyleBackColor = True
        '
        'lblcertinfo
        '
        Me.lblcertinfo.Location = New System.Drawing.Point(280, 49)
        Me.lblcertinfo.Multiline = True
        Me.lblcertinfo.Name = "lblcertinfo"
        Me.lblcertinfo.ReadOnly = True
        Me.lblcertinfo.Size = New System.Drawing.Size(298, 231)
        Me.lblcertinfo.TabIndex = 6
        '
        'brtnCertRefresh
        '
        Me.brtnCertRefresh.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.brtnCertRefresh.FlatAppearance.MouseOverBackColor = System.Drawing.Color.AliceBlue
        Me.brtnCertRefresh.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.brtnCertRefresh.Location = New System.Drawing.Point(504, 23)
        Me.brtnCertRefresh.Name = "brtnCertRefresh"
        Me.brtnCertRefresh.Size = New System.Drawing.Size(75, 23)
        Me.brtnCertRefresh.TabIndex = 5
        Me.brtnCertRefresh.Text = "&Aggiorna"
        Me.brtnCertRefresh.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(6, 33)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(125, 13)
        Me.Label11.TabIndex = 4
        Me.Label11.Text = "Elenco certificati installati"
        '
        'lstviewcert
        '
        Me.lstviewcert.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.emesso_da, Me.nome, Me.sn})
        Me.lstviewcert.FullRowSelect = True
        Me.lstviewcert.HideSelection = False
        Me.lstviewcert.Location = New System.Drawing.Point(9, 49)
        Me.lstviewcert.MultiSelect = False
        Me.lstviewcert.Name = "lstviewcert"
        Me.lstviewcert.Size = New System.Drawing.Size(265, 231)
        Me.lstviewcert.SmallImageList = Me.ImageList1
        Me.lstviewcert.TabIndex = 3
        Me.lstviewcert.UseCompatibleStateImageBehavior = False
        Me.lstviewcert.View = System.Windows.Forms.View.Details
        '
        'emesso_da
        '
        Me.emesso_da.Text = "Nome"
        Me.emesso_da.Width = 120
        '
        'nome
        '
        Me.nome.Text = "Emesso da"
        Me.nome.Width = 120
        '
        'sn
        '
        Me.sn.Width = 0
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "folder-16.png")
        Me.ImageList1.Images.SetKeyName(1, "ssl-16.png")
        '
        'chkFirma
        '
        Me.chkFirma.AutoSize = True
        Me.chkFirma.Location = New System.Drawing.Point(155, 43)
        Me.chkFirma.Name = "chkFirma"
        Me.chkFirma.Size = New System.Drawing.Size(166, 17)
        Me.chkFirma.TabIndex = 0
        Me.chkFirma.Tag = "firma"
        Me.chkFirma.Text = "Firma le fatture prima dell'invio"
        Me.chkFirma.UseVisualStyleBackColor = True
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.Label46)
        Me.TabPage6.Controls.Add(Me.LinkLabel1)
        Me.TabPage6.Controls.Add(Me.chkArchiviazioneSostitutiva)
        Me.TabPage6.Location = New System.Drawing.Point(4, 22)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage6.Size = New System.Drawing.Size(749, 441)
        Me.TabPage6.TabIndex = 6
        Me.TabPage6.Text = "Archiviazione Sostitutiva"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'Label46
        '
        Me.Label46.Location = New System.Drawing.Point(26, 27)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(700, 53)
        Me.Label46.TabIndex = 2
        Me.Label46.Text = resources.GetString("Label46.Text")
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Location = New System.Drawing.Point(59, 105)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(442, 13)
        Me.LinkLabel1.TabIndex = 1
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Come attivare il servizio di Archiviazione Sostitutiva Gratuito fornito dall' Agen" & _
            "zia delle Entrate"
        '
        'chkArchiviazioneSostitutiva
        '
        Me.chkArchiviazioneSostitutiva.Location = New System.Drawing.Point(62, 147)
        Me.chkArchiviazioneSostitutiva.Name = "chkArchiviazioneSostitutiva"
        Me.chkArchiviazioneSostitutiva.Size = New System.Drawing.Size(601, 52)
        Me.chkArchiviazioneSostitutiva.TabIndex = 0
        Me.chkArchiviazioneSostitutiva.Tag = "accettazioneArchiviazione"
        Me.chkArchiviazioneSostitutiva.Text = "Dichiaro di aver aderito al servizio di Archiviazione Sostitutiva messo a disposi" & _
            "zione gratuitamente dall'Agenzia delle Entrate o di aver sottoscritto qualsiesi " & _
            "altro servizio analogo fornito da terzi"
        Me.chkArchiviazioneSostitutiva.UseVisualStyleBackColor = True
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.TextBox10)
        Me.TabPage4.Controls.Add(Me.TextBox3)
        Me.TabPage4.Controls.Add(Me.CheckBox2)
        Me.TabPage4.Controls.Add(Me.CheckBox1)
        Me.TabPage4.Controls.Add(Me.txtdestbrowse)
        Me.TabPage4.Controls.Add(Me.Label49)
        Me.TabPage4.Controls.Add(Me.Label27)
        Me.TabPage4.Controls.Add(Me.Label16)
        Me.TabPage4.Controls.Add(Me.Label31)
        Me.TabPage4.Controls.Add(Me.Label33)
        Me.TabPage4.Controls.Add(Me.Label32)
        Me.TabPage4.Controls.Add(Me.Label17)
        Me.TabPage4.Controls.Add(Me.Label12)
        Me.TabPage4.Controls.Add(Me.dddecimali)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(749, 441)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Altro"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'TextBox10
        '
        Me.TextBox10.Location = New System.Drawing.Point(192, 146)
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Size = New System.Drawing.Size(151, 20)
        Me.TextBox10.TabIndex = 97
        Me.TextBox10.Tag = "ProgressivoInvii"
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(22, 147)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(151, 20)
        Me.TextBox3.TabIndex = 30
        Me.TextBox3.Tag = "progressivoInvioFatture"
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Location = New System.Drawing.Point(571, 314)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(52, 17)
        Me.CheckBox2.TabIndex = 7
        Me.CheckBox2.Tag = "archmese"
        Me.CheckBox2.Text = "Mese"
        Me.CheckBox2.UseVisualStyleBackColor = True
        Me.CheckBox2.Visible = False
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(471, 314)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(51, 17)
        Me.CheckBox1.TabIndex = 6
        Me.CheckBox1.Tag = "archanno"
        Me.CheckBox1.Text = "Anno"
        Me.CheckBox1.UseVisualStyleBackColor = True
        Me.CheckBox1.Visible = False
        '
        'txtdestbrowse
        '
        Me.txtdestbrowse.Location = New System.Drawing.Point(22, 50)
        Me.txtdestbrowse.Name = "txtdestbrowse"
        Me.txtdestbrowse.Size = New System.Drawing.Size(321, 20)
        Me.txtdestbrowse.TabIndex = 29
        Me.txtdestbrowse.Tag = "acrhinviaa"
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(191, 130)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(87, 13)
        Me.Label49.TabIndex = 98
        Me.Label49.Text = "Progressivo Invii:"
        '
        'Label27
        '
        Me.Label27.Location = New System.Drawing.Point(21, 170)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(366, 161)
        Me.Label27.TabIndex = 96
        Me.Label27.Text = resources.GetString("Label27.Text")
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(21, 131)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(127, 13)
        Me.Label16.TabIndex = 95
        Me.Label16.Text = "Progressivo Invio Fatture:"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(412, 131)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(72, 13)
        Me.Label31.TabIndex = 90
        Me.Label31.Tag = ""
        Me.Label31.Text = "Cifre decimali:"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(19, 90)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(317, 13)
        Me.Label33.TabIndex = 66
        Me.Label33.Text = "NB: per indicare altri indirizzi email, separarli con il punto e virgola ;"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(19, 73)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(209, 13)
        Me.Label32.TabIndex = 65
        Me.Label32.Text = "Esempio: indirizzo email del commercialista."
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(469, 293)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(270, 13)
        Me.Label17.TabIndex = 8
        Me.Label17.Text = "Suddividi le catelle delle Fatture incassate e pagate per:"
        Me.Label17.Visible = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(19, 25)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(196, 13)
        Me.Label12.TabIndex = 3
        Me.Label12.Text = "Indirizzi predefiniti a cui inviare le fatture:"
        '
        'dddecimali
        '
        Me.dddecimali.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.dddecimali.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.dddecimali.FormattingEnabled = True
        Me.dddecimali.Location = New System.Drawing.Point(415, 146)
        Me.dddecimali.Name = "dddecimali"
        Me.dddecimali.Size = New System.Drawing.Size(143, 21)
        Me.dddecimali.TabIndex = 31
        Me.dddecimali.Tag = "fadecimali"
        '
        'btnAvanti
        '
        Me.btnAvanti.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.btnAvanti.FlatAppearance.MouseOverBackColor = System.Drawing.Color.AliceBlue
        Me.btnAvanti.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAvanti.Location = New System.Drawing.Point(675, 484)
        Me.btnAvanti.Name = "btnAvanti"
        Me.btnAvanti.Size = New System.Drawing.Size(86, 23)
        Me.btnAvanti.TabIndex = 1
        Me.btnAvanti.Text = "&Avanti >>"
        Me.btnAvanti.UseVisualStyleBackColor = True
        '
        'btnIndietro
        '
        Me.btnIndietro.Enabled = False
        Me.btnIndietro.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.btnIndietro.FlatAppearance.MouseOverBackColor = System.Drawing.Color.AliceBlue
        Me.btnIndietro.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnIndietro.Location = New System.Drawing.Point(579, 484)
        Me.btnIndietro.Name = "btnIndietro"
        Me.btnIndietro.Size = New System.Drawing.Size(86, 23)
        Me.btnIndietro.TabIndex = 2
        Me.btnIndietro.Text = "<< &Indietro"
        Me.btnIndietro.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.Button3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.AliceBlue
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button3.Location = New System.Drawing.Point(481, 484)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(86, 23)
        Me.Button3.TabIndex = 3
        Me.Button3.Text = "&?"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'btnFine
        '
        Me.btnFine.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.btnFine.FlatAppearance.MouseOverBackColor = System.Drawing.Color.AliceBlue
        Me.btnFine.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFine.Location = New System.Drawing.Point(675, 484)
        Me.btnFine.Name = "btnFine"
        Me.btnFine.Size = New System.Drawing.Size(86, 23)
        Me.btnFine.TabIndex = 4
        Me.btnFine.Text = "&Fine"
        Me.btnFine.UseVisualStyleBackColor = True
        Me.btnFine.Visible = False
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'OpenFileDialog2
        '
        Me.OpenFileDialog2.FileName = "OpenFileDialog2"
        '
        'frmConfigurazione
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(773, 519)
        Me.Controls.Add(Me.btnFine)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.btnIndietro)
        Me.Controls.Add(Me.btnAvanti)
        Me.Controls.Add(Me.tabs)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpButton = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmConfigurazione"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Configurazione"
        Me.tabs.ResumeLayout(False)
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        CType(Me.piclogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.pnlParametriEmail.ResumeLayout(False)
        Me.pnlParametriEmail.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.grpNmail.ResumeLayout(False)
        Me.grpNmail.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
