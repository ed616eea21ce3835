<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRigaFatturaOrdinaria
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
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

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRigaFatturaOrdinaria))
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtqta = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtpu = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtprezzototale = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.txtum = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.chkRitenuta = New System.Windows.Forms.CheckBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.txtdescrizione = New DallaNix.AutoCompleteTextBoxSample.AutoCompleteTextbox()
        Me.txtcodice = New DallaNix.AutoCompleteTextBoxSample.AutoCompleteTextbox()
        Me.chkCassaPrev = New System.Windows.Forms.CheckBox()
        Me.picinforit = New System.Windows.Forms.PictureBox()
        Me.txtPrezzoconIva = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.ddritenuta = New DallaNix.customcombobox()
        Me.ddAliquota = New DallaNix.customcombobox()
        Me.ddNatura = New DallaNix.customcombobox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.btnDatiGestRem = New System.Windows.Forms.Button()
        Me.dgDatiGest = New System.Windows.Forms.DataGridView()
        Me.btndatigestadd = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Button1 = New System.Windows.Forms.Button()
        Me.btnSalva = New System.Windows.Forms.Button()
        Me.bindingSource = New System.Windows.Forms.BindingSource(Me.components)
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.picinforit, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        CType(Me.dgDatiGest, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(22, 59)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(78, 16)
        Me.Label16.TabIndex = 30
        Me.Label16.Text = "Descrizione"
        '
        'txtqta
        '
        Me.txtqta.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtqta.Location = New System.Drawing.Point(192, 169)
        Me.txtqta.Name = "txtqta"
        Me.txtqta.Size = New System.Drawing.Size(147, 22)
        Me.txtqta.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(189, 148)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(56, 16)
        Me.Label1.TabIndex = 32
        Me.Label1.Text = "Quantità"
        '
        'txtpu
        '
        Me.txtpu.BackColor = System.Drawing.SystemColors.Info
        Me.txtpu.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtpu.Location = New System.Drawing.Point(345, 169)
        Me.txtpu.Name = "txtpu"
        Me.txtpu.Size = New System.Drawing.Size(155, 22)
        Me.txtpu.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(342, 148)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(97, 16)
        Me.Label2.TabIndex = 34
        Me.Label2.Text = "Prezzo Unitario"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(19, 207)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(77, 16)
        Me.Label14.TabIndex = 36
        Me.Label14.Text = "Aliquota Iva"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(198, 207)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(47, 16)
        Me.Label3.TabIndex = 38
        Me.Label3.Text = "Natura"
        '
        'txtprezzototale
        '
        Me.txtprezzototale.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtprezzototale.Location = New System.Drawing.Point(385, 378)
        Me.txtprezzototale.Name = "txtprezzototale"
        Me.txtprezzototale.ReadOnly = True
        Me.txtprezzototale.Size = New System.Drawing.Size(316, 22)
        Me.txtprezzototale.TabIndex = 8
        Me.txtprezzototale.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(382, 359)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(90, 16)
        Me.Label4.TabIndex = 40
        Me.Label4.Text = "Prezzo Totale"
        '
        'DataGridView1
        '
        Me.DataGridView1.BackgroundColor = System.Drawing.Color.AliceBlue
        Me.DataGridView1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle11.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle11.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle11
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Location = New System.Drawing.Point(6, 17)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(675, 233)
        Me.DataGridView1.TabIndex = 0
        '
        'txtum
        '
        Me.txtum.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtum.Location = New System.Drawing.Point(22, 169)
        Me.txtum.MaxLength = 10
        Me.txtum.Name = "txtum"
        Me.txtum.Size = New System.Drawing.Size(164, 22)
        Me.txtum.TabIndex = 1
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(19, 148)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(95, 16)
        Me.Label6.TabIndex = 54
        Me.Label6.Text = "Unità di misura"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(22, 11)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(50, 16)
        Me.Label7.TabIndex = 57
        Me.Label7.Text = "Codice"
        '
        'chkRitenuta
        '
        Me.chkRitenuta.AutoSize = True
        Me.chkRitenuta.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.chkRitenuta.Location = New System.Drawing.Point(25, 265)
        Me.chkRitenuta.Name = "chkRitenuta"
        Me.chkRitenuta.Size = New System.Drawing.Size(138, 20)
        Me.chkRitenuta.TabIndex = 58
        Me.chkRitenuta.Text = "Soggetto a ritenuta"
        Me.chkRitenuta.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.Location = New System.Drawing.Point(12, 12)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.Padding = New System.Drawing.Point(12, 6)
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(695, 340)
        Me.TabControl1.TabIndex = 59
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.txtdescrizione)
        Me.TabPage1.Controls.Add(Me.txtcodice)
        Me.TabPage1.Controls.Add(Me.chkCassaPrev)
        Me.TabPage1.Controls.Add(Me.picinforit)
        Me.TabPage1.Controls.Add(Me.txtPrezzoconIva)
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Controls.Add(Me.Label7)
        Me.TabPage1.Controls.Add(Me.chkRitenuta)
        Me.TabPage1.Controls.Add(Me.Label16)
        Me.TabPage1.Controls.Add(Me.ddritenuta)
        Me.TabPage1.Controls.Add(Me.txtqta)
        Me.TabPage1.Controls.Add(Me.ddAliquota)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.TabPage1.Controls.Add(Me.txtpu)
        Me.TabPage1.Controls.Add(Me.txtum)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.Label14)
        Me.TabPage1.Controls.Add(Me.ddNatura)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Location = New System.Drawing.Point(4, 30)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(687, 306)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Articoli/Servizi (2.2.1)"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'txtdescrizione
        '
        Me.txtdescrizione.AutoCompleteList = CType(resources.GetObject("txtdescrizione.AutoCompleteList"), System.Collections.Generic.List(Of String))
        Me.txtdescrizione.BackColor = System.Drawing.SystemColors.Info
        Me.txtdescrizione.CaseSensitive = False
        Me.txtdescrizione.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.txtdescrizione.Location = New System.Drawing.Point(22, 78)
        Me.txtdescrizione.MinTypedCharacters = 2
        Me.txtdescrizione.Multiline = True
        Me.txtdescrizione.Name = "txtdescrizione"
        Me.txtdescrizione.SelectedIndex = -1
        Me.txtdescrizione.Size = New System.Drawing.Size(640, 58)
        Me.txtdescrizione.TabIndex = 64
        '
        'txtcodice
        '
        Me.txtcodice.AutoCompleteList = CType(resources.GetObject("txtcodice.AutoCompleteList"), System.Collections.Generic.List(Of String))
        Me.txtcodice.CaseSensitive = False
        Me.txtcodice.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.txtcodice.Location = New System.Drawing.Point(22, 30)
        Me.txtcodice.MinTypedCharacters = 2
        Me.txtcodice.Name = "txtcodice"
        Me.txtcodice.SelectedIndex = -1
        Me.txtcodice.Size = New System.Drawing.Size(164, 22)
        Me.txtcodice.TabIndex = 63
        '
        'chkCassaPrev
        '
        Me.chkCassaPrev.AutoSize = True
        Me.chkCassaPrev.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.chkCassaPrev.Location = New System.Drawing.Point(345, 265)
        Me.chkCassaPrev.Name = "chkCassaPrev"
        Me.chkCassaPrev.Size = New System.Drawing.Size(216, 20)
        Me.chkCassaPrev.TabIndex = 62
        Me.chkCassaPrev.Text = "Soggetto a cassa previdenziale"
        Me.chkCassaPrev.UseVisualStyleBackColor = True
        '
        'picinforit
        '
        Me.picinforit.Image = My.Resources.Resources.i24
        Me.picinforit.Location = New System.Drawing.Point(641, 264)
        Me.picinforit.Margin = New System.Windows.Forms.Padding(2)
        Me.picinforit.Name = "picinforit"
        Me.picinforit.Size = New System.Drawing.Size(31, 31)
        Me.picinforit.TabIndex = 61
        Me.picinforit.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picinforit, "Abilitare il modulo Ritenuta o Cassa Previdenziale")
        '
        'txtPrezzoconIva
        '
        Me.txtPrezzoconIva.BackColor = System.Drawing.SystemColors.Window
        Me.txtPrezzoconIva.Enabled = False
        Me.txtPrezzoconIva.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPrezzoconIva.Location = New System.Drawing.Point(507, 169)
        Me.txtPrezzoconIva.Name = "txtPrezzoconIva"
        Me.txtPrezzoconIva.Size = New System.Drawing.Size(155, 22)
        Me.txtPrezzoconIva.TabIndex = 59
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(504, 148)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(80, 16)
        Me.Label5.TabIndex = 60
        Me.Label5.Text = "Prezzo Ivato"
        '
        'ddritenuta
        '
        Me.ddritenuta.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddritenuta.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ddritenuta.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.ddritenuta.FormattingEnabled = True
        Me.ddritenuta.Location = New System.Drawing.Point(14, 301)
        Me.ddritenuta.Name = "ddritenuta"
        Me.ddritenuta.Size = New System.Drawing.Size(317, 23)
        Me.ddritenuta.TabIndex = 6
        Me.ddritenuta.Visible = False
        '
        'ddAliquota
        '
        Me.ddAliquota.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddAliquota.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ddAliquota.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.ddAliquota.FormattingEnabled = True
        Me.ddAliquota.Location = New System.Drawing.Point(25, 226)
        Me.ddAliquota.Name = "ddAliquota"
        Me.ddAliquota.Size = New System.Drawing.Size(161, 23)
        Me.ddAliquota.TabIndex = 55
        '
        'ddNatura
        '
        Me.ddNatura.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddNatura.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ddNatura.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.ddNatura.FormattingEnabled = True
        Me.ddNatura.Location = New System.Drawing.Point(192, 226)
        Me.ddNatura.Name = "ddNatura"
        Me.ddNatura.Size = New System.Drawing.Size(470, 23)
        Me.ddNatura.TabIndex = 5
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Button3)
        Me.TabPage2.Controls.Add(Me.DataGridView1)
        Me.TabPage2.Controls.Add(Me.Button2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 30)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(687, 306)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Sconti/Maggiorazioni (2.2.1.10)"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.Button3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.AliceBlue
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Button3.Image = My.Resources.Resources.action_Cancel_16xLG
        Me.Button3.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button3.Location = New System.Drawing.Point(483, 265)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(96, 35)
        Me.Button3.TabIndex = 56
        Me.Button3.Text = "&Elimina"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.Button2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.AliceBlue
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Button2.Image = My.Resources.Resources._112_Plus_Green_16x16_72
        Me.Button2.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button2.Location = New System.Drawing.Point(585, 265)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(96, 35)
        Me.Button2.TabIndex = 55
        Me.Button2.Text = "Agg&iungi"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.btnDatiGestRem)
        Me.TabPage3.Controls.Add(Me.dgDatiGest)
        Me.TabPage3.Controls.Add(Me.btndatigestadd)
        Me.TabPage3.Location = New System.Drawing.Point(4, 30)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(687, 306)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Altri dati gestionali (2.2.1.16)"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'btnDatiGestRem
        '
        Me.btnDatiGestRem.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.btnDatiGestRem.FlatAppearance.MouseOverBackColor = System.Drawing.Color.AliceBlue
        Me.btnDatiGestRem.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDatiGestRem.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.btnDatiGestRem.Image = My.Resources.Resources.action_Cancel_16xLG
        Me.btnDatiGestRem.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnDatiGestRem.Location = New System.Drawing.Point(483, 265)
        Me.btnDatiGestRem.Name = "btnDatiGestRem"
        Me.btnDatiGestRem.Size = New System.Drawing.Size(96, 35)
        Me.btnDatiGestRem.TabIndex = 59
        Me.btnDatiGestRem.Text = "&Elimina"
        Me.btnDatiGestRem.UseVisualStyleBackColor = True
        '
        'dgDatiGest
        '
        Me.dgDatiGest.BackgroundColor = System.Drawing.Color.AliceBlue
        Me.dgDatiGest.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle13.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle13.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgDatiGest.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle13
        Me.dgDatiGest.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgDatiGest.Location = New System.Drawing.Point(11, 16)
        Me.dgDatiGest.Name = "dgDatiGest"
        Me.dgDatiGest.Size = New System.Drawing.Size(665, 233)
        Me.dgDatiGest.TabIndex = 57
        '
        'btndatigestadd
        '
        Me.btndatigestadd.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.btndatigestadd.FlatAppearance.MouseOverBackColor = System.Drawing.Color.AliceBlue
        Me.btndatigestadd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btndatigestadd.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.btndatigestadd.Image = My.Resources.Resources._112_Plus_Green_16x16_72
        Me.btndatigestadd.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btndatigestadd.Location = New System.Drawing.Point(585, 265)
        Me.btndatigestadd.Name = "btndatigestadd"
        Me.btndatigestadd.Size = New System.Drawing.Size(96, 35)
        Me.btndatigestadd.TabIndex = 58
        Me.btndatigestadd.Text = "Agg&iungi"
        Me.btndatigestadd.UseVisualStyleBackColor = True
        '
        'ToolTip1
        '
        Me.ToolTip1.IsBalloon = True
        '
        'Button1
        '
        Me.Button1.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.Button1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.AliceBlue
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Button1.Image = My.Resources.Resources.action_Cancel_16xLG
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button1.Location = New System.Drawing.Point(505, 420)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(96, 37)
        Me.Button1.TabIndex = 10
        Me.Button1.Text = "A&nnulla"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'btnSalva
        '
        Me.btnSalva.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.btnSalva.FlatAppearance.MouseOverBackColor = System.Drawing.Color.AliceBlue
        Me.btnSalva.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSalva.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.btnSalva.Image = My.Resources.Resources._112_Plus_Green_16x16_72
        Me.btnSalva.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSalva.Location = New System.Drawing.Point(607, 420)
        Me.btnSalva.Name = "btnSalva"
        Me.btnSalva.Size = New System.Drawing.Size(96, 37)
        Me.btnSalva.TabIndex = 9
        Me.btnSalva.Text = "&Aggiungi"
        Me.btnSalva.UseVisualStyleBackColor = True
        '
        'bindingSource
        '
        Me.bindingSource.DataSource = GetType(FatturaElettronica.Ordinaria.FatturaElettronicaBody.FatturaElettronicaBody)
        '
        'frmRigaFatturaOrdinaria
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(715, 469)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.btnSalva)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtprezzototale)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmRigaFatturaOrdinaria"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Articoli/Servizi"
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.picinforit, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        CType(Me.dgDatiGest, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents btnSalva As System.Windows.Forms.Button
    Private WithEvents bindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtqta As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtpu As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents ddNatura As DallaNix.customcombobox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtprezzototale As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents ddritenuta As DallaNix.customcombobox
    Friend WithEvents txtum As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents ddAliquota As DallaNix.customcombobox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents chkRitenuta As System.Windows.Forms.CheckBox
    Friend WithEvents TabControl1 As TabControl
    Friend WithEvents TabPage1 As TabPage
    Friend WithEvents TabPage2 As TabPage
    Friend WithEvents TabPage3 As TabPage
    Friend WithEvents btnDatiGestRem As Button
    Friend WithEvents dgDatiGest As DataGridView
    Friend WithEvents btndatigestadd As Button
    Friend WithEvents txtPrezzoconIva As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents picinforit As PictureBox
    Friend WithEvents chkCassaPrev As CheckBox
    Friend WithEvents txtcodice As AutoCompleteTextBoxSample.AutoCompleteTextbox
    Friend WithEvents txtdescrizione As AutoCompleteTextBoxSample.AutoCompleteTextbox
End Class
