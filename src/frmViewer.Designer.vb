<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmViewer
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmViewer))
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.tbtnDIaggiorna = New System.Windows.Forms.ToolStripButton()
        Me.tbtnEsporta = New System.Windows.Forms.ToolStripButton()
        Me.tbtnPagamenti = New System.Windows.Forms.ToolStripDropDownButton()
        Me.tsRinnovo = New System.Windows.Forms.ToolStripDropDownButton()
        Me.btmAttachment = New System.Windows.Forms.ToolStripDropDownButton()
        Me.tbInviaViaEmail = New System.Windows.Forms.ToolStripButton()
        Me.sep1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnAccetta = New System.Windows.Forms.ToolStripButton()
        Me.tbtnSposta = New System.Windows.Forms.ToolStripButton()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.websdipec = New System.Windows.Forms.WebBrowser()
        Me.tabFa = New System.Windows.Forms.TabPage()
        Me.PartRinnovoAutomatico1 = New DallaNix.partRinnovoAutomatico()
        Me.webSDI = New System.Windows.Forms.WebBrowser()
        Me.tabNotifica = New System.Windows.Forms.TabPage()
        Me.WebRicevuta = New System.Windows.Forms.WebBrowser()
        Me.tabNotificaEsito = New System.Windows.Forms.TabPage()
        Me.webNotificaEsito = New System.Windows.Forms.WebBrowser()
        Me.ToolStrip1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.tabFa.SuspendLayout()
        Me.tabNotifica.SuspendLayout()
        Me.tabNotificaEsito.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tbtnDIaggiorna, Me.tbtnEsporta, Me.tbtnPagamenti, Me.tsRinnovo, Me.btmAttachment, Me.tbInviaViaEmail, Me.sep1, Me.btnAccetta, Me.tbtnSposta})
        Me.ToolStrip1.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.ToolStrip1.Size = New System.Drawing.Size(1131, 31)
        Me.ToolStrip1.TabIndex = 7
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'tbtnDIaggiorna
        '
        Me.tbtnDIaggiorna.Image = My.Resources.Printer
        Me.tbtnDIaggiorna.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbtnDIaggiorna.Name = "tbtnDIaggiorna"
        Me.tbtnDIaggiorna.Padding = New System.Windows.Forms.Padding(0, 0, 10, 0)
        Me.tbtnDIaggiorna.Size = New System.Drawing.Size(85, 28)
        Me.tbtnDIaggiorna.Text = "&Stampa"
        '
        'tbtnEsporta
        '
        Me.tbtnEsporta.Image = My.Resources.export_23210
        Me.tbtnEsporta.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbtnEsporta.Name = "tbtnEsporta"
        Me.tbtnEsporta.Size = New System.Drawing.Size(74, 28)
        Me.tbtnEsporta.Text = "&Esporta"
        Me.tbtnEsporta.ToolTipText = "Esporta"
        '
        'tbtnPagamenti
        '
        Me.tbtnPagamenti.Image = CType(resources.GetObject("tbtnPagamenti.Image"), System.Drawing.Image)
        Me.tbtnPagamenti.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbtnPagamenti.Name = "tbtnPagamenti"
        Me.tbtnPagamenti.Size = New System.Drawing.Size(101, 28)
        Me.tbtnPagamenti.Text = "Pagamenti"
        '
        'tsRinnovo
        '
        Me.tsRinnovo.Image = CType(resources.GetObject("tsRinnovo.Image"), System.Drawing.Image)
        Me.tsRinnovo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsRinnovo.Name = "tsRinnovo"
        Me.tsRinnovo.Size = New System.Drawing.Size(154, 28)
        Me.tsRinnovo.Text = "Rinnovo Automatico"
        '
        'btmAttachment
        '
        Me.btmAttachment.Image = CType(resources.GetObject("btmAttachment.Image"), System.Drawing.Image)
        Me.btmAttachment.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btmAttachment.Name = "btmAttachment"
        Me.btmAttachment.Size = New System.Drawing.Size(84, 28)
        Me.btmAttachment.Text = "Allegati"
        '
        'tbInviaViaEmail
        '
        Me.tbInviaViaEmail.Image = My.Resources.iconfinder_Forward_27850
        Me.tbInviaViaEmail.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbInviaViaEmail.Name = "tbInviaViaEmail"
        Me.tbInviaViaEmail.Size = New System.Drawing.Size(110, 28)
        Me.tbInviaViaEmail.Text = "Invia via email"
        '
        'sep1
        '
        Me.sep1.Name = "sep1"
        Me.sep1.Size = New System.Drawing.Size(6, 31)
        Me.sep1.Visible = False
        '
        'btnAccetta
        '
        Me.btnAccetta.Image = My.Resources.accettata
        Me.btnAccetta.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnAccetta.Name = "btnAccetta"
        Me.btnAccetta.Size = New System.Drawing.Size(184, 28)
        Me.btnAccetta.Text = "Sposta fattura in ""Accettate"""
        Me.btnAccetta.Visible = False
        '
        'tbtnSposta
        '
        Me.tbtnSposta.BackColor = System.Drawing.Color.Red
        Me.tbtnSposta.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tbtnSposta.ForeColor = System.Drawing.Color.White
        Me.tbtnSposta.Image = CType(resources.GetObject("tbtnSposta.Image"), System.Drawing.Image)
        Me.tbtnSposta.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbtnSposta.Name = "tbtnSposta"
        Me.tbtnSposta.Size = New System.Drawing.Size(122, 28)
        Me.tbtnSposta.Text = "Cambia Stato Fattura"
        Me.tbtnSposta.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tbtnSposta.Visible = False
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.tabFa)
        Me.TabControl1.Controls.Add(Me.tabNotifica)
        Me.TabControl1.Controls.Add(Me.tabNotificaEsito)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.Location = New System.Drawing.Point(0, 31)
        Me.TabControl1.Margin = New System.Windows.Forms.Padding(3, 3, 3, 16)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.Padding = New System.Drawing.Point(24, 6)
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1131, 674)
        Me.TabControl1.TabIndex = 8
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.websdipec)
        Me.TabPage1.Location = New System.Drawing.Point(4, 31)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(1123, 639)
        Me.TabPage1.TabIndex = 3
        Me.TabPage1.Text = "Versione DallaNix"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'websdipec
        '
        Me.websdipec.Dock = System.Windows.Forms.DockStyle.Fill
        Me.websdipec.Location = New System.Drawing.Point(0, 0)
        Me.websdipec.MinimumSize = New System.Drawing.Size(20, 20)
        Me.websdipec.Name = "websdipec"
        Me.websdipec.Size = New System.Drawing.Size(1123, 639)
        Me.websdipec.TabIndex = 0
        '
        'tabFa
        '
        Me.tabFa.Controls.Add(Me.webSDI)
        Me.tabFa.Location = New System.Drawing.Point(4, 31)
        Me.tabFa.Name = "tabFa"
        Me.tabFa.Padding = New System.Windows.Forms.Padding(3)
        Me.tabFa.Size = New System.Drawing.Size(1123, 639)
        Me.tabFa.TabIndex = 0
        Me.tabFa.Text = "Versione SDI"
        Me.tabFa.UseVisualStyleBackColor = True
        '
        'PartRinnovoAutomatico1
        '
        Me.PartRinnovoAutomatico1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PartRinnovoAutomatico1.Location = New System.Drawing.Point(275, 27)
        Me.PartRinnovoAutomatico1.Margin = New System.Windows.Forms.Padding(4, 2, 4, 2)
        Me.PartRinnovoAutomatico1.Name = "PartRinnovoAutomatico1"
        Me.PartRinnovoAutomatico1.Size = New System.Drawing.Size(305, 66)
        Me.PartRinnovoAutomatico1.TabIndex = 9
        Me.PartRinnovoAutomatico1.Visible = False
        '
        'webSDI
        '
        Me.webSDI.Dock = System.Windows.Forms.DockStyle.Fill
        Me.webSDI.Location = New System.Drawing.Point(3, 3)
        Me.webSDI.MinimumSize = New System.Drawing.Size(20, 20)
        Me.webSDI.Name = "webSDI"
        Me.webSDI.Size = New System.Drawing.Size(1117, 633)
        Me.webSDI.TabIndex = 0
        '
        'tabNotifica
        '
        Me.tabNotifica.Controls.Add(Me.WebRicevuta)
        Me.tabNotifica.Location = New System.Drawing.Point(4, 31)
        Me.tabNotifica.Name = "tabNotifica"
        Me.tabNotifica.Size = New System.Drawing.Size(1123, 639)
        Me.tabNotifica.TabIndex = 2
        Me.tabNotifica.Text = "Ricevuta"
        Me.tabNotifica.UseVisualStyleBackColor = True
        '
        'WebRicevuta
        '
        Me.WebRicevuta.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WebRicevuta.Location = New System.Drawing.Point(0, 0)
        Me.WebRicevuta.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebRicevuta.Name = "WebRicevuta"
        Me.WebRicevuta.Size = New System.Drawing.Size(1123, 639)
        Me.WebRicevuta.TabIndex = 0
        '
        'tabNotificaEsito
        '
        Me.tabNotificaEsito.Controls.Add(Me.webNotificaEsito)
        Me.tabNotificaEsito.Location = New System.Drawing.Point(4, 31)
        Me.tabNotificaEsito.Name = "tabNotificaEsito"
        Me.tabNotificaEsito.Size = New System.Drawing.Size(1123, 639)
        Me.tabNotificaEsito.TabIndex = 4
        Me.tabNotificaEsito.Text = "Notifica Esito"
        Me.tabNotificaEsito.UseVisualStyleBackColor = True
        '
        'webNotificaEsito
        '
        Me.webNotificaEsito.Dock = System.Windows.Forms.DockStyle.Fill
        Me.webNotificaEsito.Location = New System.Drawing.Point(0, 0)
        Me.webNotificaEsito.MinimumSize = New System.Drawing.Size(20, 20)
        Me.webNotificaEsito.Name = "webNotificaEsito"
        Me.webNotificaEsito.Size = New System.Drawing.Size(1123, 639)
        Me.webNotificaEsito.TabIndex = 1
        '
        'frmViewer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1131, 705)
        Me.Controls.Add(Me.PartRinnovoAutomatico1)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MinimumSize = New System.Drawing.Size(243, 266)
        Me.Name = "frmViewer"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Visualizza Fattura"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.tabFa.ResumeLayout(False)
        Me.tabNotifica.ResumeLayout(False)
        Me.tabNotificaEsito.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As ToolStrip
    Friend WithEvents tbtnDIaggiorna As ToolStripButton
    Friend WithEvents TabControl1 As TabControl
    Friend WithEvents tabFa As TabPage
    Friend WithEvents tabNotifica As TabPage
    Friend WithEvents btmAttachment As ToolStripDropDownButton
    Friend WithEvents sep1 As ToolStripSeparator
    Friend WithEvents btnAccetta As ToolStripButton
    Friend WithEvents tbtnSposta As ToolStripButton
    Friend WithEvents TabPage1 As TabPage
    Friend WithEvents tsRinnovo As ToolStripDropDownButton
    Public WithEvents tbInviaViaEmail As ToolStripButton
    Friend WithEvents tbtnPagamenti As ToolStripDropDownButton
    Friend WithEvents PartRinnovoAutomatico1 As partRinnovoAutomatico
    Friend WithEvents websdipec As WebBrowser
    Friend WithEvents webSDI As WebBrowser
    Friend WithEvents WebRicevuta As WebBrowser
    Friend WithEvents tbtnEsporta As ToolStripButton
    Friend WithEvents tabNotificaEsito As TabPage
    Friend WithEvents webNotificaEsito As WebBrowser
End Class
