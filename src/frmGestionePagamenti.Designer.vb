<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGestionePagamenti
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmGestionePagamenti))
        Me.dgPagamenti = New System.Windows.Forms.DataGridView()
        Me.dgDettagliPagamenti = New System.Windows.Forms.DataGridView()
        Me.chkSaldata = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnRemdettpag = New System.Windows.Forms.Button()
        Me.btnAdddettpag = New System.Windows.Forms.Button()
        Me.btnRem = New System.Windows.Forms.Button()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.btnSalva = New System.Windows.Forms.Button()
        CType(Me.dgPagamenti, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgDettagliPagamenti, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dgPagamenti
        '
        Me.dgPagamenti.AllowUserToAddRows = False
        Me.dgPagamenti.AllowUserToDeleteRows = False
        Me.dgPagamenti.BackgroundColor = System.Drawing.Color.AliceBlue
        Me.dgPagamenti.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgPagamenti.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgPagamenti.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgPagamenti.Location = New System.Drawing.Point(16, 304)
        Me.dgPagamenti.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.dgPagamenti.Name = "dgPagamenti"
        Me.dgPagamenti.RowHeadersWidth = 51
        Me.dgPagamenti.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgPagamenti.Size = New System.Drawing.Size(795, 217)
        Me.dgPagamenti.TabIndex = 0
        '
        'dgDettagliPagamenti
        '
        Me.dgDettagliPagamenti.AllowUserToAddRows = False
        Me.dgDettagliPagamenti.AllowUserToDeleteRows = False
        Me.dgDettagliPagamenti.BackgroundColor = System.Drawing.Color.AliceBlue
        Me.dgDettagliPagamenti.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgDettagliPagamenti.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgDettagliPagamenti.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgDettagliPagamenti.Location = New System.Drawing.Point(16, 50)
        Me.dgDettagliPagamenti.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.dgDettagliPagamenti.Name = "dgDettagliPagamenti"
        Me.dgDettagliPagamenti.RowHeadersWidth = 51
        Me.dgDettagliPagamenti.Size = New System.Drawing.Size(795, 198)
        Me.dgDettagliPagamenti.TabIndex = 66
        '
        'chkSaldata
        '
        Me.chkSaldata.AutoSize = True
        Me.chkSaldata.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.chkSaldata.Location = New System.Drawing.Point(805, 18)
        Me.chkSaldata.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.chkSaldata.Name = "chkSaldata"
        Me.chkSaldata.Size = New System.Drawing.Size(116, 24)
        Me.chkSaldata.TabIndex = 67
        Me.chkSaldata.Text = "CheckBox1"
        Me.chkSaldata.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label1.Location = New System.Drawing.Point(16, 282)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(165, 20)
        Me.Label1.TabIndex = 87
        Me.Label1.Text = "Pagamenti Registrati"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label2.Location = New System.Drawing.Point(16, 18)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(211, 20)
        Me.Label2.TabIndex = 88
        Me.Label2.Text = "Dettaglio pagamenti fattura"
        '
        'btnRemdettpag
        '
        Me.btnRemdettpag.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.btnRemdettpag.FlatAppearance.MouseOverBackColor = System.Drawing.Color.AliceBlue
        Me.btnRemdettpag.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRemdettpag.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRemdettpag.Image = My.Resources.Resources.action_Cancel_16xLG
        Me.btnRemdettpag.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnRemdettpag.Location = New System.Drawing.Point(822, 103)
        Me.btnRemdettpag.Margin = New System.Windows.Forms.Padding(4)
        Me.btnRemdettpag.Name = "btnRemdettpag"
        Me.btnRemdettpag.Size = New System.Drawing.Size(113, 46)
        Me.btnRemdettpag.TabIndex = 90
        Me.btnRemdettpag.Text = "&Elimina"
        Me.btnRemdettpag.UseVisualStyleBackColor = True
        Me.btnRemdettpag.Visible = False
        '
        'btnAdddettpag
        '
        Me.btnAdddettpag.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.btnAdddettpag.FlatAppearance.MouseOverBackColor = System.Drawing.Color.AliceBlue
        Me.btnAdddettpag.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAdddettpag.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAdddettpag.Image = My.Resources.Resources._112_Plus_Green_16x16_72
        Me.btnAdddettpag.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAdddettpag.Location = New System.Drawing.Point(822, 50)
        Me.btnAdddettpag.Margin = New System.Windows.Forms.Padding(4)
        Me.btnAdddettpag.Name = "btnAdddettpag"
        Me.btnAdddettpag.Size = New System.Drawing.Size(113, 46)
        Me.btnAdddettpag.TabIndex = 89
        Me.btnAdddettpag.Text = "&Aggiungi"
        Me.btnAdddettpag.UseVisualStyleBackColor = True
        Me.btnAdddettpag.Visible = False
        '
        'btnRem
        '
        Me.btnRem.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.btnRem.FlatAppearance.MouseOverBackColor = System.Drawing.Color.AliceBlue
        Me.btnRem.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRem.Image = My.Resources.Resources.action_Cancel_16xLG
        Me.btnRem.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnRem.Location = New System.Drawing.Point(819, 357)
        Me.btnRem.Margin = New System.Windows.Forms.Padding(4)
        Me.btnRem.Name = "btnRem"
        Me.btnRem.Size = New System.Drawing.Size(113, 46)
        Me.btnRem.TabIndex = 86
        Me.btnRem.Text = "&Elimina"
        Me.btnRem.UseVisualStyleBackColor = True
        '
        'btnAdd
        '
        Me.btnAdd.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.btnAdd.FlatAppearance.MouseOverBackColor = System.Drawing.Color.AliceBlue
        Me.btnAdd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAdd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAdd.Image = My.Resources.Resources._112_Plus_Green_16x16_72
        Me.btnAdd.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAdd.Location = New System.Drawing.Point(819, 304)
        Me.btnAdd.Margin = New System.Windows.Forms.Padding(4)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(113, 46)
        Me.btnAdd.TabIndex = 85
        Me.btnAdd.Text = "&Aggiungi"
        Me.btnAdd.UseVisualStyleBackColor = True
        '
        'btnSalva
        '
        Me.btnSalva.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.btnSalva.FlatAppearance.MouseOverBackColor = System.Drawing.Color.AliceBlue
        Me.btnSalva.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSalva.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.btnSalva.Image = My.Resources.Resources.arrow_run_16xLG
        Me.btnSalva.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSalva.Location = New System.Drawing.Point(804, 528)
        Me.btnSalva.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSalva.Name = "btnSalva"
        Me.btnSalva.Size = New System.Drawing.Size(128, 46)
        Me.btnSalva.TabIndex = 64
        Me.btnSalva.Text = "&Ok"
        Me.btnSalva.UseVisualStyleBackColor = True
        '
        'frmGestionePagamenti
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(948, 588)
        Me.Controls.Add(Me.btnRemdettpag)
        Me.Controls.Add(Me.btnAdddettpag)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnRem)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.chkSaldata)
        Me.Controls.Add(Me.dgDettagliPagamenti)
        Me.Controls.Add(Me.btnSalva)
        Me.Controls.Add(Me.dgPagamenti)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmGestionePagamenti"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Gestione Pagamenti"
        CType(Me.dgPagamenti, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgDettagliPagamenti, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents dgPagamenti As System.Windows.Forms.DataGridView
    Friend WithEvents btnSalva As System.Windows.Forms.Button
    Friend WithEvents dgDettagliPagamenti As System.Windows.Forms.DataGridView
    Friend WithEvents chkSaldata As System.Windows.Forms.CheckBox
    Friend WithEvents btnRem As System.Windows.Forms.Button
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnRemdettpag As Button
    Friend WithEvents btnAdddettpag As Button
End Class
