<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class partAllegati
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
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.chkCopiaDiCortesia = New System.Windows.Forms.CheckBox()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.btnadd = New System.Windows.Forms.Button()
        Me.btnRem = New System.Windows.Forms.Button()
        Me.dgvDatiAllegati = New System.Windows.Forms.DataGridView()
        Me.Label2 = New System.Windows.Forms.Label()
        CType(Me.dgvDatiAllegati, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(111, 20)
        Me.Label1.TabIndex = 66
        Me.Label1.Text = "Allegati (2.5)"
        '
        'chkCopiaDiCortesia
        '
        Me.chkCopiaDiCortesia.AutoSize = True
        Me.chkCopiaDiCortesia.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.chkCopiaDiCortesia.Location = New System.Drawing.Point(7, 48)
        Me.chkCopiaDiCortesia.Name = "chkCopiaDiCortesia"
        Me.chkCopiaDiCortesia.Size = New System.Drawing.Size(166, 20)
        Me.chkCopiaDiCortesia.TabIndex = 67
        Me.chkCopiaDiCortesia.Text = "allega copia di cortesia"
        Me.chkCopiaDiCortesia.UseVisualStyleBackColor = True
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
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
        Me.btnadd.Location = New System.Drawing.Point(373, 402)
        Me.btnadd.Name = "btnadd"
        Me.btnadd.Size = New System.Drawing.Size(96, 34)
        Me.btnadd.TabIndex = 70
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
        Me.btnRem.Location = New System.Drawing.Point(271, 402)
        Me.btnRem.Name = "btnRem"
        Me.btnRem.Size = New System.Drawing.Size(96, 34)
        Me.btnRem.TabIndex = 69
        Me.btnRem.Text = "Elimina"
        Me.btnRem.UseVisualStyleBackColor = True
        '
        'dgvDatiAllegati
        '
        Me.dgvDatiAllegati.AllowUserToAddRows = False
        Me.dgvDatiAllegati.AllowUserToResizeRows = False
        Me.dgvDatiAllegati.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvDatiAllegati.BackgroundColor = System.Drawing.Color.AliceBlue
        Me.dgvDatiAllegati.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvDatiAllegati.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgvDatiAllegati.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvDatiAllegati.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgvDatiAllegati.Location = New System.Drawing.Point(7, 100)
        Me.dgvDatiAllegati.MultiSelect = False
        Me.dgvDatiAllegati.Name = "dgvDatiAllegati"
        Me.dgvDatiAllegati.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvDatiAllegati.Size = New System.Drawing.Size(462, 296)
        Me.dgvDatiAllegati.TabIndex = 68
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label2.Location = New System.Drawing.Point(4, 81)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(52, 16)
        Me.Label2.TabIndex = 71
        Me.Label2.Text = "Allegati"
        '
        'partAllegati
        '
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.btnadd)
        Me.Controls.Add(Me.btnRem)
        Me.Controls.Add(Me.dgvDatiAllegati)
        Me.Controls.Add(Me.chkCopiaDiCortesia)
        Me.Controls.Add(Me.Label1)
        Me.Name = "partAllegati"
        Me.Size = New System.Drawing.Size(474, 439)
        CType(Me.dgvDatiAllegati, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As Label
    Friend WithEvents chkCopiaDiCortesia As CheckBox
    Friend WithEvents OpenFileDialog1 As OpenFileDialog
    Friend WithEvents btnadd As Button
    Friend WithEvents btnRem As Button
    Friend WithEvents dgvDatiAllegati As DataGridView
    Friend WithEvents Label2 As Label
End Class
