<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class partConvenzione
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
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.datagridConvenzioni = New System.Windows.Forms.DataGridView()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnaddconvenzione = New System.Windows.Forms.Button()
        Me.btnRemConvenzioni = New System.Windows.Forms.Button()
        CType(Me.datagridConvenzioni, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'datagridConvenzioni
        '
        Me.datagridConvenzioni.AllowUserToAddRows = False
        Me.datagridConvenzioni.AllowUserToOrderColumns = True
        Me.datagridConvenzioni.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.datagridConvenzioni.BackgroundColor = System.Drawing.Color.AliceBlue
        Me.datagridConvenzioni.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.datagridConvenzioni.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.datagridConvenzioni.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.datagridConvenzioni.Location = New System.Drawing.Point(7, 22)
        Me.datagridConvenzioni.Name = "datagridConvenzioni"
        Me.datagridConvenzioni.Size = New System.Drawing.Size(464, 249)
        Me.datagridConvenzioni.TabIndex = 60
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(211, 19)
        Me.Label1.TabIndex = 64
        Me.Label1.Text = "Dati Convenzione (2.1.4)"
        '
        'btnaddconvenzione
        '
        Me.btnaddconvenzione.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnaddconvenzione.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.btnaddconvenzione.FlatAppearance.MouseOverBackColor = System.Drawing.Color.AliceBlue
        Me.btnaddconvenzione.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnaddconvenzione.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.btnaddconvenzione.Image = My.Resources.Resources._112_Plus_Green_16x16_72
        Me.btnaddconvenzione.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnaddconvenzione.Location = New System.Drawing.Point(375, 276)
        Me.btnaddconvenzione.Name = "btnaddconvenzione"
        Me.btnaddconvenzione.Size = New System.Drawing.Size(96, 37)
        Me.btnaddconvenzione.TabIndex = 63
        Me.btnaddconvenzione.Text = "Agg&iungi"
        Me.btnaddconvenzione.UseVisualStyleBackColor = True
        '
        'btnRemConvenzioni
        '
        Me.btnRemConvenzioni.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRemConvenzioni.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.btnRemConvenzioni.FlatAppearance.MouseOverBackColor = System.Drawing.Color.AliceBlue
        Me.btnRemConvenzioni.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRemConvenzioni.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.btnRemConvenzioni.Image = My.Resources.Resources.action_Cancel_16xLG
        Me.btnRemConvenzioni.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnRemConvenzioni.Location = New System.Drawing.Point(273, 276)
        Me.btnRemConvenzioni.Name = "btnRemConvenzioni"
        Me.btnRemConvenzioni.Size = New System.Drawing.Size(96, 37)
        Me.btnRemConvenzioni.TabIndex = 62
        Me.btnRemConvenzioni.Text = "Elimina"
        Me.btnRemConvenzioni.UseVisualStyleBackColor = True
        '
        'partConvenzione
        '
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnaddconvenzione)
        Me.Controls.Add(Me.btnRemConvenzioni)
        Me.Controls.Add(Me.datagridConvenzioni)
        Me.Name = "partConvenzione"
        Me.Size = New System.Drawing.Size(474, 320)
        CType(Me.datagridConvenzioni, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents datagridConvenzioni As DataGridView
    Friend WithEvents btnRemConvenzioni As Button
    Friend WithEvents btnaddconvenzione As Button
    Friend WithEvents Label1 As Label
End Class
