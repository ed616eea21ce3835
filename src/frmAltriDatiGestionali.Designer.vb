<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAltriDatiGestionali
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAltriDatiGestionali))
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtridata = New System.Windows.Forms.DateTimePicker()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtrifnumero = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtriftesto = New System.Windows.Forms.TextBox()
        Me.txtrifdato = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.btnAvanti = New System.Windows.Forms.Button()
        Me.BindingSource1 = New System.Windows.Forms.BindingSource(Me.components)
        CType(Me.BindingSource1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(361, 94)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(111, 16)
        Me.Label10.TabIndex = 80
        Me.Label10.Text = "Riferimento Data:"
        '
        'txtridata
        '
        Me.txtridata.CustomFormat = " "
        Me.txtridata.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.txtridata.Location = New System.Drawing.Point(364, 120)
        Me.txtridata.Name = "txtridata"
        Me.txtridata.Size = New System.Drawing.Size(311, 20)
        Me.txtridata.TabIndex = 79
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(25, 94)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(127, 16)
        Me.Label9.TabIndex = 78
        Me.Label9.Text = "Riferimento numero:"
        '
        'txtrifnumero
        '
        Me.txtrifnumero.BackColor = System.Drawing.SystemColors.Window
        Me.txtrifnumero.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtrifnumero.Location = New System.Drawing.Point(25, 119)
        Me.txtrifnumero.MaxLength = 1000
        Me.txtrifnumero.Name = "txtrifnumero"
        Me.txtrifnumero.Size = New System.Drawing.Size(317, 22)
        Me.txtrifnumero.TabIndex = 77
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(358, 23)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(111, 16)
        Me.Label8.TabIndex = 76
        Me.Label8.Text = "Riferimento testo:"
        '
        'txtriftesto
        '
        Me.txtriftesto.BackColor = System.Drawing.SystemColors.Window
        Me.txtriftesto.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtriftesto.Location = New System.Drawing.Point(361, 48)
        Me.txtriftesto.MaxLength = 1000
        Me.txtriftesto.Name = "txtriftesto"
        Me.txtriftesto.Size = New System.Drawing.Size(311, 22)
        Me.txtriftesto.TabIndex = 75
        '
        'txtrifdato
        '
        Me.txtrifdato.BackColor = System.Drawing.SystemColors.Info
        Me.txtrifdato.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtrifdato.Location = New System.Drawing.Point(22, 48)
        Me.txtrifdato.MaxLength = 1000
        Me.txtrifdato.Name = "txtrifdato"
        Me.txtrifdato.Size = New System.Drawing.Size(317, 22)
        Me.txtrifdato.TabIndex = 73
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(22, 23)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(71, 16)
        Me.Label5.TabIndex = 74
        Me.Label5.Text = "Tipo Dato:"
        '
        'Button1
        '
        Me.Button1.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.Button1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.AliceBlue
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Button1.Image = My.Resources.Resources.action_Cancel_16xLG
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button1.Location = New System.Drawing.Point(474, 172)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(96, 37)
        Me.Button1.TabIndex = 82
        Me.Button1.Text = "Annulla"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'btnAvanti
        '
        Me.btnAvanti.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.btnAvanti.FlatAppearance.MouseOverBackColor = System.Drawing.Color.AliceBlue
        Me.btnAvanti.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAvanti.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.btnAvanti.Image = My.Resources.Resources._112_Plus_Green_16x16_72
        Me.btnAvanti.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAvanti.Location = New System.Drawing.Point(576, 172)
        Me.btnAvanti.Name = "btnAvanti"
        Me.btnAvanti.Size = New System.Drawing.Size(96, 37)
        Me.btnAvanti.TabIndex = 81
        Me.btnAvanti.Text = "Aggiungi"
        Me.btnAvanti.UseVisualStyleBackColor = True
        '
        'BindingSource1
        '
        Me.BindingSource1.DataSource = GetType(FatturaElettronica.Validators.TerzoIntermediarioOSoggettoEmittenteValidator)
        '
        'frmAltriDatiGestionali
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(687, 226)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.btnAvanti)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.txtridata)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txtrifnumero)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txtriftesto)
        Me.Controls.Add(Me.txtrifdato)
        Me.Controls.Add(Me.Label5)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAltriDatiGestionali"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Altri Dati Gestionali"
        CType(Me.BindingSource1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtridata As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtrifnumero As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtriftesto As System.Windows.Forms.TextBox
    Friend WithEvents txtrifdato As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents btnAvanti As System.Windows.Forms.Button
    Friend WithEvents BindingSource1 As System.Windows.Forms.BindingSource
End Class
