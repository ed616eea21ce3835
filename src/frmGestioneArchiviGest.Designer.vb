<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGestioneArchiviGest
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
        Me.Button1 = New System.Windows.Forms.Button()
        Me.btnAvanti = New System.Windows.Forms.Button()
        Me.lblnome = New System.Windows.Forms.Label()
        Me.txtnomearchivio = New System.Windows.Forms.TextBox()
        Me.lblpercorso = New System.Windows.Forms.Label()
        Me.txtpercorso = New System.Windows.Forms.TextBox()
        Me.fldbrs = New System.Windows.Forms.FolderBrowserDialog()
        Me.btnSelDirLav = New System.Windows.Forms.Button()
        Me.chkPredefinito = New System.Windows.Forms.CheckBox()
        Me.SuspendLayout()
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
        Me.Button1.Location = New System.Drawing.Point(201, 162)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(96, 37)
        Me.Button1.TabIndex = 60
        Me.Button1.Text = "&Annulla"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'btnAvanti
        '
        Me.btnAvanti.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAvanti.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.btnAvanti.FlatAppearance.MouseOverBackColor = System.Drawing.Color.AliceBlue
        Me.btnAvanti.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAvanti.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.btnAvanti.Image = My.Resources.Resources.arrow_run_16xLG
        Me.btnAvanti.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAvanti.Location = New System.Drawing.Point(303, 162)
        Me.btnAvanti.Name = "btnAvanti"
        Me.btnAvanti.Size = New System.Drawing.Size(96, 37)
        Me.btnAvanti.TabIndex = 59
        Me.btnAvanti.Text = "&Ok"
        Me.btnAvanti.UseVisualStyleBackColor = True
        '
        'lblnome
        '
        Me.lblnome.AutoSize = True
        Me.lblnome.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblnome.Location = New System.Drawing.Point(9, 12)
        Me.lblnome.Name = "lblnome"
        Me.lblnome.Size = New System.Drawing.Size(96, 16)
        Me.lblnome.TabIndex = 62
        Me.lblnome.Text = "Nome Archivio"
        '
        'txtnomearchivio
        '
        Me.txtnomearchivio.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtnomearchivio.Location = New System.Drawing.Point(12, 33)
        Me.txtnomearchivio.MaxLength = 255
        Me.txtnomearchivio.Name = "txtnomearchivio"
        Me.txtnomearchivio.Size = New System.Drawing.Size(387, 22)
        Me.txtnomearchivio.TabIndex = 61
        '
        'lblpercorso
        '
        Me.lblpercorso.AutoSize = True
        Me.lblpercorso.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblpercorso.Location = New System.Drawing.Point(10, 66)
        Me.lblpercorso.Name = "lblpercorso"
        Me.lblpercorso.Size = New System.Drawing.Size(63, 16)
        Me.lblpercorso.TabIndex = 64
        Me.lblpercorso.Text = "Percorso"
        '
        'txtpercorso
        '
        Me.txtpercorso.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtpercorso.Location = New System.Drawing.Point(13, 87)
        Me.txtpercorso.MaxLength = 255
        Me.txtpercorso.Name = "txtpercorso"
        Me.txtpercorso.Size = New System.Drawing.Size(343, 22)
        Me.txtpercorso.TabIndex = 63
        '
        'btnSelDirLav
        '
        Me.btnSelDirLav.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.btnSelDirLav.FlatAppearance.MouseOverBackColor = System.Drawing.Color.AliceBlue
        Me.btnSelDirLav.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSelDirLav.Location = New System.Drawing.Point(361, 87)
        Me.btnSelDirLav.Margin = New System.Windows.Forms.Padding(2)
        Me.btnSelDirLav.Name = "btnSelDirLav"
        Me.btnSelDirLav.Size = New System.Drawing.Size(38, 22)
        Me.btnSelDirLav.TabIndex = 89
        Me.btnSelDirLav.Text = "..."
        Me.btnSelDirLav.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnSelDirLav.UseVisualStyleBackColor = True
        '
        'chkPredefinito
        '
        Me.chkPredefinito.AutoSize = True
        Me.chkPredefinito.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPredefinito.Location = New System.Drawing.Point(13, 126)
        Me.chkPredefinito.Name = "chkPredefinito"
        Me.chkPredefinito.Size = New System.Drawing.Size(85, 19)
        Me.chkPredefinito.TabIndex = 90
        Me.chkPredefinito.Text = "Predefinito"
        Me.chkPredefinito.UseVisualStyleBackColor = True
        '
        'frmGestioneArchiviGest
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(411, 211)
        Me.Controls.Add(Me.chkPredefinito)
        Me.Controls.Add(Me.btnSelDirLav)
        Me.Controls.Add(Me.lblpercorso)
        Me.Controls.Add(Me.txtpercorso)
        Me.Controls.Add(Me.lblnome)
        Me.Controls.Add(Me.txtnomearchivio)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.btnAvanti)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmGestioneArchiviGest"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Gestione Archivi"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Button1 As Button
    Friend WithEvents btnAvanti As Button
    Friend WithEvents lblnome As Label
    Public WithEvents txtnomearchivio As TextBox
    Friend WithEvents lblpercorso As Label
    Public WithEvents txtpercorso As TextBox
    Friend WithEvents fldbrs As FolderBrowserDialog
    Friend WithEvents btnSelDirLav As Button
    Friend WithEvents chkPredefinito As CheckBox
End Class
