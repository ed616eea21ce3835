<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class partCausale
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
        Me.dgvcausale = New System.Windows.Forms.DataGridView()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.chkStoreCausali = New System.Windows.Forms.CheckBox()
        CType(Me.dgvcausale, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dgvcausale
        '
        Me.dgvcausale.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvcausale.BackgroundColor = System.Drawing.Color.AliceBlue
        Me.dgvcausale.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvcausale.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgvcausale.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvcausale.Location = New System.Drawing.Point(7, 26)
        Me.dgvcausale.Margin = New System.Windows.Forms.Padding(2)
        Me.dgvcausale.Name = "dgvcausale"
        Me.dgvcausale.RowTemplate.Height = 24
        Me.dgvcausale.Size = New System.Drawing.Size(465, 206)
        Me.dgvcausale.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(150, 20)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Causali (2.1.1.11)"
        '
        'chkStoreCausali
        '
        Me.chkStoreCausali.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkStoreCausali.AutoSize = True
        Me.chkStoreCausali.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkStoreCausali.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkStoreCausali.Location = New System.Drawing.Point(180, 3)
        Me.chkStoreCausali.Name = "chkStoreCausali"
        Me.chkStoreCausali.Size = New System.Drawing.Size(292, 19)
        Me.chkStoreCausali.TabIndex = 3
        Me.chkStoreCausali.Text = "Riproporre queste causali per le prossime fatture"
        Me.chkStoreCausali.UseVisualStyleBackColor = True
        '
        'partCausale
        '
        Me.Controls.Add(Me.chkStoreCausali)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.dgvcausale)
        Me.Name = "partCausale"
        Me.Size = New System.Drawing.Size(478, 234)
        CType(Me.dgvcausale, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents dgvcausale As DataGridView
    Friend WithEvents Label1 As Label
    Friend WithEvents chkStoreCausali As CheckBox
End Class
