<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGestioneArchiviList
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
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmGestioneArchiviList))
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripSplitButton2 = New System.Windows.Forms.ToolStripButton()
        Me.tbtnDIInvia = New System.Windows.Forms.ToolStripButton()
        Me.tbtnModifica = New System.Windows.Forms.ToolStripButton()
        Me.tbtnElimina = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tbtnVisualizza = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripSeparator()
        Me.lstArchivi = New System.Windows.Forms.ListView()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.Button1 = New System.Windows.Forms.Button()
        Me.btnAvanti = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblpercorso = New System.Windows.Forms.Label()
        Me.btnSelDirLav = New System.Windows.Forms.Button()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSplitButton2, Me.tbtnDIInvia, Me.tbtnModifica, Me.tbtnElimina, Me.ToolStripSeparator1, Me.tbtnVisualizza, Me.ToolStripButton1})
        Me.ToolStrip1.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.ToolStrip1.Size = New System.Drawing.Size(835, 31)
        Me.ToolStrip1.TabIndex = 7
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripSplitButton2
        '
        Me.ToolStripSplitButton2.Image = My.Resources.Resources.NewDocument_32x32
        Me.ToolStripSplitButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripSplitButton2.Name = "ToolStripSplitButton2"
        Me.ToolStripSplitButton2.Size = New System.Drawing.Size(139, 28)
        Me.ToolStripSplitButton2.Text = "&Nuovo Archivio"
        '
        'tbtnDIInvia
        '
        Me.tbtnDIInvia.Enabled = False
        Me.tbtnDIInvia.Image = My.Resources.Resources._112_ArrowCurve_Blue_Left_32x42_72
        Me.tbtnDIInvia.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbtnDIInvia.Name = "tbtnDIInvia"
        Me.tbtnDIInvia.Padding = New System.Windows.Forms.Padding(0, 0, 10, 0)
        Me.tbtnDIInvia.Size = New System.Drawing.Size(98, 28)
        Me.tbtnDIInvia.Text = "&Duplica"
        Me.tbtnDIInvia.TextDirection = System.Windows.Forms.ToolStripTextDirection.Horizontal
        '
        'tbtnModifica
        '
        Me.tbtnModifica.Enabled = False
        Me.tbtnModifica.Image = CType(resources.GetObject("tbtnModifica.Image"), System.Drawing.Image)
        Me.tbtnModifica.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbtnModifica.Name = "tbtnModifica"
        Me.tbtnModifica.Size = New System.Drawing.Size(96, 28)
        Me.tbtnModifica.Text = "&Modifica"
        '
        'tbtnElimina
        '
        Me.tbtnElimina.Enabled = False
        Me.tbtnElimina.Image = CType(resources.GetObject("tbtnElimina.Image"), System.Drawing.Image)
        Me.tbtnElimina.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbtnElimina.Name = "tbtnElimina"
        Me.tbtnElimina.Size = New System.Drawing.Size(86, 28)
        Me.tbtnElimina.Text = "&Elimina"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 31)
        '
        'tbtnVisualizza
        '
        Me.tbtnVisualizza.Enabled = False
        Me.tbtnVisualizza.Image = CType(resources.GetObject("tbtnVisualizza.Image"), System.Drawing.Image)
        Me.tbtnVisualizza.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbtnVisualizza.Name = "tbtnVisualizza"
        Me.tbtnVisualizza.Size = New System.Drawing.Size(132, 28)
        Me.tbtnVisualizza.Text = "&Esegui Backup"
        Me.tbtnVisualizza.Visible = False
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(6, 31)
        Me.ToolStripButton1.Visible = False
        '
        'lstArchivi
        '
        Me.lstArchivi.HideSelection = False
        Me.lstArchivi.LargeImageList = Me.ImageList1
        Me.lstArchivi.Location = New System.Drawing.Point(12, 46)
        Me.lstArchivi.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.lstArchivi.Name = "lstArchivi"
        Me.lstArchivi.Size = New System.Drawing.Size(809, 264)
        Me.lstArchivi.TabIndex = 8
        Me.lstArchivi.UseCompatibleStateImageBehavior = False
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "folder.png")
        Me.ImageList1.Images.SetKeyName(1, "foldecheckedr.png")
        Me.ImageList1.Images.SetKeyName(2, "cloud.png")
        Me.ImageList1.Images.SetKeyName(3, "cloudpred.png")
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
        Me.Button1.Location = New System.Drawing.Point(511, 316)
        Me.Button1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(133, 46)
        Me.Button1.TabIndex = 58
        Me.Button1.Text = "&Chiudi"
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
        Me.btnAvanti.Location = New System.Drawing.Point(652, 316)
        Me.btnAvanti.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnAvanti.Name = "btnAvanti"
        Me.btnAvanti.Size = New System.Drawing.Size(171, 46)
        Me.btnAvanti.TabIndex = 57
        Me.btnAvanti.Text = "A&pri archivio"
        Me.btnAvanti.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(16, 316)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(69, 17)
        Me.Label1.TabIndex = 59
        Me.Label1.Text = "Percorso:"
        '
        'lblpercorso
        '
        Me.lblpercorso.AutoEllipsis = True
        Me.lblpercorso.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblpercorso.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblpercorso.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblpercorso.Location = New System.Drawing.Point(16, 336)
        Me.lblpercorso.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblpercorso.Name = "lblpercorso"
        Me.lblpercorso.Size = New System.Drawing.Size(430, 25)
        Me.lblpercorso.TabIndex = 60
        '
        'btnSelDirLav
        '
        Me.btnSelDirLav.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.btnSelDirLav.FlatAppearance.MouseOverBackColor = System.Drawing.Color.AliceBlue
        Me.btnSelDirLav.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSelDirLav.Location = New System.Drawing.Point(453, 335)
        Me.btnSelDirLav.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnSelDirLav.Name = "btnSelDirLav"
        Me.btnSelDirLav.Size = New System.Drawing.Size(51, 27)
        Me.btnSelDirLav.TabIndex = 90
        Me.btnSelDirLav.Text = "..."
        Me.btnSelDirLav.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnSelDirLav.UseVisualStyleBackColor = True
        '
        'frmGestioneArchiviList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(835, 374)
        Me.Controls.Add(Me.btnSelDirLav)
        Me.Controls.Add(Me.lblpercorso)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.btnAvanti)
        Me.Controls.Add(Me.lstArchivi)
        Me.Controls.Add(Me.ToolStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmGestioneArchiviList"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Gestione Archivi"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents ToolStrip1 As ToolStrip
    Friend WithEvents ToolStripSplitButton2 As ToolStripButton
    Friend WithEvents tbtnDIInvia As ToolStripButton
    Friend WithEvents tbtnModifica As ToolStripButton
    Friend WithEvents tbtnElimina As ToolStripButton
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents tbtnVisualizza As ToolStripButton
    Friend WithEvents lstArchivi As ListView
    Friend WithEvents Button1 As Button
    Friend WithEvents btnAvanti As Button
    Friend WithEvents ToolStripButton1 As ToolStripSeparator
    Friend WithEvents ImageList1 As ImageList
    Friend WithEvents Label1 As Label
    Friend WithEvents lblpercorso As Label
    Friend WithEvents btnSelDirLav As Button
End Class
