<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class statistichenew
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
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim ChartArea1 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend1 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series1 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim ChartArea2 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend2 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series2 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim ChartArea3 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend3 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series3 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.Panoramica = New System.Windows.Forms.TabPage()
        Me.pnlcont = New System.Windows.Forms.Panel()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel4 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.lbltotdarin = New System.Windows.Forms.Label()
        Me.pnlcont3 = New System.Windows.Forms.Panel()
        Me.dgDaRinnovare = New System.Windows.Forms.DataGridView()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CMSVisualizza = New System.Windows.Forms.ToolStripMenuItem()
        Me.CMSCrea = New System.Windows.Forms.ToolStripMenuItem()
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.lbltotdapag = New System.Windows.Forms.Label()
        Me.pnlcont1 = New System.Windows.Forms.Panel()
        Me.dgDaPagare = New System.Windows.Forms.DataGridView()
        Me.chrtiva = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.pieeu = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.chEntrateUscite = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lbltotdainc = New System.Windows.Forms.Label()
        Me.pnlcont2 = New System.Windows.Forms.Panel()
        Me.dgDaIncassare = New System.Windows.Forms.DataGridView()
        Me.pnlIva = New System.Windows.Forms.Panel()
        Me.lbliva = New System.Windows.Forms.Label()
        Me.ddiva = New DallaNix.customcombobox()
        Me.TableLayoutPanel9 = New System.Windows.Forms.TableLayoutPanel()
        Me.lblTotSpe = New System.Windows.Forms.Label()
        Me.lblTotFatt = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Uscite = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel5 = New System.Windows.Forms.TableLayoutPanel()
        Me.dgDettUscite = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TableLayoutPanel7 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.lblTotUscite = New System.Windows.Forms.Label()
        Me.dgUscite = New System.Windows.Forms.DataGridView()
        Me.id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.id_au = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Categoria = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Entrate = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel6 = New System.Windows.Forms.TableLayoutPanel()
        Me.dgDettEntrate = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TableLayoutPanel8 = New System.Windows.Forms.TableLayoutPanel()
        Me.dgEntrate = New System.Windows.Forms.DataGridView()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lbltotentrate = New System.Windows.Forms.Label()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TabControl1.SuspendLayout()
        Me.Panoramica.SuspendLayout()
        Me.pnlcont.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TableLayoutPanel4.SuspendLayout()
        Me.pnlcont3.SuspendLayout()
        CType(Me.dgDaRinnovare, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.pnlcont1.SuspendLayout()
        CType(Me.dgDaPagare, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chrtiva, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pieeu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chEntrateUscite, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.pnlcont2.SuspendLayout()
        CType(Me.dgDaIncassare, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlIva.SuspendLayout()
        Me.TableLayoutPanel9.SuspendLayout()
        Me.Uscite.SuspendLayout()
        Me.TableLayoutPanel5.SuspendLayout()
        CType(Me.dgDettUscite, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel7.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.dgUscite, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Entrate.SuspendLayout()
        Me.TableLayoutPanel6.SuspendLayout()
        CType(Me.dgDettEntrate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel8.SuspendLayout()
        CType(Me.dgEntrate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.Panoramica)
        Me.TabControl1.Controls.Add(Me.Uscite)
        Me.TabControl1.Controls.Add(Me.Entrate)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.Padding = New System.Drawing.Point(12, 6)
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1166, 652)
        Me.TabControl1.TabIndex = 15
        '
        'Panoramica
        '
        Me.Panoramica.Controls.Add(Me.pnlcont)
        Me.Panoramica.Location = New System.Drawing.Point(4, 30)
        Me.Panoramica.Name = "Panoramica"
        Me.Panoramica.Padding = New System.Windows.Forms.Padding(3)
        Me.Panoramica.Size = New System.Drawing.Size(1158, 618)
        Me.Panoramica.TabIndex = 0
        Me.Panoramica.Text = "Panoramica"
        Me.Panoramica.UseVisualStyleBackColor = True
        '
        'pnlcont
        '
        Me.pnlcont.BackColor = System.Drawing.Color.Gainsboro
        Me.pnlcont.Controls.Add(Me.TableLayoutPanel1)
        Me.pnlcont.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlcont.Location = New System.Drawing.Point(3, 3)
        Me.pnlcont.Name = "pnlcont"
        Me.pnlcont.Padding = New System.Windows.Forms.Padding(1)
        Me.pnlcont.Size = New System.Drawing.Size(1152, 612)
        Me.pnlcont.TabIndex = 1
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.BackColor = System.Drawing.Color.White
        Me.TableLayoutPanel1.ColumnCount = 3
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33332!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33334!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33334!))
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel4, 2, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel3, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.chrtiva, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.pieeu, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.chEntrateUscite, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel2, 1, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.pnlIva, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel9, 2, 2)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(1, 1)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(2)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 4
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.44481!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.44481!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.11037!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(1150, 610)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'TableLayoutPanel4
        '
        Me.TableLayoutPanel4.ColumnCount = 2
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel4.Controls.Add(Me.Label12, 0, 2)
        Me.TableLayoutPanel4.Controls.Add(Me.Label13, 0, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.lbltotdarin, 1, 2)
        Me.TableLayoutPanel4.Controls.Add(Me.pnlcont3, 0, 1)
        Me.TableLayoutPanel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel4.Location = New System.Drawing.Point(769, 419)
        Me.TableLayoutPanel4.Name = "TableLayoutPanel4"
        Me.TableLayoutPanel4.RowCount = 3
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel4.Size = New System.Drawing.Size(378, 188)
        Me.TableLayoutPanel4.TabIndex = 12
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(3, 168)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(41, 15)
        Me.Label12.TabIndex = 36
        Me.Label12.Text = "Totale"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(3, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(85, 13)
        Me.Label13.TabIndex = 34
        Me.Label13.Text = "Da Rinnovare"
        '
        'lbltotdarin
        '
        Me.lbltotdarin.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbltotdarin.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbltotdarin.Location = New System.Drawing.Point(192, 168)
        Me.lbltotdarin.Name = "lbltotdarin"
        Me.lbltotdarin.Size = New System.Drawing.Size(183, 20)
        Me.lbltotdarin.TabIndex = 35
        Me.lbltotdarin.Text = "€ 0,00"
        Me.lbltotdarin.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'pnlcont3
        '
        Me.pnlcont3.BackColor = System.Drawing.Color.Gainsboro
        Me.TableLayoutPanel4.SetColumnSpan(Me.pnlcont3, 2)
        Me.pnlcont3.Controls.Add(Me.dgDaRinnovare)
        Me.pnlcont3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlcont3.Location = New System.Drawing.Point(3, 23)
        Me.pnlcont3.Name = "pnlcont3"
        Me.pnlcont3.Padding = New System.Windows.Forms.Padding(1)
        Me.pnlcont3.Size = New System.Drawing.Size(372, 142)
        Me.pnlcont3.TabIndex = 37
        '
        'dgDaRinnovare
        '
        Me.dgDaRinnovare.AllowUserToAddRows = False
        Me.dgDaRinnovare.AllowUserToOrderColumns = True
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.AliceBlue
        Me.dgDaRinnovare.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgDaRinnovare.BackgroundColor = System.Drawing.Color.AliceBlue
        Me.dgDaRinnovare.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgDaRinnovare.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgDaRinnovare.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgDaRinnovare.ContextMenuStrip = Me.ContextMenuStrip1
        Me.dgDaRinnovare.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgDaRinnovare.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgDaRinnovare.GridColor = System.Drawing.Color.Gainsboro
        Me.dgDaRinnovare.Location = New System.Drawing.Point(1, 1)
        Me.dgDaRinnovare.Name = "dgDaRinnovare"
        Me.dgDaRinnovare.RowHeadersVisible = False
        Me.dgDaRinnovare.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgDaRinnovare.Size = New System.Drawing.Size(370, 140)
        Me.dgDaRinnovare.TabIndex = 33
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CMSVisualizza, Me.CMSCrea})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(139, 48)
        '
        'CMSVisualizza
        '
        Me.CMSVisualizza.Name = "CMSVisualizza"
        Me.CMSVisualizza.Size = New System.Drawing.Size(138, 22)
        Me.CMSVisualizza.Text = "&Visualizza"
        '
        'CMSCrea
        '
        Me.CMSCrea.Name = "CMSCrea"
        Me.CMSCrea.Size = New System.Drawing.Size(138, 22)
        Me.CMSCrea.Text = "&Crea Fattura"
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.ColumnCount = 2
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel3.Controls.Add(Me.Label9, 0, 2)
        Me.TableLayoutPanel3.Controls.Add(Me.Label10, 0, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.lbltotdapag, 1, 2)
        Me.TableLayoutPanel3.Controls.Add(Me.pnlcont1, 0, 1)
        Me.TableLayoutPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(3, 419)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 3
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(377, 188)
        Me.TableLayoutPanel3.TabIndex = 11
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(3, 168)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(41, 15)
        Me.Label9.TabIndex = 36
        Me.Label9.Text = "Totale"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(3, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(67, 13)
        Me.Label10.TabIndex = 34
        Me.Label10.Text = "Da Pagare"
        '
        'lbltotdapag
        '
        Me.lbltotdapag.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbltotdapag.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbltotdapag.Location = New System.Drawing.Point(191, 168)
        Me.lbltotdapag.Name = "lbltotdapag"
        Me.lbltotdapag.Size = New System.Drawing.Size(183, 20)
        Me.lbltotdapag.TabIndex = 35
        Me.lbltotdapag.Text = "€ 0,00"
        Me.lbltotdapag.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'pnlcont1
        '
        Me.pnlcont1.BackColor = System.Drawing.Color.Gainsboro
        Me.TableLayoutPanel3.SetColumnSpan(Me.pnlcont1, 2)
        Me.pnlcont1.Controls.Add(Me.dgDaPagare)
        Me.pnlcont1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlcont1.Location = New System.Drawing.Point(3, 23)
        Me.pnlcont1.Name = "pnlcont1"
        Me.pnlcont1.Padding = New System.Windows.Forms.Padding(1)
        Me.pnlcont1.Size = New System.Drawing.Size(371, 142)
        Me.pnlcont1.TabIndex = 37
        '
        'dgDaPagare
        '
        Me.dgDaPagare.AllowUserToAddRows = False
        Me.dgDaPagare.AllowUserToOrderColumns = True
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.AliceBlue
        Me.dgDaPagare.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle3
        Me.dgDaPagare.BackgroundColor = System.Drawing.Color.AliceBlue
        Me.dgDaPagare.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgDaPagare.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.dgDaPagare.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgDaPagare.ContextMenuStrip = Me.ContextMenuStrip1
        Me.dgDaPagare.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgDaPagare.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgDaPagare.GridColor = System.Drawing.Color.Gainsboro
        Me.dgDaPagare.Location = New System.Drawing.Point(1, 1)
        Me.dgDaPagare.Name = "dgDaPagare"
        Me.dgDaPagare.RowHeadersVisible = False
        Me.dgDaPagare.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgDaPagare.Size = New System.Drawing.Size(369, 140)
        Me.dgDaPagare.TabIndex = 33
        '
        'chrtiva
        '
        ChartArea1.AxisX.LineColor = System.Drawing.Color.Silver
        ChartArea1.AxisX.MajorGrid.LineColor = System.Drawing.Color.Gainsboro
        ChartArea1.AxisX.MajorTickMark.LineColor = System.Drawing.Color.Silver
        ChartArea1.AxisX.MinorGrid.LineColor = System.Drawing.Color.Silver
        ChartArea1.AxisY.LineColor = System.Drawing.Color.Silver
        ChartArea1.AxisY.MajorGrid.LineColor = System.Drawing.Color.Gainsboro
        ChartArea1.AxisY.MajorTickMark.LineColor = System.Drawing.Color.Silver
        ChartArea1.AxisY.MinorGrid.LineColor = System.Drawing.Color.Silver
        ChartArea1.Name = "ChartArea1"
        Me.chrtiva.ChartAreas.Add(ChartArea1)
        Me.TableLayoutPanel1.SetColumnSpan(Me.chrtiva, 2)
        Me.chrtiva.Dock = System.Windows.Forms.DockStyle.Fill
        Legend1.Name = "Legend1"
        Me.chrtiva.Legends.Add(Legend1)
        Me.chrtiva.Location = New System.Drawing.Point(3, 226)
        Me.chrtiva.Name = "chrtiva"
        Me.chrtiva.Palette = System.Windows.Forms.DataVisualization.Charting.ChartColorPalette.Pastel
        Series1.ChartArea = "ChartArea1"
        Series1.Legend = "Legend1"
        Series1.Name = "Series1"
        Me.chrtiva.Series.Add(Series1)
        Me.chrtiva.Size = New System.Drawing.Size(760, 187)
        Me.chrtiva.TabIndex = 3
        Me.chrtiva.Text = "Chart1"
        '
        'pieeu
        '
        ChartArea2.AxisX.LineColor = System.Drawing.Color.Silver
        ChartArea2.AxisX.MajorGrid.LineColor = System.Drawing.Color.Gainsboro
        ChartArea2.AxisX.MajorTickMark.LineColor = System.Drawing.Color.Silver
        ChartArea2.AxisX.MinorGrid.LineColor = System.Drawing.Color.Silver
        ChartArea2.AxisY.LineColor = System.Drawing.Color.Silver
        ChartArea2.AxisY.MajorGrid.LineColor = System.Drawing.Color.Gainsboro
        ChartArea2.AxisY.MajorTickMark.LineColor = System.Drawing.Color.Silver
        ChartArea2.AxisY.MinorGrid.LineColor = System.Drawing.Color.Silver
        ChartArea2.Name = "ChartArea1"
        Me.pieeu.ChartAreas.Add(ChartArea2)
        Me.pieeu.Dock = System.Windows.Forms.DockStyle.Fill
        Legend2.Name = "Legend1"
        Me.pieeu.Legends.Add(Legend2)
        Me.pieeu.Location = New System.Drawing.Point(769, 3)
        Me.pieeu.Name = "pieeu"
        Me.pieeu.Palette = System.Windows.Forms.DataVisualization.Charting.ChartColorPalette.Pastel
        Series2.ChartArea = "ChartArea1"
        Series2.Legend = "Legend1"
        Series2.Name = "Series1"
        Me.pieeu.Series.Add(Series2)
        Me.pieeu.Size = New System.Drawing.Size(378, 187)
        Me.pieeu.TabIndex = 2
        Me.pieeu.Text = "Chart1"
        '
        'chEntrateUscite
        '
        ChartArea3.AxisX.LineColor = System.Drawing.Color.Silver
        ChartArea3.AxisX.MajorGrid.LineColor = System.Drawing.Color.Gainsboro
        ChartArea3.AxisX.MajorTickMark.LineColor = System.Drawing.Color.Silver
        ChartArea3.AxisX.MinorGrid.LineColor = System.Drawing.Color.Silver
        ChartArea3.AxisY.LineColor = System.Drawing.Color.Silver
        ChartArea3.AxisY.MajorGrid.LineColor = System.Drawing.Color.Gainsboro
        ChartArea3.AxisY.MajorTickMark.LineColor = System.Drawing.Color.Silver
        ChartArea3.AxisY.MinorGrid.LineColor = System.Drawing.Color.Silver
        ChartArea3.Name = "ChartArea1"
        Me.chEntrateUscite.ChartAreas.Add(ChartArea3)
        Me.TableLayoutPanel1.SetColumnSpan(Me.chEntrateUscite, 2)
        Me.chEntrateUscite.Dock = System.Windows.Forms.DockStyle.Fill
        Legend3.Name = "Legend1"
        Me.chEntrateUscite.Legends.Add(Legend3)
        Me.chEntrateUscite.Location = New System.Drawing.Point(3, 3)
        Me.chEntrateUscite.Name = "chEntrateUscite"
        Me.chEntrateUscite.Palette = System.Windows.Forms.DataVisualization.Charting.ChartColorPalette.Pastel
        Series3.ChartArea = "ChartArea1"
        Series3.Legend = "Legend1"
        Series3.Name = "Series1"
        Me.chEntrateUscite.Series.Add(Series3)
        Me.chEntrateUscite.Size = New System.Drawing.Size(760, 187)
        Me.chEntrateUscite.TabIndex = 1
        Me.chEntrateUscite.Text = "Chart1"
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 2
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.Label8, 0, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.Label4, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.lbltotdainc, 1, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.pnlcont2, 0, 1)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(386, 419)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 3
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(377, 188)
        Me.TableLayoutPanel2.TabIndex = 10
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(3, 168)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(41, 15)
        Me.Label8.TabIndex = 36
        Me.Label8.Text = "Totale"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(3, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(82, 13)
        Me.Label4.TabIndex = 34
        Me.Label4.Text = "Da Incassare"
        '
        'lbltotdainc
        '
        Me.lbltotdainc.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbltotdainc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbltotdainc.Location = New System.Drawing.Point(191, 168)
        Me.lbltotdainc.Name = "lbltotdainc"
        Me.lbltotdainc.Size = New System.Drawing.Size(183, 20)
        Me.lbltotdainc.TabIndex = 35
        Me.lbltotdainc.Text = "€ 0,00"
        Me.lbltotdainc.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'pnlcont2
        '
        Me.pnlcont2.BackColor = System.Drawing.Color.Gainsboro
        Me.TableLayoutPanel2.SetColumnSpan(Me.pnlcont2, 2)
        Me.pnlcont2.Controls.Add(Me.dgDaIncassare)
        Me.pnlcont2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlcont2.Location = New System.Drawing.Point(3, 23)
        Me.pnlcont2.Name = "pnlcont2"
        Me.pnlcont2.Padding = New System.Windows.Forms.Padding(1)
        Me.pnlcont2.Size = New System.Drawing.Size(371, 142)
        Me.pnlcont2.TabIndex = 37
        '
        'dgDaIncassare
        '
        Me.dgDaIncassare.AllowUserToAddRows = False
        Me.dgDaIncassare.AllowUserToOrderColumns = True
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.AliceBlue
        Me.dgDaIncassare.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle5
        Me.dgDaIncassare.BackgroundColor = System.Drawing.Color.AliceBlue
        Me.dgDaIncassare.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgDaIncassare.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.dgDaIncassare.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgDaIncassare.ContextMenuStrip = Me.ContextMenuStrip1
        Me.dgDaIncassare.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgDaIncassare.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgDaIncassare.GridColor = System.Drawing.Color.Gainsboro
        Me.dgDaIncassare.Location = New System.Drawing.Point(1, 1)
        Me.dgDaIncassare.Name = "dgDaIncassare"
        Me.dgDaIncassare.RowHeadersVisible = False
        Me.dgDaIncassare.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgDaIncassare.Size = New System.Drawing.Size(369, 140)
        Me.dgDaIncassare.TabIndex = 33
        '
        'pnlIva
        '
        Me.pnlIva.Controls.Add(Me.lbliva)
        Me.pnlIva.Controls.Add(Me.ddiva)
        Me.pnlIva.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlIva.Location = New System.Drawing.Point(3, 196)
        Me.pnlIva.Name = "pnlIva"
        Me.pnlIva.Size = New System.Drawing.Size(377, 24)
        Me.pnlIva.TabIndex = 13
        '
        'lbliva
        '
        Me.lbliva.AutoSize = True
        Me.lbliva.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbliva.Location = New System.Drawing.Point(41, 6)
        Me.lbliva.Name = "lbliva"
        Me.lbliva.Size = New System.Drawing.Size(29, 13)
        Me.lbliva.TabIndex = 36
        Me.lbliva.Text = "Iva:"
        '
        'ddiva
        '
        Me.ddiva.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.ddiva.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddiva.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ddiva.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.ddiva.FormattingEnabled = True
        Me.ddiva.Items.AddRange(New Object() {"Mensile", "Trimestrale"})
        Me.ddiva.Location = New System.Drawing.Point(76, 0)
        Me.ddiva.Name = "ddiva"
        Me.ddiva.Size = New System.Drawing.Size(147, 23)
        Me.ddiva.TabIndex = 35
        '
        'TableLayoutPanel9
        '
        Me.TableLayoutPanel9.ColumnCount = 2
        Me.TableLayoutPanel9.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel9.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel9.Controls.Add(Me.lblTotSpe, 1, 2)
        Me.TableLayoutPanel9.Controls.Add(Me.lblTotFatt, 1, 1)
        Me.TableLayoutPanel9.Controls.Add(Me.Label1, 0, 1)
        Me.TableLayoutPanel9.Controls.Add(Me.Label3, 0, 2)
        Me.TableLayoutPanel9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel9.Location = New System.Drawing.Point(769, 226)
        Me.TableLayoutPanel9.Name = "TableLayoutPanel9"
        Me.TableLayoutPanel9.RowCount = 6
        Me.TableLayoutPanel9.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel9.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel9.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel9.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel9.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel9.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel9.Size = New System.Drawing.Size(378, 187)
        Me.TableLayoutPanel9.TabIndex = 14
        '
        'lblTotSpe
        '
        Me.lblTotSpe.AutoSize = True
        Me.lblTotSpe.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotSpe.Location = New System.Drawing.Point(192, 40)
        Me.lblTotSpe.Name = "lblTotSpe"
        Me.lblTotSpe.Size = New System.Drawing.Size(35, 15)
        Me.lblTotSpe.TabIndex = 4
        Me.lblTotSpe.Text = "0,00"
        '
        'lblTotFatt
        '
        Me.lblTotFatt.AutoSize = True
        Me.lblTotFatt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotFatt.Location = New System.Drawing.Point(192, 20)
        Me.lblTotFatt.Name = "lblTotFatt"
        Me.lblTotFatt.Size = New System.Drawing.Size(35, 15)
        Me.lblTotFatt.TabIndex = 3
        Me.lblTotFatt.Text = "0,00"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(3, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(95, 15)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Totale Fatturato:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(3, 40)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(82, 15)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Totale Spese:"
        '
        'Uscite
        '
        Me.Uscite.Controls.Add(Me.TableLayoutPanel5)
        Me.Uscite.Location = New System.Drawing.Point(4, 30)
        Me.Uscite.Name = "Uscite"
        Me.Uscite.Padding = New System.Windows.Forms.Padding(3)
        Me.Uscite.Size = New System.Drawing.Size(1158, 618)
        Me.Uscite.TabIndex = 1
        Me.Uscite.Text = "Uscite"
        Me.Uscite.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel5
        '
        Me.TableLayoutPanel5.ColumnCount = 2
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel5.Controls.Add(Me.dgDettUscite, 1, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.TableLayoutPanel7, 0, 0)
        Me.TableLayoutPanel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel5.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel5.Name = "TableLayoutPanel5"
        Me.TableLayoutPanel5.RowCount = 1
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 612.0!))
        Me.TableLayoutPanel5.Size = New System.Drawing.Size(1152, 612)
        Me.TableLayoutPanel5.TabIndex = 0
        '
        'dgDettUscite
        '
        Me.dgDettUscite.AllowUserToAddRows = False
        Me.dgDettUscite.AllowUserToOrderColumns = True
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.AliceBlue
        Me.dgDettUscite.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle7
        Me.dgDettUscite.BackgroundColor = System.Drawing.Color.AliceBlue
        Me.dgDettUscite.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgDettUscite.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.dgDettUscite.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgDettUscite.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn5, Me.DataGridViewTextBoxColumn6})
        Me.dgDettUscite.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgDettUscite.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgDettUscite.GridColor = System.Drawing.Color.Gainsboro
        Me.dgDettUscite.Location = New System.Drawing.Point(579, 3)
        Me.dgDettUscite.Name = "dgDettUscite"
        Me.dgDettUscite.RowHeadersVisible = False
        Me.dgDettUscite.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgDettUscite.Size = New System.Drawing.Size(570, 606)
        Me.dgDettUscite.TabIndex = 40
        Me.dgDettUscite.VirtualMode = True
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "id_cliente"
        Me.DataGridViewTextBoxColumn3.HeaderText = "id"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Visible = False
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.DataPropertyName = "Categoria"
        Me.DataGridViewTextBoxColumn4.HeaderText = "Categoria"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn5.DataPropertyName = "Articolo"
        Me.DataGridViewTextBoxColumn5.FillWeight = 70.0!
        Me.DataGridViewTextBoxColumn5.HeaderText = "Articolo/Servizio"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn6.DataPropertyName = "Importo"
        DataGridViewCellStyle9.Format = "C2"
        DataGridViewCellStyle9.NullValue = Nothing
        Me.DataGridViewTextBoxColumn6.DefaultCellStyle = DataGridViewCellStyle9
        Me.DataGridViewTextBoxColumn6.FillWeight = 30.0!
        Me.DataGridViewTextBoxColumn6.HeaderText = "Importo"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        '
        'TableLayoutPanel7
        '
        Me.TableLayoutPanel7.ColumnCount = 1
        Me.TableLayoutPanel7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel7.Controls.Add(Me.Panel1, 0, 1)
        Me.TableLayoutPanel7.Controls.Add(Me.dgUscite, 0, 0)
        Me.TableLayoutPanel7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel7.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel7.Name = "TableLayoutPanel7"
        Me.TableLayoutPanel7.RowCount = 2
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel7.Size = New System.Drawing.Size(570, 606)
        Me.TableLayoutPanel7.TabIndex = 38
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.lblTotUscite)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(3, 579)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(564, 24)
        Me.Panel1.TabIndex = 40
        '
        'Label7
        '
        Me.Label7.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(0, 4)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(95, 15)
        Me.Label7.TabIndex = 1
        Me.Label7.Text = "Totale Uscite:"
        '
        'lblTotUscite
        '
        Me.lblTotUscite.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTotUscite.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotUscite.Location = New System.Drawing.Point(101, 3)
        Me.lblTotUscite.Name = "lblTotUscite"
        Me.lblTotUscite.Size = New System.Drawing.Size(459, 18)
        Me.lblTotUscite.TabIndex = 0
        Me.lblTotUscite.Text = "-"
        Me.lblTotUscite.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dgUscite
        '
        Me.dgUscite.AllowUserToAddRows = False
        Me.dgUscite.AllowUserToOrderColumns = True
        DataGridViewCellStyle10.BackColor = System.Drawing.Color.AliceBlue
        Me.dgUscite.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle10
        Me.dgUscite.BackgroundColor = System.Drawing.Color.AliceBlue
        Me.dgUscite.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle11.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle11.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgUscite.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle11
        Me.dgUscite.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgUscite.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.id, Me.id_au, Me.Categoria, Me.Column1, Me.Column2})
        Me.dgUscite.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgUscite.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgUscite.GridColor = System.Drawing.Color.Gainsboro
        Me.dgUscite.Location = New System.Drawing.Point(3, 3)
        Me.dgUscite.Name = "dgUscite"
        Me.dgUscite.RowHeadersVisible = False
        Me.dgUscite.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgUscite.Size = New System.Drawing.Size(564, 570)
        Me.dgUscite.TabIndex = 39
        Me.dgUscite.VirtualMode = True
        '
        'id
        '
        Me.id.DataPropertyName = "id_cliente"
        Me.id.HeaderText = "id"
        Me.id.Name = "id"
        Me.id.ReadOnly = True
        Me.id.Visible = False
        '
        'id_au
        '
        Me.id_au.DataPropertyName = "id_au"
        Me.id_au.HeaderText = "id_au"
        Me.id_au.Name = "id_au"
        Me.id_au.ReadOnly = True
        Me.id_au.Visible = False
        '
        'Categoria
        '
        Me.Categoria.DataPropertyName = "Categoria"
        Me.Categoria.HeaderText = "Categoria"
        Me.Categoria.Name = "Categoria"
        '
        'Column1
        '
        Me.Column1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Column1.DataPropertyName = "Fornitore"
        Me.Column1.FillWeight = 70.0!
        Me.Column1.HeaderText = "Fornitore"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        '
        'Column2
        '
        Me.Column2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Column2.DataPropertyName = "Importo"
        DataGridViewCellStyle12.Format = "C2"
        DataGridViewCellStyle12.NullValue = Nothing
        Me.Column2.DefaultCellStyle = DataGridViewCellStyle12
        Me.Column2.FillWeight = 30.0!
        Me.Column2.HeaderText = "Importo"
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        '
        'Entrate
        '
        Me.Entrate.Controls.Add(Me.TableLayoutPanel6)
        Me.Entrate.Location = New System.Drawing.Point(4, 30)
        Me.Entrate.Name = "Entrate"
        Me.Entrate.Size = New System.Drawing.Size(1158, 618)
        Me.Entrate.TabIndex = 2
        Me.Entrate.Text = "Entrate"
        Me.Entrate.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel6
        '
        Me.TableLayoutPanel6.ColumnCount = 2
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel6.Controls.Add(Me.dgDettEntrate, 1, 0)
        Me.TableLayoutPanel6.Controls.Add(Me.TableLayoutPanel8, 0, 0)
        Me.TableLayoutPanel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel6.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel6.Name = "TableLayoutPanel6"
        Me.TableLayoutPanel6.RowCount = 1
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 618.0!))
        Me.TableLayoutPanel6.Size = New System.Drawing.Size(1158, 618)
        Me.TableLayoutPanel6.TabIndex = 1
        '
        'dgDettEntrate
        '
        Me.dgDettEntrate.AllowUserToAddRows = False
        Me.dgDettEntrate.AllowUserToOrderColumns = True
        DataGridViewCellStyle13.BackColor = System.Drawing.Color.AliceBlue
        Me.dgDettEntrate.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle13
        Me.dgDettEntrate.BackgroundColor = System.Drawing.Color.AliceBlue
        Me.dgDettEntrate.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle14.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle14.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgDettEntrate.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle14
        Me.dgDettEntrate.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgDettEntrate.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn10, Me.DataGridViewTextBoxColumn11, Me.DataGridViewTextBoxColumn12, Me.DataGridViewTextBoxColumn13})
        Me.dgDettEntrate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgDettEntrate.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgDettEntrate.GridColor = System.Drawing.Color.Gainsboro
        Me.dgDettEntrate.Location = New System.Drawing.Point(582, 3)
        Me.dgDettEntrate.Name = "dgDettEntrate"
        Me.dgDettEntrate.RowHeadersVisible = False
        Me.dgDettEntrate.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgDettEntrate.Size = New System.Drawing.Size(573, 612)
        Me.dgDettEntrate.TabIndex = 41
        Me.dgDettEntrate.VirtualMode = True
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.DataPropertyName = "id_cliente"
        Me.DataGridViewTextBoxColumn10.HeaderText = "id"
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.ReadOnly = True
        Me.DataGridViewTextBoxColumn10.Visible = False
        '
        'DataGridViewTextBoxColumn11
        '
        Me.DataGridViewTextBoxColumn11.DataPropertyName = "Categoria"
        Me.DataGridViewTextBoxColumn11.HeaderText = "Categoria"
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        '
        'DataGridViewTextBoxColumn12
        '
        Me.DataGridViewTextBoxColumn12.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn12.DataPropertyName = "Articolo"
        Me.DataGridViewTextBoxColumn12.FillWeight = 70.0!
        Me.DataGridViewTextBoxColumn12.HeaderText = "Articolo/Servizio"
        Me.DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
        Me.DataGridViewTextBoxColumn12.ReadOnly = True
        '
        'DataGridViewTextBoxColumn13
        '
        Me.DataGridViewTextBoxColumn13.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn13.DataPropertyName = "Importo"
        DataGridViewCellStyle15.Format = "C2"
        DataGridViewCellStyle15.NullValue = Nothing
        Me.DataGridViewTextBoxColumn13.DefaultCellStyle = DataGridViewCellStyle15
        Me.DataGridViewTextBoxColumn13.FillWeight = 30.0!
        Me.DataGridViewTextBoxColumn13.HeaderText = "Importo"
        Me.DataGridViewTextBoxColumn13.Name = "DataGridViewTextBoxColumn13"
        Me.DataGridViewTextBoxColumn13.ReadOnly = True
        '
        'TableLayoutPanel8
        '
        Me.TableLayoutPanel8.ColumnCount = 1
        Me.TableLayoutPanel8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel8.Controls.Add(Me.dgEntrate, 0, 0)
        Me.TableLayoutPanel8.Controls.Add(Me.Panel2, 0, 1)
        Me.TableLayoutPanel8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel8.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel8.Name = "TableLayoutPanel8"
        Me.TableLayoutPanel8.RowCount = 2
        Me.TableLayoutPanel8.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel8.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel8.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel8.Size = New System.Drawing.Size(573, 612)
        Me.TableLayoutPanel8.TabIndex = 38
        '
        'dgEntrate
        '
        Me.dgEntrate.AllowUserToAddRows = False
        Me.dgEntrate.AllowUserToOrderColumns = True
        DataGridViewCellStyle16.BackColor = System.Drawing.Color.AliceBlue
        Me.dgEntrate.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle16
        Me.dgEntrate.BackgroundColor = System.Drawing.Color.AliceBlue
        Me.dgEntrate.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle17.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle17.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle17.SelectionBackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle17.SelectionForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle17.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgEntrate.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle17
        Me.dgEntrate.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgEntrate.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn7, Me.DataGridViewTextBoxColumn8, Me.DataGridViewTextBoxColumn9})
        Me.dgEntrate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgEntrate.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgEntrate.GridColor = System.Drawing.Color.Gainsboro
        Me.dgEntrate.Location = New System.Drawing.Point(3, 3)
        Me.dgEntrate.Name = "dgEntrate"
        Me.dgEntrate.RowHeadersVisible = False
        Me.dgEntrate.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgEntrate.Size = New System.Drawing.Size(567, 576)
        Me.dgEntrate.TabIndex = 41
        Me.dgEntrate.VirtualMode = True
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.lbltotentrate)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(3, 585)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(567, 24)
        Me.Panel2.TabIndex = 40
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(0, 4)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(101, 15)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Totale Entrate:"
        '
        'lbltotentrate
        '
        Me.lbltotentrate.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbltotentrate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbltotentrate.Location = New System.Drawing.Point(101, 3)
        Me.lbltotentrate.Name = "lbltotentrate"
        Me.lbltotentrate.Size = New System.Drawing.Size(463, 18)
        Me.lbltotentrate.TabIndex = 0
        Me.lbltotentrate.Text = "-"
        Me.lbltotentrate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "id_cliente"
        Me.DataGridViewTextBoxColumn1.HeaderText = "id"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Visible = False
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "id_au"
        Me.DataGridViewTextBoxColumn2.HeaderText = "id_au"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Visible = False
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.DataPropertyName = "Categoria"
        Me.DataGridViewTextBoxColumn7.HeaderText = "Categoria"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn8.DataPropertyName = "Cliente"
        Me.DataGridViewTextBoxColumn8.FillWeight = 70.0!
        Me.DataGridViewTextBoxColumn8.HeaderText = "Cliente"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.ReadOnly = True
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn9.DataPropertyName = "Importo"
        DataGridViewCellStyle18.Format = "C2"
        DataGridViewCellStyle18.NullValue = Nothing
        Me.DataGridViewTextBoxColumn9.DefaultCellStyle = DataGridViewCellStyle18
        Me.DataGridViewTextBoxColumn9.FillWeight = 30.0!
        Me.DataGridViewTextBoxColumn9.HeaderText = "Importo"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.ReadOnly = True
        '
        'statistichenew
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.TabControl1)
        Me.Name = "statistichenew"
        Me.Size = New System.Drawing.Size(1166, 652)
        Me.TabControl1.ResumeLayout(False)
        Me.Panoramica.ResumeLayout(False)
        Me.pnlcont.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel4.ResumeLayout(False)
        Me.TableLayoutPanel4.PerformLayout()
        Me.pnlcont3.ResumeLayout(False)
        CType(Me.dgDaRinnovare, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.TableLayoutPanel3.PerformLayout()
        Me.pnlcont1.ResumeLayout(False)
        CType(Me.dgDaPagare, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chrtiva, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pieeu, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chEntrateUscite, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.pnlcont2.ResumeLayout(False)
        CType(Me.dgDaIncassare, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlIva.ResumeLayout(False)
        Me.pnlIva.PerformLayout()
        Me.TableLayoutPanel9.ResumeLayout(False)
        Me.TableLayoutPanel9.PerformLayout()
        Me.Uscite.ResumeLayout(False)
        Me.TableLayoutPanel5.ResumeLayout(False)
        CType(Me.dgDettUscite, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel7.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.dgUscite, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Entrate.ResumeLayout(False)
        Me.TableLayoutPanel6.ResumeLayout(False)
        CType(Me.dgDettEntrate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel8.ResumeLayout(False)
        CType(Me.dgEntrate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents Panoramica As System.Windows.Forms.TabPage
    Friend WithEvents pnlcont As System.Windows.Forms.Panel
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel4 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents lbltotdarin As System.Windows.Forms.Label
    Friend WithEvents pnlcont3 As System.Windows.Forms.Panel
    Friend WithEvents dgDaRinnovare As System.Windows.Forms.DataGridView
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents lbltotdapag As System.Windows.Forms.Label
    Friend WithEvents pnlcont1 As System.Windows.Forms.Panel
    Friend WithEvents dgDaPagare As System.Windows.Forms.DataGridView
    Friend WithEvents chrtiva As System.Windows.Forms.DataVisualization.Charting.Chart
    Friend WithEvents pieeu As System.Windows.Forms.DataVisualization.Charting.Chart
    Friend WithEvents chEntrateUscite As System.Windows.Forms.DataVisualization.Charting.Chart
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lbltotdainc As System.Windows.Forms.Label
    Friend WithEvents pnlcont2 As System.Windows.Forms.Panel
    Friend WithEvents dgDaIncassare As System.Windows.Forms.DataGridView
    Friend WithEvents pnlIva As System.Windows.Forms.Panel
    Friend WithEvents lbliva As System.Windows.Forms.Label
    Friend WithEvents ddiva As customcombobox
    Friend WithEvents Uscite As System.Windows.Forms.TabPage
    Friend WithEvents TableLayoutPanel5 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel7 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents lblTotUscite As System.Windows.Forms.Label
    Friend WithEvents dgUscite As System.Windows.Forms.DataGridView
    Friend WithEvents Entrate As System.Windows.Forms.TabPage
    Friend WithEvents TableLayoutPanel6 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel8 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lbltotentrate As System.Windows.Forms.Label
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents CMSVisualizza As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CMSCrea As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents dgDettUscite As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents id As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents id_au As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Categoria As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgDettEntrate As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgEntrate As System.Windows.Forms.DataGridView
    Friend WithEvents TableLayoutPanel9 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblTotSpe As System.Windows.Forms.Label
    Friend WithEvents lblTotFatt As System.Windows.Forms.Label
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn9 As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
