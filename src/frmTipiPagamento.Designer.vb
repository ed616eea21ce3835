<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTipiPagamento
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTipiPagamento))
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtNome = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.grdscaglioni = New System.Windows.Forms.DataGridView()
        Me.chkSaldata = New System.Windows.Forms.CheckBox()
        Me.optScaglionata = New System.Windows.Forms.RadioButton()
        Me.optImmediata = New System.Windows.Forms.RadioButton()
        Me.grdmetodi = New System.Windows.Forms.DataGridView()
        Me.btnSalva = New System.Windows.Forms.Button()
        Me.btnElimina = New System.Windows.Forms.Button()
        Me.btnNuovo = New System.Windows.Forms.Button()
        Me.Banca = New System.Windows.Forms.Label()
        Me.ddBanca = New DallaNix.customcombobox()
        Me.ddcondpag = New DallaNix.customcombobox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtBeneficiario = New System.Windows.Forms.TextBox()
        Me.GroupBox1.SuspendLayout()
        CType(Me.grdscaglioni, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdmetodi, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(373, 9)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(117, 16)
        Me.Label6.TabIndex = 67
        Me.Label6.Text = "Nome Pagamento"
        '
        'txtNome
        '
        Me.txtNome.BackColor = System.Drawing.SystemColors.Info
        Me.txtNome.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNome.Location = New System.Drawing.Point(376, 30)
        Me.txtNome.Name = "txtNome"
        Me.txtNome.Size = New System.Drawing.Size(419, 22)
        Me.txtNome.TabIndex = 66
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(373, 62)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(146, 16)
        Me.Label19.TabIndex = 70
        Me.Label19.Text = "Modalità di Pagamento"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.grdscaglioni)
        Me.GroupBox1.Controls.Add(Me.chkSaldata)
        Me.GroupBox1.Controls.Add(Me.optScaglionata)
        Me.GroupBox1.Controls.Add(Me.optImmediata)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.GroupBox1.Location = New System.Drawing.Point(376, 218)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(419, 260)
        Me.GroupBox1.TabIndex = 76
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Scadenza"
        '
        'grdscaglioni
        '
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.AliceBlue
        Me.grdscaglioni.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.grdscaglioni.BackgroundColor = System.Drawing.Color.AliceBlue
        Me.grdscaglioni.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdscaglioni.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdscaglioni.Enabled = False
        Me.grdscaglioni.GridColor = System.Drawing.Color.Gainsboro
        Me.grdscaglioni.Location = New System.Drawing.Point(6, 76)
        Me.grdscaglioni.Name = "grdscaglioni"
        Me.grdscaglioni.Size = New System.Drawing.Size(407, 175)
        Me.grdscaglioni.TabIndex = 79
        '
        'chkSaldata
        '
        Me.chkSaldata.AutoSize = True
        Me.chkSaldata.Enabled = False
        Me.chkSaldata.Location = New System.Drawing.Point(135, 24)
        Me.chkSaldata.Name = "chkSaldata"
        Me.chkSaldata.Size = New System.Drawing.Size(97, 20)
        Me.chkSaldata.TabIndex = 78
        Me.chkSaldata.Text = "&Già Saldata"
        Me.chkSaldata.UseVisualStyleBackColor = True
        '
        'optScaglionata
        '
        Me.optScaglionata.AutoSize = True
        Me.optScaglionata.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.optScaglionata.Location = New System.Drawing.Point(15, 50)
        Me.optScaglionata.Name = "optScaglionata"
        Me.optScaglionata.Size = New System.Drawing.Size(81, 20)
        Me.optScaglionata.TabIndex = 77
        Me.optScaglionata.TabStop = True
        Me.optScaglionata.Text = "&Scaglioni"
        Me.optScaglionata.UseVisualStyleBackColor = True
        '
        'optImmediata
        '
        Me.optImmediata.AutoSize = True
        Me.optImmediata.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.optImmediata.Location = New System.Drawing.Point(15, 24)
        Me.optImmediata.Name = "optImmediata"
        Me.optImmediata.Size = New System.Drawing.Size(88, 20)
        Me.optImmediata.TabIndex = 76
        Me.optImmediata.TabStop = True
        Me.optImmediata.Text = "&Immediata"
        Me.optImmediata.UseVisualStyleBackColor = True
        '
        'grdmetodi
        '
        Me.grdmetodi.AllowUserToAddRows = False
        Me.grdmetodi.AllowUserToDeleteRows = False
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.AliceBlue
        Me.grdmetodi.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle2
        Me.grdmetodi.BackgroundColor = System.Drawing.Color.AliceBlue
        Me.grdmetodi.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdmetodi.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.grdmetodi.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdmetodi.GridColor = System.Drawing.Color.Gainsboro
        Me.grdmetodi.Location = New System.Drawing.Point(12, 9)
        Me.grdmetodi.Name = "grdmetodi"
        Me.grdmetodi.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdmetodi.Size = New System.Drawing.Size(355, 421)
        Me.grdmetodi.TabIndex = 80
        '
        'btnSalva
        '
        Me.btnSalva.Enabled = False
        Me.btnSalva.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.btnSalva.FlatAppearance.MouseOverBackColor = System.Drawing.Color.AliceBlue
        Me.btnSalva.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSalva.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.btnSalva.Image = My.Resources.Resources.saveHS
        Me.btnSalva.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSalva.Location = New System.Drawing.Point(131, 443)
        Me.btnSalva.Name = "btnSalva"
        Me.btnSalva.Size = New System.Drawing.Size(122, 35)
        Me.btnSalva.TabIndex = 77
        Me.btnSalva.Text = "&Salva"
        Me.btnSalva.UseVisualStyleBackColor = True
        '
        'btnElimina
        '
        Me.btnElimina.Enabled = False
        Me.btnElimina.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.btnElimina.FlatAppearance.MouseOverBackColor = System.Drawing.Color.AliceBlue
        Me.btnElimina.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnElimina.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.btnElimina.Image = My.Resources.Resources.action_Cancel_16xLG
        Me.btnElimina.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnElimina.Location = New System.Drawing.Point(259, 443)
        Me.btnElimina.Name = "btnElimina"
        Me.btnElimina.Size = New System.Drawing.Size(108, 35)
        Me.btnElimina.TabIndex = 65
        Me.btnElimina.Text = "&Elimina"
        Me.btnElimina.UseVisualStyleBackColor = True
        '
        'btnNuovo
        '
        Me.btnNuovo.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.btnNuovo.FlatAppearance.MouseOverBackColor = System.Drawing.Color.AliceBlue
        Me.btnNuovo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNuovo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.btnNuovo.Image = My.Resources.Resources._112_Plus_Green_16x16_72
        Me.btnNuovo.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnNuovo.Location = New System.Drawing.Point(12, 443)
        Me.btnNuovo.Name = "btnNuovo"
        Me.btnNuovo.Size = New System.Drawing.Size(113, 35)
        Me.btnNuovo.TabIndex = 64
        Me.btnNuovo.Text = "&Nuovo"
        Me.btnNuovo.UseVisualStyleBackColor = True
        '
        'Banca
        '
        Me.Banca.AutoSize = True
        Me.Banca.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Banca.Location = New System.Drawing.Point(373, 114)
        Me.Banca.Name = "Banca"
        Me.Banca.Size = New System.Drawing.Size(175, 16)
        Me.Banca.TabIndex = 82
        Me.Banca.Text = "Dati conto corrente bancario"
        '
        'ddBanca
        '
        Me.ddBanca.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddBanca.Enabled = False
        Me.ddBanca.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ddBanca.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.ddBanca.FormattingEnabled = True
        Me.ddBanca.Location = New System.Drawing.Point(376, 133)
        Me.ddBanca.Name = "ddBanca"
        Me.ddBanca.Size = New System.Drawing.Size(419, 23)
        Me.ddBanca.TabIndex = 81
        '
        'ddcondpag
        '
        Me.ddcondpag.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddcondpag.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ddcondpag.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.ddcondpag.FormattingEnabled = True
        Me.ddcondpag.Location = New System.Drawing.Point(376, 81)
        Me.ddcondpag.Name = "ddcondpag"
        Me.ddcondpag.Size = New System.Drawing.Size(419, 23)
        Me.ddcondpag.TabIndex = 69
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(373, 166)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(78, 16)
        Me.Label1.TabIndex = 83
        Me.Label1.Text = "Beneficiario"
        '
        'txtBeneficiario
        '
        Me.txtBeneficiario.BackColor = System.Drawing.SystemColors.Window
        Me.txtBeneficiario.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBeneficiario.Location = New System.Drawing.Point(376, 185)
        Me.txtBeneficiario.Name = "txtBeneficiario"
        Me.txtBeneficiario.Size = New System.Drawing.Size(419, 22)
        Me.txtBeneficiario.TabIndex = 84
        '
        'frmTipiPagamento
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(800, 490)
        Me.Controls.Add(Me.txtBeneficiario)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Banca)
        Me.Controls.Add(Me.ddBanca)
        Me.Controls.Add(Me.grdmetodi)
        Me.Controls.Add(Me.btnSalva)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.ddcondpag)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtNome)
        Me.Controls.Add(Me.btnElimina)
        Me.Controls.Add(Me.btnNuovo)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmTipiPagamento"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Metodi di Pagamento"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.grdscaglioni, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdmetodi, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnElimina As System.Windows.Forms.Button
    Friend WithEvents btnNuovo As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtNome As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents ddcondpag As DallaNix.customcombobox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents grdscaglioni As System.Windows.Forms.DataGridView
    Friend WithEvents chkSaldata As System.Windows.Forms.CheckBox
    Friend WithEvents optScaglionata As System.Windows.Forms.RadioButton
    Friend WithEvents optImmediata As System.Windows.Forms.RadioButton
    Friend WithEvents btnSalva As System.Windows.Forms.Button
    Friend WithEvents grdmetodi As System.Windows.Forms.DataGridView
    Friend WithEvents Banca As System.Windows.Forms.Label
    Friend WithEvents ddBanca As DallaNix.customcombobox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtBeneficiario As System.Windows.Forms.TextBox
End Class
