<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmProdottiGest
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmProdottiGest))
        Me.Button1 = New System.Windows.Forms.Button()
        Me.btnSalva = New System.Windows.Forms.Button()
        Me.chkCassaPrev = New System.Windows.Forms.CheckBox()
        Me.txtPrezzoconIva = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.chkRitenuta = New System.Windows.Forms.CheckBox()
        Me.txtdescrizione = New System.Windows.Forms.TextBox()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.AnnoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AnnoDataFatturaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MeseNumeroToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MeseTestoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BumeroSettimanaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TrimestreToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.QuadrimestreToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GiornoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NomeGiornoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DataFattura1MeseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AnnoToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MeseNumeroToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MeseTestoToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SettimanaNumeroToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TrimestreToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.QuadrimestreToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.GiornoNumeroToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GiornoTestoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DataFattura2MesiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AnnoToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MeseNumeroToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MeseTestoToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SettimanaNumeroToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TrimestreToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.QuadrimestreToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.GiornoNumeroToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.GiornoTestoToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.DataFattura3MesiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AnnoToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MeseNumeroToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MeseTestoToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SettimanaNumeroToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TrimestreToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.QuadrimestreToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.GiornoNumeroToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.GiornoTestoToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.DataFattura4MesiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AnnoToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MeseNumeroToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MeseTestoToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SettimanaNumeroToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TrimestreToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.QuadrimestreToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.GiornoNumeroToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.GiornoTestoToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.DataFattura5MesiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AnnoToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MeseNumeroToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MeseTestoToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SettimanaNumeroToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TrimestreToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.QuadrimestreToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.GiornoNumeroToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.GiornoTestoToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.DataFattura6MesiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AnnoToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MeseNumeroToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MeseTestoToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SettimanaNumeroToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TrimestreToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.QuadrimestreToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.GiornoNumeroToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.GiornoTestoToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.DataFattura1AnnoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AnnoToolStripMenuItem7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MeseNumeroToolStripMenuItem7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MeseTestoToolStripMenuItem7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SettimanaNumeroToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TrimestreToolStripMenuItem7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.QuadrimestreToolStripMenuItem7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.GiornoToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.GiornoTestoToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtcodice = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtpu = New System.Windows.Forms.TextBox()
        Me.txtum = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ddAliquota = New DallaNix.customcombobox()
        Me.ddNatura = New DallaNix.customcombobox()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button1.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.Button1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.AliceBlue
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Button1.Image = My.Resources.Resources.action_Cancel_16xLG
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button1.Location = New System.Drawing.Point(455, 343)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(96, 37)
        Me.Button1.TabIndex = 10
        Me.Button1.Text = "A&nnulla"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'btnSalva
        '
        Me.btnSalva.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSalva.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.btnSalva.FlatAppearance.MouseOverBackColor = System.Drawing.Color.AliceBlue
        Me.btnSalva.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSalva.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.btnSalva.Image = My.Resources.Resources.saveHS
        Me.btnSalva.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSalva.Location = New System.Drawing.Point(557, 343)
        Me.btnSalva.Name = "btnSalva"
        Me.btnSalva.Size = New System.Drawing.Size(96, 37)
        Me.btnSalva.TabIndex = 9
        Me.btnSalva.Text = "&Salva"
        Me.btnSalva.UseVisualStyleBackColor = True
        '
        'chkCassaPrev
        '
        Me.chkCassaPrev.AutoSize = True
        Me.chkCassaPrev.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.chkCassaPrev.Location = New System.Drawing.Point(335, 296)
        Me.chkCassaPrev.Name = "chkCassaPrev"
        Me.chkCassaPrev.Size = New System.Drawing.Size(217, 20)
        Me.chkCassaPrev.TabIndex = 8
        Me.chkCassaPrev.Text = "Soggetto a cassa previdenziale"
        Me.chkCassaPrev.UseVisualStyleBackColor = True
        '
        'txtPrezzoconIva
        '
        Me.txtPrezzoconIva.BackColor = System.Drawing.SystemColors.Window
        Me.txtPrezzoconIva.Enabled = False
        Me.txtPrezzoconIva.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPrezzoconIva.Location = New System.Drawing.Point(497, 199)
        Me.txtPrezzoconIva.Name = "txtPrezzoconIva"
        Me.txtPrezzoconIva.Size = New System.Drawing.Size(155, 22)
        Me.txtPrezzoconIva.TabIndex = 4
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(494, 179)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(81, 16)
        Me.Label5.TabIndex = 103
        Me.Label5.Text = "Prezzo Ivato"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(12, 15)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(51, 16)
        Me.Label7.TabIndex = 100
        Me.Label7.Text = "Codice"
        '
        'chkRitenuta
        '
        Me.chkRitenuta.AutoSize = True
        Me.chkRitenuta.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.chkRitenuta.Location = New System.Drawing.Point(15, 296)
        Me.chkRitenuta.Name = "chkRitenuta"
        Me.chkRitenuta.Size = New System.Drawing.Size(139, 20)
        Me.chkRitenuta.TabIndex = 7
        Me.chkRitenuta.Text = "Soggetto a ritenuta"
        Me.chkRitenuta.UseVisualStyleBackColor = True
        '
        'txtdescrizione
        '
        Me.txtdescrizione.BackColor = System.Drawing.SystemColors.Info
        Me.txtdescrizione.ContextMenuStrip = Me.ContextMenuStrip1
        Me.txtdescrizione.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtdescrizione.Location = New System.Drawing.Point(13, 104)
        Me.txtdescrizione.MaxLength = 255
        Me.txtdescrizione.Multiline = True
        Me.txtdescrizione.Name = "txtdescrizione"
        Me.txtdescrizione.Size = New System.Drawing.Size(640, 59)
        Me.txtdescrizione.TabIndex = 1
        Me.txtdescrizione.Tag = "1"
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AnnoToolStripMenuItem, Me.DataFattura1MeseToolStripMenuItem, Me.DataFattura2MesiToolStripMenuItem, Me.DataFattura3MesiToolStripMenuItem, Me.DataFattura4MesiToolStripMenuItem, Me.DataFattura5MesiToolStripMenuItem, Me.DataFattura6MesiToolStripMenuItem, Me.DataFattura1AnnoToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(182, 180)
        '
        'AnnoToolStripMenuItem
        '
        Me.AnnoToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AnnoDataFatturaToolStripMenuItem, Me.MeseNumeroToolStripMenuItem, Me.MeseTestoToolStripMenuItem, Me.BumeroSettimanaToolStripMenuItem, Me.TrimestreToolStripMenuItem, Me.QuadrimestreToolStripMenuItem, Me.GiornoToolStripMenuItem, Me.NomeGiornoToolStripMenuItem})
        Me.AnnoToolStripMenuItem.Name = "AnnoToolStripMenuItem"
        Me.AnnoToolStripMenuItem.Size = New System.Drawing.Size(181, 22)
        Me.AnnoToolStripMenuItem.Text = "Data fattura"
        '
        'AnnoDataFatturaToolStripMenuItem
        '
        Me.AnnoDataFatturaToolStripMenuItem.Name = "AnnoDataFatturaToolStripMenuItem"
        Me.AnnoDataFatturaToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.AnnoDataFatturaToolStripMenuItem.Tag = "{df - anno}"
        Me.AnnoDataFatturaToolStripMenuItem.Text = "Anno"
        '
        'MeseNumeroToolStripMenuItem
        '
        Me.MeseNumeroToolStripMenuItem.Name = "MeseNumeroToolStripMenuItem"
        Me.MeseNumeroToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.MeseNumeroToolStripMenuItem.Tag = "{df - mese n}"
        Me.MeseNumeroToolStripMenuItem.Text = "Mese numero"
        '
        'MeseTestoToolStripMenuItem
        '
        Me.MeseTestoToolStripMenuItem.Name = "MeseTestoToolStripMenuItem"
        Me.MeseTestoToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.MeseTestoToolStripMenuItem.Tag = "{df - mese t}"
        Me.MeseTestoToolStripMenuItem.Text = "Mese testo"
        '
        'BumeroSettimanaToolStripMenuItem
        '
        Me.BumeroSettimanaToolStripMenuItem.Name = "BumeroSettimanaToolStripMenuItem"
        Me.BumeroSettimanaToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.BumeroSettimanaToolStripMenuItem.Tag = "{df - settimana}"
        Me.BumeroSettimanaToolStripMenuItem.Text = "Settimana numero"
        '
        'TrimestreToolStripMenuItem
        '
        Me.TrimestreToolStripMenuItem.Name = "TrimestreToolStripMenuItem"
        Me.TrimestreToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.TrimestreToolStripMenuItem.Tag = "{df - trimestre}"
        Me.TrimestreToolStripMenuItem.Text = "Trimestre"
        '
        'QuadrimestreToolStripMenuItem
        '
        Me.QuadrimestreToolStripMenuItem.Name = "QuadrimestreToolStripMenuItem"
        Me.QuadrimestreToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.QuadrimestreToolStripMenuItem.Tag = "{df - quadrimestre}"
        Me.QuadrimestreToolStripMenuItem.Text = "Quadrimestre"
        '
        'GiornoToolStripMenuItem
        '
        Me.GiornoToolStripMenuItem.Name = "GiornoToolStripMenuItem"
        Me.GiornoToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.GiornoToolStripMenuItem.Tag = "{df - giorno n}"
        Me.GiornoToolStripMenuItem.Text = "Giorno Numero"
        '
        'NomeGiornoToolStripMenuItem
        '
        Me.NomeGiornoToolStripMenuItem.Name = "NomeGiornoToolStripMenuItem"
        Me.NomeGiornoToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.NomeGiornoToolStripMenuItem.Tag = "{df - giorno t}"
        Me.NomeGiornoToolStripMenuItem.Text = "Giorno Testo"
        '
        'DataFattura1MeseToolStripMenuItem
        '
        Me.DataFattura1MeseToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AnnoToolStripMenuItem1, Me.MeseNumeroToolStripMenuItem1, Me.MeseTestoToolStripMenuItem1, Me.SettimanaNumeroToolStripMenuItem, Me.TrimestreToolStripMenuItem1, Me.QuadrimestreToolStripMenuItem1, Me.GiornoNumeroToolStripMenuItem, Me.GiornoTestoToolStripMenuItem})
        Me.DataFattura1MeseToolStripMenuItem.Name = "DataFattura1MeseToolStripMenuItem"
        Me.DataFattura1MeseToolStripMenuItem.Size = New System.Drawing.Size(181, 22)
        Me.DataFattura1MeseToolStripMenuItem.Tag = "{df1 - anno}"
        Me.DataFattura1MeseToolStripMenuItem.Text = "Data fattura -1 mese"
        '
        'AnnoToolStripMenuItem1
        '
        Me.AnnoToolStripMenuItem1.Name = "AnnoToolStripMenuItem1"
        Me.AnnoToolStripMenuItem1.Size = New System.Drawing.Size(180, 22)
        Me.AnnoToolStripMenuItem1.Tag = "{df1 - anno}"
        Me.AnnoToolStripMenuItem1.Text = "Anno"
        '
        'MeseNumeroToolStripMenuItem1
        '
        Me.MeseNumeroToolStripMenuItem1.Name = "MeseNumeroToolStripMenuItem1"
        Me.MeseNumeroToolStripMenuItem1.Size = New System.Drawing.Size(180, 22)
        Me.MeseNumeroToolStripMenuItem1.Tag = "{df1 - mese n}"
        Me.MeseNumeroToolStripMenuItem1.Text = "Mese numero"
        '
        'MeseTestoToolStripMenuItem1
        '
        Me.MeseTestoToolStripMenuItem1.Name = "MeseTestoToolStripMenuItem1"
        Me.MeseTestoToolStripMenuItem1.Size = New System.Drawing.Size(180, 22)
        Me.MeseTestoToolStripMenuItem1.Tag = "{df1 - mese t}"
        Me.MeseTestoToolStripMenuItem1.Text = "Mese testo"
        '
        'SettimanaNumeroToolStripMenuItem
        '
        Me.SettimanaNumeroToolStripMenuItem.Name = "SettimanaNumeroToolStripMenuItem"
        Me.SettimanaNumeroToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.SettimanaNumeroToolStripMenuItem.Tag = "{df1 - settimana}"
        Me.SettimanaNumeroToolStripMenuItem.Text = "Settimana numero"
        '
        'TrimestreToolStripMenuItem1
        '
        Me.TrimestreToolStripMenuItem1.Name = "TrimestreToolStripMenuItem1"
        Me.TrimestreToolStripMenuItem1.Size = New System.Drawing.Size(180, 22)
        Me.TrimestreToolStripMenuItem1.Tag = "{df1 - trimestre}"
        Me.TrimestreToolStripMenuItem1.Text = "Trimestre"
        '
        'QuadrimestreToolStripMenuItem1
        '
        Me.QuadrimestreToolStripMenuItem1.Name = "QuadrimestreToolStripMenuItem1"
        Me.QuadrimestreToolStripMenuItem1.Size = New System.Drawing.Size(180, 22)
        Me.QuadrimestreToolStripMenuItem1.Tag = "{df1 - quadrimestre}"
        Me.QuadrimestreToolStripMenuItem1.Text = "Quadrimestre"
        '
        'GiornoNumeroToolStripMenuItem
        '
        Me.GiornoNumeroToolStripMenuItem.Name = "GiornoNumeroToolStripMenuItem"
        Me.GiornoNumeroToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.GiornoNumeroToolStripMenuItem.Tag = "{df1 - giorno n}"
        Me.GiornoNumeroToolStripMenuItem.Text = "Giorno numero"
        '
        'GiornoTestoToolStripMenuItem
        '
        Me.GiornoTestoToolStripMenuItem.Name = "GiornoTestoToolStripMenuItem"
        Me.GiornoTestoToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.GiornoTestoToolStripMenuItem.Tag = "{df1 - giorno t}"
        Me.GiornoTestoToolStripMenuItem.Text = "Giorno testo"
        '
        'DataFattura2MesiToolStripMenuItem
        '
        Me.DataFattura2MesiToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AnnoToolStripMenuItem2, Me.MeseNumeroToolStripMenuItem2, Me.MeseTestoToolStripMenuItem2, Me.SettimanaNumeroToolStripMenuItem1, Me.TrimestreToolStripMenuItem2, Me.QuadrimestreToolStripMenuItem2, Me.GiornoNumeroToolStripMenuItem1, Me.GiornoTestoToolStripMenuItem1})
        Me.DataFattura2MesiToolStripMenuItem.Name = "DataFattura2MesiToolStripMenuItem"
        Me.DataFattura2MesiToolStripMenuItem.Size = New System.Drawing.Size(181, 22)
        Me.DataFattura2MesiToolStripMenuItem.Text = "Data fattura -2 mesi"
        '
        'AnnoToolStripMenuItem2
        '
        Me.AnnoToolStripMenuItem2.Name = "AnnoToolStripMenuItem2"
        Me.AnnoToolStripMenuItem2.Size = New System.Drawing.Size(180, 22)
        Me.AnnoToolStripMenuItem2.Tag = "{df2 - anno}"
        Me.AnnoToolStripMenuItem2.Text = "Anno"
        '
        'MeseNumeroToolStripMenuItem2
        '
        Me.MeseNumeroToolStripMenuItem2.Name = "MeseNumeroToolStripMenuItem2"
        Me.MeseNumeroToolStripMenuItem2.Size = New System.Drawing.Size(180, 22)
        Me.MeseNumeroToolStripMenuItem2.Tag = "{df2 - mese n}"
        Me.MeseNumeroToolStripMenuItem2.Text = "Mese numero"
        '
        'MeseTestoToolStripMenuItem2
        '
        Me.MeseTestoToolStripMenuItem2.Name = "MeseTestoToolStripMenuItem2"
        Me.MeseTestoToolStripMenuItem2.Size = New System.Drawing.Size(180, 22)
        Me.MeseTestoToolStripMenuItem2.Tag = "{df2 - mese t}"
        Me.MeseTestoToolStripMenuItem2.Text = "Mese testo"
        '
        'SettimanaNumeroToolStripMenuItem1
        '
        Me.SettimanaNumeroToolStripMenuItem1.Name = "SettimanaNumeroToolStripMenuItem1"
        Me.SettimanaNumeroToolStripMenuItem1.Size = New System.Drawing.Size(180, 22)
        Me.SettimanaNumeroToolStripMenuItem1.Tag = "{df2 - settimana}"
        Me.SettimanaNumeroToolStripMenuItem1.Text = "Settimana numero"
        '
        'TrimestreToolStripMenuItem2
        '
        Me.TrimestreToolStripMenuItem2.Name = "TrimestreToolStripMenuItem2"
        Me.TrimestreToolStripMenuItem2.Size = New System.Drawing.Size(180, 22)
        Me.TrimestreToolStripMenuItem2.Tag = "{df2 - trimestre}"
        Me.TrimestreToolStripMenuItem2.Text = "Trimestre"
        '
        'QuadrimestreToolStripMenuItem2
        '
        Me.QuadrimestreToolStripMenuItem2.Name = "QuadrimestreToolStripMenuItem2"
        Me.QuadrimestreToolStripMenuItem2.Size = New System.Drawing.Size(180, 22)
        Me.QuadrimestreToolStripMenuItem2.Tag = "{df2 - quadrimestre}"
        Me.QuadrimestreToolStripMenuItem2.Text = "Quadrimestre"
        '
        'GiornoNumeroToolStripMenuItem1
        '
        Me.GiornoNumeroToolStripMenuItem1.Name = "GiornoNumeroToolStripMenuItem1"
        Me.GiornoNumeroToolStripMenuItem1.Size = New System.Drawing.Size(180, 22)
        Me.GiornoNumeroToolStripMenuItem1.Tag = "{df2 - giorno n}"
        Me.GiornoNumeroToolStripMenuItem1.Text = "Giorno numero"
        '
        'GiornoTestoToolStripMenuItem1
        '
        Me.GiornoTestoToolStripMenuItem1.Name = "GiornoTestoToolStripMenuItem1"
        Me.GiornoTestoToolStripMenuItem1.Size = New System.Drawing.Size(180, 22)
        Me.GiornoTestoToolStripMenuItem1.Tag = "{df2 - giorno t}"
        Me.GiornoTestoToolStripMenuItem1.Text = "Giorno testo"
        '
        'DataFattura3MesiToolStripMenuItem
        '
        Me.DataFattura3MesiToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AnnoToolStripMenuItem3, Me.MeseNumeroToolStripMenuItem3, Me.MeseTestoToolStripMenuItem3, Me.SettimanaNumeroToolStripMenuItem2, Me.TrimestreToolStripMenuItem3, Me.QuadrimestreToolStripMenuItem3, Me.GiornoNumeroToolStripMenuItem2, Me.GiornoTestoToolStripMenuItem2})
        Me.DataFattura3MesiToolStripMenuItem.Name = "DataFattura3MesiToolStripMenuItem"
        Me.DataFattura3MesiToolStripMenuItem.Size = New System.Drawing.Size(181, 22)
        Me.DataFattura3MesiToolStripMenuItem.Text = "Data fattura -3 mesi"
        '
        'AnnoToolStripMenuItem3
        '
        Me.AnnoToolStripMenuItem3.Name = "AnnoToolStripMenuItem3"
        Me.AnnoToolStripMenuItem3.Size = New System.Drawing.Size(172, 22)
        Me.AnnoToolStripMenuItem3.Tag = "{df3 - anno}"
        Me.AnnoToolStripMenuItem3.Text = "Anno"
        '
        'MeseNumeroToolStripMenuItem3
        '
        Me.MeseNumeroToolStripMenuItem3.Name = "MeseNumeroToolStripMenuItem3"
        Me.MeseNumeroToolStripMenuItem3.Size = New System.Drawing.Size(172, 22)
        Me.MeseNumeroToolStripMenuItem3.Tag = "{df3 - mese n}"
        Me.MeseNumeroToolStripMenuItem3.Text = "Mese numero"
        '
        'MeseTestoToolStripMenuItem3
        '
        Me.MeseTestoToolStripMenuItem3.Name = "MeseTestoToolStripMenuItem3"
        Me.MeseTestoToolStripMenuItem3.Size = New System.Drawing.Size(172, 22)
        Me.MeseTestoToolStripMenuItem3.Tag = "{df3 - mese t}"
        Me.MeseTestoToolStripMenuItem3.Text = "Mese testo"
        '
        'SettimanaNumeroToolStripMenuItem2
        '
        Me.SettimanaNumeroToolStripMenuItem2.Name = "SettimanaNumeroToolStripMenuItem2"
        Me.SettimanaNumeroToolStripMenuItem2.Size = New System.Drawing.Size(172, 22)
        Me.SettimanaNumeroToolStripMenuItem2.Tag = "{df3 - settimana}"
        Me.SettimanaNumeroToolStripMenuItem2.Text = "Settimana numero"
        '
        'TrimestreToolStripMenuItem3
        '
        Me.TrimestreToolStripMenuItem3.Name = "TrimestreToolStripMenuItem3"
        Me.TrimestreToolStripMenuItem3.Size = New System.Drawing.Size(172, 22)
        Me.TrimestreToolStripMenuItem3.Tag = "{df3 - trimestre}"
        Me.TrimestreToolStripMenuItem3.Text = "Trimestre"
        '
        'QuadrimestreToolStripMenuItem3
        '
        Me.QuadrimestreToolStripMenuItem3.Name = "QuadrimestreToolStripMenuItem3"
        Me.QuadrimestreToolStripMenuItem3.Size = New System.Drawing.Size(172, 22)
        Me.QuadrimestreToolStripMenuItem3.Tag = "{df3 - quadrimestre}"
        Me.QuadrimestreToolStripMenuItem3.Text = "Quadrimestre"
        '
        'GiornoNumeroToolStripMenuItem2
        '
        Me.GiornoNumeroToolStripMenuItem2.Name = "GiornoNumeroToolStripMenuItem2"
        Me.GiornoNumeroToolStripMenuItem2.Size = New System.Drawing.Size(172, 22)
        Me.GiornoNumeroToolStripMenuItem2.Tag = "{df3 - giorno n}"
        Me.GiornoNumeroToolStripMenuItem2.Text = "Giorno numero"
        '
        'GiornoTestoToolStripMenuItem2
        '
        Me.GiornoTestoToolStripMenuItem2.Name = "GiornoTestoToolStripMenuItem2"
        Me.GiornoTestoToolStripMenuItem2.Size = New System.Drawing.Size(172, 22)
        Me.GiornoTestoToolStripMenuItem2.Tag = "{df3 - giorno t}"
        Me.GiornoTestoToolStripMenuItem2.Text = "Giorno testo"
        '
        'DataFattura4MesiToolStripMenuItem
        '
        Me.DataFattura4MesiToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AnnoToolStripMenuItem4, Me.MeseNumeroToolStripMenuItem4, Me.MeseTestoToolStripMenuItem4, Me.SettimanaNumeroToolStripMenuItem3, Me.TrimestreToolStripMenuItem4, Me.QuadrimestreToolStripMenuItem4, Me.GiornoNumeroToolStripMenuItem3, Me.GiornoTestoToolStripMenuItem3})
        Me.DataFattura4MesiToolStripMenuItem.Name = "DataFattura4MesiToolStripMenuItem"
        Me.DataFattura4MesiToolStripMenuItem.Size = New System.Drawing.Size(181, 22)
        Me.DataFattura4MesiToolStripMenuItem.Text = "Data fattura -4 mesi"
        '
        'AnnoToolStripMenuItem4
        '
        Me.AnnoToolStripMenuItem4.Name = "AnnoToolStripMenuItem4"
        Me.AnnoToolStripMenuItem4.Size = New System.Drawing.Size(172, 22)
        Me.AnnoToolStripMenuItem4.Tag = "{df4 - anno}"
        Me.AnnoToolStripMenuItem4.Text = "Anno"
        '
        'MeseNumeroToolStripMenuItem4
        '
        Me.MeseNumeroToolStripMenuItem4.Name = "MeseNumeroToolStripMenuItem4"
        Me.MeseNumeroToolStripMenuItem4.Size = New System.Drawing.Size(172, 22)
        Me.MeseNumeroToolStripMenuItem4.Tag = "{df4 - mese n}"
        Me.MeseNumeroToolStripMenuItem4.Text = "Mese numero"
        '
        'MeseTestoToolStripMenuItem4
        '
        Me.MeseTestoToolStripMenuItem4.Name = "MeseTestoToolStripMenuItem4"
        Me.MeseTestoToolStripMenuItem4.Size = New System.Drawing.Size(172, 22)
        Me.MeseTestoToolStripMenuItem4.Tag = "{df4 - mese t}"
        Me.MeseTestoToolStripMenuItem4.Text = "Mese testo"
        '
        'SettimanaNumeroToolStripMenuItem3
        '
        Me.SettimanaNumeroToolStripMenuItem3.Name = "SettimanaNumeroToolStripMenuItem3"
        Me.SettimanaNumeroToolStripMenuItem3.Size = New System.Drawing.Size(172, 22)
        Me.SettimanaNumeroToolStripMenuItem3.Tag = "{df4 - settimana}"
        Me.SettimanaNumeroToolStripMenuItem3.Text = "Settimana numero"
        '
        'TrimestreToolStripMenuItem4
        '
        Me.TrimestreToolStripMenuItem4.Name = "TrimestreToolStripMenuItem4"
        Me.TrimestreToolStripMenuItem4.Size = New System.Drawing.Size(172, 22)
        Me.TrimestreToolStripMenuItem4.Tag = "{df4 - trimestre}"
        Me.TrimestreToolStripMenuItem4.Text = "Trimestre"
        '
        'QuadrimestreToolStripMenuItem4
        '
        Me.QuadrimestreToolStripMenuItem4.Name = "QuadrimestreToolStripMenuItem4"
        Me.QuadrimestreToolStripMenuItem4.Size = New System.Drawing.Size(172, 22)
        Me.QuadrimestreToolStripMenuItem4.Tag = "{df4 - quadrimestre}"
        Me.QuadrimestreToolStripMenuItem4.Text = "Quadrimestre"
        '
        'GiornoNumeroToolStripMenuItem3
        '
        Me.GiornoNumeroToolStripMenuItem3.Name = "GiornoNumeroToolStripMenuItem3"
        Me.GiornoNumeroToolStripMenuItem3.Size = New System.Drawing.Size(172, 22)
        Me.GiornoNumeroToolStripMenuItem3.Tag = "{df4 - giorno n}"
        Me.GiornoNumeroToolStripMenuItem3.Text = "Giorno numero"
        '
        'GiornoTestoToolStripMenuItem3
        '
        Me.GiornoTestoToolStripMenuItem3.Name = "GiornoTestoToolStripMenuItem3"
        Me.GiornoTestoToolStripMenuItem3.Size = New System.Drawing.Size(172, 22)
        Me.GiornoTestoToolStripMenuItem3.Tag = "{df4 - giorno t}"
        Me.GiornoTestoToolStripMenuItem3.Text = "Giorno testo"
        '
        'DataFattura5MesiToolStripMenuItem
        '
        Me.DataFattura5MesiToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AnnoToolStripMenuItem5, Me.MeseNumeroToolStripMenuItem5, Me.MeseTestoToolStripMenuItem5, Me.SettimanaNumeroToolStripMenuItem4, Me.TrimestreToolStripMenuItem5, Me.QuadrimestreToolStripMenuItem5, Me.GiornoNumeroToolStripMenuItem4, Me.GiornoTestoToolStripMenuItem4})
        Me.DataFattura5MesiToolStripMenuItem.Name = "DataFattura5MesiToolStripMenuItem"
        Me.DataFattura5MesiToolStripMenuItem.Size = New System.Drawing.Size(181, 22)
        Me.DataFattura5MesiToolStripMenuItem.Text = "Data fattura -5 mesi"
        '
        'AnnoToolStripMenuItem5
        '
        Me.AnnoToolStripMenuItem5.Name = "AnnoToolStripMenuItem5"
        Me.AnnoToolStripMenuItem5.Size = New System.Drawing.Size(172, 22)
        Me.AnnoToolStripMenuItem5.Tag = "{df5 - anno}"
        Me.AnnoToolStripMenuItem5.Text = "Anno"
        '
        'MeseNumeroToolStripMenuItem5
        '
        Me.MeseNumeroToolStripMenuItem5.Name = "MeseNumeroToolStripMenuItem5"
        Me.MeseNumeroToolStripMenuItem5.Size = New System.Drawing.Size(172, 22)
        Me.MeseNumeroToolStripMenuItem5.Tag = "{df5 - mese n}"
        Me.MeseNumeroToolStripMenuItem5.Text = "Mese numero"
        '
        'MeseTestoToolStripMenuItem5
        '
        Me.MeseTestoToolStripMenuItem5.Name = "MeseTestoToolStripMenuItem5"
        Me.MeseTestoToolStripMenuItem5.Size = New System.Drawing.Size(172, 22)
        Me.MeseTestoToolStripMenuItem5.Tag = "{df5 - mese t}"
        Me.MeseTestoToolStripMenuItem5.Text = "Mese testo"
        '
        'SettimanaNumeroToolStripMenuItem4
        '
        Me.SettimanaNumeroToolStripMenuItem4.Name = "SettimanaNumeroToolStripMenuItem4"
        Me.SettimanaNumeroToolStripMenuItem4.Size = New System.Drawing.Size(172, 22)
        Me.SettimanaNumeroToolStripMenuItem4.Tag = "{df5 - settimana}"
        Me.SettimanaNumeroToolStripMenuItem4.Text = "Settimana numero"
        '
        'TrimestreToolStripMenuItem5
        '
        Me.TrimestreToolStripMenuItem5.Name = "TrimestreToolStripMenuItem5"
        Me.TrimestreToolStripMenuItem5.Size = New System.Drawing.Size(172, 22)
        Me.TrimestreToolStripMenuItem5.Tag = "{df5 - trimestre}"
        Me.TrimestreToolStripMenuItem5.Text = "Trimestre"
        '
        'QuadrimestreToolStripMenuItem5
        '
        Me.QuadrimestreToolStripMenuItem5.Name = "QuadrimestreToolStripMenuItem5"
        Me.QuadrimestreToolStripMenuItem5.Size = New System.Drawing.Size(172, 22)
        Me.QuadrimestreToolStripMenuItem5.Tag = "{df5 - quadrimestre}"
        Me.QuadrimestreToolStripMenuItem5.Text = "Quadrimestre"
        '
        'GiornoNumeroToolStripMenuItem4
        '
        Me.GiornoNumeroToolStripMenuItem4.Name = "GiornoNumeroToolStripMenuItem4"
        Me.GiornoNumeroToolStripMenuItem4.Size = New System.Drawing.Size(172, 22)
        Me.GiornoNumeroToolStripMenuItem4.Tag = "{df5 - giorno n}"
        Me.GiornoNumeroToolStripMenuItem4.Text = "Giorno numero"
        '
        'GiornoTestoToolStripMenuItem4
        '
        Me.GiornoTestoToolStripMenuItem4.Name = "GiornoTestoToolStripMenuItem4"
        Me.GiornoTestoToolStripMenuItem4.Size = New System.Drawing.Size(172, 22)
        Me.GiornoTestoToolStripMenuItem4.Tag = "{df5 - giorno t}"
        Me.GiornoTestoToolStripMenuItem4.Text = "Giorno testo"
        '
        'DataFattura6MesiToolStripMenuItem
        '
        Me.DataFattura6MesiToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AnnoToolStripMenuItem6, Me.MeseNumeroToolStripMenuItem6, Me.MeseTestoToolStripMenuItem6, Me.SettimanaNumeroToolStripMenuItem5, Me.TrimestreToolStripMenuItem6, Me.QuadrimestreToolStripMenuItem6, Me.GiornoNumeroToolStripMenuItem5, Me.GiornoTestoToolStripMenuItem5})
        Me.DataFattura6MesiToolStripMenuItem.Name = "DataFattura6MesiToolStripMenuItem"
        Me.DataFattura6MesiToolStripMenuItem.Size = New System.Drawing.Size(181, 22)
        Me.DataFattura6MesiToolStripMenuItem.Text = "Data fattura -6 mesi"
        '
        'AnnoToolStripMenuItem6
        '
        Me.AnnoToolStripMenuItem6.Name = "AnnoToolStripMenuItem6"
        Me.AnnoToolStripMenuItem6.Size = New System.Drawing.Size(172, 22)
        Me.AnnoToolStripMenuItem6.Tag = "{df6 - anno}"
        Me.AnnoToolStripMenuItem6.Text = "Anno"
        '
        'MeseNumeroToolStripMenuItem6
        '
        Me.MeseNumeroToolStripMenuItem6.Name = "MeseNumeroToolStripMenuItem6"
        Me.MeseNumeroToolStripMenuItem6.Size = New System.Drawing.Size(172, 22)
        Me.MeseNumeroToolStripMenuItem6.Tag = "{df6 - mese n}"
        Me.MeseNumeroToolStripMenuItem6.Text = "Mese numero"
        '
        'MeseTestoToolStripMenuItem6
        '
        Me.MeseTestoToolStripMenuItem6.Name = "MeseTestoToolStripMenuItem6"
        Me.MeseTestoToolStripMenuItem6.Size = New System.Drawing.Size(172, 22)
        Me.MeseTestoToolStripMenuItem6.Tag = "{df6 - mese t}"
        Me.MeseTestoToolStripMenuItem6.Text = "Mese testo"
        '
        'SettimanaNumeroToolStripMenuItem5
        '
        Me.SettimanaNumeroToolStripMenuItem5.Name = "SettimanaNumeroToolStripMenuItem5"
        Me.SettimanaNumeroToolStripMenuItem5.Size = New System.Drawing.Size(172, 22)
        Me.SettimanaNumeroToolStripMenuItem5.Tag = "{df6 - settimana}"
        Me.SettimanaNumeroToolStripMenuItem5.Text = "Settimana numero"
        '
        'TrimestreToolStripMenuItem6
        '
        Me.TrimestreToolStripMenuItem6.Name = "TrimestreToolStripMenuItem6"
        Me.TrimestreToolStripMenuItem6.Size = New System.Drawing.Size(172, 22)
        Me.TrimestreToolStripMenuItem6.Tag = "{df6 - trimestre}"
        Me.TrimestreToolStripMenuItem6.Text = "Trimestre"
        '
        'QuadrimestreToolStripMenuItem6
        '
        Me.QuadrimestreToolStripMenuItem6.Name = "QuadrimestreToolStripMenuItem6"
        Me.QuadrimestreToolStripMenuItem6.Size = New System.Drawing.Size(172, 22)
        Me.QuadrimestreToolStripMenuItem6.Tag = "{df6 - quadrimestre}"
        Me.QuadrimestreToolStripMenuItem6.Text = "Quadrimestre"
        '
        'GiornoNumeroToolStripMenuItem5
        '
        Me.GiornoNumeroToolStripMenuItem5.Name = "GiornoNumeroToolStripMenuItem5"
        Me.GiornoNumeroToolStripMenuItem5.Size = New System.Drawing.Size(172, 22)
        Me.GiornoNumeroToolStripMenuItem5.Tag = "{df6 - giorno n}"
        Me.GiornoNumeroToolStripMenuItem5.Text = "Giorno numero"
        '
        'GiornoTestoToolStripMenuItem5
        '
        Me.GiornoTestoToolStripMenuItem5.Name = "GiornoTestoToolStripMenuItem5"
        Me.GiornoTestoToolStripMenuItem5.Size = New System.Drawing.Size(172, 22)
        Me.GiornoTestoToolStripMenuItem5.Tag = "{df6 - giorno t}"
        Me.GiornoTestoToolStripMenuItem5.Text = "Giorno testo"
        '
        'DataFattura1AnnoToolStripMenuItem
        '
        Me.DataFattura1AnnoToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AnnoToolStripMenuItem7, Me.MeseNumeroToolStripMenuItem7, Me.MeseTestoToolStripMenuItem7, Me.SettimanaNumeroToolStripMenuItem6, Me.TrimestreToolStripMenuItem7, Me.QuadrimestreToolStripMenuItem7, Me.GiornoToolStripMenuItem1, Me.GiornoTestoToolStripMenuItem6})
        Me.DataFattura1AnnoToolStripMenuItem.Name = "DataFattura1AnnoToolStripMenuItem"
        Me.DataFattura1AnnoToolStripMenuItem.Size = New System.Drawing.Size(181, 22)
        Me.DataFattura1AnnoToolStripMenuItem.Text = "Data fattura -1 anno"
        '
        'AnnoToolStripMenuItem7
        '
        Me.AnnoToolStripMenuItem7.Name = "AnnoToolStripMenuItem7"
        Me.AnnoToolStripMenuItem7.Size = New System.Drawing.Size(172, 22)
        Me.AnnoToolStripMenuItem7.Tag = "{df12 - anno}"
        Me.AnnoToolStripMenuItem7.Text = "Anno"
        '
        'MeseNumeroToolStripMenuItem7
        '
        Me.MeseNumeroToolStripMenuItem7.Name = "MeseNumeroToolStripMenuItem7"
        Me.MeseNumeroToolStripMenuItem7.Size = New System.Drawing.Size(172, 22)
        Me.MeseNumeroToolStripMenuItem7.Tag = "{df12 - mese n}"
        Me.MeseNumeroToolStripMenuItem7.Text = "Mese numero"
        '
        'MeseTestoToolStripMenuItem7
        '
        Me.MeseTestoToolStripMenuItem7.Name = "MeseTestoToolStripMenuItem7"
        Me.MeseTestoToolStripMenuItem7.Size = New System.Drawing.Size(172, 22)
        Me.MeseTestoToolStripMenuItem7.Tag = "{df12 - mese t}"
        Me.MeseTestoToolStripMenuItem7.Text = "Mese testo"
        '
        'SettimanaNumeroToolStripMenuItem6
        '
        Me.SettimanaNumeroToolStripMenuItem6.Name = "SettimanaNumeroToolStripMenuItem6"
        Me.SettimanaNumeroToolStripMenuItem6.Size = New System.Drawing.Size(172, 22)
        Me.SettimanaNumeroToolStripMenuItem6.Tag = "{df12 - settimana}"
        Me.SettimanaNumeroToolStripMenuItem6.Text = "Settimana numero"
        '
        'TrimestreToolStripMenuItem7
        '
        Me.TrimestreToolStripMenuItem7.Name = "TrimestreToolStripMenuItem7"
        Me.TrimestreToolStripMenuItem7.Size = New System.Drawing.Size(172, 22)
        Me.TrimestreToolStripMenuItem7.Tag = "{df12 - trimestre}"
        Me.TrimestreToolStripMenuItem7.Text = "Trimestre"
        '
        'QuadrimestreToolStripMenuItem7
        '
        Me.QuadrimestreToolStripMenuItem7.Name = "QuadrimestreToolStripMenuItem7"
        Me.QuadrimestreToolStripMenuItem7.Size = New System.Drawing.Size(172, 22)
        Me.QuadrimestreToolStripMenuItem7.Tag = "{df12 - quadrimestre}"
        Me.QuadrimestreToolStripMenuItem7.Text = "Quadrimestre"
        '
        'GiornoToolStripMenuItem1
        '
        Me.GiornoToolStripMenuItem1.Name = "GiornoToolStripMenuItem1"
        Me.GiornoToolStripMenuItem1.Size = New System.Drawing.Size(172, 22)
        Me.GiornoToolStripMenuItem1.Tag = "{df12 - giorno n}"
        Me.GiornoToolStripMenuItem1.Text = "Giorno numero"
        '
        'GiornoTestoToolStripMenuItem6
        '
        Me.GiornoTestoToolStripMenuItem6.Name = "GiornoTestoToolStripMenuItem6"
        Me.GiornoTestoToolStripMenuItem6.Size = New System.Drawing.Size(172, 22)
        Me.GiornoTestoToolStripMenuItem6.Tag = "{df12 - giorno t}"
        Me.GiornoTestoToolStripMenuItem6.Text = "Giorno testo"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(9, 79)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(79, 16)
        Me.Label16.TabIndex = 92
        Me.Label16.Text = "Descrizione"
        '
        'txtcodice
        '
        Me.txtcodice.BackColor = System.Drawing.SystemColors.Window
        Me.txtcodice.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtcodice.Location = New System.Drawing.Point(12, 40)
        Me.txtcodice.MaxLength = 15
        Me.txtcodice.Name = "txtcodice"
        Me.txtcodice.Size = New System.Drawing.Size(244, 22)
        Me.txtcodice.TabIndex = 0
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(9, 179)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(96, 16)
        Me.Label6.TabIndex = 97
        Me.Label6.Text = "Unità di misura"
        '
        'txtpu
        '
        Me.txtpu.BackColor = System.Drawing.SystemColors.Info
        Me.txtpu.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtpu.Location = New System.Drawing.Point(335, 199)
        Me.txtpu.Name = "txtpu"
        Me.txtpu.Size = New System.Drawing.Size(155, 22)
        Me.txtpu.TabIndex = 3
        Me.txtpu.Tag = "1"
        '
        'txtum
        '
        Me.txtum.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtum.Location = New System.Drawing.Point(12, 199)
        Me.txtum.MaxLength = 10
        Me.txtum.Name = "txtum"
        Me.txtum.Size = New System.Drawing.Size(317, 22)
        Me.txtum.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(332, 179)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(98, 16)
        Me.Label2.TabIndex = 94
        Me.Label2.Text = "Prezzo Unitario"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(9, 237)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(78, 16)
        Me.Label14.TabIndex = 95
        Me.Label14.Text = "Aliquota Iva"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(332, 237)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(48, 16)
        Me.Label3.TabIndex = 96
        Me.Label3.Text = "Natura"
        '
        'ddAliquota
        '
        Me.ddAliquota.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddAliquota.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ddAliquota.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.ddAliquota.FormattingEnabled = True
        Me.ddAliquota.Location = New System.Drawing.Point(15, 257)
        Me.ddAliquota.Name = "ddAliquota"
        Me.ddAliquota.Size = New System.Drawing.Size(314, 23)
        Me.ddAliquota.TabIndex = 5
        Me.ddAliquota.Tag = "1"
        '
        'ddNatura
        '
        Me.ddNatura.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddNatura.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ddNatura.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.ddNatura.FormattingEnabled = True
        Me.ddNatura.Location = New System.Drawing.Point(335, 257)
        Me.ddNatura.Name = "ddNatura"
        Me.ddNatura.Size = New System.Drawing.Size(317, 23)
        Me.ddNatura.TabIndex = 6
        '
        'frmProdottiGest
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(660, 394)
        Me.Controls.Add(Me.chkCassaPrev)
        Me.Controls.Add(Me.txtPrezzoconIva)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.chkRitenuta)
        Me.Controls.Add(Me.txtdescrizione)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.txtcodice)
        Me.Controls.Add(Me.ddAliquota)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtpu)
        Me.Controls.Add(Me.txtum)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.ddNatura)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.btnSalva)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmProdottiGest"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Gestione Beni e Servizi"
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents btnSalva As System.Windows.Forms.Button
    Friend WithEvents chkCassaPrev As System.Windows.Forms.CheckBox
    Friend WithEvents txtPrezzoconIva As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents chkRitenuta As System.Windows.Forms.CheckBox
    Friend WithEvents txtdescrizione As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtcodice As System.Windows.Forms.TextBox
    Friend WithEvents ddAliquota As DallaNix.customcombobox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtpu As System.Windows.Forms.TextBox
    Friend WithEvents txtum As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents ddNatura As DallaNix.customcombobox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents AnnoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AnnoDataFatturaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DataFattura1MeseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DataFattura2MesiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MeseNumeroToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MeseTestoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BumeroSettimanaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TrimestreToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents QuadrimestreToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GiornoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NomeGiornoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DataFattura3MesiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DataFattura4MesiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DataFattura5MesiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DataFattura6MesiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DataFattura1AnnoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AnnoToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MeseNumeroToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MeseTestoToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SettimanaNumeroToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TrimestreToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents QuadrimestreToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GiornoNumeroToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GiornoTestoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AnnoToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MeseNumeroToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MeseTestoToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SettimanaNumeroToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TrimestreToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents QuadrimestreToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GiornoNumeroToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GiornoTestoToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AnnoToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MeseNumeroToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MeseTestoToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SettimanaNumeroToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TrimestreToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents QuadrimestreToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GiornoNumeroToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GiornoTestoToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AnnoToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MeseNumeroToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MeseTestoToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SettimanaNumeroToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TrimestreToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents QuadrimestreToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GiornoNumeroToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GiornoTestoToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AnnoToolStripMenuItem5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MeseNumeroToolStripMenuItem5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MeseTestoToolStripMenuItem5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SettimanaNumeroToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TrimestreToolStripMenuItem5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents QuadrimestreToolStripMenuItem5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GiornoNumeroToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GiornoTestoToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AnnoToolStripMenuItem6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MeseNumeroToolStripMenuItem6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MeseTestoToolStripMenuItem6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SettimanaNumeroToolStripMenuItem5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TrimestreToolStripMenuItem6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents QuadrimestreToolStripMenuItem6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GiornoNumeroToolStripMenuItem5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GiornoTestoToolStripMenuItem5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AnnoToolStripMenuItem7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MeseNumeroToolStripMenuItem7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MeseTestoToolStripMenuItem7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SettimanaNumeroToolStripMenuItem6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TrimestreToolStripMenuItem7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents QuadrimestreToolStripMenuItem7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GiornoToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GiornoTestoToolStripMenuItem6 As System.Windows.Forms.ToolStripMenuItem
End Class
