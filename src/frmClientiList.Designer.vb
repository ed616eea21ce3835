<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmClientiList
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
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripSplitButton2 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.txtCerca = New System.Windows.Forms.ToolStripTextBox()
        Me.gdv = New System.Windows.Forms.DataGridView()
        Me.pnlgdv = New System.Windows.Forms.Panel()
        Me.ToolStrip1.SuspendLayout()
        CType(Me.gdv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlgdv.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSplitButton2, Me.ToolStripButton1, Me.ToolStripButton3, Me.ToolStripLabel1, Me.txtCerca})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(903, 31)
        Me.ToolStrip1.TabIndex = 0
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripSplitButton2
        '
        Me.ToolStripSplitButton2.Image = My.Resources.Resources.NewDocument_32x32
        Me.ToolStripSplitButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripSplitButton2.Name = "ToolStripSplitButton2"
        Me.ToolStripSplitButton2.Size = New System.Drawing.Size(180, 28)
        Me.ToolStripSplitButton2.Text = "&Nuovo Cliente/Fornitore"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(87, 28)
        Me.ToolStripButton1.Text = "M&odifica"
        '
        'ToolStripButton3
        '
        Me.ToolStripButton3.Image = My.Resources.Resources.action_Cancel_16xLG
        Me.ToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Size = New System.Drawing.Size(77, 28)
        Me.ToolStripButton3.Text = "&Elimina"
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(44, 28)
        Me.ToolStripLabel1.Text = "Cerca:"
        '
        'txtCerca
        '
        Me.txtCerca.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCerca.Name = "txtCerca"
        Me.txtCerca.Size = New System.Drawing.Size(200, 31)
        '
        'gdv
        '
        Me.gdv.AllowUserToAddRows = False
        Me.gdv.AllowUserToOrderColumns = True
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.AliceBlue
        Me.gdv.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.gdv.BackgroundColor = System.Drawing.Color.AliceBlue
        Me.gdv.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.gdv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.gdv.DefaultCellStyle = DataGridViewCellStyle2
        Me.gdv.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gdv.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.gdv.GridColor = System.Drawing.Color.Gainsboro
        Me.gdv.Location = New System.Drawing.Point(1, 1)
        Me.gdv.Name = "gdv"
        Me.gdv.RowHeadersWidth = 45
        Me.gdv.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gdv.Size = New System.Drawing.Size(884, 467)
        Me.gdv.TabIndex = 32
        '
        'pnlgdv
        '
        Me.pnlgdv.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlgdv.BackColor = System.Drawing.Color.Gainsboro
        Me.pnlgdv.Controls.Add(Me.gdv)
        Me.pnlgdv.Location = New System.Drawing.Point(6, 33)
        Me.pnlgdv.Margin = New System.Windows.Forms.Padding(2)
        Me.pnlgdv.Name = "pnlgdv"
        Me.pnlgdv.Padding = New System.Windows.Forms.Padding(1)
        Me.pnlgdv.Size = New System.Drawing.Size(886, 469)
        Me.pnlgdv.TabIndex = 33
        '
        'frmClientiList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(903, 511)
        Me.Controls.Add(Me.pnlgdv)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Name = "frmClientiList"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Gestione Clienti e Fornitori"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        CType(Me.gdv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlgdv.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents ToolStrip1 As ToolStrip
    Friend WithEvents gdv As DataGridView
    Friend WithEvents ToolStripButton1 As ToolStripButton
    Friend WithEvents ToolStripSplitButton2 As ToolStripButton
    Friend WithEvents ToolStripButton3 As ToolStripButton
    Friend WithEvents pnlgdv As Panel
    Friend WithEvents ToolStripLabel1 As ToolStripLabel
    Friend WithEvents txtCerca As ToolStripTextBox
End Class
