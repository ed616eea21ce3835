<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDettaglioPagamento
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDettaglioPagamento))
        Me.Label19 = New System.Windows.Forms.Label()
        Me.ddModalitaPagamento = New System.Windows.Forms.ComboBox()
        Me.txtDataRiferimentoTerminiPagamento = New System.Windows.Forms.DateTimePicker()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtGiorniTerminiPagamento = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtImportoPagamento = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtScontoPagamentoAnticipato = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.btnSalva = New System.Windows.Forms.Button()
        Me.bindingSource = New System.Windows.Forms.BindingSource(Me.components)
        CType(Me.bindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(9, 19)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(147, 16)
        Me.Label19.TabIndex = 72
        Me.Label19.Text = "Modalità di Pagamento"
        '
        'ddModalitaPagamento
        '
        Me.ddModalitaPagamento.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.ddModalitaPagamento.FormattingEnabled = True
        Me.ddModalitaPagamento.Location = New System.Drawing.Point(12, 38)
        Me.ddModalitaPagamento.Name = "ddModalitaPagamento"
        Me.ddModalitaPagamento.Size = New System.Drawing.Size(354, 24)
        Me.ddModalitaPagamento.TabIndex = 71
        '
        'txtDataRiferimentoTerminiPagamento
        '
        Me.txtDataRiferimentoTerminiPagamento.CalendarFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.txtDataRiferimentoTerminiPagamento.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.txtDataRiferimentoTerminiPagamento.Location = New System.Drawing.Point(382, 38)
        Me.txtDataRiferimentoTerminiPagamento.Name = "txtDataRiferimentoTerminiPagamento"
        Me.txtDataRiferimentoTerminiPagamento.Size = New System.Drawing.Size(354, 22)
        Me.txtDataRiferimentoTerminiPagamento.TabIndex = 74
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(379, 19)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(230, 16)
        Me.Label15.TabIndex = 73
        Me.Label15.Text = "Data riferimento termini di pagamento"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(9, 82)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(171, 16)
        Me.Label1.TabIndex = 76
        Me.Label1.Text = "Giorni termini di pagamento"
        '
        'txtGiorniTerminiPagamento
        '
        Me.txtGiorniTerminiPagamento.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGiorniTerminiPagamento.Location = New System.Drawing.Point(12, 103)
        Me.txtGiorniTerminiPagamento.Name = "txtGiorniTerminiPagamento"
        Me.txtGiorniTerminiPagamento.Size = New System.Drawing.Size(354, 22)
        Me.txtGiorniTerminiPagamento.TabIndex = 75
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(379, 82)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(125, 16)
        Me.Label2.TabIndex = 78
        Me.Label2.Text = "Importo pagamento"
        '
        'txtImportoPagamento
        '
        Me.txtImportoPagamento.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtImportoPagamento.Location = New System.Drawing.Point(382, 103)
        Me.txtImportoPagamento.Name = "txtImportoPagamento"
        Me.txtImportoPagamento.Size = New System.Drawing.Size(354, 22)
        Me.txtImportoPagamento.TabIndex = 77
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(9, 148)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(183, 16)
        Me.Label3.TabIndex = 80
        Me.Label3.Text = "Sconto pagamento anticipato"
        '
        'txtScontoPagamentoAnticipato
        '
        Me.txtScontoPagamentoAnticipato.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtScontoPagamentoAnticipato.Location = New System.Drawing.Point(12, 169)
        Me.txtScontoPagamentoAnticipato.Name = "txtScontoPagamentoAnticipato"
        Me.txtScontoPagamentoAnticipato.Size = New System.Drawing.Size(354, 22)
        Me.txtScontoPagamentoAnticipato.TabIndex = 79
        '
        'Button1
        '
        Me.Button1.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.Button1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.AliceBlue
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Button1.Image = My.Resources.Resources.action_Cancel_16xLG
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button1.Location = New System.Drawing.Point(538, 213)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(96, 37)
        Me.Button1.TabIndex = 84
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
        Me.btnSalva.Location = New System.Drawing.Point(640, 213)
        Me.btnSalva.Name = "btnSalva"
        Me.btnSalva.Size = New System.Drawing.Size(96, 37)
        Me.btnSalva.TabIndex = 83
        Me.btnSalva.Text = "&Aggiungi"
        Me.btnSalva.UseVisualStyleBackColor = True
        '
        'bindingSource
        '
        Me.bindingSource.DataSource = GetType(FatturaElettronica.Ordinaria.FatturaOrdinaria)
        '
        'frmDettaglioPagamento
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(746, 264)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.btnSalva)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtScontoPagamentoAnticipato)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtImportoPagamento)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtGiorniTerminiPagamento)
        Me.Controls.Add(Me.txtDataRiferimentoTerminiPagamento)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.ddModalitaPagamento)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDettaglioPagamento"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Dettaglio Pagamento"
        CType(Me.bindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents ddModalitaPagamento As System.Windows.Forms.ComboBox
    Friend WithEvents txtDataRiferimentoTerminiPagamento As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtGiorniTerminiPagamento As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtImportoPagamento As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtScontoPagamentoAnticipato As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents btnSalva As System.Windows.Forms.Button
    Private WithEvents bindingSource As System.Windows.Forms.BindingSource
End Class
