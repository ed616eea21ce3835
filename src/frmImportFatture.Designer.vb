<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmImportFatture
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
    'Può essere modificato in Progettazione Windows Form.  
    'Non modificarlo nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmImportFatture))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.rdbInviateInAttesa = New System.Windows.Forms.RadioButton()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.chkRename = New System.Windows.Forms.CheckBox()
        Me.chkReimporta = New System.Windows.Forms.CheckBox()
        Me.chkGiàPagate = New System.Windows.Forms.CheckBox()
        Me.rdbInviate = New System.Windows.Forms.RadioButton()
        Me.rdbDaInviare = New System.Windows.Forms.RadioButton()
        Me.txtdirattive = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.btnAvanti = New System.Windows.Forms.Button()
        Me.fldbrs = New System.Windows.Forms.FolderBrowserDialog()
        Me.chkAutoimport = New System.Windows.Forms.CheckBox()
        Me.chkCancella = New System.Windows.Forms.CheckBox()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtdirpassive = New System.Windows.Forms.TextBox()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtdirnotifiche = New System.Windows.Forms.TextBox()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.rdbInviateInAttesa)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.chkRename)
        Me.GroupBox1.Controls.Add(Me.chkReimporta)
        Me.GroupBox1.Controls.Add(Me.chkGiàPagate)
        Me.GroupBox1.Controls.Add(Me.rdbInviate)
        Me.GroupBox1.Controls.Add(Me.rdbDaInviare)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 148)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(398, 129)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Opzioni Fatture Attive"
        '
        'rdbInviateInAttesa
        '
        Me.rdbInviateInAttesa.AutoSize = True
        Me.rdbInviateInAttesa.Location = New System.Drawing.Point(240, 42)
        Me.rdbInviateInAttesa.Name = "rdbInviateInAttesa"
        Me.rdbInviateInAttesa.Size = New System.Drawing.Size(142, 17)
        Me.rdbInviateInAttesa.TabIndex = 9
        Me.rdbInviateInAttesa.TabStop = True
        Me.rdbInviateInAttesa.Text = "Inviate (in attesa di esito)"
        Me.rdbInviateInAttesa.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(18, 20)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(74, 13)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "Importa come:"
        '
        'chkRename
        '
        Me.chkRename.AutoSize = True
        Me.chkRename.Location = New System.Drawing.Point(18, 73)
        Me.chkRename.Name = "chkRename"
        Me.chkRename.Size = New System.Drawing.Size(151, 17)
        Me.chkRename.TabIndex = 7
        Me.chkRename.Text = "Rinomina con nome valido"
        Me.chkRename.UseVisualStyleBackColor = True
        '
        'chkReimporta
        '
        Me.chkReimporta.AutoSize = True
        Me.chkReimporta.Location = New System.Drawing.Point(201, 106)
        Me.chkReimporta.Name = "chkReimporta"
        Me.chkReimporta.Size = New System.Drawing.Size(136, 17)
        Me.chkReimporta.TabIndex = 6
        Me.chkReimporta.Text = "Sovrascrivi se presente"
        Me.chkReimporta.UseVisualStyleBackColor = True
        '
        'chkGiàPagate
        '
        Me.chkGiàPagate.AutoSize = True
        Me.chkGiàPagate.Location = New System.Drawing.Point(18, 106)
        Me.chkGiàPagate.Name = "chkGiàPagate"
        Me.chkGiàPagate.Size = New System.Drawing.Size(143, 17)
        Me.chkGiàPagate.TabIndex = 4
        Me.chkGiàPagate.Text = "Importa come già pagate"
        Me.chkGiàPagate.UseVisualStyleBackColor = True
        '
        'rdbInviate
        '
        Me.rdbInviate.AutoSize = True
        Me.rdbInviate.Location = New System.Drawing.Point(112, 42)
        Me.rdbInviate.Name = "rdbInviate"
        Me.rdbInviate.Size = New System.Drawing.Size(111, 17)
        Me.rdbInviate.TabIndex = 1
        Me.rdbInviate.TabStop = True
        Me.rdbInviate.Text = "Inviate (accettate)"
        Me.rdbInviate.UseVisualStyleBackColor = True
        '
        'rdbDaInviare
        '
        Me.rdbDaInviare.AutoSize = True
        Me.rdbDaInviare.Location = New System.Drawing.Point(19, 42)
        Me.rdbDaInviare.Name = "rdbDaInviare"
        Me.rdbDaInviare.Size = New System.Drawing.Size(74, 17)
        Me.rdbDaInviare.TabIndex = 0
        Me.rdbDaInviare.TabStop = True
        Me.rdbDaInviare.Text = "Da Inviare"
        Me.rdbDaInviare.UseVisualStyleBackColor = True
        '
        'txtdirattive
        '
        Me.txtdirattive.Location = New System.Drawing.Point(12, 25)
        Me.txtdirattive.Name = "txtdirattive"
        Me.txtdirattive.Size = New System.Drawing.Size(368, 20)
        Me.txtdirattive.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(70, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Fatture Attive"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(383, 25)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(27, 23)
        Me.Button1.TabIndex = 3
        Me.Button1.Text = "..."
        Me.Button1.UseVisualStyleBackColor = True
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(13, 332)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(395, 23)
        Me.ProgressBar1.TabIndex = 4
        '
        'Button2
        '
        Me.Button2.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.Button2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.AliceBlue
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Button2.Image = My.Resources.Resources.action_Cancel_16xLG
        Me.Button2.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button2.Location = New System.Drawing.Point(213, 365)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(96, 37)
        Me.Button2.TabIndex = 54
        Me.Button2.Text = "Chiudi"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'btnAvanti
        '
        Me.btnAvanti.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.btnAvanti.FlatAppearance.MouseOverBackColor = System.Drawing.Color.AliceBlue
        Me.btnAvanti.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAvanti.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.btnAvanti.Image = My.Resources.Resources.arrow_run_16xLG
        Me.btnAvanti.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAvanti.Location = New System.Drawing.Point(315, 365)
        Me.btnAvanti.Name = "btnAvanti"
        Me.btnAvanti.Size = New System.Drawing.Size(96, 37)
        Me.btnAvanti.TabIndex = 53
        Me.btnAvanti.Text = "Importa"
        Me.btnAvanti.UseVisualStyleBackColor = True
        '
        'chkAutoimport
        '
        Me.chkAutoimport.AutoSize = True
        Me.chkAutoimport.Location = New System.Drawing.Point(13, 296)
        Me.chkAutoimport.Name = "chkAutoimport"
        Me.chkAutoimport.Size = New System.Drawing.Size(168, 17)
        Me.chkAutoimport.TabIndex = 55
        Me.chkAutoimport.Text = "Importa in automatico all'avvio"
        Me.chkAutoimport.UseVisualStyleBackColor = True
        '
        'chkCancella
        '
        Me.chkCancella.AutoSize = True
        Me.chkCancella.Location = New System.Drawing.Point(270, 296)
        Me.chkCancella.Name = "chkCancella"
        Me.chkCancella.Size = New System.Drawing.Size(141, 17)
        Me.chkCancella.TabIndex = 56
        Me.chkCancella.Text = "Cancella file dopo import"
        Me.chkCancella.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(383, 65)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(27, 23)
        Me.Button3.TabIndex = 59
        Me.Button3.Text = "..."
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(10, 51)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 13)
        Me.Label2.TabIndex = 58
        Me.Label2.Text = "Fatture Passive"
        '
        'txtdirpassive
        '
        Me.txtdirpassive.Location = New System.Drawing.Point(13, 67)
        Me.txtdirpassive.Name = "txtdirpassive"
        Me.txtdirpassive.Size = New System.Drawing.Size(367, 20)
        Me.txtdirpassive.TabIndex = 57
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(383, 107)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(27, 23)
        Me.Button4.TabIndex = 62
        Me.Button4.Text = "..."
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(10, 93)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(49, 13)
        Me.Label3.TabIndex = 61
        Me.Label3.Text = "Notifiche"
        '
        'txtdirnotifiche
        '
        Me.txtdirnotifiche.Location = New System.Drawing.Point(15, 109)
        Me.txtdirnotifiche.Name = "txtdirnotifiche"
        Me.txtdirnotifiche.Size = New System.Drawing.Size(365, 20)
        Me.txtdirnotifiche.TabIndex = 60
        '
        'frmImportFatture
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(420, 414)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtdirnotifiche)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtdirpassive)
        Me.Controls.Add(Me.chkCancella)
        Me.Controls.Add(Me.chkAutoimport)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.btnAvanti)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtdirattive)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmImportFatture"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Importa Fatture"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents btnAvanti As System.Windows.Forms.Button
    Friend WithEvents fldbrs As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents chkRename As System.Windows.Forms.CheckBox
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents txtdirattive As System.Windows.Forms.TextBox
    Public WithEvents txtdirpassive As System.Windows.Forms.TextBox
    Public WithEvents txtdirnotifiche As System.Windows.Forms.TextBox
    Public WithEvents chkGiàPagate As System.Windows.Forms.CheckBox
    Public WithEvents rdbInviate As System.Windows.Forms.RadioButton
    Public WithEvents rdbDaInviare As System.Windows.Forms.RadioButton
    Public WithEvents chkReimporta As System.Windows.Forms.CheckBox
    Public WithEvents chkAutoimport As System.Windows.Forms.CheckBox
    Public WithEvents chkCancella As System.Windows.Forms.CheckBox
    Public WithEvents rdbInviateInAttesa As System.Windows.Forms.RadioButton
End Class
