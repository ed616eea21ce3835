<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class partRinnovoAutomatico
    Inherits System.Windows.Forms.UserControl

    'UserControl esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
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
        Me.dtil = New System.Windows.Forms.DateTimePicker()
        Me.chkFineMese = New System.Windows.Forms.CheckBox()
        Me.chkRinnovaTra = New System.Windows.Forms.CheckBox()
        Me.ddmesi = New DallaNix.customcombobox()
        Me.ddtrail = New DallaNix.customcombobox()
        Me.SuspendLayout()
        '
        'dtil
        '
        Me.dtil.Enabled = False
        Me.dtil.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtil.Location = New System.Drawing.Point(74, 17)
        Me.dtil.Margin = New System.Windows.Forms.Padding(2)
        Me.dtil.Name = "dtil"
        Me.dtil.Size = New System.Drawing.Size(155, 20)
        Me.dtil.TabIndex = 17
        Me.dtil.Visible = False
        '
        'chkFineMese
        '
        Me.chkFineMese.AutoSize = True
        Me.chkFineMese.Enabled = False
        Me.chkFineMese.Location = New System.Drawing.Point(157, 24)
        Me.chkFineMese.Margin = New System.Windows.Forms.Padding(2)
        Me.chkFineMese.Name = "chkFineMese"
        Me.chkFineMese.Size = New System.Drawing.Size(75, 17)
        Me.chkFineMese.TabIndex = 16
        Me.chkFineMese.Text = "Fine Mese"
        Me.chkFineMese.UseVisualStyleBackColor = True
        '
        'chkRinnovaTra
        '
        Me.chkRinnovaTra.AutoSize = True
        Me.chkRinnovaTra.Location = New System.Drawing.Point(2, 2)
        Me.chkRinnovaTra.Margin = New System.Windows.Forms.Padding(2)
        Me.chkRinnovaTra.Name = "chkRinnovaTra"
        Me.chkRinnovaTra.Size = New System.Drawing.Size(157, 17)
        Me.chkRinnovaTra.TabIndex = 15
        Me.chkRinnovaTra.Text = "Rinnova questo documento"
        Me.chkRinnovaTra.UseVisualStyleBackColor = True
        '
        'ddmesi
        '
        Me.ddmesi.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddmesi.Enabled = False
        Me.ddmesi.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ddmesi.FormattingEnabled = True
        Me.ddmesi.Items.AddRange(New Object() {"ogni", "il"})
        Me.ddmesi.Location = New System.Drawing.Point(74, 24)
        Me.ddmesi.Margin = New System.Windows.Forms.Padding(2)
        Me.ddmesi.Name = "ddmesi"
        Me.ddmesi.Size = New System.Drawing.Size(72, 21)
        Me.ddmesi.TabIndex = 14
        '
        'ddtrail
        '
        Me.ddtrail.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddtrail.Enabled = False
        Me.ddtrail.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ddtrail.FormattingEnabled = True
        Me.ddtrail.Items.AddRange(New Object() {"ogni", "il"})
        Me.ddtrail.Location = New System.Drawing.Point(2, 24)
        Me.ddtrail.Margin = New System.Windows.Forms.Padding(2)
        Me.ddtrail.Name = "ddtrail"
        Me.ddtrail.Size = New System.Drawing.Size(60, 21)
        Me.ddtrail.TabIndex = 13
        '
        'partRinnovoAutomatico
        '
        Me.Controls.Add(Me.dtil)
        Me.Controls.Add(Me.chkFineMese)
        Me.Controls.Add(Me.chkRinnovaTra)
        Me.Controls.Add(Me.ddmesi)
        Me.Controls.Add(Me.ddtrail)
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.Name = "partRinnovoAutomatico"
        Me.Size = New System.Drawing.Size(230, 47)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents dtil As DateTimePicker
    Friend WithEvents chkFineMese As CheckBox
    Friend WithEvents chkRinnovaTra As CheckBox
    Friend WithEvents ddmesi As customcombobox
    Friend WithEvents ddtrail As customcombobox
End Class
