<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class partCassaPrevidenziale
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
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.dgvDatiCassa = New System.Windows.Forms.DataGridView()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnadd = New System.Windows.Forms.Button()
        Me.btnRem = New System.Windows.Forms.Button()
        CType(Me.dgvDatiCassa, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dgvDatiCassa
        '
        Me.dgvDatiCassa.AllowUserToAddRows = False
        Me.dgvDatiCassa.AllowUserToResizeRows = False
        Me.dgvDatiCassa.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.dgvDatiCassa.BackgroundColor = System.Drawing.Color.AliceBlue
        Me.dgvDatiCassa.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvDatiCassa.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle9
        Me.dgvDatiCassa.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvDatiCassa.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgvDatiCassa.Location = New System.Drawing.Point(7, 22)
        Me.dgvDatiCassa.MultiSelect = False
        Me.dgvDatiCassa.Name = "dgvDatiCassa"
        Me.dgvDatiCassa.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvDatiCassa.Size = New System.Drawing.Size(485, 323)
        Me.dgvDatiCassa.TabIndex = 34
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(241, 20)
        Me.Label1.TabIndex = 66
        Me.Label1.Text = "Cassa previdenziale (2.1.1.7)"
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
        Me.btnadd.Location = New System.Drawing.Point(396, 351)
        Me.btnadd.Name = "btnadd"
        Me.btnadd.Size = New System.Drawing.Size(96, 34)
        Me.btnadd.TabIndex = 65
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
        Me.btnRem.Location = New System.Drawing.Point(294, 351)
        Me.btnRem.Name = "btnRem"
        Me.btnRem.Size = New System.Drawing.Size(96, 34)
        Me.btnRem.TabIndex = 64
        Me.btnRem.Text = "Elimina"
        Me.btnRem.UseVisualStyleBackColor = True
        '
        'partCassaPrevidenziale
        '
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnadd)
        Me.Controls.Add(Me.btnRem)
        Me.Controls.Add(Me.dgvDatiCassa)
        Me.Name = "partCassaPrevidenziale"
        Me.Size = New System.Drawing.Size(496, 388)
        CType(Me.dgvDatiCassa, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents dgvDatiCassa As DataGridView
    Friend WithEvents btnadd As Button
    Friend WithEvents btnRem As Button
    Friend WithEvents Label1 As Label
End Class
