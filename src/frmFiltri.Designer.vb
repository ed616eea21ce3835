<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFiltri
    Inherits System.Windows.Forms.Form

    'Form sostituisce il metodo Dispose per pulire l'elenco dei componenti.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFiltri))
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.rdbTutto = New System.Windows.Forms.RadioButton()
        Me.rdbCorrente = New System.Windows.Forms.RadioButton()
        Me.txtNumeroFattura = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.btnAvanti = New System.Windows.Forms.Button()
        Me.idCodiceDatiAnagrafici = New DallaNix.AutoCompleteTextBoxSample.AutoCompleteTextbox()
        Me.codiceFiscale = New DallaNix.AutoCompleteTextBoxSample.AutoCompleteTextbox()
        Me.denominazione = New DallaNix.AutoCompleteTextBoxSample.AutoCompleteTextbox()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(18, 76)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(109, 16)
        Me.Label3.TabIndex = 11
        Me.Label3.Text = "Ragione Sociale"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(348, 18)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(101, 16)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "Codice Fiscale:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(18, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(73, 16)
        Me.Label1.TabIndex = 13
        Me.Label1.Text = "Partita IVA:"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.rdbTutto)
        Me.GroupBox1.Controls.Add(Me.rdbCorrente)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.GroupBox1.Location = New System.Drawing.Point(21, 130)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(652, 65)
        Me.GroupBox1.TabIndex = 53
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Cerca in:"
        '
        'rdbTutto
        '
        Me.rdbTutto.AutoSize = True
        Me.rdbTutto.Location = New System.Drawing.Point(191, 28)
        Me.rdbTutto.Name = "rdbTutto"
        Me.rdbTutto.Size = New System.Drawing.Size(80, 20)
        Me.rdbTutto.TabIndex = 55
        Me.rdbTutto.Text = "&Ovunque"
        Me.rdbTutto.UseVisualStyleBackColor = True
        '
        'rdbCorrente
        '
        Me.rdbCorrente.AutoSize = True
        Me.rdbCorrente.Checked = True
        Me.rdbCorrente.Location = New System.Drawing.Point(31, 28)
        Me.rdbCorrente.Name = "rdbCorrente"
        Me.rdbCorrente.Size = New System.Drawing.Size(126, 20)
        Me.rdbCorrente.TabIndex = 54
        Me.rdbCorrente.TabStop = True
        Me.rdbCorrente.Text = "Cartella Corrente"
        Me.rdbCorrente.UseVisualStyleBackColor = True
        '
        'txtNumeroFattura
        '
        Me.txtNumeroFattura.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumeroFattura.Location = New System.Drawing.Point(351, 95)
        Me.txtNumeroFattura.Name = "txtNumeroFattura"
        Me.txtNumeroFattura.Size = New System.Drawing.Size(318, 22)
        Me.txtNumeroFattura.TabIndex = 55
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(349, 76)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(100, 16)
        Me.Label4.TabIndex = 54
        Me.Label4.Text = "Numero Fattura"
        '
        'Button1
        '
        Me.Button1.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.Button1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.AliceBlue
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Button1.Image = Global.DallaNix.My.Resources.Resources.action_Cancel_16xLG
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button1.Location = New System.Drawing.Point(475, 212)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(96, 37)
        Me.Button1.TabIndex = 52
        Me.Button1.Text = "Annulla"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'btnAvanti
        '
        Me.btnAvanti.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.btnAvanti.FlatAppearance.MouseOverBackColor = System.Drawing.Color.AliceBlue
        Me.btnAvanti.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAvanti.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.btnAvanti.Image = Global.DallaNix.My.Resources.Resources.arrow_run_16xLG
        Me.btnAvanti.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAvanti.Location = New System.Drawing.Point(577, 212)
        Me.btnAvanti.Name = "btnAvanti"
        Me.btnAvanti.Size = New System.Drawing.Size(96, 37)
        Me.btnAvanti.TabIndex = 51
        Me.btnAvanti.Text = "Trova"
        Me.btnAvanti.UseVisualStyleBackColor = True
        '
        'idCodiceDatiAnagrafici
        '
        Me.idCodiceDatiAnagrafici.AutoCompleteList = CType(resources.GetObject("idCodiceDatiAnagrafici.AutoCompleteList"), System.Collections.Generic.List(Of String))
        Me.idCodiceDatiAnagrafici.CaseSensitive = False
        Me.idCodiceDatiAnagrafici.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.idCodiceDatiAnagrafici.Location = New System.Drawing.Point(21, 37)
        Me.idCodiceDatiAnagrafici.MinTypedCharacters = 2
        Me.idCodiceDatiAnagrafici.Name = "idCodiceDatiAnagrafici"
        Me.idCodiceDatiAnagrafici.SelectedIndex = -1
        Me.idCodiceDatiAnagrafici.Size = New System.Drawing.Size(322, 22)
        Me.idCodiceDatiAnagrafici.TabIndex = 56
        '
        'codiceFiscale
        '
        Me.codiceFiscale.AutoCompleteList = CType(resources.GetObject("codiceFiscale.AutoCompleteList"), System.Collections.Generic.List(Of String))
        Me.codiceFiscale.CaseSensitive = False
        Me.codiceFiscale.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.codiceFiscale.Location = New System.Drawing.Point(347, 37)
        Me.codiceFiscale.MinTypedCharacters = 2
        Me.codiceFiscale.Name = "codiceFiscale"
        Me.codiceFiscale.SelectedIndex = -1
        Me.codiceFiscale.Size = New System.Drawing.Size(322, 22)
        Me.codiceFiscale.TabIndex = 57
        '
        'denominazione
        '
        Me.denominazione.AutoCompleteList = CType(resources.GetObject("denominazione.AutoCompleteList"), System.Collections.Generic.List(Of String))
        Me.denominazione.CaseSensitive = False
        Me.denominazione.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.denominazione.Location = New System.Drawing.Point(21, 95)
        Me.denominazione.MinTypedCharacters = 2
        Me.denominazione.Name = "denominazione"
        Me.denominazione.SelectedIndex = -1
        Me.denominazione.Size = New System.Drawing.Size(322, 22)
        Me.denominazione.TabIndex = 58
        '
        'frmFiltri
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(681, 262)
        Me.Controls.Add(Me.denominazione)
        Me.Controls.Add(Me.codiceFiscale)
        Me.Controls.Add(Me.idCodiceDatiAnagrafici)
        Me.Controls.Add(Me.txtNumeroFattura)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.btnAvanti)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmFiltri"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Filtri"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents rdbTutto As System.Windows.Forms.RadioButton
    Friend WithEvents rdbCorrente As System.Windows.Forms.RadioButton
    Friend WithEvents btnAvanti As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents txtNumeroFattura As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents idCodiceDatiAnagrafici As AutoCompleteTextBoxSample.AutoCompleteTextbox
    Friend WithEvents codiceFiscale As AutoCompleteTextBoxSample.AutoCompleteTextbox
    Friend WithEvents denominazione As AutoCompleteTextBoxSample.AutoCompleteTextbox
End Class
