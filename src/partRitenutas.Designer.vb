<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class partRitenutas
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.btnadd = New System.Windows.Forms.Button()
        Me.btnRem = New System.Windows.Forms.Button()
        Me.dgvDatiCassa = New System.Windows.Forms.DataGridView()
        Me.lblImp = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.picinforit = New System.Windows.Forms.PictureBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.dgvDatiCassa, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picinforit, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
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
        Me.btnadd.Location = New System.Drawing.Point(515, 196)
        Me.btnadd.Name = "btnadd"
        Me.btnadd.Size = New System.Drawing.Size(96, 34)
        Me.btnadd.TabIndex = 76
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
        Me.btnRem.Location = New System.Drawing.Point(413, 196)
        Me.btnRem.Name = "btnRem"
        Me.btnRem.Size = New System.Drawing.Size(96, 34)
        Me.btnRem.TabIndex = 75
        Me.btnRem.Text = "Elimina"
        Me.btnRem.UseVisualStyleBackColor = True
        '
        'dgvDatiCassa
        '
        Me.dgvDatiCassa.AllowUserToAddRows = False
        Me.dgvDatiCassa.AllowUserToResizeRows = False
        Me.dgvDatiCassa.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvDatiCassa.BackgroundColor = System.Drawing.Color.AliceBlue
        Me.dgvDatiCassa.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle17.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle17.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle17.SelectionBackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle17.SelectionForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle17.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvDatiCassa.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle17
        Me.dgvDatiCassa.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvDatiCassa.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgvDatiCassa.Location = New System.Drawing.Point(3, 60)
        Me.dgvDatiCassa.MultiSelect = False
        Me.dgvDatiCassa.Name = "dgvDatiCassa"
        Me.dgvDatiCassa.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvDatiCassa.Size = New System.Drawing.Size(608, 130)
        Me.dgvDatiCassa.TabIndex = 74
        '
        'lblImp
        '
        Me.lblImp.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblImp.Location = New System.Drawing.Point(287, 35)
        Me.lblImp.Name = "lblImp"
        Me.lblImp.Size = New System.Drawing.Size(130, 16)
        Me.lblImp.TabIndex = 73
        Me.lblImp.Text = "0"
        Me.lblImp.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(95, 35)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(185, 16)
        Me.Label2.TabIndex = 72
        Me.Label2.Text = "Imponibile soggetto a ritenuta:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(236, 19)
        Me.Label1.TabIndex = 71
        Me.Label1.Text = "Ritenuta d'acconto (2.1.1.5)"
        '
        'picinforit
        '
        Me.picinforit.Image = My.Resources.Resources.i24
        Me.picinforit.Location = New System.Drawing.Point(422, 29)
        Me.picinforit.Margin = New System.Windows.Forms.Padding(2)
        Me.picinforit.Name = "picinforit"
        Me.picinforit.Size = New System.Drawing.Size(24, 28)
        Me.picinforit.TabIndex = 82
        Me.picinforit.TabStop = False
        '
        'partRitenutas
        '
        Me.Controls.Add(Me.picinforit)
        Me.Controls.Add(Me.btnadd)
        Me.Controls.Add(Me.btnRem)
        Me.Controls.Add(Me.dgvDatiCassa)
        Me.Controls.Add(Me.lblImp)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Name = "partRitenutas"
        Me.Size = New System.Drawing.Size(614, 233)
        Me.ToolTip1.SetToolTip(Me, "L'imponibile cassa verrà calcolato sommando l'importo delle righe documento che h" & _
                "anno il flag ""soggetto a ritenuta""")
        CType(Me.dgvDatiCassa, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picinforit, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnadd As System.Windows.Forms.Button
    Friend WithEvents btnRem As System.Windows.Forms.Button
    Friend WithEvents dgvDatiCassa As System.Windows.Forms.DataGridView
    Friend WithEvents lblImp As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents picinforit As PictureBox
    Friend WithEvents ToolTip1 As ToolTip
End Class
