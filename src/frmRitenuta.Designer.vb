<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmRitenuta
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRitenuta))
        Me.txtPercImponibile = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtRitenutaAliquota = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.txtRitenutaImporto = New System.Windows.Forms.TextBox()
        Me.ddRitanutaCausale = New DallaNix.customcombobox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.ddRitenutaTipo = New DallaNix.customcombobox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.btnSalva = New System.Windows.Forms.Button()
        Me.bindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        CType(Me.bindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtPercImponibile
        '
        Me.txtPercImponibile.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPercImponibile.Location = New System.Drawing.Point(15, 158)
        Me.txtPercImponibile.Name = "txtPercImponibile"
        Me.txtPercImponibile.Size = New System.Drawing.Size(127, 22)
        Me.txtPercImponibile.TabIndex = 79
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(12, 139)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(84, 16)
        Me.Label3.TabIndex = 78
        Me.Label3.Text = "% imponibile"
        '
        'txtRitenutaAliquota
        '
        Me.txtRitenutaAliquota.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRitenutaAliquota.Location = New System.Drawing.Point(165, 158)
        Me.txtRitenutaAliquota.Name = "txtRitenutaAliquota"
        Me.txtRitenutaAliquota.Size = New System.Drawing.Size(143, 22)
        Me.txtRitenutaAliquota.TabIndex = 77
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(162, 139)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(108, 16)
        Me.Label25.TabIndex = 76
        Me.Label25.Text = "Aliquota Ritenuta"
        '
        'txtRitenutaImporto
        '
        Me.txtRitenutaImporto.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRitenutaImporto.Location = New System.Drawing.Point(325, 158)
        Me.txtRitenutaImporto.Name = "txtRitenutaImporto"
        Me.txtRitenutaImporto.ReadOnly = True
        Me.txtRitenutaImporto.Size = New System.Drawing.Size(127, 22)
        Me.txtRitenutaImporto.TabIndex = 75
        Me.txtRitenutaImporto.Visible = False
        '
        'ddRitanutaCausale
        '
        Me.ddRitanutaCausale.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddRitanutaCausale.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ddRitanutaCausale.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.ddRitanutaCausale.FormattingEnabled = True
        Me.ddRitanutaCausale.Location = New System.Drawing.Point(15, 99)
        Me.ddRitanutaCausale.Name = "ddRitanutaCausale"
        Me.ddRitanutaCausale.Size = New System.Drawing.Size(437, 23)
        Me.ddRitanutaCausale.TabIndex = 72
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(322, 139)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(104, 16)
        Me.Label24.TabIndex = 74
        Me.Label24.Text = "Importo Ritenuta"
        Me.Label24.Visible = False
        '
        'ddRitenutaTipo
        '
        Me.ddRitenutaTipo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddRitenutaTipo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ddRitenutaTipo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.ddRitenutaTipo.FormattingEnabled = True
        Me.ddRitenutaTipo.Location = New System.Drawing.Point(15, 44)
        Me.ddRitenutaTipo.Name = "ddRitenutaTipo"
        Me.ddRitenutaTipo.Size = New System.Drawing.Size(437, 23)
        Me.ddRitenutaTipo.TabIndex = 70
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(12, 80)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(152, 16)
        Me.Label23.TabIndex = 73
        Me.Label23.Text = "Causale del Pagamento"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(12, 22)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(95, 16)
        Me.Label22.TabIndex = 71
        Me.Label22.Text = "Tipo di ritenuta"
        '
        'Button1
        '
        Me.Button1.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.Button1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.AliceBlue
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Button1.Image = My.Resources.Resources.action_Cancel_16xLG
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button1.Location = New System.Drawing.Point(254, 209)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(96, 37)
        Me.Button1.TabIndex = 81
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
        Me.btnSalva.Location = New System.Drawing.Point(356, 209)
        Me.btnSalva.Name = "btnSalva"
        Me.btnSalva.Size = New System.Drawing.Size(96, 37)
        Me.btnSalva.TabIndex = 80
        Me.btnSalva.Text = "&Aggiungi"
        Me.btnSalva.UseVisualStyleBackColor = True
        '
        'bindingSource
        '
        Me.bindingSource.DataSource = GetType(FatturaElettronica.Ordinaria.FatturaOrdinaria)
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(461, 25)
        Me.ToolStrip1.TabIndex = 82
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'frmRitenuta
        '
        Me.ClientSize = New System.Drawing.Size(461, 263)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.btnSalva)
        Me.Controls.Add(Me.txtPercImponibile)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtRitenutaAliquota)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.txtRitenutaImporto)
        Me.Controls.Add(Me.ddRitanutaCausale)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.ddRitenutaTipo)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.Label22)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmRitenuta"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Ritenuta"
        CType(Me.bindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtPercImponibile As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents txtRitenutaAliquota As TextBox
    Friend WithEvents Label25 As Label
    Friend WithEvents txtRitenutaImporto As TextBox
    Friend WithEvents ddRitanutaCausale As customcombobox
    Friend WithEvents Label24 As Label
    Friend WithEvents ddRitenutaTipo As customcombobox
    Friend WithEvents Label23 As Label
    Friend WithEvents Label22 As Label
    Friend WithEvents Button1 As Button
    Friend WithEvents btnSalva As Button
    Private WithEvents bindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
End Class
