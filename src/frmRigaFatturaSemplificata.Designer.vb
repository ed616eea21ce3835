<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRigaFatturaSemplificata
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRigaFatturaSemplificata))
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtpu = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.txtdescrizione = New DallaNix.AutoCompleteTextBoxSample.AutoCompleteTextbox()
        Me.txtcodice = New DallaNix.AutoCompleteTextBoxSample.AutoCompleteTextbox()
        Me.txtPrezzoconIva = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.ddAliquota = New customcombobox()
        Me.ddNatura = New customcombobox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Button1 = New System.Windows.Forms.Button()
        Me.btnSalva = New System.Windows.Forms.Button()
        Me.bindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.bindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(22, 59)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(79, 16)
        Me.Label16.TabIndex = 30
        Me.Label16.Text = "Descrizione"
        '
        'txtpu
        '
        Me.txtpu.BackColor = System.Drawing.SystemColors.Info
        Me.txtpu.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtpu.Location = New System.Drawing.Point(22, 169)
        Me.txtpu.Name = "txtpu"
        Me.txtpu.Size = New System.Drawing.Size(317, 22)
        Me.txtpu.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(22, 148)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(98, 16)
        Me.Label2.TabIndex = 34
        Me.Label2.Text = "Prezzo Unitario"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(19, 207)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(78, 16)
        Me.Label14.TabIndex = 36
        Me.Label14.Text = "Aliquota Iva"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(342, 207)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(48, 16)
        Me.Label3.TabIndex = 38
        Me.Label3.Text = "Natura"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.Location = New System.Drawing.Point(12, 12)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.Padding = New System.Drawing.Point(12, 6)
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(695, 306)
        Me.TabControl1.TabIndex = 59
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.txtdescrizione)
        Me.TabPage1.Controls.Add(Me.txtcodice)
        Me.TabPage1.Controls.Add(Me.txtPrezzoconIva)
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Controls.Add(Me.Label7)
        Me.TabPage1.Controls.Add(Me.Label16)
        Me.TabPage1.Controls.Add(Me.ddAliquota)
        Me.TabPage1.Controls.Add(Me.txtpu)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.Label14)
        Me.TabPage1.Controls.Add(Me.ddNatura)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Location = New System.Drawing.Point(4, 30)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(687, 272)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Articoli/Servizi"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'txtdescrizione
        '
        Me.txtdescrizione.AutoCompleteList = Nothing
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
        Me.txtcodice.AutoCompleteList = Nothing
        Me.txtcodice.CaseSensitive = False
        Me.txtcodice.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.txtcodice.Location = New System.Drawing.Point(22, 30)
        Me.txtcodice.MinTypedCharacters = 2
        Me.txtcodice.Name = "txtcodice"
        Me.txtcodice.SelectedIndex = -1
        Me.txtcodice.Size = New System.Drawing.Size(164, 22)
        Me.txtcodice.TabIndex = 63
        '
        'txtPrezzoconIva
        '
        Me.txtPrezzoconIva.BackColor = System.Drawing.SystemColors.Window
        Me.txtPrezzoconIva.Enabled = False
        Me.txtPrezzoconIva.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPrezzoconIva.Location = New System.Drawing.Point(345, 169)
        Me.txtPrezzoconIva.Name = "txtPrezzoconIva"
        Me.txtPrezzoconIva.Size = New System.Drawing.Size(317, 22)
        Me.txtPrezzoconIva.TabIndex = 59
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(342, 150)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(81, 16)
        Me.Label5.TabIndex = 60
        Me.Label5.Text = "Prezzo Ivato"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(22, 11)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(51, 16)
        Me.Label7.TabIndex = 57
        Me.Label7.Text = "Codice"
        '
        'ddAliquota
        '
        Me.ddAliquota.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddAliquota.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ddAliquota.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.ddAliquota.FormattingEnabled = True
        Me.ddAliquota.Location = New System.Drawing.Point(25, 226)
        Me.ddAliquota.Name = "ddAliquota"
        Me.ddAliquota.Size = New System.Drawing.Size(314, 23)
        Me.ddAliquota.TabIndex = 55
        '
        'ddNatura
        '
        Me.ddNatura.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddNatura.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ddNatura.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.ddNatura.FormattingEnabled = True
        Me.ddNatura.Location = New System.Drawing.Point(345, 226)
        Me.ddNatura.Name = "ddNatura"
        Me.ddNatura.Size = New System.Drawing.Size(317, 23)
        Me.ddNatura.TabIndex = 5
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
        Me.Button1.Image = Global.DallaNix.My.Resources.Resources.action_Cancel_16xLG
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button1.Location = New System.Drawing.Point(505, 324)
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
        Me.btnSalva.Image = Global.DallaNix.My.Resources.Resources._112_Plus_Green_16x16_72
        Me.btnSalva.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSalva.Location = New System.Drawing.Point(607, 324)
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
        'frmRigaFatturaSemplificata
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(715, 370)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.btnSalva)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmRigaFatturaSemplificata"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Articoli/Servizi"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.bindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents btnSalva As System.Windows.Forms.Button
    Private WithEvents bindingSource As BindingSource
    Friend WithEvents Label16 As Label
    Friend WithEvents txtpu As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents Label14 As Label
    Friend WithEvents ddNatura As customcombobox
    Friend WithEvents Label3 As Label
    Friend WithEvents ddAliquota As customcombobox
    Friend WithEvents TabControl1 As TabControl
    Friend WithEvents TabPage1 As TabPage
    Friend WithEvents txtPrezzoconIva As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents txtdescrizione As AutoCompleteTextBoxSample.AutoCompleteTextbox
    Friend WithEvents txtcodice As AutoCompleteTextBoxSample.AutoCompleteTextbox
    Friend WithEvents Label7 As System.Windows.Forms.Label
End Class
