Partial Class frmFatturaOrdinaria
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        components = New ComponentModel.Container()
        Dim ListViewItem1 As ListViewItem = New ListViewItem("Fornitore")
        Dim ListViewItem2 As ListViewItem = New ListViewItem("Cliente")
        Dim ListViewItem3 As ListViewItem = New ListViewItem("Cassa previdenziale")
        Dim ListViewItem4 As ListViewItem = New ListViewItem("Ritenuta d'acconto")
        Dim ListViewItem5 As ListViewItem = New ListViewItem("Bollo")
        Dim ListViewItem6 As ListViewItem = New ListViewItem("Dati Fattura")
        Dim ListViewItem7 As ListViewItem = New ListViewItem("Sconti/Maggiorazioni")
        Dim ListViewItem8 As ListViewItem = New ListViewItem("Metodo di pagamento")
        Dim ListViewItem9 As ListViewItem = New ListViewItem("Dati fatture collegate")
        Dim ListViewItem10 As ListViewItem = New ListViewItem("Dati della convenzione")
        Dim ListViewItem11 As ListViewItem = New ListViewItem("Dati ordini di acquisto")
        Dim ListViewItem12 As ListViewItem = New ListViewItem("Dati DDT")
        Dim ListViewItem13 As ListViewItem = New ListViewItem("Veicolo")
        Dim ListViewItem14 As ListViewItem = New ListViewItem("Causali")
        Dim ListViewItem15 As ListViewItem = New ListViewItem("Allegati")
        Dim resources As ComponentModel.ComponentResourceManager = New ComponentModel.ComponentResourceManager(GetType(frmFatturaOrdinaria))
        Dim DataGridViewCellStyle1 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Me.SplitContainer1 = New SplitContainer()
        Me.Label23 = New Label()
        Me.chkSPaggiungiIva = New CheckBox()
        Me.lblNettoInfo = New Label()
        Me.lbltotaledoc = New Label()
        Me.lblnettoapagare = New Label()
        Me.lstmoduli = New customlistview()
        Me.ColumnHeader1 = CType(New ColumnHeader(), ColumnHeader)
        Me.pnlMetodoPagamento = New Panel()
        Me.txtBeneficiario = New TextBox()
        Me.Label46 = New Label()
        Me.btnaddconto = New Button()
        Me.lblconto = New Label()
        Me.ddConto = New customcombobox()
        Me.Label26 = New Label()
        Me.ddmetodopag = New customcombobox()
        Me.Label21 = New Label()
        Me.Label20 = New Label()
        Me.Label19 = New Label()
        Me.ddcondpag = New customcombobox()
        Me.dgDettagliPagamenti = New DataGridView()
        Me.btnDettPagDel = New Button()
        Me.Button5 = New Button()
        Me.PartRitenuta1 = New partRitenutas()
        Me.PartAllegati1 = New partAllegati()
        Me.PartSconto1 = New partSconto()
        Me.PartDatiDDT1 = New partDatiDDT()
        Me.PartCausale1 = New partCausale()
        Me.PartDatiOrdineAcquisto1 = New partDatiOrdineAcquisto()
        Me.PartDatiFattureCollegate1 = New partDatiFattureCollegate()
        Me.PartConvenzione1 = New partConvenzione()
        Me.PartBollo1 = New partBollo()
        Me.PartCassaPrevidenziale1 = New partCassaPrevidenziale()
        Me.PartVeicolo1 = New partVeicolo()
        Me.pnlCedentePrestatore = New Panel()
        Me.Label29 = New Label()
        Me.TableLayoutPanel2 = New TableLayoutPanel()
        Me.Panel14 = New Panel()
        Me.cpriferimentoAmministrazione = New TextBox()
        Me.Label37 = New Label()
        Me.Panel15 = New Panel()
        Me.cpcomuneSede = New TextBox()
        Me.Label31 = New Label()
        Me.cpcapSede = New TextBox()
        Me.Label32 = New Label()
        Me.Panel16 = New Panel()
        Me.cptxtcognome = New TextBox()
        Me.Label33 = New Label()
        Me.Panel17 = New Panel()
        Me.cpPECDestinatario = New TextBox()
        Me.Label35 = New Label()
        Me.Panel18 = New Panel()
        Me.cpcodiceDestinatario = New TextBox()
        Me.Label34 = New Label()
        Me.Panel19 = New Panel()
        Me.cpnazioneSede = New customcombobox()
        Me.Label38 = New Label()
        Me.Panel20 = New Panel()
        Me.cpddregimefiscale = New customcombobox()
        Me.Label30 = New Label()
        Me.Panel21 = New Panel()
        Me.cpprovinciaSede = New customcombobox()
        Me.Label36 = New Label()
        Me.Panel22 = New Panel()
        Me.cptxtnome = New TextBox()
        Me.Label39 = New Label()
        Me.Panel23 = New Panel()
        Me.cpidCodiceDatiAnagrafici = New AutoCompleteTextBoxSample.AutoCompleteTextbox()
        Me.Label40 = New Label()
        Me.cpidPaeseDatiAnagrafici = New customcombobox()
        Me.Label41 = New Label()
        Me.Panel24 = New Panel()
        Me.cpcodiceFiscale = New AutoCompleteTextBoxSample.AutoCompleteTextbox()
        Me.Label42 = New Label()
        Me.Panel25 = New Panel()
        Me.Label43 = New Label()
        Me.cpnumeroCivicoSede = New TextBox()
        Me.Label44 = New Label()
        Me.cpindirizzoSede = New TextBox()
        Me.Panel26 = New Panel()
        Me.cptxtdenominazione = New AutoCompleteTextBoxSample.AutoCompleteTextbox()
        Me.Label45 = New Label()
        Me.pnlCliente = New Panel()
        Me.Label22 = New Label()
        Me.TableLayoutPanel1 = New TableLayoutPanel()
        Me.pnlRifAmm = New Panel()
        Me.riferimentoAmministrazione = New TextBox()
        Me.Label28 = New Label()
        Me.Panel13 = New Panel()
        Me.comuneSede = New TextBox()
        Me.Label9 = New Label()
        Me.capSede = New TextBox()
        Me.Label8 = New Label()
        Me.Panel11 = New Panel()
        Me.cognome = New TextBox()
        Me.Label5 = New Label()
        Me.pnlpecdestinatario = New Panel()
        Me.PECDestinatario = New TextBox()
        Me.Label12 = New Label()
        Me.Panel8 = New Panel()
        Me.codiceDestinatario = New TextBox()
        Me.Label13 = New Label()
        Me.Panel7 = New Panel()
        Me.provinciaSede = New customcombobox()
        Me.Label11 = New Label()
        Me.Panel6 = New Panel()
        Me.txtemailamm = New TextBox()
        Me.Label18 = New Label()
        Me.Panel5 = New Panel()
        Me.nazioneSede = New customcombobox()
        Me.Label10 = New Label()
        Me.Panel4 = New Panel()
        Me.nome = New TextBox()
        Me.Label4 = New Label()
        Me.Panel1 = New Panel()
        Me.idCodiceDatiAnagrafici = New AutoCompleteTextBoxSample.AutoCompleteTextbox()
        Me.Label24 = New Label()
        Me.btnVies = New Button()
        Me.idPaeseDatiAnagrafici = New customcombobox()
        Me.Label1 = New Label()
        Me.Panel2 = New Panel()
        Me.codiceFiscale = New AutoCompleteTextBoxSample.AutoCompleteTextbox()
        Me.Label2 = New Label()
        Me.Panel12 = New Panel()
        Me.Label6 = New Label()
        Me.numeroCivicoSede = New TextBox()
        Me.Label7 = New Label()
        Me.indirizzoSede = New TextBox()
        Me.Panel3 = New Panel()
        Me.denominazione = New AutoCompleteTextBoxSample.AutoCompleteTextbox()
        Me.Label3 = New Label()
        Me.pnlDatiFattura = New Panel()
        Me.Label27 = New Label()
        Me.dddivisa = New customcombobox()
        Me.Label25 = New Label()
        Me.dataDocumento = New DateTimePicker()
        Me.Label16 = New Label()
        Me.Label15 = New Label()
        Me.numeroDocumento = New TextBox()
        Me.Label14 = New Label()
        Me.ddtipodocumento = New customcombobox()
        Me.GroupBox1 = New GroupBox()
        Me.Label17 = New Label()
        Me.dgtotali = New DataGridView()
        Me.Button3 = New Button()
        Me.Button2 = New Button()
        Me.DataGridView1 = New DataGridView()
        Me.SqLiteCommand1 = New System.Data.SQLite.SQLiteCommand()
        Me.btnerrori = New Button()
        Me.Button1 = New Button()
        Me.btnAvanti = New Button()
        Me.bindingSource = New BindingSource(Me.components)
        Me.PartRinnovoAutomatico1 = New partRinnovoAutomatico()
        CType(Me.SplitContainer1, ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.pnlMetodoPagamento.SuspendLayout()
        CType(Me.dgDettagliPagamenti, ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlCedentePrestatore.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.Panel14.SuspendLayout()
        Me.Panel15.SuspendLayout()
        Me.Panel16.SuspendLayout()
        Me.Panel17.SuspendLayout()
        Me.Panel18.SuspendLayout()
        Me.Panel19.SuspendLayout()
        Me.Panel20.SuspendLayout()
        Me.Panel21.SuspendLayout()
        Me.Panel22.SuspendLayout()
        Me.Panel23.SuspendLayout()
        Me.Panel24.SuspendLayout()
        Me.Panel25.SuspendLayout()
        Me.Panel26.SuspendLayout()
        Me.pnlCliente.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.pnlRifAmm.SuspendLayout()
        Me.Panel13.SuspendLayout()
        Me.Panel11.SuspendLayout()
        Me.pnlpecdestinatario.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel12.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.pnlDatiFattura.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.dgtotali, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView1, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bindingSource, ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Anchor = CType((((AnchorStyles.Top Or AnchorStyles.Bottom) _
            Or AnchorStyles.Left) _
            Or AnchorStyles.Right), AnchorStyles)
        Me.SplitContainer1.Location = New Point(4, 9)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label23)
        Me.SplitContainer1.Panel1.Controls.Add(Me.chkSPaggiungiIva)
        Me.SplitContainer1.Panel1.Controls.Add(Me.lblNettoInfo)
        Me.SplitContainer1.Panel1.Controls.Add(Me.lbltotaledoc)
        Me.SplitContainer1.Panel1.Controls.Add(Me.lblnettoapagare)
        Me.SplitContainer1.Panel1.Controls.Add(Me.lstmoduli)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.pnlMetodoPagamento)
        Me.SplitContainer1.Panel2.Controls.Add(Me.PartRitenuta1)
        Me.SplitContainer1.Panel2.Controls.Add(Me.PartAllegati1)
        Me.SplitContainer1.Panel2.Controls.Add(Me.PartSconto1)
        Me.SplitContainer1.Panel2.Controls.Add(Me.PartDatiDDT1)
        Me.SplitContainer1.Panel2.Controls.Add(Me.PartCausale1)
        Me.SplitContainer1.Panel2.Controls.Add(Me.PartDatiOrdineAcquisto1)
        Me.SplitContainer1.Panel2.Controls.Add(Me.PartDatiFattureCollegate1)
        Me.SplitContainer1.Panel2.Controls.Add(Me.PartConvenzione1)
        Me.SplitContainer1.Panel2.Controls.Add(Me.PartBollo1)
        Me.SplitContainer1.Panel2.Controls.Add(Me.PartCassaPrevidenziale1)
        Me.SplitContainer1.Panel2.Controls.Add(Me.PartVeicolo1)
        Me.SplitContainer1.Panel2.Controls.Add(Me.pnlCedentePrestatore)
        Me.SplitContainer1.Panel2.Controls.Add(Me.pnlCliente)
        Me.SplitContainer1.Panel2.Controls.Add(Me.pnlDatiFattura)
        Me.SplitContainer1.Size = New Size(869, 473)
        Me.SplitContainer1.SplitterDistance = 197
        Me.SplitContainer1.TabIndex = 5
        '
        'Label23
        '
        Me.Label23.Anchor = CType((AnchorStyles.Bottom Or AnchorStyles.Left), AnchorStyles)
        Me.Label23.AutoSize = True
        Me.Label23.Font = New Font("Microsoft Sans Serif", 8.25!, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New Point(-3, 412)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New Size(115, 13)
        Me.Label23.TabIndex = 10
        Me.Label23.Text = "Totale Documento:"
        '
        'chkSPaggiungiIva
        '
        Me.chkSPaggiungiIva.Anchor = CType((AnchorStyles.Bottom Or AnchorStyles.Left), AnchorStyles)
        Me.chkSPaggiungiIva.AutoSize = True
        Me.chkSPaggiungiIva.Checked = True
        Me.chkSPaggiungiIva.CheckState = CheckState.Checked
        Me.chkSPaggiungiIva.Font = New Font("Microsoft Sans Serif", 8.0!)
        Me.chkSPaggiungiIva.Location = New Point(6, 450)
        Me.chkSPaggiungiIva.Name = "chkSPaggiungiIva"
        Me.chkSPaggiungiIva.Size = New Size(187, 17)
        Me.chkSPaggiungiIva.TabIndex = 14
        Me.chkSPaggiungiIva.Text = "Aggiungi IVA a Totale Documento"
        Me.chkSPaggiungiIva.UseVisualStyleBackColor = True
        '
        'lblNettoInfo
        '
        Me.lblNettoInfo.Anchor = CType((AnchorStyles.Bottom Or AnchorStyles.Left), AnchorStyles)
        Me.lblNettoInfo.AutoSize = True
        Me.lblNettoInfo.Location = New Point(3, 430)
        Me.lblNettoInfo.Name = "lblNettoInfo"
        Me.lblNettoInfo.Size = New Size(81, 13)
        Me.lblNettoInfo.TabIndex = 11
        Me.lblNettoInfo.Text = "Netto a pagare:"
        '
        'lbltotaledoc
        '
        Me.lbltotaledoc.Anchor = CType((AnchorStyles.Bottom Or AnchorStyles.Right), AnchorStyles)
        Me.lbltotaledoc.Font = New Font("Microsoft Sans Serif", 8.25!, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
        Me.lbltotaledoc.Location = New Point(94, 412)
        Me.lbltotaledoc.Name = "lbltotaledoc"
        Me.lbltotaledoc.Size = New Size(98, 13)
        Me.lbltotaledoc.TabIndex = 12
        Me.lbltotaledoc.Text = "€ 0,00"
        Me.lbltotaledoc.TextAlign = ContentAlignment.TopRight
        '
        'lblnettoapagare
        '
        Me.lblnettoapagare.Anchor = CType((AnchorStyles.Bottom Or AnchorStyles.Right), AnchorStyles)
        Me.lblnettoapagare.Location = New Point(94, 430)
        Me.lblnettoapagare.Name = "lblnettoapagare"
        Me.lblnettoapagare.Size = New Size(98, 13)
        Me.lblnettoapagare.TabIndex = 13
        Me.lblnettoapagare.Text = "€ 0,00"
        Me.lblnettoapagare.TextAlign = ContentAlignment.TopRight
        '
        'lstmoduli
        '
        Me.lstmoduli.Activation = ItemActivation.OneClick
        Me.lstmoduli.Anchor = CType((((AnchorStyles.Top Or AnchorStyles.Bottom) _
            Or AnchorStyles.Left) _
            Or AnchorStyles.Right), AnchorStyles)
        Me.lstmoduli.CheckBoxes = True
        Me.lstmoduli.Columns.AddRange(New ColumnHeader() {Me.ColumnHeader1})
        Me.lstmoduli.Font = New Font("Microsoft Sans Serif", 9.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Me.lstmoduli.HideSelection = False
        ListViewItem1.Checked = True
        ListViewItem1.StateImageIndex = 1
        ListViewItem1.Tag = "pnlCedentePrestatore"
        ListViewItem2.Checked = True
        ListViewItem2.StateImageIndex = 1
        ListViewItem2.Tag = "pnlCliente"
        ListViewItem3.StateImageIndex = 0
        ListViewItem3.Tag = "PartCassaPrevidenziale1"
        ListViewItem4.StateImageIndex = 0
        ListViewItem4.Tag = "PartRitenuta1"
        ListViewItem5.StateImageIndex = 0
        ListViewItem5.Tag = "PartBollo1"
        ListViewItem6.Checked = True
        ListViewItem6.StateImageIndex = 1
        ListViewItem6.Tag = "pnlDatiFattura"
        ListViewItem7.StateImageIndex = 0
        ListViewItem7.Tag = "PartSconto1"
        ListViewItem8.Checked = True
        ListViewItem8.StateImageIndex = 1
        ListViewItem8.Tag = "pnlMetodoPagamento"
        ListViewItem9.StateImageIndex = 0
        ListViewItem9.Tag = "PartDatiFattureCollegate1"
        ListViewItem10.StateImageIndex = 0
        ListViewItem10.Tag = "PartConvenzione1"
        ListViewItem11.StateImageIndex = 0
        ListViewItem11.Tag = "PartDatiOrdineAcquisto1"
        ListViewItem12.StateImageIndex = 0
        ListViewItem12.Tag = "PartDatiDDT1"
        ListViewItem13.StateImageIndex = 0
        ListViewItem13.Tag = "PartVeicolo1"
        ListViewItem14.StateImageIndex = 0
        ListViewItem14.Tag = "PartCausale1"
        ListViewItem15.StateImageIndex = 0
        ListViewItem15.Tag = "PartAllegati1"
        Me.lstmoduli.Items.AddRange(New ListViewItem() {ListViewItem1, ListViewItem2, ListViewItem3, ListViewItem4, ListViewItem5, ListViewItem6, ListViewItem7, ListViewItem8, ListViewItem9, ListViewItem10, ListViewItem11, ListViewItem12, ListViewItem13, ListViewItem14, ListViewItem15})
        Me.lstmoduli.Location = New Point(1, 1)
        Me.lstmoduli.MultiSelect = False
        Me.lstmoduli.Name = "lstmoduli"
        Me.lstmoduli.Size = New Size(193, 403)
        Me.lstmoduli.TabIndex = 6
        Me.lstmoduli.UseCompatibleStateImageBehavior = False
        Me.lstmoduli.View = View.List
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Width = 20000
        '
        'pnlMetodoPagamento
        '
        Me.pnlMetodoPagamento.Controls.Add(Me.txtBeneficiario)
        Me.pnlMetodoPagamento.Controls.Add(Me.Label46)
        Me.pnlMetodoPagamento.Controls.Add(Me.btnaddconto)
        Me.pnlMetodoPagamento.Controls.Add(Me.lblconto)
        Me.pnlMetodoPagamento.Controls.Add(Me.ddConto)
        Me.pnlMetodoPagamento.Controls.Add(Me.Label26)
        Me.pnlMetodoPagamento.Controls.Add(Me.ddmetodopag)
        Me.pnlMetodoPagamento.Controls.Add(Me.Label21)
        Me.pnlMetodoPagamento.Controls.Add(Me.Label20)
        Me.pnlMetodoPagamento.Controls.Add(Me.Label19)
        Me.pnlMetodoPagamento.Controls.Add(Me.ddcondpag)
        Me.pnlMetodoPagamento.Controls.Add(Me.dgDettagliPagamenti)
        Me.pnlMetodoPagamento.Controls.Add(Me.btnDettPagDel)
        Me.pnlMetodoPagamento.Controls.Add(Me.Button5)
        Me.pnlMetodoPagamento.Dock = DockStyle.Fill
        Me.pnlMetodoPagamento.Location = New Point(0, 0)
        Me.pnlMetodoPagamento.Name = "pnlMetodoPagamento"
        Me.pnlMetodoPagamento.Size = New Size(668, 473)
        Me.pnlMetodoPagamento.TabIndex = 13
        Me.pnlMetodoPagamento.Tag = "pnlMetodoPagamento"
        '
        'txtBeneficiario
        '
        Me.txtBeneficiario.Font = New Font("Microsoft Sans Serif", 9.0!)
        Me.txtBeneficiario.Location = New Point(25, 183)
        Me.txtBeneficiario.MaxLength = 200
        Me.txtBeneficiario.Name = "txtBeneficiario"
        Me.txtBeneficiario.Size = New Size(637, 21)
        Me.txtBeneficiario.TabIndex = 83
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Font = New Font("Microsoft Sans Serif", 9.75!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.Location = New Point(22, 163)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New Size(78, 16)
        Me.Label46.TabIndex = 82
        Me.Label46.Text = "Beneficiario"
        '
        'btnaddconto
        '
        Me.btnaddconto.Anchor = CType((AnchorStyles.Bottom Or AnchorStyles.Right), AnchorStyles)
        Me.btnaddconto.FlatAppearance.BorderColor = Color.Silver
        Me.btnaddconto.FlatAppearance.MouseOverBackColor = Color.AliceBlue
        Me.btnaddconto.FlatStyle = FlatStyle.Flat
        Me.btnaddconto.Font = New Font("Microsoft Sans Serif", 9.75!)
        Me.btnaddconto.Image = CType(resources.GetObject("btnaddconto.Image"), Image)
        Me.btnaddconto.Location = New Point(633, 120)
        Me.btnaddconto.Name = "btnaddconto"
        Me.btnaddconto.Size = New Size(29, 25)
        Me.btnaddconto.TabIndex = 81
        Me.btnaddconto.UseVisualStyleBackColor = True
        Me.btnaddconto.Visible = False
        '
        'lblconto
        '
        Me.lblconto.Anchor = CType(((AnchorStyles.Top Or AnchorStyles.Left) _
            Or AnchorStyles.Right), AnchorStyles)
        Me.lblconto.AutoSize = True
        Me.lblconto.Font = New Font("Microsoft Sans Serif", 9.75!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Me.lblconto.Location = New Point(354, 103)
        Me.lblconto.Name = "lblconto"
        Me.lblconto.Size = New Size(150, 16)
        Me.lblconto.TabIndex = 80
        Me.lblconto.Text = "Conto corrente bancario"
        Me.lblconto.Visible = False
        '
        'ddConto
        '
        Me.ddConto.Anchor = CType(((AnchorStyles.Top Or AnchorStyles.Left) _
            Or AnchorStyles.Right), AnchorStyles)
        Me.ddConto.DropDownStyle = ComboBoxStyle.DropDownList
        Me.ddConto.FlatStyle = FlatStyle.Flat
        Me.ddConto.Font = New Font("Microsoft Sans Serif", 9.0!)
        Me.ddConto.FormattingEnabled = True
        Me.ddConto.Location = New Point(357, 122)
        Me.ddConto.Name = "ddConto"
        Me.ddConto.Size = New Size(269, 23)
        Me.ddConto.TabIndex = 79
        Me.ddConto.Visible = False
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New Font("Microsoft Sans Serif", 12.0!, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New Point(0, 0)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New Size(226, 20)
        Me.Label26.TabIndex = 78
        Me.Label26.Text = "Metodo di Pagamento (2.4)"
        '
        'ddmetodopag
        '
        Me.ddmetodopag.Anchor = CType((((AnchorStyles.Top Or AnchorStyles.Bottom) _
            Or AnchorStyles.Left) _
            Or AnchorStyles.Right), AnchorStyles)
        Me.ddmetodopag.DropDownStyle = ComboBoxStyle.DropDownList
        Me.ddmetodopag.FlatStyle = FlatStyle.Flat
        Me.ddmetodopag.Font = New Font("Microsoft Sans Serif", 9.0!)
        Me.ddmetodopag.FormattingEnabled = True
        Me.ddmetodopag.Location = New Point(24, 60)
        Me.ddmetodopag.Name = "ddmetodopag"
        Me.ddmetodopag.Size = New Size(638, 23)
        Me.ddmetodopag.TabIndex = 77
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New Font("Microsoft Sans Serif", 9.75!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New Point(22, 41)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New Size(140, 16)
        Me.Label21.TabIndex = 76
        Me.Label21.Text = "Metodo di Pagamento"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New Font("Microsoft Sans Serif", 9.75!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New Point(22, 220)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New Size(134, 16)
        Me.Label20.TabIndex = 75
        Me.Label20.Text = "Dettaglio Pagamento"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New Font("Microsoft Sans Serif", 9.75!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New Point(22, 103)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New Size(156, 16)
        Me.Label19.TabIndex = 74
        Me.Label19.Text = "Condizioni di Pagamento"
        '
        'ddcondpag
        '
        Me.ddcondpag.DropDownStyle = ComboBoxStyle.DropDownList
        Me.ddcondpag.FlatStyle = FlatStyle.Flat
        Me.ddcondpag.Font = New Font("Microsoft Sans Serif", 9.0!)
        Me.ddcondpag.FormattingEnabled = True
        Me.ddcondpag.Location = New Point(25, 122)
        Me.ddcondpag.Name = "ddcondpag"
        Me.ddcondpag.Size = New Size(326, 23)
        Me.ddcondpag.TabIndex = 73
        '
        'dgDettagliPagamenti
        '
        Me.dgDettagliPagamenti.AllowUserToAddRows = False
        Me.dgDettagliPagamenti.Anchor = CType((((AnchorStyles.Top Or AnchorStyles.Bottom) _
            Or AnchorStyles.Left) _
            Or AnchorStyles.Right), AnchorStyles)
        Me.dgDettagliPagamenti.BackgroundColor = Color.AliceBlue
        Me.dgDettagliPagamenti.BorderStyle = BorderStyle.Fixed3D
        DataGridViewCellStyle1.Alignment = DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = SystemColors.Control
        DataGridViewCellStyle1.Font = New Font("Microsoft Sans Serif", 8.25!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = SystemColors.Control
        DataGridViewCellStyle1.SelectionForeColor = SystemColors.WindowText
        DataGridViewCellStyle1.WrapMode = DataGridViewTriState.[True]
        Me.dgDettagliPagamenti.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgDettagliPagamenti.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgDettagliPagamenti.Location = New Point(24, 242)
        Me.dgDettagliPagamenti.Name = "dgDettagliPagamenti"
        Me.dgDettagliPagamenti.RowHeadersWidth = 51
        Me.dgDettagliPagamenti.Size = New Size(637, 162)
        Me.dgDettagliPagamenti.TabIndex = 70
        '
        'btnDettPagDel
        '
        Me.btnDettPagDel.Anchor = CType((AnchorStyles.Bottom Or AnchorStyles.Right), AnchorStyles)
        Me.btnDettPagDel.FlatAppearance.BorderColor = Color.Silver
        Me.btnDettPagDel.FlatAppearance.MouseOverBackColor = Color.AliceBlue
        Me.btnDettPagDel.FlatStyle = FlatStyle.Flat
        Me.btnDettPagDel.Font = New Font("Microsoft Sans Serif", 9.75!)
        Me.btnDettPagDel.Image = CType(resources.GetObject("btnDettPagDel.Image"), Image)
        Me.btnDettPagDel.ImageAlign = ContentAlignment.MiddleRight
        Me.btnDettPagDel.Location = New Point(460, 410)
        Me.btnDettPagDel.Name = "btnDettPagDel"
        Me.btnDettPagDel.Size = New Size(96, 30)
        Me.btnDettPagDel.TabIndex = 72
        Me.btnDettPagDel.Text = "Elimina"
        Me.btnDettPagDel.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Anchor = CType((AnchorStyles.Bottom Or AnchorStyles.Right), AnchorStyles)
        Me.Button5.FlatAppearance.BorderColor = Color.Silver
        Me.Button5.FlatAppearance.MouseOverBackColor = Color.AliceBlue
        Me.Button5.FlatStyle = FlatStyle.Flat
        Me.Button5.Font = New Font("Microsoft Sans Serif", 9.75!)
        Me.Button5.Image = CType(resources.GetObject("Button5.Image"), Image)
        Me.Button5.ImageAlign = ContentAlignment.MiddleRight
        Me.Button5.Location = New Point(562, 410)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New Size(96, 30)
        Me.Button5.TabIndex = 71
        Me.Button5.Text = "Aggiungi"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'PartRitenuta1
        '
        Me.PartRitenuta1.Dock = DockStyle.Fill
        Me.PartRitenuta1.Location = New Point(0, 0)
        Me.PartRitenuta1.Margin = New Padding(4)
        Me.PartRitenuta1.Name = "PartRitenuta1"
        Me.PartRitenuta1.Size = New Size(668, 473)
        Me.PartRitenuta1.TabIndex = 9
        Me.PartRitenuta1.Tag = "faRitenuta"
        '
        'PartAllegati1
        '
        Me.PartAllegati1.Dock = DockStyle.Fill
        Me.PartAllegati1.Location = New Point(0, 0)
        Me.PartAllegati1.Name = "PartAllegati1"
        Me.PartAllegati1.Size = New Size(668, 473)
        Me.PartAllegati1.TabIndex = 30
        '
        'PartSconto1
        '
        Me.PartSconto1.Dock = DockStyle.Fill
        Me.PartSconto1.Location = New Point(0, 0)
        Me.PartSconto1.Margin = New Padding(4)
        Me.PartSconto1.Name = "PartSconto1"
        Me.PartSconto1.Size = New Size(668, 473)
        Me.PartSconto1.TabIndex = 82
        Me.PartSconto1.Tag = "faSconto"
        '
        'PartDatiDDT1
        '
        Me.PartDatiDDT1.Dock = DockStyle.Fill
        Me.PartDatiDDT1.Location = New Point(0, 0)
        Me.PartDatiDDT1.Margin = New Padding(4)
        Me.PartDatiDDT1.Name = "PartDatiDDT1"
        Me.PartDatiDDT1.Size = New Size(668, 473)
        Me.PartDatiDDT1.TabIndex = 7
        Me.PartDatiDDT1.Tag = "faDatiDDT"
        '
        'PartCausale1
        '
        Me.PartCausale1.BackColor = SystemColors.Control
        Me.PartCausale1.Dock = DockStyle.Fill
        Me.PartCausale1.Location = New Point(0, 0)
        Me.PartCausale1.Margin = New Padding(4)
        Me.PartCausale1.Name = "PartCausale1"
        Me.PartCausale1.Size = New Size(668, 473)
        Me.PartCausale1.TabIndex = 8
        Me.PartCausale1.Tag = "faCausale"
        '
        'PartDatiOrdineAcquisto1
        '
        Me.PartDatiOrdineAcquisto1.Dock = DockStyle.Fill
        Me.PartDatiOrdineAcquisto1.Location = New Point(0, 0)
        Me.PartDatiOrdineAcquisto1.Margin = New Padding(4)
        Me.PartDatiOrdineAcquisto1.Name = "PartDatiOrdineAcquisto1"
        Me.PartDatiOrdineAcquisto1.Size = New Size(668, 473)
        Me.PartDatiOrdineAcquisto1.TabIndex = 7
        '
        'PartDatiFattureCollegate1
        '
        Me.PartDatiFattureCollegate1.Dock = DockStyle.Fill
        Me.PartDatiFattureCollegate1.Location = New Point(0, 0)
        Me.PartDatiFattureCollegate1.Name = "PartDatiFattureCollegate1"
        Me.PartDatiFattureCollegate1.Size = New Size(668, 473)
        Me.PartDatiFattureCollegate1.TabIndex = 7
        '
        'PartConvenzione1
        '
        Me.PartConvenzione1.Dock = DockStyle.Fill
        Me.PartConvenzione1.Location = New Point(0, 0)
        Me.PartConvenzione1.Margin = New Padding(4)
        Me.PartConvenzione1.Name = "PartConvenzione1"
        Me.PartConvenzione1.Size = New Size(668, 473)
        Me.PartConvenzione1.TabIndex = 7
        Me.PartConvenzione1.Tag = "faConvenzione"
        '
        'PartBollo1
        '
        Me.PartBollo1.Dock = DockStyle.Fill
        Me.PartBollo1.Location = New Point(0, 0)
        Me.PartBollo1.Margin = New Padding(2)
        Me.PartBollo1.Name = "PartBollo1"
        Me.PartBollo1.Size = New Size(668, 473)
        Me.PartBollo1.TabIndex = 66
        Me.PartBollo1.Tag = "faBollo"
        '
        'PartCassaPrevidenziale1
        '
        Me.PartCassaPrevidenziale1.AutoSizeMode = AutoSizeMode.GrowAndShrink
        Me.PartCassaPrevidenziale1.BackColor = SystemColors.Control
        Me.PartCassaPrevidenziale1.Dock = DockStyle.Fill
        Me.PartCassaPrevidenziale1.Location = New Point(0, 0)
        Me.PartCassaPrevidenziale1.Margin = New Padding(4)
        Me.PartCassaPrevidenziale1.Name = "PartCassaPrevidenziale1"
        Me.PartCassaPrevidenziale1.Size = New Size(668, 473)
        Me.PartCassaPrevidenziale1.TabIndex = 68
        Me.PartCassaPrevidenziale1.Tag = "faCassaPrev"
        '
        'PartVeicolo1
        '
        Me.PartVeicolo1.Dock = DockStyle.Fill
        Me.PartVeicolo1.Location = New Point(0, 0)
        Me.PartVeicolo1.Margin = New Padding(4)
        Me.PartVeicolo1.MinimumSize = New Size(600, 609)
        Me.PartVeicolo1.Name = "PartVeicolo1"
        Me.PartVeicolo1.Size = New Size(668, 609)
        Me.PartVeicolo1.TabIndex = 67
        Me.PartVeicolo1.Tag = "faVeicolo"
        '
        'pnlCedentePrestatore
        '
        Me.pnlCedentePrestatore.Controls.Add(Me.Label29)
        Me.pnlCedentePrestatore.Controls.Add(Me.TableLayoutPanel2)
        Me.pnlCedentePrestatore.Dock = DockStyle.Fill
        Me.pnlCedentePrestatore.Location = New Point(0, 0)
        Me.pnlCedentePrestatore.Name = "pnlCedentePrestatore"
        Me.pnlCedentePrestatore.Size = New Size(668, 473)
        Me.pnlCedentePrestatore.TabIndex = 11
        Me.pnlCedentePrestatore.Tag = "pnlCedentePrestatore"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New Font("Microsoft Sans Serif", 12.0!, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New Point(0, 0)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New Size(124, 20)
        Me.Label29.TabIndex = 65
        Me.Label29.Text = "Fornitore (1.2)"
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.Anchor = CType(((AnchorStyles.Top Or AnchorStyles.Left) _
            Or AnchorStyles.Right), AnchorStyles)
        Me.TableLayoutPanel2.ColumnCount = 2
        Me.TableLayoutPanel2.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 51.45946!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 48.54054!))
        Me.TableLayoutPanel2.Controls.Add(Me.Panel14, 0, 7)
        Me.TableLayoutPanel2.Controls.Add(Me.Panel15, 1, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.Panel16, 1, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.Panel17, 1, 6)
        Me.TableLayoutPanel2.Controls.Add(Me.Panel18, 0, 6)
        Me.TableLayoutPanel2.Controls.Add(Me.Panel19, 0, 4)
        Me.TableLayoutPanel2.Controls.Add(Me.Panel20, 0, 4)
        Me.TableLayoutPanel2.Controls.Add(Me.Panel21, 0, 4)
        Me.TableLayoutPanel2.Controls.Add(Me.Panel22, 1, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.Panel23, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Panel24, 1, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Panel25, 0, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.Panel26, 0, 1)
        Me.TableLayoutPanel2.Location = New Point(12, 25)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 8
        Me.TableLayoutPanel2.RowStyles.Add(New RowStyle(SizeType.Absolute, 54.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New RowStyle(SizeType.Absolute, 54.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New RowStyle(SizeType.Absolute, 54.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New RowStyle(SizeType.Absolute, 54.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New RowStyle(SizeType.Absolute, 54.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New RowStyle(SizeType.Absolute, 54.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New RowStyle(SizeType.Absolute, 54.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New RowStyle(SizeType.Absolute, 54.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New RowStyle(SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel2.Size = New Size(646, 437)
        Me.TableLayoutPanel2.TabIndex = 33
        '
        'Panel14
        '
        Me.Panel14.Controls.Add(Me.cpriferimentoAmministrazione)
        Me.Panel14.Controls.Add(Me.Label37)
        Me.Panel14.Dock = DockStyle.Fill
        Me.Panel14.Location = New Point(3, 381)
        Me.Panel14.Name = "Panel14"
        Me.Panel14.Size = New Size(326, 53)
        Me.Panel14.TabIndex = 12
        '
        'cpriferimentoAmministrazione
        '
        Me.cpriferimentoAmministrazione.Anchor = CType(((AnchorStyles.Top Or AnchorStyles.Left) _
            Or AnchorStyles.Right), AnchorStyles)
        Me.cpriferimentoAmministrazione.CharacterCasing = CharacterCasing.Upper
        Me.cpriferimentoAmministrazione.Font = New Font("Microsoft Sans Serif", 9.75!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Me.cpriferimentoAmministrazione.Location = New Point(2, 25)
        Me.cpriferimentoAmministrazione.Name = "cpriferimentoAmministrazione"
        Me.cpriferimentoAmministrazione.Size = New Size(321, 22)
        Me.cpriferimentoAmministrazione.TabIndex = 28
        '
        'Label37
        '
        Me.Label37.Anchor = CType(((AnchorStyles.Top Or AnchorStyles.Left) _
            Or AnchorStyles.Right), AnchorStyles)
        Me.Label37.AutoSize = True
        Me.Label37.Font = New Font("Microsoft Sans Serif", 9.75!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New Point(2, 6)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New Size(176, 16)
        Me.Label37.TabIndex = 29
        Me.Label37.Text = "Riferimento Amministrazione"
        '
        'Panel15
        '
        Me.Panel15.Controls.Add(Me.cpcomuneSede)
        Me.Panel15.Controls.Add(Me.Label31)
        Me.Panel15.Controls.Add(Me.cpcapSede)
        Me.Panel15.Controls.Add(Me.Label32)
        Me.Panel15.Dock = DockStyle.Fill
        Me.Panel15.Location = New Point(3, 219)
        Me.Panel15.Name = "Panel15"
        Me.Panel15.Size = New Size(326, 48)
        Me.Panel15.TabIndex = 6
        '
        'cpcomuneSede
        '
        Me.cpcomuneSede.Anchor = CType(((AnchorStyles.Top Or AnchorStyles.Left) _
            Or AnchorStyles.Right), AnchorStyles)
        Me.cpcomuneSede.Font = New Font("Microsoft Sans Serif", 9.75!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Me.cpcomuneSede.Location = New Point(113, 24)
        Me.cpcomuneSede.Name = "cpcomuneSede"
        Me.cpcomuneSede.Size = New Size(210, 22)
        Me.cpcomuneSede.TabIndex = 8
        '
        'Label31
        '
        Me.Label31.Anchor = CType(((AnchorStyles.Top Or AnchorStyles.Left) _
            Or AnchorStyles.Right), AnchorStyles)
        Me.Label31.AutoSize = True
        Me.Label31.Font = New Font("Microsoft Sans Serif", 9.75!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New Point(109, 5)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New Size(57, 16)
        Me.Label31.TabIndex = 22
        Me.Label31.Text = "Comune"
        '
        'cpcapSede
        '
        Me.cpcapSede.Font = New Font("Microsoft Sans Serif", 9.75!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Me.cpcapSede.Location = New Point(6, 24)
        Me.cpcapSede.Name = "cpcapSede"
        Me.cpcapSede.Size = New Size(100, 22)
        Me.cpcapSede.TabIndex = 7
        '
        'Label32
        '
        Me.Label32.Anchor = CType(((AnchorStyles.Top Or AnchorStyles.Left) _
            Or AnchorStyles.Right), AnchorStyles)
        Me.Label32.AutoSize = True
        Me.Label32.Font = New Font("Microsoft Sans Serif", 9.75!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New Point(3, 5)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New Size(34, 16)
        Me.Label32.TabIndex = 20
        Me.Label32.Text = "CAP"
        '
        'Panel16
        '
        Me.Panel16.Controls.Add(Me.cptxtcognome)
        Me.Panel16.Controls.Add(Me.Label33)
        Me.Panel16.Dock = DockStyle.Fill
        Me.Panel16.Location = New Point(335, 111)
        Me.Panel16.Name = "Panel16"
        Me.Panel16.Size = New Size(308, 48)
        Me.Panel16.TabIndex = 4
        '
        'cptxtcognome
        '
        Me.cptxtcognome.Anchor = CType(((AnchorStyles.Top Or AnchorStyles.Left) _
            Or AnchorStyles.Right), AnchorStyles)
        Me.cptxtcognome.Font = New Font("Microsoft Sans Serif", 9.75!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Me.cptxtcognome.Location = New Point(4, 24)
        Me.cptxtcognome.Name = "cptxtcognome"
        Me.cptxtcognome.Size = New Size(300, 22)
        Me.cptxtcognome.TabIndex = 5
        '
        'Label33
        '
        Me.Label33.Anchor = CType(((AnchorStyles.Top Or AnchorStyles.Left) _
            Or AnchorStyles.Right), AnchorStyles)
        Me.Label33.AutoSize = True
        Me.Label33.Font = New Font("Microsoft Sans Serif", 9.75!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New Point(3, 5)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New Size(66, 16)
        Me.Label33.TabIndex = 12
        Me.Label33.Text = "Cognome"
        '
        'Panel17
        '
        Me.Panel17.Controls.Add(Me.cpPECDestinatario)
        Me.Panel17.Controls.Add(Me.Label35)
        Me.Panel17.Dock = DockStyle.Fill
        Me.Panel17.Location = New Point(335, 327)
        Me.Panel17.Name = "Panel17"
        Me.Panel17.Size = New Size(308, 48)
        Me.Panel17.TabIndex = 11
        '
        'cpPECDestinatario
        '
        Me.cpPECDestinatario.Anchor = CType(((AnchorStyles.Top Or AnchorStyles.Left) _
            Or AnchorStyles.Right), AnchorStyles)
        Me.cpPECDestinatario.Font = New Font("Microsoft Sans Serif", 9.75!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Me.cpPECDestinatario.Location = New Point(4, 23)
        Me.cpPECDestinatario.Name = "cpPECDestinatario"
        Me.cpPECDestinatario.Size = New Size(300, 22)
        Me.cpPECDestinatario.TabIndex = 30
        '
        'Label35
        '
        Me.Label35.Anchor = CType(((AnchorStyles.Top Or AnchorStyles.Left) _
            Or AnchorStyles.Right), AnchorStyles)
        Me.Label35.AutoSize = True
        Me.Label35.Font = New Font("Microsoft Sans Serif", 9.75!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New Point(3, 4)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New Size(109, 16)
        Me.Label35.TabIndex = 31
        Me.Label35.Text = "PEC Destinatario"
        '
        'Panel18
        '
        Me.Panel18.Controls.Add(Me.cpcodiceDestinatario)
        Me.Panel18.Controls.Add(Me.Label34)
        Me.Panel18.Dock = DockStyle.Fill
        Me.Panel18.Location = New Point(3, 327)
        Me.Panel18.Name = "Panel18"
        Me.Panel18.Size = New Size(326, 48)
        Me.Panel18.TabIndex = 10
        '
        'cpcodiceDestinatario
        '
        Me.cpcodiceDestinatario.Anchor = CType(((AnchorStyles.Top Or AnchorStyles.Left) _
            Or AnchorStyles.Right), AnchorStyles)
        Me.cpcodiceDestinatario.CharacterCasing = CharacterCasing.Upper
        Me.cpcodiceDestinatario.Font = New Font("Microsoft Sans Serif", 9.75!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Me.cpcodiceDestinatario.Location = New Point(2, 23)
        Me.cpcodiceDestinatario.Name = "cpcodiceDestinatario"
        Me.cpcodiceDestinatario.Size = New Size(321, 22)
        Me.cpcodiceDestinatario.TabIndex = 28
        '
        'Label34
        '
        Me.Label34.Anchor = CType(((AnchorStyles.Top Or AnchorStyles.Left) _
            Or AnchorStyles.Right), AnchorStyles)
        Me.Label34.AutoSize = True
        Me.Label34.Font = New Font("Microsoft Sans Serif", 9.75!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New Point(2, 4)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New Size(125, 16)
        Me.Label34.TabIndex = 29
        Me.Label34.Text = "Codice Destinatario"
        '
        'Panel19
        '
        Me.Panel19.Controls.Add(Me.cpnazioneSede)
        Me.Panel19.Controls.Add(Me.Label38)
        Me.Panel19.Dock = DockStyle.Fill
        Me.Panel19.Location = New Point(3, 273)
        Me.Panel19.Name = "Panel19"
        Me.Panel19.Size = New Size(326, 48)
        Me.Panel19.TabIndex = 7
        '
        'cpnazioneSede
        '
        Me.cpnazioneSede.Anchor = CType(((AnchorStyles.Top Or AnchorStyles.Left) _
            Or AnchorStyles.Right), AnchorStyles)
        Me.cpnazioneSede.DropDownStyle = ComboBoxStyle.DropDownList
        Me.cpnazioneSede.FlatStyle = FlatStyle.Flat
        Me.cpnazioneSede.Font = New Font("Microsoft Sans Serif", 9.0!)
        Me.cpnazioneSede.FormattingEnabled = True
        Me.cpnazioneSede.Location = New Point(6, 23)
        Me.cpnazioneSede.Margin = New Padding(2)
        Me.cpnazioneSede.Name = "cpnazioneSede"
        Me.cpnazioneSede.Size = New Size(318, 23)
        Me.cpnazioneSede.TabIndex = 66
        '
        'Label38
        '
        Me.Label38.Anchor = CType(((AnchorStyles.Top Or AnchorStyles.Left) _
            Or AnchorStyles.Right), AnchorStyles)
        Me.Label38.AutoSize = True
        Me.Label38.Font = New Font("Microsoft Sans Serif", 9.75!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New Point(6, 5)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New Size(57, 16)
        Me.Label38.TabIndex = 26
        Me.Label38.Text = "Nazione"
        '
        'Panel20
        '
        Me.Panel20.Controls.Add(Me.cpddregimefiscale)
        Me.Panel20.Controls.Add(Me.Label30)
        Me.Panel20.Dock = DockStyle.Fill
        Me.Panel20.Location = New Point(335, 273)
        Me.Panel20.Name = "Panel20"
        Me.Panel20.Size = New Size(308, 48)
        Me.Panel20.TabIndex = 8
        '
        'cpddregimefiscale
        '
        Me.cpddregimefiscale.Anchor = CType(((AnchorStyles.Top Or AnchorStyles.Left) _
            Or AnchorStyles.Right), AnchorStyles)
        Me.cpddregimefiscale.DropDownStyle = ComboBoxStyle.DropDownList
        Me.cpddregimefiscale.FlatStyle = FlatStyle.Flat
        Me.cpddregimefiscale.Font = New Font("Microsoft Sans Serif", 8.830189!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Me.cpddregimefiscale.FormattingEnabled = True
        Me.cpddregimefiscale.Location = New Point(6, 23)
        Me.cpddregimefiscale.Name = "cpddregimefiscale"
        Me.cpddregimefiscale.Size = New Size(294, 23)
        Me.cpddregimefiscale.TabIndex = 53
        Me.cpddregimefiscale.Tag = "CPregimefiscale"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New Font("Microsoft Sans Serif", 10.18868!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New Point(5, 5)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New Size(104, 17)
        Me.Label30.TabIndex = 54
        Me.Label30.Text = "Regime Fiscale"
        '
        'Panel21
        '
        Me.Panel21.Controls.Add(Me.cpprovinciaSede)
        Me.Panel21.Controls.Add(Me.Label36)
        Me.Panel21.Dock = DockStyle.Fill
        Me.Panel21.Location = New Point(335, 219)
        Me.Panel21.Name = "Panel21"
        Me.Panel21.Size = New Size(308, 48)
        Me.Panel21.TabIndex = 9
        '
        'cpprovinciaSede
        '
        Me.cpprovinciaSede.Anchor = CType(((AnchorStyles.Top Or AnchorStyles.Left) _
            Or AnchorStyles.Right), AnchorStyles)
        Me.cpprovinciaSede.DropDownStyle = ComboBoxStyle.DropDownList
        Me.cpprovinciaSede.FlatStyle = FlatStyle.Flat
        Me.cpprovinciaSede.Font = New Font("Microsoft Sans Serif", 9.0!)
        Me.cpprovinciaSede.FormattingEnabled = True
        Me.cpprovinciaSede.Location = New Point(6, 21)
        Me.cpprovinciaSede.Name = "cpprovinciaSede"
        Me.cpprovinciaSede.Size = New Size(294, 23)
        Me.cpprovinciaSede.TabIndex = 25
        '
        'Label36
        '
        Me.Label36.Anchor = CType(((AnchorStyles.Top Or AnchorStyles.Left) _
            Or AnchorStyles.Right), AnchorStyles)
        Me.Label36.AutoSize = True
        Me.Label36.Font = New Font("Microsoft Sans Serif", 9.75!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New Point(5, 4)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New Size(63, 16)
        Me.Label36.TabIndex = 26
        Me.Label36.Text = "Provincia"
        '
        'Panel22
        '
        Me.Panel22.Controls.Add(Me.cptxtnome)
        Me.Panel22.Controls.Add(Me.Label39)
        Me.Panel22.Dock = DockStyle.Fill
        Me.Panel22.Location = New Point(3, 111)
        Me.Panel22.Name = "Panel22"
        Me.Panel22.Size = New Size(326, 48)
        Me.Panel22.TabIndex = 3
        '
        'cptxtnome
        '
        Me.cptxtnome.Anchor = CType(((AnchorStyles.Top Or AnchorStyles.Left) _
            Or AnchorStyles.Right), AnchorStyles)
        Me.cptxtnome.Font = New Font("Microsoft Sans Serif", 9.75!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Me.cptxtnome.Location = New Point(6, 24)
        Me.cptxtnome.Name = "cptxtnome"
        Me.cptxtnome.Size = New Size(318, 22)
        Me.cptxtnome.TabIndex = 4
        '
        'Label39
        '
        Me.Label39.Anchor = CType(((AnchorStyles.Top Or AnchorStyles.Left) _
            Or AnchorStyles.Right), AnchorStyles)
        Me.Label39.AutoSize = True
        Me.Label39.Font = New Font("Microsoft Sans Serif", 9.75!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New Point(3, 5)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New Size(44, 16)
        Me.Label39.TabIndex = 8
        Me.Label39.Text = "Nome"
        '
        'Panel23
        '
        Me.Panel23.Controls.Add(Me.cpidCodiceDatiAnagrafici)
        Me.Panel23.Controls.Add(Me.Label40)
        Me.Panel23.Controls.Add(Me.cpidPaeseDatiAnagrafici)
        Me.Panel23.Controls.Add(Me.Label41)
        Me.Panel23.Dock = DockStyle.Fill
        Me.Panel23.Location = New Point(3, 3)
        Me.Panel23.Name = "Panel23"
        Me.Panel23.Size = New Size(326, 48)
        Me.Panel23.TabIndex = 0
        '
        'cpidCodiceDatiAnagrafici
        '
        Me.cpidCodiceDatiAnagrafici.Anchor = CType(((AnchorStyles.Top Or AnchorStyles.Left) _
            Or AnchorStyles.Right), AnchorStyles)
        Me.cpidCodiceDatiAnagrafici.AutoCompleteList = CType(resources.GetObject("cpidCodiceDatiAnagrafici.AutoCompleteList"), List(Of String))
        Me.cpidCodiceDatiAnagrafici.CaseSensitive = False
        Me.cpidCodiceDatiAnagrafici.Font = New Font("Microsoft Sans Serif", 9.75!)
        Me.cpidCodiceDatiAnagrafici.Location = New Point(134, 20)
        Me.cpidCodiceDatiAnagrafici.MinTypedCharacters = 2
        Me.cpidCodiceDatiAnagrafici.Name = "cpidCodiceDatiAnagrafici"
        Me.cpidCodiceDatiAnagrafici.SelectedIndex = -1
        Me.cpidCodiceDatiAnagrafici.Size = New Size(188, 22)
        Me.cpidCodiceDatiAnagrafici.TabIndex = 35
        '
        'Label40
        '
        Me.Label40.Anchor = CType(((AnchorStyles.Top Or AnchorStyles.Left) _
            Or AnchorStyles.Right), AnchorStyles)
        Me.Label40.AutoSize = True
        Me.Label40.Font = New Font("Microsoft Sans Serif", 9.75!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.Location = New Point(5, 2)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New Size(109, 16)
        Me.Label40.TabIndex = 34
        Me.Label40.Text = "Paese Partita Iva"
        '
        'cpidPaeseDatiAnagrafici
        '
        Me.cpidPaeseDatiAnagrafici.DropDownStyle = ComboBoxStyle.DropDownList
        Me.cpidPaeseDatiAnagrafici.FlatStyle = FlatStyle.Flat
        Me.cpidPaeseDatiAnagrafici.Font = New Font("Microsoft Sans Serif", 9.0!)
        Me.cpidPaeseDatiAnagrafici.FormattingEnabled = True
        Me.cpidPaeseDatiAnagrafici.Location = New Point(6, 20)
        Me.cpidPaeseDatiAnagrafici.Margin = New Padding(2)
        Me.cpidPaeseDatiAnagrafici.Name = "cpidPaeseDatiAnagrafici"
        Me.cpidPaeseDatiAnagrafici.Size = New Size(122, 23)
        Me.cpidPaeseDatiAnagrafici.TabIndex = 31
        '
        'Label41
        '
        Me.Label41.Anchor = CType(((AnchorStyles.Top Or AnchorStyles.Left) _
            Or AnchorStyles.Right), AnchorStyles)
        Me.Label41.AutoSize = True
        Me.Label41.Font = New Font("Microsoft Sans Serif", 9.75!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.Location = New Point(132, 0)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New Size(69, 16)
        Me.Label41.TabIndex = 30
        Me.Label41.Text = "Partita IVA"
        '
        'Panel24
        '
        Me.Panel24.Controls.Add(Me.cpcodiceFiscale)
        Me.Panel24.Controls.Add(Me.Label42)
        Me.Panel24.Dock = DockStyle.Fill
        Me.Panel24.Location = New Point(335, 3)
        Me.Panel24.Name = "Panel24"
        Me.Panel24.Size = New Size(308, 48)
        Me.Panel24.TabIndex = 1
        '
        'cpcodiceFiscale
        '
        Me.cpcodiceFiscale.Anchor = CType(((AnchorStyles.Top Or AnchorStyles.Left) _
            Or AnchorStyles.Right), AnchorStyles)
        Me.cpcodiceFiscale.AutoCompleteList = CType(resources.GetObject("cpcodiceFiscale.AutoCompleteList"), List(Of String))
        Me.cpcodiceFiscale.CaseSensitive = False
        Me.cpcodiceFiscale.CharacterCasing = CharacterCasing.Upper
        Me.cpcodiceFiscale.Font = New Font("Microsoft Sans Serif", 9.75!)
        Me.cpcodiceFiscale.Location = New Point(6, 21)
        Me.cpcodiceFiscale.MinTypedCharacters = 2
        Me.cpcodiceFiscale.Name = "cpcodiceFiscale"
        Me.cpcodiceFiscale.SelectedIndex = -1
        Me.cpcodiceFiscale.Size = New Size(294, 22)
        Me.cpcodiceFiscale.TabIndex = 7
        '
        'Label42
        '
        Me.Label42.Anchor = CType(((AnchorStyles.Top Or AnchorStyles.Left) _
            Or AnchorStyles.Right), AnchorStyles)
        Me.Label42.AutoSize = True
        Me.Label42.Font = New Font("Microsoft Sans Serif", 9.75!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.Location = New Point(3, 1)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New Size(100, 16)
        Me.Label42.TabIndex = 6
        Me.Label42.Text = "Codice Fiscale:"
        '
        'Panel25
        '
        Me.TableLayoutPanel2.SetColumnSpan(Me.Panel25, 2)
        Me.Panel25.Controls.Add(Me.Label43)
        Me.Panel25.Controls.Add(Me.cpnumeroCivicoSede)
        Me.Panel25.Controls.Add(Me.Label44)
        Me.Panel25.Controls.Add(Me.cpindirizzoSede)
        Me.Panel25.Dock = DockStyle.Fill
        Me.Panel25.Location = New Point(3, 165)
        Me.Panel25.Name = "Panel25"
        Me.Panel25.Size = New Size(640, 48)
        Me.Panel25.TabIndex = 5
        '
        'Label43
        '
        Me.Label43.Anchor = CType(((AnchorStyles.Top Or AnchorStyles.Left) _
            Or AnchorStyles.Right), AnchorStyles)
        Me.Label43.AutoSize = True
        Me.Label43.Font = New Font("Microsoft Sans Serif", 9.75!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.Location = New Point(3, 5)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New Size(55, 16)
        Me.Label43.TabIndex = 18
        Me.Label43.Text = "Indirizzo"
        '
        'cpnumeroCivicoSede
        '
        Me.cpnumeroCivicoSede.Anchor = CType((AnchorStyles.Top Or AnchorStyles.Right), AnchorStyles)
        Me.cpnumeroCivicoSede.Font = New Font("Microsoft Sans Serif", 9.75!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Me.cpnumeroCivicoSede.Location = New Point(464, 24)
        Me.cpnumeroCivicoSede.Name = "cpnumeroCivicoSede"
        Me.cpnumeroCivicoSede.Size = New Size(174, 22)
        Me.cpnumeroCivicoSede.TabIndex = 17
        '
        'Label44
        '
        Me.Label44.Anchor = CType((AnchorStyles.Top Or AnchorStyles.Right), AnchorStyles)
        Me.Label44.AutoSize = True
        Me.Label44.Font = New Font("Microsoft Sans Serif", 9.75!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.Location = New Point(460, 5)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New Size(95, 16)
        Me.Label44.TabIndex = 16
        Me.Label44.Text = "Numero Civico"
        '
        'cpindirizzoSede
        '
        Me.cpindirizzoSede.Anchor = CType(((AnchorStyles.Top Or AnchorStyles.Left) _
            Or AnchorStyles.Right), AnchorStyles)
        Me.cpindirizzoSede.Font = New Font("Microsoft Sans Serif", 9.75!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Me.cpindirizzoSede.Location = New Point(6, 24)
        Me.cpindirizzoSede.Name = "cpindirizzoSede"
        Me.cpindirizzoSede.Size = New Size(450, 22)
        Me.cpindirizzoSede.TabIndex = 6
        '
        'Panel26
        '
        Me.TableLayoutPanel2.SetColumnSpan(Me.Panel26, 2)
        Me.Panel26.Controls.Add(Me.cptxtdenominazione)
        Me.Panel26.Controls.Add(Me.Label45)
        Me.Panel26.Dock = DockStyle.Fill
        Me.Panel26.Location = New Point(3, 57)
        Me.Panel26.Name = "Panel26"
        Me.Panel26.Size = New Size(640, 48)
        Me.Panel26.TabIndex = 2
        '
        'cptxtdenominazione
        '
        Me.cptxtdenominazione.Anchor = CType(((AnchorStyles.Top Or AnchorStyles.Left) _
            Or AnchorStyles.Right), AnchorStyles)
        Me.cptxtdenominazione.AutoCompleteList = CType(resources.GetObject("cptxtdenominazione.AutoCompleteList"), List(Of String))
        Me.cptxtdenominazione.CaseSensitive = False
        Me.cptxtdenominazione.Font = New Font("Microsoft Sans Serif", 9.75!)
        Me.cptxtdenominazione.Location = New Point(6, 24)
        Me.cptxtdenominazione.MinTypedCharacters = 2
        Me.cptxtdenominazione.Name = "cptxtdenominazione"
        Me.cptxtdenominazione.SelectedIndex = -1
        Me.cptxtdenominazione.Size = New Size(626, 22)
        Me.cptxtdenominazione.TabIndex = 9
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Font = New Font("Microsoft Sans Serif", 9.75!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.Location = New Point(3, 5)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New Size(108, 16)
        Me.Label45.TabIndex = 8
        Me.Label45.Text = "Ragione Sociale"
        '
        'pnlCliente
        '
        Me.pnlCliente.Controls.Add(Me.Label22)
        Me.pnlCliente.Controls.Add(Me.TableLayoutPanel1)
        Me.pnlCliente.Dock = DockStyle.Fill
        Me.pnlCliente.Location = New Point(0, 0)
        Me.pnlCliente.Name = "pnlCliente"
        Me.pnlCliente.Size = New Size(668, 473)
        Me.pnlCliente.TabIndex = 10
        Me.pnlCliente.Tag = "pnlCliente"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New Font("Microsoft Sans Serif", 12.0!, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New Point(0, 0)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New Size(107, 20)
        Me.Label22.TabIndex = 65
        Me.Label22.Text = "Cliente (1.4)"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType(((AnchorStyles.Top Or AnchorStyles.Left) _
            Or AnchorStyles.Right), AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 51.45946!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 48.54054!))
        Me.TableLayoutPanel1.Controls.Add(Me.pnlRifAmm, 0, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel13, 1, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel11, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.pnlpecdestinatario, 1, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel8, 0, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel7, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel6, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel5, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel4, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel2, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel12, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel3, 0, 1)
        Me.TableLayoutPanel1.Location = New Point(12, 25)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 8
        Me.TableLayoutPanel1.RowStyles.Add(New RowStyle(SizeType.Absolute, 54.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New RowStyle(SizeType.Absolute, 54.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New RowStyle(SizeType.Absolute, 54.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New RowStyle(SizeType.Absolute, 54.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New RowStyle(SizeType.Absolute, 54.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New RowStyle(SizeType.Absolute, 54.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New RowStyle(SizeType.Absolute, 54.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New RowStyle(SizeType.Absolute, 54.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New RowStyle(SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.Size = New Size(646, 437)
        Me.TableLayoutPanel1.TabIndex = 33
        '
        'pnlRifAmm
        '
        Me.pnlRifAmm.Controls.Add(Me.riferimentoAmministrazione)
        Me.pnlRifAmm.Controls.Add(Me.Label28)
        Me.pnlRifAmm.Dock = DockStyle.Fill
        Me.pnlRifAmm.Location = New Point(3, 381)
        Me.pnlRifAmm.Name = "pnlRifAmm"
        Me.pnlRifAmm.Size = New Size(326, 53)
        Me.pnlRifAmm.TabIndex = 12
        '
        'riferimentoAmministrazione
        '
        Me.riferimentoAmministrazione.Anchor = CType(((AnchorStyles.Top Or AnchorStyles.Left) _
            Or AnchorStyles.Right), AnchorStyles)
        Me.riferimentoAmministrazione.CharacterCasing = CharacterCasing.Upper
        Me.riferimentoAmministrazione.Font = New Font("Microsoft Sans Serif", 9.75!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Me.riferimentoAmministrazione.Location = New Point(3, 24)
        Me.riferimentoAmministrazione.Name = "riferimentoAmministrazione"
        Me.riferimentoAmministrazione.Size = New Size(321, 22)
        Me.riferimentoAmministrazione.TabIndex = 12
        '
        'Label28
        '
        Me.Label28.Anchor = CType(((AnchorStyles.Top Or AnchorStyles.Left) _
            Or AnchorStyles.Right), AnchorStyles)
        Me.Label28.AutoSize = True
        Me.Label28.Font = New Font("Microsoft Sans Serif", 9.75!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New Point(3, 5)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New Size(176, 16)
        Me.Label28.TabIndex = 27
        Me.Label28.Text = "Riferimento Amministrazione"
        '
        'Panel13
        '
        Me.Panel13.Controls.Add(Me.comuneSede)
        Me.Panel13.Controls.Add(Me.Label9)
        Me.Panel13.Controls.Add(Me.capSede)
        Me.Panel13.Controls.Add(Me.Label8)
        Me.Panel13.Dock = DockStyle.Fill
        Me.Panel13.Location = New Point(3, 219)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New Size(326, 48)
        Me.Panel13.TabIndex = 6
        '
        'comuneSede
        '
        Me.comuneSede.Anchor = CType(((AnchorStyles.Top Or AnchorStyles.Left) _
            Or AnchorStyles.Right), AnchorStyles)
        Me.comuneSede.Font = New Font("Microsoft Sans Serif", 9.75!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Me.comuneSede.Location = New Point(113, 24)
        Me.comuneSede.Name = "comuneSede"
        Me.comuneSede.Size = New Size(210, 22)
        Me.comuneSede.TabIndex = 8
        '
        'Label9
        '
        Me.Label9.Anchor = CType(((AnchorStyles.Top Or AnchorStyles.Left) _
            Or AnchorStyles.Right), AnchorStyles)
        Me.Label9.AutoSize = True
        Me.Label9.Font = New Font("Microsoft Sans Serif", 9.75!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New Point(109, 5)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New Size(57, 16)
        Me.Label9.TabIndex = 22
        Me.Label9.Text = "Comune"
        '
        'capSede
        '
        Me.capSede.Font = New Font("Microsoft Sans Serif", 9.75!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Me.capSede.Location = New Point(6, 24)
        Me.capSede.Name = "capSede"
        Me.capSede.Size = New Size(100, 22)
        Me.capSede.TabIndex = 7
        '
        'Label8
        '
        Me.Label8.Anchor = CType(((AnchorStyles.Top Or AnchorStyles.Left) _
            Or AnchorStyles.Right), AnchorStyles)
        Me.Label8.AutoSize = True
        Me.Label8.Font = New Font("Microsoft Sans Serif", 9.75!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New Point(3, 5)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New Size(34, 16)
        Me.Label8.TabIndex = 20
        Me.Label8.Text = "CAP"
        '
        'Panel11
        '
        Me.Panel11.Controls.Add(Me.cognome)
        Me.Panel11.Controls.Add(Me.Label5)
        Me.Panel11.Dock = DockStyle.Fill
        Me.Panel11.Location = New Point(335, 111)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New Size(308, 48)
        Me.Panel11.TabIndex = 4
        '
        'cognome
        '
        Me.cognome.Anchor = CType(((AnchorStyles.Top Or AnchorStyles.Left) _
            Or AnchorStyles.Right), AnchorStyles)
        Me.cognome.Font = New Font("Microsoft Sans Serif", 9.75!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Me.cognome.Location = New Point(4, 24)
        Me.cognome.Name = "cognome"
        Me.cognome.Size = New Size(300, 22)
        Me.cognome.TabIndex = 5
        '
        'Label5
        '
        Me.Label5.Anchor = CType(((AnchorStyles.Top Or AnchorStyles.Left) _
            Or AnchorStyles.Right), AnchorStyles)
        Me.Label5.AutoSize = True
        Me.Label5.Font = New Font("Microsoft Sans Serif", 9.75!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New Point(3, 5)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New Size(66, 16)
        Me.Label5.TabIndex = 12
        Me.Label5.Text = "Cognome"
        '
        'pnlpecdestinatario
        '
        Me.pnlpecdestinatario.Controls.Add(Me.PECDestinatario)
        Me.pnlpecdestinatario.Controls.Add(Me.Label12)
        Me.pnlpecdestinatario.Dock = DockStyle.Fill
        Me.pnlpecdestinatario.Location = New Point(335, 327)
        Me.pnlpecdestinatario.Name = "pnlpecdestinatario"
        Me.pnlpecdestinatario.Size = New Size(308, 48)
        Me.pnlpecdestinatario.TabIndex = 11
        '
        'PECDestinatario
        '
        Me.PECDestinatario.Anchor = CType(((AnchorStyles.Top Or AnchorStyles.Left) _
            Or AnchorStyles.Right), AnchorStyles)
        Me.PECDestinatario.Font = New Font("Microsoft Sans Serif", 9.75!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Me.PECDestinatario.Location = New Point(4, 24)
        Me.PECDestinatario.Name = "PECDestinatario"
        Me.PECDestinatario.Size = New Size(300, 22)
        Me.PECDestinatario.TabIndex = 13
        '
        'Label12
        '
        Me.Label12.Anchor = CType(((AnchorStyles.Top Or AnchorStyles.Left) _
            Or AnchorStyles.Right), AnchorStyles)
        Me.Label12.AutoSize = True
        Me.Label12.Font = New Font("Microsoft Sans Serif", 9.75!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New Point(3, 5)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New Size(109, 16)
        Me.Label12.TabIndex = 29
        Me.Label12.Text = "PEC Destinatario"
        '
        'Panel8
        '
        Me.Panel8.Controls.Add(Me.codiceDestinatario)
        Me.Panel8.Controls.Add(Me.Label13)
        Me.Panel8.Dock = DockStyle.Fill
        Me.Panel8.Location = New Point(3, 327)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New Size(326, 48)
        Me.Panel8.TabIndex = 10
        '
        'codiceDestinatario
        '
        Me.codiceDestinatario.Anchor = CType(((AnchorStyles.Top Or AnchorStyles.Left) _
            Or AnchorStyles.Right), AnchorStyles)
        Me.codiceDestinatario.CharacterCasing = CharacterCasing.Upper
        Me.codiceDestinatario.Font = New Font("Microsoft Sans Serif", 9.75!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Me.codiceDestinatario.Location = New Point(3, 24)
        Me.codiceDestinatario.Name = "codiceDestinatario"
        Me.codiceDestinatario.Size = New Size(321, 22)
        Me.codiceDestinatario.TabIndex = 12
        '
        'Label13
        '
        Me.Label13.Anchor = CType(((AnchorStyles.Top Or AnchorStyles.Left) _
            Or AnchorStyles.Right), AnchorStyles)
        Me.Label13.AutoSize = True
        Me.Label13.Font = New Font("Microsoft Sans Serif", 9.75!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New Point(3, 5)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New Size(125, 16)
        Me.Label13.TabIndex = 27
        Me.Label13.Text = "Codice Destinatario"
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.provinciaSede)
        Me.Panel7.Controls.Add(Me.Label11)
        Me.Panel7.Dock = DockStyle.Fill
        Me.Panel7.Location = New Point(3, 273)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New Size(326, 48)
        Me.Panel7.TabIndex = 7
        '
        'provinciaSede
        '
        Me.provinciaSede.Anchor = CType(((AnchorStyles.Top Or AnchorStyles.Left) _
            Or AnchorStyles.Right), AnchorStyles)
        Me.provinciaSede.DropDownStyle = ComboBoxStyle.DropDownList
        Me.provinciaSede.FlatStyle = FlatStyle.Flat
        Me.provinciaSede.Font = New Font("Microsoft Sans Serif", 9.0!)
        Me.provinciaSede.FormattingEnabled = True
        Me.provinciaSede.Location = New Point(4, 22)
        Me.provinciaSede.Name = "provinciaSede"
        Me.provinciaSede.Size = New Size(318, 23)
        Me.provinciaSede.TabIndex = 9
        '
        'Label11
        '
        Me.Label11.Anchor = CType(((AnchorStyles.Top Or AnchorStyles.Left) _
            Or AnchorStyles.Right), AnchorStyles)
        Me.Label11.AutoSize = True
        Me.Label11.Font = New Font("Microsoft Sans Serif", 9.75!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New Point(3, 5)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New Size(63, 16)
        Me.Label11.TabIndex = 24
        Me.Label11.Text = "Provincia"
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.txtemailamm)
        Me.Panel6.Controls.Add(Me.Label18)
        Me.Panel6.Dock = DockStyle.Fill
        Me.Panel6.Location = New Point(335, 273)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New Size(308, 48)
        Me.Panel6.TabIndex = 8
        '
        'txtemailamm
        '
        Me.txtemailamm.Anchor = CType(((AnchorStyles.Top Or AnchorStyles.Left) _
            Or AnchorStyles.Right), AnchorStyles)
        Me.txtemailamm.Font = New Font("Microsoft Sans Serif", 9.75!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Me.txtemailamm.Location = New Point(4, 22)
        Me.txtemailamm.Name = "txtemailamm"
        Me.txtemailamm.Size = New Size(302, 22)
        Me.txtemailamm.TabIndex = 10
        '
        'Label18
        '
        Me.Label18.Anchor = CType(((AnchorStyles.Top Or AnchorStyles.Left) _
            Or AnchorStyles.Right), AnchorStyles)
        Me.Label18.AutoSize = True
        Me.Label18.Font = New Font("Microsoft Sans Serif", 9.75!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New Point(3, 5)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New Size(142, 16)
        Me.Label18.TabIndex = 32
        Me.Label18.Text = "Email Amministrazione"
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.nazioneSede)
        Me.Panel5.Controls.Add(Me.Label10)
        Me.Panel5.Dock = DockStyle.Fill
        Me.Panel5.Location = New Point(335, 219)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New Size(308, 48)
        Me.Panel5.TabIndex = 9
        '
        'nazioneSede
        '
        Me.nazioneSede.Anchor = CType(((AnchorStyles.Top Or AnchorStyles.Left) _
            Or AnchorStyles.Right), AnchorStyles)
        Me.nazioneSede.DropDownStyle = ComboBoxStyle.DropDownList
        Me.nazioneSede.FlatStyle = FlatStyle.Flat
        Me.nazioneSede.Font = New Font("Microsoft Sans Serif", 9.0!)
        Me.nazioneSede.FormattingEnabled = True
        Me.nazioneSede.Location = New Point(6, 22)
        Me.nazioneSede.Margin = New Padding(2)
        Me.nazioneSede.Name = "nazioneSede"
        Me.nazioneSede.Size = New Size(294, 23)
        Me.nazioneSede.TabIndex = 66
        '
        'Label10
        '
        Me.Label10.Anchor = CType(((AnchorStyles.Top Or AnchorStyles.Left) _
            Or AnchorStyles.Right), AnchorStyles)
        Me.Label10.AutoSize = True
        Me.Label10.Font = New Font("Microsoft Sans Serif", 9.75!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New Point(3, 5)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New Size(57, 16)
        Me.Label10.TabIndex = 26
        Me.Label10.Text = "Nazione"
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.nome)
        Me.Panel4.Controls.Add(Me.Label4)
        Me.Panel4.Dock = DockStyle.Fill
        Me.Panel4.Location = New Point(3, 111)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New Size(326, 48)
        Me.Panel4.TabIndex = 3
        '
        'nome
        '
        Me.nome.Anchor = CType(((AnchorStyles.Top Or AnchorStyles.Left) _
            Or AnchorStyles.Right), AnchorStyles)
        Me.nome.Font = New Font("Microsoft Sans Serif", 9.75!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Me.nome.Location = New Point(6, 24)
        Me.nome.Name = "nome"
        Me.nome.Size = New Size(318, 22)
        Me.nome.TabIndex = 4
        '
        'Label4
        '
        Me.Label4.Anchor = CType(((AnchorStyles.Top Or AnchorStyles.Left) _
            Or AnchorStyles.Right), AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.Font = New Font("Microsoft Sans Serif", 9.75!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New Point(3, 5)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New Size(44, 16)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "Nome"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.idCodiceDatiAnagrafici)
        Me.Panel1.Controls.Add(Me.Label24)
        Me.Panel1.Controls.Add(Me.btnVies)
        Me.Panel1.Controls.Add(Me.idPaeseDatiAnagrafici)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Dock = DockStyle.Fill
        Me.Panel1.Location = New Point(3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New Size(326, 48)
        Me.Panel1.TabIndex = 0
        '
        'idCodiceDatiAnagrafici
        '
        Me.idCodiceDatiAnagrafici.Anchor = CType(((AnchorStyles.Top Or AnchorStyles.Left) _
            Or AnchorStyles.Right), AnchorStyles)
        Me.idCodiceDatiAnagrafici.AutoCompleteList = CType(resources.GetObject("idCodiceDatiAnagrafici.AutoCompleteList"), List(Of String))
        Me.idCodiceDatiAnagrafici.CaseSensitive = False
        Me.idCodiceDatiAnagrafici.Font = New Font("Microsoft Sans Serif", 9.75!)
        Me.idCodiceDatiAnagrafici.Location = New Point(134, 20)
        Me.idCodiceDatiAnagrafici.MinTypedCharacters = 2
        Me.idCodiceDatiAnagrafici.Name = "idCodiceDatiAnagrafici"
        Me.idCodiceDatiAnagrafici.SelectedIndex = -1
        Me.idCodiceDatiAnagrafici.Size = New Size(123, 22)
        Me.idCodiceDatiAnagrafici.TabIndex = 35
        '
        'Label24
        '
        Me.Label24.Anchor = CType(((AnchorStyles.Top Or AnchorStyles.Left) _
            Or AnchorStyles.Right), AnchorStyles)
        Me.Label24.AutoSize = True
        Me.Label24.Font = New Font("Microsoft Sans Serif", 9.75!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New Point(6, 2)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New Size(109, 16)
        Me.Label24.TabIndex = 34
        Me.Label24.Text = "Paese Partita Iva"
        '
        'btnVies
        '
        Me.btnVies.Anchor = CType((AnchorStyles.Top Or AnchorStyles.Right), AnchorStyles)
        Me.btnVies.BackColor = SystemColors.Control
        Me.btnVies.FlatAppearance.BorderColor = Color.Silver
        Me.btnVies.FlatAppearance.MouseOverBackColor = Color.AliceBlue
        Me.btnVies.FlatStyle = FlatStyle.Flat
        Me.btnVies.Image = CType(resources.GetObject("btnVies.Image"), Image)
        Me.btnVies.ImageAlign = ContentAlignment.MiddleLeft
        Me.btnVies.Location = New Point(263, 20)
        Me.btnVies.Name = "btnVies"
        Me.btnVies.Size = New Size(61, 23)
        Me.btnVies.TabIndex = 33
        Me.btnVies.Text = "Vies"
        Me.btnVies.TextAlign = ContentAlignment.MiddleRight
        Me.btnVies.UseVisualStyleBackColor = False
        '
        'idPaeseDatiAnagrafici
        '
        Me.idPaeseDatiAnagrafici.DropDownStyle = ComboBoxStyle.DropDownList
        Me.idPaeseDatiAnagrafici.FlatStyle = FlatStyle.Flat
        Me.idPaeseDatiAnagrafici.Font = New Font("Microsoft Sans Serif", 9.0!)
        Me.idPaeseDatiAnagrafici.FormattingEnabled = True
        Me.idPaeseDatiAnagrafici.Location = New Point(6, 20)
        Me.idPaeseDatiAnagrafici.Margin = New Padding(2)
        Me.idPaeseDatiAnagrafici.Name = "idPaeseDatiAnagrafici"
        Me.idPaeseDatiAnagrafici.Size = New Size(122, 23)
        Me.idPaeseDatiAnagrafici.TabIndex = 31
        '
        'Label1
        '
        Me.Label1.Anchor = CType(((AnchorStyles.Top Or AnchorStyles.Left) _
            Or AnchorStyles.Right), AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Font = New Font("Microsoft Sans Serif", 9.75!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New Point(130, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New Size(69, 16)
        Me.Label1.TabIndex = 30
        Me.Label1.Text = "Partita IVA"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.codiceFiscale)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Dock = DockStyle.Fill
        Me.Panel2.Location = New Point(335, 3)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New Size(308, 48)
        Me.Panel2.TabIndex = 1
        '
        'codiceFiscale
        '
        Me.codiceFiscale.Anchor = CType(((AnchorStyles.Top Or AnchorStyles.Left) _
            Or AnchorStyles.Right), AnchorStyles)
        Me.codiceFiscale.AutoCompleteList = CType(resources.GetObject("codiceFiscale.AutoCompleteList"), List(Of String))
        Me.codiceFiscale.CaseSensitive = False
        Me.codiceFiscale.CharacterCasing = CharacterCasing.Upper
        Me.codiceFiscale.Font = New Font("Microsoft Sans Serif", 9.75!)
        Me.codiceFiscale.Location = New Point(6, 21)
        Me.codiceFiscale.MinTypedCharacters = 2
        Me.codiceFiscale.Name = "codiceFiscale"
        Me.codiceFiscale.SelectedIndex = -1
        Me.codiceFiscale.Size = New Size(294, 22)
        Me.codiceFiscale.TabIndex = 7
        '
        'Label2
        '
        Me.Label2.Anchor = CType(((AnchorStyles.Top Or AnchorStyles.Left) _
            Or AnchorStyles.Right), AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Font = New Font("Microsoft Sans Serif", 9.75!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New Point(3, 1)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New Size(100, 16)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Codice Fiscale:"
        '
        'Panel12
        '
        Me.TableLayoutPanel1.SetColumnSpan(Me.Panel12, 2)
        Me.Panel12.Controls.Add(Me.Label6)
        Me.Panel12.Controls.Add(Me.numeroCivicoSede)
        Me.Panel12.Controls.Add(Me.Label7)
        Me.Panel12.Controls.Add(Me.indirizzoSede)
        Me.Panel12.Dock = DockStyle.Fill
        Me.Panel12.Location = New Point(3, 165)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New Size(640, 48)
        Me.Panel12.TabIndex = 5
        '
        'Label6
        '
        Me.Label6.Anchor = CType(((AnchorStyles.Top Or AnchorStyles.Left) _
            Or AnchorStyles.Right), AnchorStyles)
        Me.Label6.AutoSize = True
        Me.Label6.Font = New Font("Microsoft Sans Serif", 9.75!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New Point(3, 5)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New Size(55, 16)
        Me.Label6.TabIndex = 18
        Me.Label6.Text = "Indirizzo"
        '
        'numeroCivicoSede
        '
        Me.numeroCivicoSede.Anchor = CType((AnchorStyles.Top Or AnchorStyles.Right), AnchorStyles)
        Me.numeroCivicoSede.Font = New Font("Microsoft Sans Serif", 9.75!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Me.numeroCivicoSede.Location = New Point(464, 24)
        Me.numeroCivicoSede.Name = "numeroCivicoSede"
        Me.numeroCivicoSede.Size = New Size(174, 22)
        Me.numeroCivicoSede.TabIndex = 17
        '
        'Label7
        '
        Me.Label7.Anchor = CType((AnchorStyles.Top Or AnchorStyles.Right), AnchorStyles)
        Me.Label7.AutoSize = True
        Me.Label7.Font = New Font("Microsoft Sans Serif", 9.75!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New Point(460, 5)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New Size(95, 16)
        Me.Label7.TabIndex = 16
        Me.Label7.Text = "Numero Civico"
        '
        'indirizzoSede
        '
        Me.indirizzoSede.Anchor = CType(((AnchorStyles.Top Or AnchorStyles.Left) _
            Or AnchorStyles.Right), AnchorStyles)
        Me.indirizzoSede.Font = New Font("Microsoft Sans Serif", 9.75!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Me.indirizzoSede.Location = New Point(6, 24)
        Me.indirizzoSede.Name = "indirizzoSede"
        Me.indirizzoSede.Size = New Size(450, 22)
        Me.indirizzoSede.TabIndex = 6
        '
        'Panel3
        '
        Me.TableLayoutPanel1.SetColumnSpan(Me.Panel3, 2)
        Me.Panel3.Controls.Add(Me.denominazione)
        Me.Panel3.Controls.Add(Me.Label3)
        Me.Panel3.Dock = DockStyle.Fill
        Me.Panel3.Location = New Point(3, 57)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New Size(640, 48)
        Me.Panel3.TabIndex = 2
        '
        'denominazione
        '
        Me.denominazione.Anchor = CType(((AnchorStyles.Top Or AnchorStyles.Left) _
            Or AnchorStyles.Right), AnchorStyles)
        Me.denominazione.AutoCompleteList = CType(resources.GetObject("denominazione.AutoCompleteList"), List(Of String))
        Me.denominazione.CaseSensitive = False
        Me.denominazione.Font = New Font("Microsoft Sans Serif", 9.75!)
        Me.denominazione.Location = New Point(6, 24)
        Me.denominazione.MinTypedCharacters = 2
        Me.denominazione.Name = "denominazione"
        Me.denominazione.SelectedIndex = -1
        Me.denominazione.Size = New Size(626, 22)
        Me.denominazione.TabIndex = 9
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New Font("Microsoft Sans Serif", 9.75!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New Point(3, 5)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New Size(108, 16)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "Ragione Sociale"
        '
        'pnlDatiFattura
        '
        Me.pnlDatiFattura.Controls.Add(Me.Label27)
        Me.pnlDatiFattura.Controls.Add(Me.dddivisa)
        Me.pnlDatiFattura.Controls.Add(Me.Label25)
        Me.pnlDatiFattura.Controls.Add(Me.dataDocumento)
        Me.pnlDatiFattura.Controls.Add(Me.Label16)
        Me.pnlDatiFattura.Controls.Add(Me.Label15)
        Me.pnlDatiFattura.Controls.Add(Me.numeroDocumento)
        Me.pnlDatiFattura.Controls.Add(Me.Label14)
        Me.pnlDatiFattura.Controls.Add(Me.ddtipodocumento)
        Me.pnlDatiFattura.Controls.Add(Me.GroupBox1)
        Me.pnlDatiFattura.Dock = DockStyle.Fill
        Me.pnlDatiFattura.Location = New Point(0, 0)
        Me.pnlDatiFattura.Name = "pnlDatiFattura"
        Me.pnlDatiFattura.Size = New Size(668, 473)
        Me.pnlDatiFattura.TabIndex = 12
        Me.pnlDatiFattura.Tag = "pnlDatiFattura"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New Font("Microsoft Sans Serif", 9.75!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New Point(589, 40)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New Size(45, 16)
        Me.Label27.TabIndex = 68
        Me.Label27.Text = "Divisa"
        '
        'dddivisa
        '
        Me.dddivisa.DropDownStyle = ComboBoxStyle.DropDownList
        Me.dddivisa.FlatStyle = FlatStyle.Flat
        Me.dddivisa.Font = New Font("Microsoft Sans Serif", 9.0!)
        Me.dddivisa.FormattingEnabled = True
        Me.dddivisa.Location = New Point(592, 61)
        Me.dddivisa.Name = "dddivisa"
        Me.dddivisa.Size = New Size(69, 23)
        Me.dddivisa.TabIndex = 67
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New Font("Microsoft Sans Serif", 12.0!, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New Point(0, 0)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New Size(148, 20)
        Me.Label25.TabIndex = 66
        Me.Label25.Text = "Dati Fattura (2.1)"
        '
        'dataDocumento
        '
        Me.dataDocumento.Font = New Font("Microsoft Sans Serif", 9.75!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Me.dataDocumento.Format = DateTimePickerFormat.[Short]
        Me.dataDocumento.Location = New Point(480, 61)
        Me.dataDocumento.Name = "dataDocumento"
        Me.dataDocumento.Size = New Size(106, 22)
        Me.dataDocumento.TabIndex = 36
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New Font("Microsoft Sans Serif", 9.75!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New Point(227, 40)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New Size(127, 16)
        Me.Label16.TabIndex = 35
        Me.Label16.Text = "Numero Documento"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New Font("Microsoft Sans Serif", 9.75!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New Point(477, 40)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New Size(108, 16)
        Me.Label15.TabIndex = 34
        Me.Label15.Text = "Data Documento"
        '
        'numeroDocumento
        '
        Me.numeroDocumento.Font = New Font("Microsoft Sans Serif", 9.75!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Me.numeroDocumento.Location = New Point(230, 61)
        Me.numeroDocumento.Name = "numeroDocumento"
        Me.numeroDocumento.Size = New Size(242, 22)
        Me.numeroDocumento.TabIndex = 33
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New Font("Microsoft Sans Serif", 9.75!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New Point(5, 40)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New Size(107, 16)
        Me.Label14.TabIndex = 32
        Me.Label14.Text = "Tipo Documento"
        '
        'ddtipodocumento
        '
        Me.ddtipodocumento.DropDownStyle = ComboBoxStyle.DropDownList
        Me.ddtipodocumento.DropDownWidth = 600
        Me.ddtipodocumento.FlatStyle = FlatStyle.Flat
        Me.ddtipodocumento.Font = New Font("Microsoft Sans Serif", 9.0!)
        Me.ddtipodocumento.FormattingEnabled = True
        Me.ddtipodocumento.Location = New Point(7, 61)
        Me.ddtipodocumento.Name = "ddtipodocumento"
        Me.ddtipodocumento.Size = New Size(217, 23)
        Me.ddtipodocumento.TabIndex = 31
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((AnchorStyles.Top Or AnchorStyles.Bottom) _
            Or AnchorStyles.Left) _
            Or AnchorStyles.Right, AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.Label17)
        Me.GroupBox1.Controls.Add(Me.dgtotali)
        Me.GroupBox1.Controls.Add(Me.Button3)
        Me.GroupBox1.Controls.Add(Me.Button2)
        Me.GroupBox1.Controls.Add(Me.DataGridView1)
        Me.GroupBox1.Font = New Font("Microsoft Sans Serif", 9.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New Point(0, 101)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New Size(668, 371)
        Me.GroupBox1.TabIndex = 37
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Beni e Servizi (2.2)"
        '
        'Label17
        '
        Me.Label17.Anchor = CType((AnchorStyles.Bottom Or AnchorStyles.Left), AnchorStyles)
        Me.Label17.AutoSize = True
        Me.Label17.Font = New Font("Microsoft Sans Serif", 9.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New Point(5, 251)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New Size(123, 15)
        Me.Label17.TabIndex = 31
        Me.Label17.Text = "Dati Riepilogo (2.2.2)"
        '
        'dgtotali
        '
        Me.dgtotali.AllowUserToAddRows = False
        Me.dgtotali.AllowUserToOrderColumns = True
        Me.dgtotali.Anchor = CType(((AnchorStyles.Bottom Or AnchorStyles.Left) _
            Or AnchorStyles.Right), AnchorStyles)
        Me.dgtotali.BackgroundColor = Color.AliceBlue
        Me.dgtotali.BorderStyle = BorderStyle.Fixed3D
        DataGridViewCellStyle2.Alignment = DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = SystemColors.Control
        DataGridViewCellStyle2.Font = New Font("Microsoft Sans Serif", 9.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = SystemColors.Control
        DataGridViewCellStyle2.SelectionForeColor = SystemColors.WindowText
        DataGridViewCellStyle2.WrapMode = DataGridViewTriState.[True]
        Me.dgtotali.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgtotali.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgtotali.EditMode = DataGridViewEditMode.EditOnEnter
        Me.dgtotali.Location = New Point(8, 274)
        Me.dgtotali.Name = "dgtotali"
        Me.dgtotali.RowHeadersVisible = False
        Me.dgtotali.RowHeadersWidth = 51
        Me.dgtotali.SelectionMode = DataGridViewSelectionMode.CellSelect
        Me.dgtotali.Size = New Size(656, 90)
        Me.dgtotali.TabIndex = 59
        '
        'Button3
        '
        Me.Button3.Anchor = CType((AnchorStyles.Bottom Or AnchorStyles.Right), AnchorStyles)
        Me.Button3.FlatAppearance.BorderColor = Color.Silver
        Me.Button3.FlatAppearance.MouseOverBackColor = Color.AliceBlue
        Me.Button3.FlatStyle = FlatStyle.Flat
        Me.Button3.Font = New Font("Microsoft Sans Serif", 9.75!)
        Me.Button3.Image = CType(resources.GetObject("Button3.Image"), Image)
        Me.Button3.ImageAlign = ContentAlignment.MiddleRight
        Me.Button3.Location = New Point(464, 230)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New Size(96, 38)
        Me.Button3.TabIndex = 58
        Me.Button3.Text = "Elimina"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Anchor = CType((AnchorStyles.Bottom Or AnchorStyles.Right), AnchorStyles)
        Me.Button2.FlatAppearance.BorderColor = Color.Silver
        Me.Button2.FlatAppearance.MouseOverBackColor = Color.AliceBlue
        Me.Button2.FlatStyle = FlatStyle.Flat
        Me.Button2.Font = New Font("Microsoft Sans Serif", 9.75!)
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), Image)
        Me.Button2.ImageAlign = ContentAlignment.MiddleRight
        Me.Button2.Location = New Point(566, 230)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New Size(96, 38)
        Me.Button2.TabIndex = 57
        Me.Button2.Text = "Aggiungi"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToOrderColumns = True
        Me.DataGridView1.Anchor = CType((((AnchorStyles.Top Or AnchorStyles.Bottom) _
            Or AnchorStyles.Left) _
            Or AnchorStyles.Right), AnchorStyles)
        Me.DataGridView1.BackgroundColor = Color.AliceBlue
        Me.DataGridView1.BorderStyle = BorderStyle.Fixed3D
        DataGridViewCellStyle3.Alignment = DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = SystemColors.Control
        DataGridViewCellStyle3.Font = New Font("Microsoft Sans Serif", 9.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = SystemColors.Control
        DataGridViewCellStyle3.SelectionForeColor = SystemColors.WindowText
        DataGridViewCellStyle3.WrapMode = DataGridViewTriState.[True]
        Me.DataGridView1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridView1.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.EditMode = DataGridViewEditMode.EditProgrammatically
        Me.DataGridView1.Location = New Point(7, 21)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.RowHeadersWidth = 51
        Me.DataGridView1.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView1.Size = New Size(656, 203)
        Me.DataGridView1.TabIndex = 31
        '
        'SqLiteCommand1
        '
        Me.SqLiteCommand1.CommandText = Nothing
        '
        'btnerrori
        '
        Me.btnerrori.Anchor = CType((AnchorStyles.Bottom Or AnchorStyles.Right), AnchorStyles)
        Me.btnerrori.BackColor = Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnerrori.FlatAppearance.BorderColor = Color.Silver
        Me.btnerrori.FlatAppearance.MouseDownBackColor = Color.Red
        Me.btnerrori.FlatAppearance.MouseOverBackColor = Color.Red
        Me.btnerrori.FlatStyle = FlatStyle.Flat
        Me.btnerrori.Font = New Font("Microsoft Sans Serif", 9.75!)
        Me.btnerrori.ForeColor = Color.White
        Me.btnerrori.Image = CType(resources.GetObject("btnerrori.Image"), Image)
        Me.btnerrori.ImageAlign = ContentAlignment.MiddleRight
        Me.btnerrori.Location = New Point(463, 502)
        Me.btnerrori.Name = "btnerrori"
        Me.btnerrori.Size = New Size(150, 37)
        Me.btnerrori.TabIndex = 3
        Me.btnerrori.Text = "&Motivi scarto"
        Me.btnerrori.UseVisualStyleBackColor = False
        Me.btnerrori.Visible = False
        '
        'Button1
        '
        Me.Button1.Anchor = CType((AnchorStyles.Bottom Or AnchorStyles.Right), AnchorStyles)
        Me.Button1.FlatAppearance.BorderColor = Color.Silver
        Me.Button1.FlatAppearance.MouseOverBackColor = Color.AliceBlue
        Me.Button1.FlatStyle = FlatStyle.Flat
        Me.Button1.Font = New Font("Microsoft Sans Serif", 9.75!)
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), Image)
        Me.Button1.ImageAlign = ContentAlignment.MiddleRight
        Me.Button1.Location = New Point(619, 502)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New Size(119, 37)
        Me.Button1.TabIndex = 2
        Me.Button1.Text = "A&nnulla"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'btnAvanti
        '
        Me.btnAvanti.Anchor = CType((AnchorStyles.Bottom Or AnchorStyles.Right), AnchorStyles)
        Me.btnAvanti.FlatAppearance.BorderColor = Color.Silver
        Me.btnAvanti.FlatAppearance.MouseOverBackColor = Color.AliceBlue
        Me.btnAvanti.FlatStyle = FlatStyle.Flat
        Me.btnAvanti.Font = New Font("Microsoft Sans Serif", 9.75!)
        Me.btnAvanti.Image = CType(resources.GetObject("btnAvanti.Image"), Image)
        Me.btnAvanti.ImageAlign = ContentAlignment.MiddleRight
        Me.btnAvanti.Location = New Point(745, 502)
        Me.btnAvanti.Name = "btnAvanti"
        Me.btnAvanti.Size = New Size(119, 37)
        Me.btnAvanti.TabIndex = 1
        Me.btnAvanti.Text = "&Avanti"
        Me.btnAvanti.UseVisualStyleBackColor = True
        '
        'PartRinnovoAutomatico1
        '
        Me.PartRinnovoAutomatico1.Anchor = CType((AnchorStyles.Bottom Or AnchorStyles.Left), AnchorStyles)
        Me.PartRinnovoAutomatico1.Location = New Point(4, 491)
        Me.PartRinnovoAutomatico1.Margin = New Padding(2)
        Me.PartRinnovoAutomatico1.Name = "PartRinnovoAutomatico1"
        Me.PartRinnovoAutomatico1.Size = New Size(230, 47)
        Me.PartRinnovoAutomatico1.TabIndex = 6
        '
        'frmFatturaOrdinaria
        '
        Me.AutoScaleDimensions = New SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = AutoScaleMode.Font
        Me.BackColor = SystemColors.Control
        Me.ClientSize = New Size(877, 551)
        Me.Controls.Add(Me.PartRinnovoAutomatico1)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.btnerrori)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.btnAvanti)
        Me.Icon = CType(resources.GetObject("$this.Icon"), Icon)
        Me.MinimumSize = New Size(750, 562)
        Me.Name = "frmFatturaOrdinaria"
        Me.StartPosition = FormStartPosition.CenterParent
        Me.Text = " "
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.pnlMetodoPagamento.ResumeLayout(False)
        Me.pnlMetodoPagamento.PerformLayout()
        CType(Me.dgDettagliPagamenti, ComponentModel.ISupportInitialize).EndInit()
        Me.pnlCedentePrestatore.ResumeLayout(False)
        Me.pnlCedentePrestatore.PerformLayout()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.Panel14.ResumeLayout(False)
        Me.Panel14.PerformLayout()
        Me.Panel15.ResumeLayout(False)
        Me.Panel15.PerformLayout()
        Me.Panel16.ResumeLayout(False)
        Me.Panel16.PerformLayout()
        Me.Panel17.ResumeLayout(False)
        Me.Panel17.PerformLayout()
        Me.Panel18.ResumeLayout(False)
        Me.Panel18.PerformLayout()
        Me.Panel19.ResumeLayout(False)
        Me.Panel19.PerformLayout()
        Me.Panel20.ResumeLayout(False)
        Me.Panel20.PerformLayout()
        Me.Panel21.ResumeLayout(False)
        Me.Panel21.PerformLayout()
        Me.Panel22.ResumeLayout(False)
        Me.Panel22.PerformLayout()
        Me.Panel23.ResumeLayout(False)
        Me.Panel23.PerformLayout()
        Me.Panel24.ResumeLayout(False)
        Me.Panel24.PerformLayout()
        Me.Panel25.ResumeLayout(False)
        Me.Panel25.PerformLayout()
        Me.Panel26.ResumeLayout(False)
        Me.Panel26.PerformLayout()
        Me.pnlCliente.ResumeLayout(False)
        Me.pnlCliente.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.pnlRifAmm.ResumeLayout(False)
        Me.pnlRifAmm.PerformLayout()
        Me.Panel13.ResumeLayout(False)
        Me.Panel13.PerformLayout()
        Me.Panel11.ResumeLayout(False)
        Me.Panel11.PerformLayout()
        Me.pnlpecdestinatario.ResumeLayout(False)
        Me.pnlpecdestinatario.PerformLayout()
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel12.ResumeLayout(False)
        Me.Panel12.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.pnlDatiFattura.ResumeLayout(False)
        Me.pnlDatiFattura.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.dgtotali, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView1, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bindingSource, ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
