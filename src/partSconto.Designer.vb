<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class partSconto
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.dgvDatiSconti = New System.Windows.Forms.DataGridView()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnadd = New System.Windows.Forms.Button()
        Me.btnRem = New System.Windows.Forms.Button()
        Me.chkApplicaSconto = New System.Windows.Forms.CheckBox()
        CType(Me.dgvDatiSconti, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dgvDatiSconti
        '
        Me.dgvDatiSconti.AllowUserToAddRows = False
        Me.dgvDatiSconti.AllowUserToDeleteRows = False
        Me.dgvDatiSconti.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvDatiSconti.BackgroundColor = System.Drawing.Color.AliceBlue
        Me.dgvDatiSconti.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvDatiSconti.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvDatiSconti.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvDatiSconti.Location = New System.Drawing.Point(3, 33)
        Me.dgvDatiSconti.Name = "dgvDatiSconti"
        Me.dgvDatiSconti.ReadOnly = True
        Me.dgvDatiSconti.Size = New System.Drawing.Size(675, 270)
        Me.dgvDatiSconti.TabIndex = 57
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(268, 19)
        Me.Label1.TabIndex = 60
        Me.Label1.Text = "Sconti e Maggiorazioni (2.1.1.8)"
        '
        'btnadd
        '
        Me.btnadd.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnadd.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.btnadd.FlatAppearance.MouseOverBackColor = System.Drawing.Color.AliceBlue
        Me.btnadd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnadd.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.btnadd.Image = My.Resources.Resources._112_Plus_Green_16x16_72
        Me.btnadd.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnadd.Location = New System.Drawing.Point(582, 309)
        Me.btnadd.Name = "btnadd"
        Me.btnadd.Size = New System.Drawing.Size(96, 34)
        Me.btnadd.TabIndex = 78
        Me.btnadd.Text = "Agg&iungi"
        Me.btnadd.UseVisualStyleBackColor = True
        '
        'btnRem
        '
        Me.btnRem.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRem.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.btnRem.FlatAppearance.MouseOverBackColor = System.Drawing.Color.AliceBlue
        Me.btnRem.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRem.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.btnRem.Image = My.Resources.Resources.action_Cancel_16xLG
        Me.btnRem.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnRem.Location = New System.Drawing.Point(480, 309)
        Me.btnRem.Name = "btnRem"
        Me.btnRem.Size = New System.Drawing.Size(96, 34)
        Me.btnRem.TabIndex = 77
        Me.btnRem.Text = "Elimina"
        Me.btnRem.UseVisualStyleBackColor = True
        '
        'chkApplicaSconto
        '
        Me.chkApplicaSconto.Checked = True
        Me.chkApplicaSconto.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkApplicaSconto.Location = New System.Drawing.Point(277, 5)
        Me.chkApplicaSconto.Name = "chkApplicaSconto"
        Me.chkApplicaSconto.Size = New System.Drawing.Size(237, 24)
        Me.chkApplicaSconto.TabIndex = 80
        Me.chkApplicaSconto.Text = "Applica Sconto/Maggiorazione a imponibile"
        Me.chkApplicaSconto.UseVisualStyleBackColor = True
        Me.chkApplicaSconto.Visible = False
        '
        'partSconto
        '
        Me.Controls.Add(Me.chkApplicaSconto)
        Me.Controls.Add(Me.btnadd)
        Me.Controls.Add(Me.btnRem)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.dgvDatiSconti)
        Me.Name = "partSconto"
        Me.Size = New System.Drawing.Size(681, 350)
        CType(Me.dgvDatiSconti, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents dgvDatiSconti As DataGridView
    Friend WithEvents Label1 As Label
    Friend WithEvents btnadd As Button
    Friend WithEvents btnRem As Button
    Friend WithEvents chkApplicaSconto As CheckBox
End Class
