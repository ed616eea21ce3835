<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class partDatiDDT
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

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form.
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.dgvDatiDDT = New System.Windows.Forms.DataGridView()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ApplicaATutteLeRigheSopraToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ApplicaATutteLeRightSottoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label1 = New System.Windows.Forms.Label()
        CType(Me.dgvDatiDDT, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'dgvDatiDDT
        '
        Me.dgvDatiDDT.AllowUserToOrderColumns = True
        Me.dgvDatiDDT.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.dgvDatiDDT.BackgroundColor = System.Drawing.Color.AliceBlue
        Me.dgvDatiDDT.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvDatiDDT.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgvDatiDDT.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvDatiDDT.ContextMenuStrip = Me.ContextMenuStrip1
        Me.dgvDatiDDT.Location = New System.Drawing.Point(7, 22)
        Me.dgvDatiDDT.Name = "dgvDatiDDT"
        Me.dgvDatiDDT.Size = New System.Drawing.Size(443, 253)
        Me.dgvDatiDDT.TabIndex = 33
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ApplicaATutteLeRigheSopraToolStripMenuItem, Me.ApplicaATutteLeRightSottoToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(226, 48)
        '
        'ApplicaATutteLeRigheSopraToolStripMenuItem
        '
        Me.ApplicaATutteLeRigheSopraToolStripMenuItem.Name = "ApplicaATutteLeRigheSopraToolStripMenuItem"
        Me.ApplicaATutteLeRigheSopraToolStripMenuItem.Size = New System.Drawing.Size(225, 22)
        Me.ApplicaATutteLeRigheSopraToolStripMenuItem.Text = "&Applica a tutte le righe sopra"
        '
        'ApplicaATutteLeRightSottoToolStripMenuItem
        '
        Me.ApplicaATutteLeRightSottoToolStripMenuItem.Name = "ApplicaATutteLeRightSottoToolStripMenuItem"
        Me.ApplicaATutteLeRightSottoToolStripMenuItem.Size = New System.Drawing.Size(225, 22)
        Me.ApplicaATutteLeRightSottoToolStripMenuItem.Text = "A&pplica a tutte le righe sotto"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(140, 20)
        Me.Label1.TabIndex = 69
        Me.Label1.Text = "Dati DDT (2.1.8)"
        '
        'partDatiDDT
        '
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.dgvDatiDDT)
        Me.Name = "partDatiDDT"
        Me.Size = New System.Drawing.Size(453, 280)
        CType(Me.dgvDatiDDT, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents dgvDatiDDT As DataGridView
    Friend WithEvents Label1 As Label
    Friend WithEvents ContextMenuStrip1 As ContextMenuStrip
    Friend WithEvents ApplicaATutteLeRigheSopraToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ApplicaATutteLeRightSottoToolStripMenuItem As ToolStripMenuItem
End Class
