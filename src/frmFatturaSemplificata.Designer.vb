<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmFatturaSemplificata
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.grpCliente = New System.Windows.Forms.GroupBox()
        Me.lblcodiceDestinatario = New System.Windows.Forms.Label()
        Me.codiceDestinatario = New System.Windows.Forms.TextBox()
        Me.lblPECDestinatario = New System.Windows.Forms.Label()
        Me.PECDestinatario = New System.Windows.Forms.TextBox()
        Me.lblidPaeseDatiAnagrafici = New System.Windows.Forms.Label()
        Me.idPaeseDatiAnagrafici = New DallaNix.customcombobox()
        Me.lblidCodiceDatiAnagrafici = New System.Windows.Forms.Label()
        Me.idCodiceDatiAnagrafici = New System.Windows.Forms.TextBox()
        Me.lblcodiceFiscale = New System.Windows.Forms.Label()
        Me.codiceFiscale = New System.Windows.Forms.TextBox()
        Me.lbldenominazione = New System.Windows.Forms.Label()
        Me.denominazione = New System.Windows.Forms.TextBox()
        Me.lblnome = New System.Windows.Forms.Label()
        Me.nome = New System.Windows.Forms.TextBox()
        Me.lblcognome = New System.Windows.Forms.Label()
        Me.cognome = New System.Windows.Forms.TextBox()
        Me.lblindirizzoSede = New System.Windows.Forms.Label()
        Me.indirizzoSede = New System.Windows.Forms.TextBox()
        Me.lblnumeroCivicoSede = New System.Windows.Forms.Label()
        Me.numeroCivicoSede = New System.Windows.Forms.TextBox()
        Me.lblcapSede = New System.Windows.Forms.Label()
        Me.capSede = New System.Windows.Forms.TextBox()
        Me.lblcomuneSede = New System.Windows.Forms.Label()
        Me.comuneSede = New System.Windows.Forms.TextBox()
        Me.lblprovinciaSede = New System.Windows.Forms.Label()
        Me.provinciaSede = New DallaNix.customcombobox()
        Me.lblnazioneSede = New System.Windows.Forms.Label()
        Me.nazioneSede = New DallaNix.customcombobox()
        Me.grpDocumento = New System.Windows.Forms.GroupBox()
        Me.lblnumeroDocumento = New System.Windows.Forms.Label()
        Me.numeroDocumento = New System.Windows.Forms.TextBox()
        Me.lbldataDocumento = New System.Windows.Forms.Label()
        Me.dataDocumento = New System.Windows.Forms.DateTimePicker()
        Me.btnAggiungi = New System.Windows.Forms.Button()
        Me.btnModifica = New System.Windows.Forms.Button()
        Me.btnElimina = New System.Windows.Forms.Button()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.lblTotale = New System.Windows.Forms.Label()
        Me.lbltotaledoc = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.btnSalva = New System.Windows.Forms.Button()
        Me.grpCliente.SuspendLayout()
        Me.grpDocumento.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grpCliente
        '
        Me.grpCliente.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpCliente.Controls.Add(Me.codiceDestinatario)
        Me.grpCliente.Controls.Add(Me.lblcodiceDestinatario)
        Me.grpCliente.Controls.Add(Me.PECDestinatario)
        Me.grpCliente.Controls.Add(Me.lblPECDestinatario)
        Me.grpCliente.Controls.Add(Me.idPaeseDatiAnagrafici)
        Me.grpCliente.Controls.Add(Me.lblidPaeseDatiAnagrafici)
        Me.grpCliente.Controls.Add(Me.idCodiceDatiAnagrafici)
        Me.grpCliente.Controls.Add(Me.lblidCodiceDatiAnagrafici)
        Me.grpCliente.Controls.Add(Me.codiceFiscale)
        Me.grpCliente.Controls.Add(Me.lblcodiceFiscale)
        Me.grpCliente.Controls.Add(Me.denominazione)
        Me.grpCliente.Controls.Add(Me.lbldenominazione)
        Me.grpCliente.Controls.Add(Me.nome)
        Me.grpCliente.Controls.Add(Me.lblnome)
        Me.grpCliente.Controls.Add(Me.cognome)
        Me.grpCliente.Controls.Add(Me.lblcognome)
        Me.grpCliente.Controls.Add(Me.indirizzoSede)
        Me.grpCliente.Controls.Add(Me.lblindirizzoSede)
        Me.grpCliente.Controls.Add(Me.numeroCivicoSede)
        Me.grpCliente.Controls.Add(Me.lblnumeroCivicoSede)
        Me.grpCliente.Controls.Add(Me.capSede)
        Me.grpCliente.Controls.Add(Me.lblcapSede)
        Me.grpCliente.Controls.Add(Me.comuneSede)
        Me.grpCliente.Controls.Add(Me.lblcomuneSede)
        Me.grpCliente.Controls.Add(Me.provinciaSede)
        Me.grpCliente.Controls.Add(Me.lblprovinciaSede)
        Me.grpCliente.Controls.Add(Me.nazioneSede)
        Me.grpCliente.Controls.Add(Me.lblnazioneSede)
        Me.grpCliente.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.grpCliente.Location = New System.Drawing.Point(12, 8)
        Me.grpCliente.Name = "grpCliente"
        Me.grpCliente.Size = New System.Drawing.Size(756, 272)
        Me.grpCliente.TabIndex = 0
        Me.grpCliente.TabStop = False
        Me.grpCliente.Text = "Cliente"
        '
        'lblcodiceDestinatario
        '
        Me.lblcodiceDestinatario.AutoSize = True
        Me.lblcodiceDestinatario.Location = New System.Drawing.Point(7, 22)
        Me.lblcodiceDestinatario.Name = "lblcodiceDestinatario"
        Me.lblcodiceDestinatario.Size = New System.Drawing.Size(152, 16)
        Me.lblcodiceDestinatario.TabIndex = 100
        Me.lblcodiceDestinatario.Text = "Codice Destinatario"
        '
        'codiceDestinatario
        Me.codiceDestinatario.Location = New System.Drawing.Point(10, 40)
        Me.codiceDestinatario.MaxLength = 7
        Me.codiceDestinatario.Size = New System.Drawing.Size(160, 22)
        Me.codiceDestinatario.Name = "codiceDestinatario"
        Me.codiceDestinatario.TabIndex = 0
        '
        'lblPECDestinatario
        '
        Me.lblPECDestinatario.AutoSize = True
        Me.lblPECDestinatario.Location = New System.Drawing.Point(177, 22)
        Me.lblPECDestinatario.Name = "lblPECDestinatario"
        Me.lblPECDestinatario.Size = New System.Drawing.Size(128, 16)
        Me.lblPECDestinatario.TabIndex = 101
        Me.lblPECDestinatario.Text = "PEC Destinatario"
        '
        'PECDestinatario
        Me.PECDestinatario.Location = New System.Drawing.Point(180, 40)
        Me.PECDestinatario.MaxLength = 256
        Me.PECDestinatario.Size = New System.Drawing.Size(330, 22)
        Me.PECDestinatario.Name = "PECDestinatario"
        Me.PECDestinatario.TabIndex = 1
        '
        'lblidPaeseDatiAnagrafici
        '
        Me.lblidPaeseDatiAnagrafici.AutoSize = True
        Me.lblidPaeseDatiAnagrafici.Location = New System.Drawing.Point(7, 72)
        Me.lblidPaeseDatiAnagrafici.Name = "lblidPaeseDatiAnagrafici"
        Me.lblidPaeseDatiAnagrafici.Size = New System.Drawing.Size(40, 16)
        Me.lblidPaeseDatiAnagrafici.TabIndex = 102
        Me.lblidPaeseDatiAnagrafici.Text = "Paese"
        '
        'idPaeseDatiAnagrafici
        Me.idPaeseDatiAnagrafici.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.idPaeseDatiAnagrafici.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.idPaeseDatiAnagrafici.FormattingEnabled = True
        Me.idPaeseDatiAnagrafici.Location = New System.Drawing.Point(10, 90)
        Me.idPaeseDatiAnagrafici.Size = New System.Drawing.Size(160, 24)
        Me.idPaeseDatiAnagrafici.Name = "idPaeseDatiAnagrafici"
        Me.idPaeseDatiAnagrafici.TabIndex = 2
        '
        'lblidCodiceDatiAnagrafici
        '
        Me.lblidCodiceDatiAnagrafici.AutoSize = True
        Me.lblidCodiceDatiAnagrafici.Location = New System.Drawing.Point(177, 72)
        Me.lblidCodiceDatiAnagrafici.Name = "lblidCodiceDatiAnagrafici"
        Me.lblidCodiceDatiAnagrafici.Size = New System.Drawing.Size(88, 16)
        Me.lblidCodiceDatiAnagrafici.TabIndex = 103
        Me.lblidCodiceDatiAnagrafici.Text = "Partita IVA"
        '
        'idCodiceDatiAnagrafici
        Me.idCodiceDatiAnagrafici.Location = New System.Drawing.Point(180, 90)
        Me.idCodiceDatiAnagrafici.MaxLength = 28
        Me.idCodiceDatiAnagrafici.Size = New System.Drawing.Size(200, 22)
        Me.idCodiceDatiAnagrafici.Name = "idCodiceDatiAnagrafici"
        Me.idCodiceDatiAnagrafici.TabIndex = 3
        '
        'lblcodiceFiscale
        '
        Me.lblcodiceFiscale.AutoSize = True
        Me.lblcodiceFiscale.Location = New System.Drawing.Point(387, 72)
        Me.lblcodiceFiscale.Name = "lblcodiceFiscale"
        Me.lblcodiceFiscale.Size = New System.Drawing.Size(112, 16)
        Me.lblcodiceFiscale.TabIndex = 104
        Me.lblcodiceFiscale.Text = "Codice Fiscale"
        '
        'codiceFiscale
        Me.codiceFiscale.Location = New System.Drawing.Point(390, 90)
        Me.codiceFiscale.MaxLength = 16
        Me.codiceFiscale.Size = New System.Drawing.Size(200, 22)
        Me.codiceFiscale.Name = "codiceFiscale"
        Me.codiceFiscale.TabIndex = 4
        '
        'lbldenominazione
        '
        Me.lbldenominazione.AutoSize = True
        Me.lbldenominazione.Location = New System.Drawing.Point(7, 122)
        Me.lbldenominazione.Name = "lbldenominazione"
        Me.lbldenominazione.Size = New System.Drawing.Size(104, 16)
        Me.lbldenominazione.TabIndex = 105
        Me.lbldenominazione.Text = "Denominazione"
        '
        'denominazione
        Me.denominazione.Location = New System.Drawing.Point(10, 140)
        Me.denominazione.MaxLength = 80
        Me.denominazione.Size = New System.Drawing.Size(330, 22)
        Me.denominazione.Name = "denominazione"
        Me.denominazione.TabIndex = 5
        '
        'lblnome
        '
        Me.lblnome.AutoSize = True
        Me.lblnome.Location = New System.Drawing.Point(347, 122)
        Me.lblnome.Name = "lblnome"
        Me.lblnome.Size = New System.Drawing.Size(32, 16)
        Me.lblnome.TabIndex = 106
        Me.lblnome.Text = "Nome"
        '
        'nome
        Me.nome.Location = New System.Drawing.Point(350, 140)
        Me.nome.MaxLength = 60
        Me.nome.Size = New System.Drawing.Size(190, 22)
        Me.nome.Name = "nome"
        Me.nome.TabIndex = 6
        '
        'lblcognome
        '
        Me.lblcognome.AutoSize = True
        Me.lblcognome.Location = New System.Drawing.Point(547, 122)
        Me.lblcognome.Name = "lblcognome"
        Me.lblcognome.Size = New System.Drawing.Size(56, 16)
        Me.lblcognome.TabIndex = 107
        Me.lblcognome.Text = "Cognome"
        '
        'cognome
        Me.cognome.Location = New System.Drawing.Point(550, 140)
        Me.cognome.MaxLength = 60
        Me.cognome.Size = New System.Drawing.Size(196, 22)
        Me.cognome.Name = "cognome"
        Me.cognome.TabIndex = 7
        '
        'lblindirizzoSede
        '
        Me.lblindirizzoSede.AutoSize = True
        Me.lblindirizzoSede.Location = New System.Drawing.Point(7, 172)
        Me.lblindirizzoSede.Name = "lblindirizzoSede"
        Me.lblindirizzoSede.Size = New System.Drawing.Size(72, 16)
        Me.lblindirizzoSede.TabIndex = 108
        Me.lblindirizzoSede.Text = "Indirizzo"
        '
        'indirizzoSede
        Me.indirizzoSede.Location = New System.Drawing.Point(10, 190)
        Me.indirizzoSede.MaxLength = 60
        Me.indirizzoSede.Size = New System.Drawing.Size(330, 22)
        Me.indirizzoSede.Name = "indirizzoSede"
        Me.indirizzoSede.TabIndex = 8
        '
        'lblnumeroCivicoSede
        '
        Me.lblnumeroCivicoSede.AutoSize = True
        Me.lblnumeroCivicoSede.Location = New System.Drawing.Point(347, 172)
        Me.lblnumeroCivicoSede.Name = "lblnumeroCivicoSede"
        Me.lblnumeroCivicoSede.Size = New System.Drawing.Size(48, 16)
        Me.lblnumeroCivicoSede.TabIndex = 109
        Me.lblnumeroCivicoSede.Text = "Civico"
        '
        'numeroCivicoSede
        Me.numeroCivicoSede.Location = New System.Drawing.Point(350, 190)
        Me.numeroCivicoSede.MaxLength = 8
        Me.numeroCivicoSede.Size = New System.Drawing.Size(70, 22)
        Me.numeroCivicoSede.Name = "numeroCivicoSede"
        Me.numeroCivicoSede.TabIndex = 9
        '
        'lblcapSede
        '
        Me.lblcapSede.AutoSize = True
        Me.lblcapSede.Location = New System.Drawing.Point(427, 172)
        Me.lblcapSede.Name = "lblcapSede"
        Me.lblcapSede.Size = New System.Drawing.Size(24, 16)
        Me.lblcapSede.TabIndex = 110
        Me.lblcapSede.Text = "CAP"
        '
        'capSede
        Me.capSede.Location = New System.Drawing.Point(430, 190)
        Me.capSede.MaxLength = 5
        Me.capSede.Size = New System.Drawing.Size(80, 22)
        Me.capSede.Name = "capSede"
        Me.capSede.TabIndex = 10
        '
        'lblcomuneSede
        '
        Me.lblcomuneSede.AutoSize = True
        Me.lblcomuneSede.Location = New System.Drawing.Point(517, 172)
        Me.lblcomuneSede.Name = "lblcomuneSede"
        Me.lblcomuneSede.Size = New System.Drawing.Size(48, 16)
        Me.lblcomuneSede.TabIndex = 111
        Me.lblcomuneSede.Text = "Comune"
        '
        'comuneSede
        Me.comuneSede.Location = New System.Drawing.Point(520, 190)
        Me.comuneSede.MaxLength = 60
        Me.comuneSede.Size = New System.Drawing.Size(226, 22)
        Me.comuneSede.Name = "comuneSede"
        Me.comuneSede.TabIndex = 11
        '
        'lblprovinciaSede
        '
        Me.lblprovinciaSede.AutoSize = True
        Me.lblprovinciaSede.Location = New System.Drawing.Point(7, 222)
        Me.lblprovinciaSede.Name = "lblprovinciaSede"
        Me.lblprovinciaSede.Size = New System.Drawing.Size(72, 16)
        Me.lblprovinciaSede.TabIndex = 112
        Me.lblprovinciaSede.Text = "Provincia"
        '
        'provinciaSede
        Me.provinciaSede.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.provinciaSede.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.provinciaSede.FormattingEnabled = True
        Me.provinciaSede.Location = New System.Drawing.Point(10, 240)
        Me.provinciaSede.Size = New System.Drawing.Size(200, 24)
        Me.provinciaSede.Name = "provinciaSede"
        Me.provinciaSede.TabIndex = 12
        '
        'lblnazioneSede
        '
        Me.lblnazioneSede.AutoSize = True
        Me.lblnazioneSede.Location = New System.Drawing.Point(217, 222)
        Me.lblnazioneSede.Name = "lblnazioneSede"
        Me.lblnazioneSede.Size = New System.Drawing.Size(56, 16)
        Me.lblnazioneSede.TabIndex = 113
        Me.lblnazioneSede.Text = "Nazione"
        '
        'nazioneSede
        Me.nazioneSede.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.nazioneSede.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.nazioneSede.FormattingEnabled = True
        Me.nazioneSede.Location = New System.Drawing.Point(220, 240)
        Me.nazioneSede.Size = New System.Drawing.Size(200, 24)
        Me.nazioneSede.Name = "nazioneSede"
        Me.nazioneSede.TabIndex = 13
        '
        'grpDocumento
        '
        Me.grpDocumento.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpDocumento.Controls.Add(Me.dataDocumento)
        Me.grpDocumento.Controls.Add(Me.lbldataDocumento)
        Me.grpDocumento.Controls.Add(Me.numeroDocumento)
        Me.grpDocumento.Controls.Add(Me.lblnumeroDocumento)
        Me.grpDocumento.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.grpDocumento.Location = New System.Drawing.Point(12, 286)
        Me.grpDocumento.Name = "grpDocumento"
        Me.grpDocumento.Size = New System.Drawing.Size(756, 58)
        Me.grpDocumento.TabIndex = 1
        Me.grpDocumento.TabStop = False
        Me.grpDocumento.Text = "Documento"
        '
        'lblnumeroDocumento
        '
        Me.lblnumeroDocumento.AutoSize = True
        Me.lblnumeroDocumento.Location = New System.Drawing.Point(7, 25)
        Me.lblnumeroDocumento.Name = "lblnumeroDocumento"
        Me.lblnumeroDocumento.Size = New System.Drawing.Size(56, 16)
        Me.lblnumeroDocumento.TabIndex = 10
        Me.lblnumeroDocumento.Text = "Numero"
        '
        'numeroDocumento
        '
        Me.numeroDocumento.Location = New System.Drawing.Point(70, 22)
        Me.numeroDocumento.MaxLength = 20
        Me.numeroDocumento.Name = "numeroDocumento"
        Me.numeroDocumento.Size = New System.Drawing.Size(150, 22)
        Me.numeroDocumento.TabIndex = 0
        '
        'lbldataDocumento
        '
        Me.lbldataDocumento.AutoSize = True
        Me.lbldataDocumento.Location = New System.Drawing.Point(240, 25)
        Me.lbldataDocumento.Name = "lbldataDocumento"
        Me.lbldataDocumento.Size = New System.Drawing.Size(37, 16)
        Me.lbldataDocumento.TabIndex = 11
        Me.lbldataDocumento.Text = "Data"
        '
        'dataDocumento
        '
        Me.dataDocumento.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dataDocumento.Location = New System.Drawing.Point(285, 22)
        Me.dataDocumento.Name = "dataDocumento"
        Me.dataDocumento.Size = New System.Drawing.Size(130, 22)
        Me.dataDocumento.TabIndex = 1
        '
        'btnAggiungi
        '
        Me.btnAggiungi.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnAggiungi.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.btnAggiungi.FlatAppearance.MouseOverBackColor = System.Drawing.Color.AliceBlue
        Me.btnAggiungi.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAggiungi.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.btnAggiungi.Image = My.Resources.Resources._112_Plus_Green_16x16_72
        Me.btnAggiungi.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAggiungi.Location = New System.Drawing.Point(12, 350)
        Me.btnAggiungi.Name = "btnAggiungi"
        Me.btnAggiungi.Size = New System.Drawing.Size(140, 32)
        Me.btnAggiungi.TabIndex = 2
        Me.btnAggiungi.Text = "&Aggiungi riga"
        Me.btnAggiungi.UseVisualStyleBackColor = True
        '
        'btnModifica
        '
        Me.btnModifica.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnModifica.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.btnModifica.FlatAppearance.MouseOverBackColor = System.Drawing.Color.AliceBlue
        Me.btnModifica.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnModifica.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.btnModifica.Image = My.Resources.Resources.arrow_run_16xLG
        Me.btnModifica.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnModifica.Location = New System.Drawing.Point(158, 350)
        Me.btnModifica.Name = "btnModifica"
        Me.btnModifica.Size = New System.Drawing.Size(140, 32)
        Me.btnModifica.TabIndex = 3
        Me.btnModifica.Text = "&Modifica riga"
        Me.btnModifica.UseVisualStyleBackColor = True
        '
        'btnElimina
        '
        Me.btnElimina.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnElimina.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.btnElimina.FlatAppearance.MouseOverBackColor = System.Drawing.Color.AliceBlue
        Me.btnElimina.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnElimina.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.btnElimina.Image = My.Resources.Resources.action_Cancel_16xLG
        Me.btnElimina.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnElimina.Location = New System.Drawing.Point(304, 350)
        Me.btnElimina.Name = "btnElimina"
        Me.btnElimina.Size = New System.Drawing.Size(140, 32)
        Me.btnElimina.TabIndex = 4
        Me.btnElimina.Text = "&Elimina riga"
        Me.btnElimina.UseVisualStyleBackColor = True
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.AliceBlue
        Me.DataGridView1.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridView1.BackgroundColor = System.Drawing.Color.White
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.DataGridView1.Location = New System.Drawing.Point(12, 388)
        Me.DataGridView1.MultiSelect = False
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.RowHeadersVisible = False
        Me.DataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView1.Size = New System.Drawing.Size(756, 170)
        Me.DataGridView1.TabIndex = 5
        '
        'lblTotale
        '
        Me.lblTotale.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblTotale.AutoSize = True
        Me.lblTotale.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.lblTotale.Location = New System.Drawing.Point(12, 578)
        Me.lblTotale.Name = "lblTotale"
        Me.lblTotale.Size = New System.Drawing.Size(120, 16)
        Me.lblTotale.TabIndex = 12
        Me.lblTotale.Text = "Totale documento:"
        '
        'lbltotaledoc
        '
        Me.lbltotaledoc.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lbltotaledoc.AutoSize = True
        Me.lbltotaledoc.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lbltotaledoc.Location = New System.Drawing.Point(140, 575)
        Me.lbltotaledoc.Name = "lbltotaledoc"
        Me.lbltotaledoc.Size = New System.Drawing.Size(60, 20)
        Me.lbltotaledoc.TabIndex = 13
        Me.lbltotaledoc.Text = "€ 0,00"
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button1.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.Button1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.AliceBlue
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Button1.Image = My.Resources.Resources.action_Cancel_16xLG
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button1.Location = New System.Drawing.Point(540, 568)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(110, 32)
        Me.Button1.TabIndex = 7
        Me.Button1.Text = "A&nnulla"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'btnSalva
        '
        Me.btnSalva.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSalva.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.btnSalva.FlatAppearance.MouseOverBackColor = System.Drawing.Color.AliceBlue
        Me.btnSalva.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSalva.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.btnSalva.Image = My.Resources.Resources.saveHS
        Me.btnSalva.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSalva.Location = New System.Drawing.Point(658, 568)
        Me.btnSalva.Name = "btnSalva"
        Me.btnSalva.Size = New System.Drawing.Size(110, 32)
        Me.btnSalva.TabIndex = 6
        Me.btnSalva.Text = "&Salva"
        Me.btnSalva.UseVisualStyleBackColor = True
        '
        'frmFatturaSemplificata
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(780, 612)
        Me.Controls.Add(Me.btnSalva)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.lbltotaledoc)
        Me.Controls.Add(Me.lblTotale)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.btnElimina)
        Me.Controls.Add(Me.btnModifica)
        Me.Controls.Add(Me.btnAggiungi)
        Me.Controls.Add(Me.grpDocumento)
        Me.Controls.Add(Me.grpCliente)
        Me.MinimizeBox = False
        Me.Name = "frmFatturaSemplificata"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Fattura Semplificata"
        Me.grpCliente.ResumeLayout(False)
        Me.grpCliente.PerformLayout()
        Me.grpDocumento.ResumeLayout(False)
        Me.grpDocumento.PerformLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents grpCliente As GroupBox
    Friend WithEvents lblcodiceDestinatario As Label
    Friend WithEvents codiceDestinatario As TextBox
    Friend WithEvents lblPECDestinatario As Label
    Friend WithEvents PECDestinatario As TextBox
    Friend WithEvents lblidPaeseDatiAnagrafici As Label
    Friend WithEvents idPaeseDatiAnagrafici As customcombobox
    Friend WithEvents lblidCodiceDatiAnagrafici As Label
    Friend WithEvents idCodiceDatiAnagrafici As TextBox
    Friend WithEvents lblcodiceFiscale As Label
    Friend WithEvents codiceFiscale As TextBox
    Friend WithEvents lbldenominazione As Label
    Friend WithEvents denominazione As TextBox
    Friend WithEvents lblnome As Label
    Friend WithEvents nome As TextBox
    Friend WithEvents lblcognome As Label
    Friend WithEvents cognome As TextBox
    Friend WithEvents lblindirizzoSede As Label
    Friend WithEvents indirizzoSede As TextBox
    Friend WithEvents lblnumeroCivicoSede As Label
    Friend WithEvents numeroCivicoSede As TextBox
    Friend WithEvents lblcapSede As Label
    Friend WithEvents capSede As TextBox
    Friend WithEvents lblcomuneSede As Label
    Friend WithEvents comuneSede As TextBox
    Friend WithEvents lblprovinciaSede As Label
    Friend WithEvents provinciaSede As customcombobox
    Friend WithEvents lblnazioneSede As Label
    Friend WithEvents nazioneSede As customcombobox
    Friend WithEvents grpDocumento As GroupBox
    Friend WithEvents lblnumeroDocumento As Label
    Friend WithEvents numeroDocumento As TextBox
    Friend WithEvents lbldataDocumento As Label
    Friend WithEvents dataDocumento As DateTimePicker
    Friend WithEvents btnAggiungi As Button
    Friend WithEvents btnModifica As Button
    Friend WithEvents btnElimina As Button
    Friend WithEvents DataGridView1 As DataGridView
    Friend WithEvents lblTotale As Label
    Friend WithEvents lbltotaledoc As Label
    Friend WithEvents Button1 As Button
    Friend WithEvents btnSalva As Button
End Class
