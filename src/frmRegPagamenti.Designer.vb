<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmRegPagamenti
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
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRegPagamenti))
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtImporto = New System.Windows.Forms.TextBox()
        Me.txtData = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtRiferimentoPagamento = New System.Windows.Forms.TextBox()
        Me.btnAnnulla = New System.Windows.Forms.Button()
        Me.btnSalva = New System.Windows.Forms.Button()
        Me.dataEsecuzione = New System.Windows.Forms.DateTimePicker()
        Me.SuspendLayout()
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(24, 26)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(53, 16)
        Me.Label6.TabIndex = 52
        Me.Label6.Text = "Importo"
        '
        'txtImporto
        '
        Me.txtImporto.BackColor = System.Drawing.SystemColors.Info
        Me.txtImporto.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtImporto.Location = New System.Drawing.Point(27, 47)
        Me.txtImporto.Name = "txtImporto"
        Me.txtImporto.Size = New System.Drawing.Size(260, 22)
        Me.txtImporto.TabIndex = 51
        '
        'txtData
        '
        Me.txtData.AutoSize = True
        Me.txtData.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtData.Location = New System.Drawing.Point(308, 26)
        Me.txtData.Name = "txtData"
        Me.txtData.Size = New System.Drawing.Size(110, 16)
        Me.txtData.TabIndex = 54
        Me.txtData.Text = "Data Esecuzione"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(24, 88)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(149, 16)
        Me.Label1.TabIndex = 57
        Me.Label1.Text = "Riferimento Pagamento"
        '
        'txtRiferimentoPagamento
        '
        Me.txtRiferimentoPagamento.BackColor = System.Drawing.SystemColors.Window
        Me.txtRiferimentoPagamento.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRiferimentoPagamento.Location = New System.Drawing.Point(27, 109)
        Me.txtRiferimentoPagamento.Name = "txtRiferimentoPagamento"
        Me.txtRiferimentoPagamento.Size = New System.Drawing.Size(568, 22)
        Me.txtRiferimentoPagamento.TabIndex = 56
        '
        'btnAnnulla
        '
        Me.btnAnnulla.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.btnAnnulla.FlatAppearance.MouseOverBackColor = System.Drawing.Color.AliceBlue
        Me.btnAnnulla.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAnnulla.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.btnAnnulla.Image = My.Resources.Resources.action_Cancel_16xLG
        Me.btnAnnulla.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAnnulla.Location = New System.Drawing.Point(397, 165)
        Me.btnAnnulla.Name = "btnAnnulla"
        Me.btnAnnulla.Size = New System.Drawing.Size(96, 37)
        Me.btnAnnulla.TabIndex = 86
        Me.btnAnnulla.Text = "A&nnulla"
        Me.btnAnnulla.UseVisualStyleBackColor = True
        '
        'btnSalva
        '
        Me.btnSalva.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.btnSalva.FlatAppearance.MouseOverBackColor = System.Drawing.Color.AliceBlue
        Me.btnSalva.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSalva.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.btnSalva.Image = My.Resources.Resources._112_Plus_Green_16x16_72
        Me.btnSalva.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSalva.Location = New System.Drawing.Point(499, 165)
        Me.btnSalva.Name = "btnSalva"
        Me.btnSalva.Size = New System.Drawing.Size(96, 37)
        Me.btnSalva.TabIndex = 85
        Me.btnSalva.Text = "&Aggiungi"
        Me.btnSalva.UseVisualStyleBackColor = True
        '
        'dataEsecuzione
        '
        Me.dataEsecuzione.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.dataEsecuzione.Location = New System.Drawing.Point(311, 47)
        Me.dataEsecuzione.Name = "dataEsecuzione"
        Me.dataEsecuzione.Size = New System.Drawing.Size(284, 22)
        Me.dataEsecuzione.TabIndex = 87
        '
        'frmRegPagamenti
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(607, 214)
        Me.Controls.Add(Me.dataEsecuzione)
        Me.Controls.Add(Me.btnAnnulla)
        Me.Controls.Add(Me.btnSalva)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtRiferimentoPagamento)
        Me.Controls.Add(Me.txtData)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtImporto)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmRegPagamenti"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Registrazione Pagamento"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label6 As Label
    Friend WithEvents txtImporto As TextBox
    Friend WithEvents txtData As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents txtRiferimentoPagamento As TextBox
    Friend WithEvents btnAnnulla As Button
    Friend WithEvents btnSalva As Button
    Friend WithEvents dataEsecuzione As DateTimePicker
End Class
