<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmClientigest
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
        Me.lblDenominazione = New System.Windows.Forms.Label()
        Me.txtDenominazione = New System.Windows.Forms.TextBox()
        Me.lblNome = New System.Windows.Forms.Label()
        Me.txtNome = New System.Windows.Forms.TextBox()
        Me.lblCognome = New System.Windows.Forms.Label()
        Me.txtCognome = New System.Windows.Forms.TextBox()
        Me.lblPartitaIvaPre = New System.Windows.Forms.Label()
        Me.txtPartitaIvaPre = New System.Windows.Forms.TextBox()
        Me.lblPartitaIva = New System.Windows.Forms.Label()
        Me.txtPartitaIva = New System.Windows.Forms.TextBox()
        Me.lblCodiceFiscale = New System.Windows.Forms.Label()
        Me.txtCodiceFiscale = New System.Windows.Forms.TextBox()
        Me.lblIndirizzo = New System.Windows.Forms.Label()
        Me.txtIndirizzo = New System.Windows.Forms.TextBox()
        Me.lblCivico = New System.Windows.Forms.Label()
        Me.txtCivico = New System.Windows.Forms.TextBox()
        Me.lblCap = New System.Windows.Forms.Label()
        Me.txtCap = New System.Windows.Forms.TextBox()
        Me.lblComune = New System.Windows.Forms.Label()
        Me.txtComune = New System.Windows.Forms.TextBox()
        Me.lblProvincia = New System.Windows.Forms.Label()
        Me.txtProvincia = New System.Windows.Forms.TextBox()
        Me.lblNazione = New System.Windows.Forms.Label()
        Me.txtNazione = New System.Windows.Forms.TextBox()
        Me.lblCodiceDestinatario = New System.Windows.Forms.Label()
        Me.txtCodiceDestinatario = New System.Windows.Forms.TextBox()
        Me.lblPECDestinatario = New System.Windows.Forms.Label()
        Me.txtPECDestinatario = New System.Windows.Forms.TextBox()
        Me.lblemailAmministrazione = New System.Windows.Forms.Label()
        Me.txtemailAmministrazione = New System.Windows.Forms.TextBox()
        Me.lblrifAmm = New System.Windows.Forms.Label()
        Me.txtrifAmm = New System.Windows.Forms.TextBox()
        Me.lblRegimeFiscale = New System.Windows.Forms.Label()
        Me.ddRegimeFiscale = New DallaNix.customcombobox()
        Me.chkFornitore = New System.Windows.Forms.CheckBox()
        Me.DdCategorie1 = New DallaNix.ddCategorie()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.btnSalva = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblDenominazione
        '
        Me.lblDenominazione.AutoSize = True
        Me.lblDenominazione.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.lblDenominazione.Location = New System.Drawing.Point(13, 12)
        Me.lblDenominazione.Name = "lblDenominazione"
        Me.lblDenominazione.Size = New System.Drawing.Size(104, 16)
        Me.lblDenominazione.TabIndex = 100
        Me.lblDenominazione.Text = "Denominazione"
        '
        'txtDenominazione
        '
        Me.txtDenominazione.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.txtDenominazione.Location = New System.Drawing.Point(16, 30)
        Me.txtDenominazione.MaxLength = 80
        Me.txtDenominazione.Name = "txtDenominazione"
        Me.txtDenominazione.Size = New System.Drawing.Size(660, 22)
        Me.txtDenominazione.TabIndex = 0
        '
        'lblNome
        '
        Me.lblNome.AutoSize = True
        Me.lblNome.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.lblNome.Location = New System.Drawing.Point(13, 62)
        Me.lblNome.Name = "lblNome"
        Me.lblNome.Size = New System.Drawing.Size(32, 16)
        Me.lblNome.TabIndex = 101
        Me.lblNome.Text = "Nome"
        '
        'txtNome
        '
        Me.txtNome.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.txtNome.Location = New System.Drawing.Point(16, 80)
        Me.txtNome.MaxLength = 60
        Me.txtNome.Name = "txtNome"
        Me.txtNome.Size = New System.Drawing.Size(325, 22)
        Me.txtNome.TabIndex = 1
        '
        'lblCognome
        '
        Me.lblCognome.AutoSize = True
        Me.lblCognome.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.lblCognome.Location = New System.Drawing.Point(348, 62)
        Me.lblCognome.Name = "lblCognome"
        Me.lblCognome.Size = New System.Drawing.Size(56, 16)
        Me.lblCognome.TabIndex = 102
        Me.lblCognome.Text = "Cognome"
        '
        'txtCognome
        '
        Me.txtCognome.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.txtCognome.Location = New System.Drawing.Point(351, 80)
        Me.txtCognome.MaxLength = 60
        Me.txtCognome.Name = "txtCognome"
        Me.txtCognome.Size = New System.Drawing.Size(325, 22)
        Me.txtCognome.TabIndex = 2
        '
        'lblPartitaIvaPre
        '
        Me.lblPartitaIvaPre.AutoSize = True
        Me.lblPartitaIvaPre.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.lblPartitaIvaPre.Location = New System.Drawing.Point(13, 112)
        Me.lblPartitaIvaPre.Name = "lblPartitaIvaPre"
        Me.lblPartitaIvaPre.Size = New System.Drawing.Size(40, 16)
        Me.lblPartitaIvaPre.TabIndex = 103
        Me.lblPartitaIvaPre.Text = "Paese"
        '
        'txtPartitaIvaPre
        '
        Me.txtPartitaIvaPre.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.txtPartitaIvaPre.Location = New System.Drawing.Point(16, 130)
        Me.txtPartitaIvaPre.MaxLength = 2
        Me.txtPartitaIvaPre.Name = "txtPartitaIvaPre"
        Me.txtPartitaIvaPre.Size = New System.Drawing.Size(50, 22)
        Me.txtPartitaIvaPre.TabIndex = 3
        '
        'lblPartitaIva
        '
        Me.lblPartitaIva.AutoSize = True
        Me.lblPartitaIva.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.lblPartitaIva.Location = New System.Drawing.Point(73, 112)
        Me.lblPartitaIva.Name = "lblPartitaIva"
        Me.lblPartitaIva.Size = New System.Drawing.Size(88, 16)
        Me.lblPartitaIva.TabIndex = 104
        Me.lblPartitaIva.Text = "Partita IVA"
        '
        'txtPartitaIva
        '
        Me.txtPartitaIva.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.txtPartitaIva.Location = New System.Drawing.Point(76, 130)
        Me.txtPartitaIva.MaxLength = 28
        Me.txtPartitaIva.Name = "txtPartitaIva"
        Me.txtPartitaIva.Size = New System.Drawing.Size(265, 22)
        Me.txtPartitaIva.TabIndex = 4
        '
        'lblCodiceFiscale
        '
        Me.lblCodiceFiscale.AutoSize = True
        Me.lblCodiceFiscale.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.lblCodiceFiscale.Location = New System.Drawing.Point(348, 112)
        Me.lblCodiceFiscale.Name = "lblCodiceFiscale"
        Me.lblCodiceFiscale.Size = New System.Drawing.Size(112, 16)
        Me.lblCodiceFiscale.TabIndex = 105
        Me.lblCodiceFiscale.Text = "Codice Fiscale"
        '
        'txtCodiceFiscale
        '
        Me.txtCodiceFiscale.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.txtCodiceFiscale.Location = New System.Drawing.Point(351, 130)
        Me.txtCodiceFiscale.MaxLength = 16
        Me.txtCodiceFiscale.Name = "txtCodiceFiscale"
        Me.txtCodiceFiscale.Size = New System.Drawing.Size(325, 22)
        Me.txtCodiceFiscale.TabIndex = 5
        '
        'lblIndirizzo
        '
        Me.lblIndirizzo.AutoSize = True
        Me.lblIndirizzo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.lblIndirizzo.Location = New System.Drawing.Point(13, 162)
        Me.lblIndirizzo.Name = "lblIndirizzo"
        Me.lblIndirizzo.Size = New System.Drawing.Size(72, 16)
        Me.lblIndirizzo.TabIndex = 106
        Me.lblIndirizzo.Text = "Indirizzo"
        '
        'txtIndirizzo
        '
        Me.txtIndirizzo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.txtIndirizzo.Location = New System.Drawing.Point(16, 180)
        Me.txtIndirizzo.MaxLength = 60
        Me.txtIndirizzo.Name = "txtIndirizzo"
        Me.txtIndirizzo.Size = New System.Drawing.Size(540, 22)
        Me.txtIndirizzo.TabIndex = 6
        '
        'lblCivico
        '
        Me.lblCivico.AutoSize = True
        Me.lblCivico.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.lblCivico.Location = New System.Drawing.Point(563, 162)
        Me.lblCivico.Name = "lblCivico"
        Me.lblCivico.Size = New System.Drawing.Size(48, 16)
        Me.lblCivico.TabIndex = 107
        Me.lblCivico.Text = "Civico"
        '
        'txtCivico
        '
        Me.txtCivico.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.txtCivico.Location = New System.Drawing.Point(566, 180)
        Me.txtCivico.MaxLength = 8
        Me.txtCivico.Name = "txtCivico"
        Me.txtCivico.Size = New System.Drawing.Size(110, 22)
        Me.txtCivico.TabIndex = 7
        '
        'lblCap
        '
        Me.lblCap.AutoSize = True
        Me.lblCap.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.lblCap.Location = New System.Drawing.Point(13, 212)
        Me.lblCap.Name = "lblCap"
        Me.lblCap.Size = New System.Drawing.Size(24, 16)
        Me.lblCap.TabIndex = 108
        Me.lblCap.Text = "CAP"
        '
        'txtCap
        '
        Me.txtCap.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.txtCap.Location = New System.Drawing.Point(16, 230)
        Me.txtCap.MaxLength = 5
        Me.txtCap.Name = "txtCap"
        Me.txtCap.Size = New System.Drawing.Size(80, 22)
        Me.txtCap.TabIndex = 8
        '
        'lblComune
        '
        Me.lblComune.AutoSize = True
        Me.lblComune.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.lblComune.Location = New System.Drawing.Point(103, 212)
        Me.lblComune.Name = "lblComune"
        Me.lblComune.Size = New System.Drawing.Size(48, 16)
        Me.lblComune.TabIndex = 109
        Me.lblComune.Text = "Comune"
        '
        'txtComune
        '
        Me.txtComune.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.txtComune.Location = New System.Drawing.Point(106, 230)
        Me.txtComune.MaxLength = 60
        Me.txtComune.Name = "txtComune"
        Me.txtComune.Size = New System.Drawing.Size(410, 22)
        Me.txtComune.TabIndex = 9
        '
        'lblProvincia
        '
        Me.lblProvincia.AutoSize = True
        Me.lblProvincia.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.lblProvincia.Location = New System.Drawing.Point(523, 212)
        Me.lblProvincia.Name = "lblProvincia"
        Me.lblProvincia.Size = New System.Drawing.Size(72, 16)
        Me.lblProvincia.TabIndex = 110
        Me.lblProvincia.Text = "Provincia"
        '
        'txtProvincia
        '
        Me.txtProvincia.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.txtProvincia.Location = New System.Drawing.Point(526, 230)
        Me.txtProvincia.MaxLength = 2
        Me.txtProvincia.Name = "txtProvincia"
        Me.txtProvincia.Size = New System.Drawing.Size(70, 22)
        Me.txtProvincia.TabIndex = 10
        '
        'lblNazione
        '
        Me.lblNazione.AutoSize = True
        Me.lblNazione.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.lblNazione.Location = New System.Drawing.Point(603, 212)
        Me.lblNazione.Name = "lblNazione"
        Me.lblNazione.Size = New System.Drawing.Size(56, 16)
        Me.lblNazione.TabIndex = 111
        Me.lblNazione.Text = "Nazione"
        '
        'txtNazione
        '
        Me.txtNazione.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.txtNazione.Location = New System.Drawing.Point(606, 230)
        Me.txtNazione.MaxLength = 2
        Me.txtNazione.Name = "txtNazione"
        Me.txtNazione.Size = New System.Drawing.Size(70, 22)
        Me.txtNazione.TabIndex = 11
        '
        'lblCodiceDestinatario
        '
        Me.lblCodiceDestinatario.AutoSize = True
        Me.lblCodiceDestinatario.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.lblCodiceDestinatario.Location = New System.Drawing.Point(13, 262)
        Me.lblCodiceDestinatario.Name = "lblCodiceDestinatario"
        Me.lblCodiceDestinatario.Size = New System.Drawing.Size(152, 16)
        Me.lblCodiceDestinatario.TabIndex = 112
        Me.lblCodiceDestinatario.Text = "Codice Destinatario"
        '
        'txtCodiceDestinatario
        '
        Me.txtCodiceDestinatario.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.txtCodiceDestinatario.Location = New System.Drawing.Point(16, 280)
        Me.txtCodiceDestinatario.MaxLength = 7
        Me.txtCodiceDestinatario.Name = "txtCodiceDestinatario"
        Me.txtCodiceDestinatario.Size = New System.Drawing.Size(200, 22)
        Me.txtCodiceDestinatario.TabIndex = 12
        '
        'lblPECDestinatario
        '
        Me.lblPECDestinatario.AutoSize = True
        Me.lblPECDestinatario.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.lblPECDestinatario.Location = New System.Drawing.Point(223, 262)
        Me.lblPECDestinatario.Name = "lblPECDestinatario"
        Me.lblPECDestinatario.Size = New System.Drawing.Size(128, 16)
        Me.lblPECDestinatario.TabIndex = 113
        Me.lblPECDestinatario.Text = "PEC Destinatario"
        '
        'txtPECDestinatario
        '
        Me.txtPECDestinatario.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.txtPECDestinatario.Location = New System.Drawing.Point(226, 280)
        Me.txtPECDestinatario.MaxLength = 256
        Me.txtPECDestinatario.Name = "txtPECDestinatario"
        Me.txtPECDestinatario.Size = New System.Drawing.Size(450, 22)
        Me.txtPECDestinatario.TabIndex = 13
        '
        'lblemailAmministrazione
        '
        Me.lblemailAmministrazione.AutoSize = True
        Me.lblemailAmministrazione.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.lblemailAmministrazione.Location = New System.Drawing.Point(13, 312)
        Me.lblemailAmministrazione.Name = "lblemailAmministrazione"
        Me.lblemailAmministrazione.Size = New System.Drawing.Size(168, 16)
        Me.lblemailAmministrazione.TabIndex = 114
        Me.lblemailAmministrazione.Text = "Email amministrazione"
        '
        'txtemailAmministrazione
        '
        Me.txtemailAmministrazione.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.txtemailAmministrazione.Location = New System.Drawing.Point(16, 330)
        Me.txtemailAmministrazione.MaxLength = 255
        Me.txtemailAmministrazione.Name = "txtemailAmministrazione"
        Me.txtemailAmministrazione.Size = New System.Drawing.Size(450, 22)
        Me.txtemailAmministrazione.TabIndex = 14
        '
        'lblrifAmm
        '
        Me.lblrifAmm.AutoSize = True
        Me.lblrifAmm.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.lblrifAmm.Location = New System.Drawing.Point(473, 312)
        Me.lblrifAmm.Name = "lblrifAmm"
        Me.lblrifAmm.Size = New System.Drawing.Size(160, 16)
        Me.lblrifAmm.TabIndex = 115
        Me.lblrifAmm.Text = "Rif. amministrazione"
        '
        'txtrifAmm
        '
        Me.txtrifAmm.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.txtrifAmm.Location = New System.Drawing.Point(476, 330)
        Me.txtrifAmm.MaxLength = 20
        Me.txtrifAmm.Name = "txtrifAmm"
        Me.txtrifAmm.Size = New System.Drawing.Size(200, 22)
        Me.txtrifAmm.TabIndex = 15
        '
        'lblRegimeFiscale
        '
        Me.lblRegimeFiscale.AutoSize = True
        Me.lblRegimeFiscale.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.lblRegimeFiscale.Location = New System.Drawing.Point(13, 362)
        Me.lblRegimeFiscale.Name = "lblRegimeFiscale"
        Me.lblRegimeFiscale.Size = New System.Drawing.Size(100, 16)
        Me.lblRegimeFiscale.TabIndex = 120
        Me.lblRegimeFiscale.Text = "Regime fiscale"
        '
        'ddRegimeFiscale
        '
        Me.ddRegimeFiscale.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddRegimeFiscale.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ddRegimeFiscale.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.ddRegimeFiscale.FormattingEnabled = True
        Me.ddRegimeFiscale.Location = New System.Drawing.Point(16, 380)
        Me.ddRegimeFiscale.Name = "ddRegimeFiscale"
        Me.ddRegimeFiscale.Size = New System.Drawing.Size(450, 24)
        Me.ddRegimeFiscale.TabIndex = 16
        '
        'chkFornitore
        '
        Me.chkFornitore.AutoSize = True
        Me.chkFornitore.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.chkFornitore.Location = New System.Drawing.Point(476, 382)
        Me.chkFornitore.Name = "chkFornitore"
        Me.chkFornitore.Size = New System.Drawing.Size(80, 20)
        Me.chkFornitore.TabIndex = 17
        Me.chkFornitore.Text = "Fornitore"
        Me.chkFornitore.UseVisualStyleBackColor = True
        '
        'DdCategorie1
        '
        Me.DdCategorie1.Location = New System.Drawing.Point(12, 414)
        Me.DdCategorie1.Name = "DdCategorie1"
        Me.DdCategorie1.Size = New System.Drawing.Size(438, 60)
        Me.DdCategorie1.TabIndex = 18
        Me.DdCategorie1.value = "NULL"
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
        Me.Button1.Location = New System.Drawing.Point(446, 484)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(112, 37)
        Me.Button1.TabIndex = 20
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
        Me.btnSalva.Location = New System.Drawing.Point(564, 484)
        Me.btnSalva.Name = "btnSalva"
        Me.btnSalva.Size = New System.Drawing.Size(112, 37)
        Me.btnSalva.TabIndex = 19
        Me.btnSalva.Text = "&Salva"
        Me.btnSalva.UseVisualStyleBackColor = True
        '
        'frmClientigest
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(692, 533)
        Me.Controls.Add(Me.btnSalva)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.DdCategorie1)
        Me.Controls.Add(Me.chkFornitore)
        Me.Controls.Add(Me.ddRegimeFiscale)
        Me.Controls.Add(Me.lblRegimeFiscale)
        Me.Controls.Add(Me.txtDenominazione)
        Me.Controls.Add(Me.lblDenominazione)
        Me.Controls.Add(Me.txtNome)
        Me.Controls.Add(Me.lblNome)
        Me.Controls.Add(Me.txtCognome)
        Me.Controls.Add(Me.lblCognome)
        Me.Controls.Add(Me.txtPartitaIvaPre)
        Me.Controls.Add(Me.lblPartitaIvaPre)
        Me.Controls.Add(Me.txtPartitaIva)
        Me.Controls.Add(Me.lblPartitaIva)
        Me.Controls.Add(Me.txtCodiceFiscale)
        Me.Controls.Add(Me.lblCodiceFiscale)
        Me.Controls.Add(Me.txtIndirizzo)
        Me.Controls.Add(Me.lblIndirizzo)
        Me.Controls.Add(Me.txtCivico)
        Me.Controls.Add(Me.lblCivico)
        Me.Controls.Add(Me.txtCap)
        Me.Controls.Add(Me.lblCap)
        Me.Controls.Add(Me.txtComune)
        Me.Controls.Add(Me.lblComune)
        Me.Controls.Add(Me.txtProvincia)
        Me.Controls.Add(Me.lblProvincia)
        Me.Controls.Add(Me.txtNazione)
        Me.Controls.Add(Me.lblNazione)
        Me.Controls.Add(Me.txtCodiceDestinatario)
        Me.Controls.Add(Me.lblCodiceDestinatario)
        Me.Controls.Add(Me.txtPECDestinatario)
        Me.Controls.Add(Me.lblPECDestinatario)
        Me.Controls.Add(Me.txtemailAmministrazione)
        Me.Controls.Add(Me.lblemailAmministrazione)
        Me.Controls.Add(Me.txtrifAmm)
        Me.Controls.Add(Me.lblrifAmm)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmClientigest"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Cliente/Fornitore"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblDenominazione As Label
    Friend WithEvents txtDenominazione As TextBox
    Friend WithEvents lblNome As Label
    Friend WithEvents txtNome As TextBox
    Friend WithEvents lblCognome As Label
    Friend WithEvents txtCognome As TextBox
    Friend WithEvents lblPartitaIvaPre As Label
    Friend WithEvents txtPartitaIvaPre As TextBox
    Friend WithEvents lblPartitaIva As Label
    Friend WithEvents txtPartitaIva As TextBox
    Friend WithEvents lblCodiceFiscale As Label
    Friend WithEvents txtCodiceFiscale As TextBox
    Friend WithEvents lblIndirizzo As Label
    Friend WithEvents txtIndirizzo As TextBox
    Friend WithEvents lblCivico As Label
    Friend WithEvents txtCivico As TextBox
    Friend WithEvents lblCap As Label
    Friend WithEvents txtCap As TextBox
    Friend WithEvents lblComune As Label
    Friend WithEvents txtComune As TextBox
    Friend WithEvents lblProvincia As Label
    Friend WithEvents txtProvincia As TextBox
    Friend WithEvents lblNazione As Label
    Friend WithEvents txtNazione As TextBox
    Friend WithEvents lblCodiceDestinatario As Label
    Friend WithEvents txtCodiceDestinatario As TextBox
    Friend WithEvents lblPECDestinatario As Label
    Friend WithEvents txtPECDestinatario As TextBox
    Friend WithEvents lblemailAmministrazione As Label
    Friend WithEvents txtemailAmministrazione As TextBox
    Friend WithEvents lblrifAmm As Label
    Friend WithEvents txtrifAmm As TextBox
    Friend WithEvents lblRegimeFiscale As Label
    Friend WithEvents ddRegimeFiscale As customcombobox
    Friend WithEvents chkFornitore As CheckBox
    Friend WithEvents DdCategorie1 As ddCategorie
    Friend WithEvents Button1 As Button
    Friend WithEvents btnSalva As Button
End Class
