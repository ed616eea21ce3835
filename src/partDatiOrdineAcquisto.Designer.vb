<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class partDatiOrdineAcquisto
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

    'Richiesto da Progettazione UserControl
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione UserControl
    'Può essere modificata in Progettazione UserControl.
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.datagridOrdiniAcquisto = New System.Windows.Forms.DataGridView()
        Me.btnaddconvenzione = New System.Windows.Forms.Button()
        Me.btnRemConvenzioni = New System.Windows.Forms.Button()
        CType(Me.datagridOrdiniAcquisto, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(232, 19)
        Me.Label1.TabIndex = 68
        Me.Label1.Text = "Dati ordine acquisto (2.1.2)"
        '
        'datagridOrdiniAcquisto
        '
        Me.datagridOrdiniAcquisto.AllowUserToAddRows = False
        Me.datagridOrdiniAcquisto.AllowUserToOrderColumns = True
        Me.datagridOrdiniAcquisto.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.datagridOrdiniAcquisto.BackgroundColor = System.Drawing.Color.AliceBlue
        Me.datagridOrdiniAcquisto.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.datagridOrdiniAcquisto.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.datagridOrdiniAcquisto.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.datagridOrdiniAcquisto.Location = New System.Drawing.Point(7, 22)
        Me.datagridOrdiniAcquisto.Name = "datagridOrdiniAcquisto"
        Me.datagridOrdiniAcquisto.Size = New System.Drawing.Size(478, 297)
        Me.datagridOrdiniAcquisto.TabIndex = 65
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
        Me.btnaddconvenzione.Location = New System.Drawing.Point(385, 328)
        Me.btnaddconvenzione.Name = "btnaddconvenzione"
        Me.btnaddconvenzione.Size = New System.Drawing.Size(96, 37)
        Me.btnaddconvenzione.TabIndex = 67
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
        Me.btnRemConvenzioni.Location = New System.Drawing.Point(283, 328)
        Me.btnRemConvenzioni.Name = "btnRemConvenzioni"
        Me.btnRemConvenzioni.Size = New System.Drawing.Size(96, 37)
        Me.btnRemConvenzioni.TabIndex = 66
        Me.btnRemConvenzioni.Text = "Elimina"
        Me.btnRemConvenzioni.UseVisualStyleBackColor = True
        '
        'partDatiOrdineAcquisto
        '
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnaddconvenzione)
        Me.Controls.Add(Me.btnRemConvenzioni)
        Me.Controls.Add(Me.datagridOrdiniAcquisto)
        Me.Name = "partDatiOrdineAcquisto"
        Me.Size = New System.Drawing.Size(484, 368)
        CType(Me.datagridOrdiniAcquisto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As Label
    Friend WithEvents btnaddconvenzione As Button
    Friend WithEvents btnRemConvenzioni As Button
    Friend WithEvents datagridOrdiniAcquisto As DataGridView
End Class
