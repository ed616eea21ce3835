<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCassaPrevidenziale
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
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCassaPrevidenziale))
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtAliquota = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtImporto = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtImponibile = New System.Windows.Forms.TextBox()
        Me.ddTipoCassa = New DallaNix.customcombobox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ddNatura = New DallaNix.customcombobox()
        Me.ddAliquota = New DallaNix.customcombobox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtRifAmm = New System.Windows.Forms.TextBox()
        Me.chkRitenuta = New System.Windows.Forms.CheckBox()
        Me.chksommacontrprec = New System.Windows.Forms.CheckBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.btnSalva = New System.Windows.Forms.Button()
        Me.bindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.picinforit = New System.Windows.Forms.PictureBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.bindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picinforit, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(9, 14)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(77, 16)
        Me.Label6.TabIndex = 50
        Me.Label6.Text = "Tipo Cassa"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(188, 75)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(98, 16)
        Me.Label1.TabIndex = 55
        Me.Label1.Text = "Aliquota Cassa"
        '
        'txtAliquota
        '
        Me.txtAliquota.BackColor = System.Drawing.SystemColors.Info
        Me.txtAliquota.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAliquota.Location = New System.Drawing.Point(191, 94)
        Me.txtAliquota.Name = "txtAliquota"
        Me.txtAliquota.Size = New System.Drawing.Size(192, 22)
        Me.txtAliquota.TabIndex = 54
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(389, 75)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(157, 16)
        Me.Label2.TabIndex = 57
        Me.Label2.Text = "Importo Contributo Cassa"
        '
        'txtImporto
        '
        Me.txtImporto.BackColor = System.Drawing.SystemColors.Control
        Me.txtImporto.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtImporto.Location = New System.Drawing.Point(389, 94)
        Me.txtImporto.Name = "txtImporto"
        Me.txtImporto.ReadOnly = True
        Me.txtImporto.Size = New System.Drawing.Size(197, 22)
        Me.txtImporto.TabIndex = 56
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(12, 75)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(111, 16)
        Me.Label3.TabIndex = 59
        Me.Label3.Text = "Imponibile Cassa"
        '
        'txtImponibile
        '
        Me.txtImponibile.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtImponibile.Location = New System.Drawing.Point(12, 94)
        Me.txtImponibile.Name = "txtImponibile"
        Me.txtImponibile.ReadOnly = True
        Me.txtImponibile.Size = New System.Drawing.Size(173, 22)
        Me.txtImponibile.TabIndex = 58
        '
        'ddTipoCassa
        '
        Me.ddTipoCassa.BackColor = System.Drawing.SystemColors.Info
        Me.ddTipoCassa.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddTipoCassa.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ddTipoCassa.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.ddTipoCassa.FormattingEnabled = True
        Me.ddTipoCassa.Location = New System.Drawing.Point(12, 33)
        Me.ddTipoCassa.Name = "ddTipoCassa"
        Me.ddTipoCassa.Size = New System.Drawing.Size(574, 23)
        Me.ddTipoCassa.TabIndex = 72
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(188, 136)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(47, 16)
        Me.Label4.TabIndex = 74
        Me.Label4.Text = "Natura"
        '
        'ddNatura
        '
        Me.ddNatura.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddNatura.Enabled = False
        Me.ddNatura.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ddNatura.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.ddNatura.FormattingEnabled = True
        Me.ddNatura.Location = New System.Drawing.Point(191, 155)
        Me.ddNatura.Name = "ddNatura"
        Me.ddNatura.Size = New System.Drawing.Size(192, 23)
        Me.ddNatura.TabIndex = 73
        '
        'ddAliquota
        '
        Me.ddAliquota.BackColor = System.Drawing.SystemColors.Info
        Me.ddAliquota.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddAliquota.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ddAliquota.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.ddAliquota.FormattingEnabled = True
        Me.ddAliquota.Location = New System.Drawing.Point(14, 155)
        Me.ddAliquota.Name = "ddAliquota"
        Me.ddAliquota.Size = New System.Drawing.Size(171, 23)
        Me.ddAliquota.TabIndex = 76
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(13, 136)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(77, 16)
        Me.Label14.TabIndex = 75
        Me.Label14.Text = "Aliquota Iva"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(390, 136)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(196, 16)
        Me.Label5.TabIndex = 78
        Me.Label5.Text = "Riferimento amministrazione Iva"
        '
        'txtRifAmm
        '
        Me.txtRifAmm.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRifAmm.Location = New System.Drawing.Point(389, 157)
        Me.txtRifAmm.Name = "txtRifAmm"
        Me.txtRifAmm.Size = New System.Drawing.Size(197, 22)
        Me.txtRifAmm.TabIndex = 77
        '
        'chkRitenuta
        '
        Me.chkRitenuta.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkRitenuta.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.chkRitenuta.Location = New System.Drawing.Point(12, 209)
        Me.chkRitenuta.Name = "chkRitenuta"
        Me.chkRitenuta.Size = New System.Drawing.Size(252, 62)
        Me.chkRitenuta.TabIndex = 79
        Me.chkRitenuta.Text = "Contributo soggetto a ritenuta"
        Me.chkRitenuta.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkRitenuta.UseVisualStyleBackColor = True
        '
        'chksommacontrprec
        '
        Me.chksommacontrprec.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chksommacontrprec.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.chksommacontrprec.Location = New System.Drawing.Point(12, 245)
        Me.chksommacontrprec.Name = "chksommacontrprec"
        Me.chksommacontrprec.Size = New System.Drawing.Size(565, 26)
        Me.chksommacontrprec.TabIndex = 80
        Me.chksommacontrprec.Text = "Somma a imponibile il contributo della cassa precedente"
        Me.chksommacontrprec.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chksommacontrprec.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.Button1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.AliceBlue
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Button1.Image = My.Resources.Resources.action_Cancel_16xLG
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button1.Location = New System.Drawing.Point(389, 293)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(96, 37)
        Me.Button1.TabIndex = 63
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
        Me.btnSalva.Location = New System.Drawing.Point(491, 293)
        Me.btnSalva.Name = "btnSalva"
        Me.btnSalva.Size = New System.Drawing.Size(96, 37)
        Me.btnSalva.TabIndex = 62
        Me.btnSalva.Text = "&Aggiungi"
        Me.btnSalva.UseVisualStyleBackColor = True
        '
        'bindingSource
        '
        Me.bindingSource.DataSource = GetType(FatturaElettronica.Ordinaria.FatturaOrdinaria)
        '
        'picinforit
        '
        Me.picinforit.Image = My.Resources.Resources.i24
        Me.picinforit.Location = New System.Drawing.Point(128, 70)
        Me.picinforit.Margin = New System.Windows.Forms.Padding(2)
        Me.picinforit.Name = "picinforit"
        Me.picinforit.Size = New System.Drawing.Size(24, 28)
        Me.picinforit.TabIndex = 81
        Me.picinforit.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picinforit, "L'imponibile cassa verrà calcolato sommando l'importo delle righe documento che h" &
        "anno il flag ""soggetto a cassa previdenziale""")
        '
        'frmCassaPrevidenziale
        '
        Me.ClientSize = New System.Drawing.Size(598, 342)
        Me.Controls.Add(Me.chksommacontrprec)
        Me.Controls.Add(Me.chkRitenuta)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtRifAmm)
        Me.Controls.Add(Me.ddAliquota)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.ddNatura)
        Me.Controls.Add(Me.ddTipoCassa)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.btnSalva)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtImponibile)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtImporto)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtAliquota)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.picinforit)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCassaPrevidenziale"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Cassa previdenziale"
        CType(Me.bindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picinforit, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtAliquota As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtImporto As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtImponibile As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents btnSalva As System.Windows.Forms.Button
    Private WithEvents bindingSource As BindingSource
    Friend WithEvents ddTipoCassa As customcombobox
    Friend WithEvents Label4 As Label
    Friend WithEvents ddNatura As customcombobox
    Friend WithEvents ddAliquota As customcombobox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtRifAmm As System.Windows.Forms.TextBox
    Friend WithEvents chkRitenuta As System.Windows.Forms.CheckBox
    Friend WithEvents chksommacontrprec As System.Windows.Forms.CheckBox
    Friend WithEvents picinforit As PictureBox
    Friend WithEvents ToolTip1 As ToolTip
End Class
