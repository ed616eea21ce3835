<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmInviaA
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmInviaA))
        Me.SqLiteCommand1 = New System.Data.SQLite.SQLiteCommand()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lstDaInviare = New System.Windows.Forms.ListView()
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader7 = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader8 = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.Button1 = New System.Windows.Forms.Button()
        Me.btnAvanti = New System.Windows.Forms.Button()
        Me.rdbDataFattura = New System.Windows.Forms.RadioButton()
        Me.rdbdataSDI = New System.Windows.Forms.RadioButton()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.ddstato = New DallaNix.customcombobox()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.lblInfo = New System.Windows.Forms.Label()
        Me.SuspendLayout
        '
        'SqLiteCommand1
        '
        Me.SqLiteCommand1.CommandText = Nothing
        '
        'Label2
        '
        Me.Label2.AutoSize = true
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label2.Location = New System.Drawing.Point(9, 18)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(47, 18)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Stato:"
        '
        'Label3
        '
        Me.Label3.AutoSize = true
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label3.Location = New System.Drawing.Point(9, 116)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(215, 18)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Seleziona il mese da esportare:"
        '
        'lstDaInviare
        '
        Me.lstDaInviare.CheckBoxes = true
        Me.lstDaInviare.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader6, Me.ColumnHeader7, Me.ColumnHeader8})
        Me.lstDaInviare.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.lstDaInviare.HideSelection = false
        Me.lstDaInviare.Location = New System.Drawing.Point(12, 136)
        Me.lstDaInviare.Name = "lstDaInviare"
        Me.lstDaInviare.Size = New System.Drawing.Size(441, 213)
        Me.lstDaInviare.TabIndex = 5
        Me.lstDaInviare.UseCompatibleStateImageBehavior = false
        Me.lstDaInviare.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "Anno"
        Me.ColumnHeader6.Width = 160
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "Mese"
        Me.ColumnHeader7.Width = 100
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "Numero Fatture"
        Me.ColumnHeader8.Width = 160
        '
        'Button1
        '
        Me.Button1.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.Button1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.AliceBlue
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Button1.Image = My.Resources.Resources.action_Cancel_16xLG
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button1.Location = New System.Drawing.Point(255, 387)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(96, 37)
        Me.Button1.TabIndex = 54
        Me.Button1.Text = "&Chiudi"
        Me.Button1.UseVisualStyleBackColor = true
        '
        'btnAvanti
        '
        Me.btnAvanti.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.btnAvanti.FlatAppearance.MouseOverBackColor = System.Drawing.Color.AliceBlue
        Me.btnAvanti.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAvanti.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.btnAvanti.Image = My.Resources.Resources.arrow_run_16xLG
        Me.btnAvanti.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAvanti.Location = New System.Drawing.Point(357, 387)
        Me.btnAvanti.Name = "btnAvanti"
        Me.btnAvanti.Size = New System.Drawing.Size(96, 37)
        Me.btnAvanti.TabIndex = 53
        Me.btnAvanti.Text = "&Esporta"
        Me.btnAvanti.UseVisualStyleBackColor = true
        '
        'rdbDataFattura
        '
        Me.rdbDataFattura.AutoSize = true
        Me.rdbDataFattura.Location = New System.Drawing.Point(12, 84)
        Me.rdbDataFattura.Name = "rdbDataFattura"
        Me.rdbDataFattura.Size = New System.Drawing.Size(84, 17)
        Me.rdbDataFattura.TabIndex = 55
        Me.rdbDataFattura.TabStop = true
        Me.rdbDataFattura.Text = "Data Fattura"
        Me.rdbDataFattura.UseVisualStyleBackColor = true
        '
        'rdbdataSDI
        '
        Me.rdbdataSDI.AutoSize = true
        Me.rdbdataSDI.Location = New System.Drawing.Point(118, 84)
        Me.rdbdataSDI.Name = "rdbdataSDI"
        Me.rdbdataSDI.Size = New System.Drawing.Size(114, 17)
        Me.rdbdataSDI.TabIndex = 56
        Me.rdbdataSDI.TabStop = true
        Me.rdbdataSDI.Text = "Data Gestione SDI"
        Me.rdbdataSDI.UseVisualStyleBackColor = true
        '
        'SaveFileDialog1
        '
        Me.SaveFileDialog1.Filter = "File Zip|*.zip"
        '
        'ddstato
        '
        Me.ddstato.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddstato.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ddstato.Font = New System.Drawing.Font("Microsoft Sans Serif", 9!)
        Me.ddstato.FormattingEnabled = true
        Me.ddstato.Items.AddRange(New Object() {"Da esportare", "Già esportate"})
        Me.ddstato.Location = New System.Drawing.Point(12, 37)
        Me.ddstato.Name = "ddstato"
        Me.ddstato.Size = New System.Drawing.Size(441, 24)
        Me.ddstato.TabIndex = 2
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(12, 356)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(441, 23)
        Me.ProgressBar1.TabIndex = 57
        '
        'lblInfo
        '
        Me.lblInfo.AutoSize = true
        Me.lblInfo.Location = New System.Drawing.Point(13, 387)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(0, 13)
        Me.lblInfo.TabIndex = 58
        '
        'frmInviaA
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(468, 436)
        Me.Controls.Add(Me.lblInfo)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.rdbdataSDI)
        Me.Controls.Add(Me.rdbDataFattura)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.btnAvanti)
        Me.Controls.Add(Me.lstDaInviare)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.ddstato)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"),System.Drawing.Icon)
        Me.MaximizeBox = false
        Me.MinimizeBox = false
        Me.Name = "frmInviaA"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Esporta Fatture"
        Me.ResumeLayout(false)
        Me.PerformLayout

End Sub

    Private WithEvents SqLiteCommand1 As Data.SQLite.SQLiteCommand
    Friend WithEvents ddstato As customcombobox
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents lstDaInviare As ListView
    Friend WithEvents ColumnHeader6 As ColumnHeader
    Friend WithEvents ColumnHeader7 As ColumnHeader
    Friend WithEvents ColumnHeader8 As ColumnHeader
    Friend WithEvents Button1 As Button
    Friend WithEvents btnAvanti As Button
    Friend WithEvents rdbDataFattura As RadioButton
    Friend WithEvents rdbdataSDI As RadioButton
    Friend WithEvents SaveFileDialog1 As SaveFileDialog
    Friend WithEvents ProgressBar1 As ProgressBar
    Friend WithEvents lblInfo As Label
End Class
