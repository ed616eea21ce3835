<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAggiorna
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
    'Può essere modificata mediante l'utilità di Progettazione Windows Form.
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblStato = New System.Windows.Forms.Label()
        Me.prgMessaggi = New System.Windows.Forms.ProgressBar()
        Me.txtLog = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'lblStato
        '
        Me.lblStato.AutoSize = True
        Me.lblStato.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.lblStato.Location = New System.Drawing.Point(11, 9)
        Me.lblStato.Name = "lblStato"
        Me.lblStato.Size = New System.Drawing.Size(150, 16)
        Me.lblStato.TabIndex = 0
        Me.lblStato.Text = "Connessione alla PEC..."
        '
        'prgMessaggi
        '
        Me.prgMessaggi.Location = New System.Drawing.Point(11, 33)
        Me.prgMessaggi.Name = "prgMessaggi"
        Me.prgMessaggi.Size = New System.Drawing.Size(396, 20)
        Me.prgMessaggi.TabIndex = 1
        '
        'txtLog
        '
        Me.txtLog.Location = New System.Drawing.Point(11, 61)
        Me.txtLog.Multiline = True
        Me.txtLog.Name = "txtLog"
        Me.txtLog.ReadOnly = True
        Me.txtLog.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtLog.Size = New System.Drawing.Size(396, 150)
        Me.txtLog.TabIndex = 2
        '
        'frmAggiorna
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(418, 222)
        Me.Controls.Add(Me.txtLog)
        Me.Controls.Add(Me.prgMessaggi)
        Me.Controls.Add(Me.lblStato)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmAggiorna"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Lettura PEC"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblStato As Label
    Friend WithEvents prgMessaggi As ProgressBar
    Friend WithEvents txtLog As TextBox
End Class
