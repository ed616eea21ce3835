<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmEsporta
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
        Me.chkFattura = New System.Windows.Forms.CheckBox()
        Me.chkRicevuta = New System.Windows.Forms.CheckBox()
        Me.chkNotificaEsito = New System.Windows.Forms.CheckBox()
        Me.chkPdfDallaNix = New System.Windows.Forms.CheckBox()
        Me.chkPdfSDI = New System.Windows.Forms.CheckBox()
        Me.chkPdfRicevuta = New System.Windows.Forms.CheckBox()
        Me.chkPdfNotificaEsito = New System.Windows.Forms.CheckBox()
        Me.chkAllegati = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtCartella = New System.Windows.Forms.TextBox()
        Me.btnSfoglia = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.btnEsporta = New System.Windows.Forms.Button()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.SuspendLayout()
        '
        'chkFattura
        '
        Me.chkFattura.AutoSize = True
        Me.chkFattura.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.chkFattura.Location = New System.Drawing.Point(16, 16)
        Me.chkFattura.Name = "chkFattura"
        Me.chkFattura.Size = New System.Drawing.Size(160, 20)
        Me.chkFattura.TabIndex = 0
        Me.chkFattura.Text = "Fattura (file XML)"
        Me.chkFattura.UseVisualStyleBackColor = True
        '
        'chkRicevuta
        '
        Me.chkRicevuta.AutoSize = True
        Me.chkRicevuta.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.chkRicevuta.Location = New System.Drawing.Point(16, 42)
        Me.chkRicevuta.Name = "chkRicevuta"
        Me.chkRicevuta.Size = New System.Drawing.Size(160, 20)
        Me.chkRicevuta.TabIndex = 1
        Me.chkRicevuta.Text = "Ricevuta (file XML)"
        Me.chkRicevuta.UseVisualStyleBackColor = True
        '
        'chkNotificaEsito
        '
        Me.chkNotificaEsito.AutoSize = True
        Me.chkNotificaEsito.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.chkNotificaEsito.Location = New System.Drawing.Point(16, 68)
        Me.chkNotificaEsito.Name = "chkNotificaEsito"
        Me.chkNotificaEsito.Size = New System.Drawing.Size(190, 20)
        Me.chkNotificaEsito.TabIndex = 2
        Me.chkNotificaEsito.Text = "Notifica Esito (file XML)"
        Me.chkNotificaEsito.UseVisualStyleBackColor = True
        '
        'chkPdfDallaNix
        '
        Me.chkPdfDallaNix.AutoSize = True
        Me.chkPdfDallaNix.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.chkPdfDallaNix.Location = New System.Drawing.Point(16, 94)
        Me.chkPdfDallaNix.Name = "chkPdfDallaNix"
        Me.chkPdfDallaNix.Size = New System.Drawing.Size(160, 20)
        Me.chkPdfDallaNix.TabIndex = 3
        Me.chkPdfDallaNix.Text = "Fattura (PDF)"
        Me.chkPdfDallaNix.UseVisualStyleBackColor = True
        '
        'chkPdfSDI
        '
        Me.chkPdfSDI.AutoSize = True
        Me.chkPdfSDI.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.chkPdfSDI.Location = New System.Drawing.Point(16, 120)
        Me.chkPdfSDI.Name = "chkPdfSDI"
        Me.chkPdfSDI.Size = New System.Drawing.Size(220, 20)
        Me.chkPdfSDI.TabIndex = 4
        Me.chkPdfSDI.Text = "Fattura in formato SDI (PDF)"
        Me.chkPdfSDI.UseVisualStyleBackColor = True
        '
        'chkPdfRicevuta
        '
        Me.chkPdfRicevuta.AutoSize = True
        Me.chkPdfRicevuta.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.chkPdfRicevuta.Location = New System.Drawing.Point(16, 146)
        Me.chkPdfRicevuta.Name = "chkPdfRicevuta"
        Me.chkPdfRicevuta.Size = New System.Drawing.Size(160, 20)
        Me.chkPdfRicevuta.TabIndex = 5
        Me.chkPdfRicevuta.Text = "Ricevuta (PDF)"
        Me.chkPdfRicevuta.UseVisualStyleBackColor = True
        '
        'chkPdfNotificaEsito
        '
        Me.chkPdfNotificaEsito.AutoSize = True
        Me.chkPdfNotificaEsito.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.chkPdfNotificaEsito.Location = New System.Drawing.Point(16, 172)
        Me.chkPdfNotificaEsito.Name = "chkPdfNotificaEsito"
        Me.chkPdfNotificaEsito.Size = New System.Drawing.Size(190, 20)
        Me.chkPdfNotificaEsito.TabIndex = 6
        Me.chkPdfNotificaEsito.Text = "Notifica Esito (PDF)"
        Me.chkPdfNotificaEsito.UseVisualStyleBackColor = True
        '
        'chkAllegati
        '
        Me.chkAllegati.AutoSize = True
        Me.chkAllegati.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.chkAllegati.Location = New System.Drawing.Point(16, 198)
        Me.chkAllegati.Name = "chkAllegati"
        Me.chkAllegati.Size = New System.Drawing.Size(160, 20)
        Me.chkAllegati.TabIndex = 7
        Me.chkAllegati.Text = "Allegati"
        Me.chkAllegati.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label1.Location = New System.Drawing.Point(13, 232)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(60, 16)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "Cartella:"
        '
        'txtCartella
        '
        Me.txtCartella.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCartella.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.txtCartella.Location = New System.Drawing.Point(16, 252)
        Me.txtCartella.Name = "txtCartella"
        Me.txtCartella.Size = New System.Drawing.Size(330, 22)
        Me.txtCartella.TabIndex = 9
        '
        'btnSfoglia
        '
        Me.btnSfoglia.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSfoglia.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.btnSfoglia.FlatAppearance.MouseOverBackColor = System.Drawing.Color.AliceBlue
        Me.btnSfoglia.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSfoglia.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.btnSfoglia.Location = New System.Drawing.Point(352, 250)
        Me.btnSfoglia.Name = "btnSfoglia"
        Me.btnSfoglia.Size = New System.Drawing.Size(96, 26)
        Me.btnSfoglia.TabIndex = 10
        Me.btnSfoglia.Text = "S&foglia..."
        Me.btnSfoglia.UseVisualStyleBackColor = True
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
        Me.Button1.Location = New System.Drawing.Point(248, 292)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(96, 37)
        Me.Button1.TabIndex = 12
        Me.Button1.Text = "A&nnulla"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'btnEsporta
        '
        Me.btnEsporta.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEsporta.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.btnEsporta.FlatAppearance.MouseOverBackColor = System.Drawing.Color.AliceBlue
        Me.btnEsporta.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEsporta.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.btnEsporta.Image = My.Resources.Resources.export_23210
        Me.btnEsporta.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnEsporta.Location = New System.Drawing.Point(352, 292)
        Me.btnEsporta.Name = "btnEsporta"
        Me.btnEsporta.Size = New System.Drawing.Size(96, 37)
        Me.btnEsporta.TabIndex = 11
        Me.btnEsporta.Text = "&Esporta"
        Me.btnEsporta.UseVisualStyleBackColor = True
        '
        'frmEsporta
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(460, 341)
        Me.Controls.Add(Me.btnEsporta)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.btnSfoglia)
        Me.Controls.Add(Me.txtCartella)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.chkAllegati)
        Me.Controls.Add(Me.chkPdfNotificaEsito)
        Me.Controls.Add(Me.chkPdfRicevuta)
        Me.Controls.Add(Me.chkPdfSDI)
        Me.Controls.Add(Me.chkPdfDallaNix)
        Me.Controls.Add(Me.chkNotificaEsito)
        Me.Controls.Add(Me.chkRicevuta)
        Me.Controls.Add(Me.chkFattura)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmEsporta"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Esporta"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents chkFattura As CheckBox
    Friend WithEvents chkRicevuta As CheckBox
    Friend WithEvents chkNotificaEsito As CheckBox
    Friend WithEvents chkPdfDallaNix As CheckBox
    Friend WithEvents chkPdfSDI As CheckBox
    Friend WithEvents chkPdfRicevuta As CheckBox
    Friend WithEvents chkPdfNotificaEsito As CheckBox
    Friend WithEvents chkAllegati As CheckBox
    Friend WithEvents Label1 As Label
    Friend WithEvents txtCartella As TextBox
    Friend WithEvents btnSfoglia As Button
    Friend WithEvents Button1 As Button
    Friend WithEvents btnEsporta As Button
    Friend WithEvents FolderBrowserDialog1 As FolderBrowserDialog
End Class
