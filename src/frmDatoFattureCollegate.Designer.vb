<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDatoFattureCollegate
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDatoFattureCollegate))
        Me.Button1 = New System.Windows.Forms.Button()
        Me.btnSalva = New System.Windows.Forms.Button()
        Me.lblCodiceCIG = New System.Windows.Forms.Label()
        Me.txtCodiceCIG = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtCodiceCUP = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtCommessa = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtNumeroLinea = New System.Windows.Forms.TextBox()
        Me.dataDocumento = New System.Windows.Forms.DateTimePicker()
        Me.txtData = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtNumeroDocumento = New System.Windows.Forms.TextBox()
        Me.bindingSource = New System.Windows.Forms.BindingSource(Me.components)
        CType(Me.bindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.Button1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.AliceBlue
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Button1.Image = My.Resources.Resources.action_Cancel_16xLG
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button1.Location = New System.Drawing.Point(393, 202)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(96, 37)
        Me.Button1.TabIndex = 91
        Me.Button1.Text = "A&nnulla"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'btnSalva
        '
        Me.btnSalva.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.btnSalva.FlatAppearance.MouseOverBackColor = System.Drawing.Color.AliceBlue
        Me.btnSalva.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSalva.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.btnSalva.Image = My.Resources.Resources._112_Plus_Green_16x16_72
        Me.btnSalva.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSalva.Location = New System.Drawing.Point(495, 202)
        Me.btnSalva.Name = "btnSalva"
        Me.btnSalva.Size = New System.Drawing.Size(96, 37)
        Me.btnSalva.TabIndex = 90
        Me.btnSalva.Text = "&Aggiungi"
        Me.btnSalva.UseVisualStyleBackColor = True
        '
        'lblCodiceCIG
        '
        Me.lblCodiceCIG.AutoSize = True
        Me.lblCodiceCIG.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCodiceCIG.Location = New System.Drawing.Point(298, 138)
        Me.lblCodiceCIG.Name = "lblCodiceCIG"
        Me.lblCodiceCIG.Size = New System.Drawing.Size(75, 16)
        Me.lblCodiceCIG.TabIndex = 89
        Me.lblCodiceCIG.Text = "Codice CIG"
        '
        'txtCodiceCIG
        '
        Me.txtCodiceCIG.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodiceCIG.Location = New System.Drawing.Point(301, 159)
        Me.txtCodiceCIG.Name = "txtCodiceCIG"
        Me.txtCodiceCIG.Size = New System.Drawing.Size(288, 22)
        Me.txtCodiceCIG.TabIndex = 88
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(12, 138)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(81, 16)
        Me.Label3.TabIndex = 87
        Me.Label3.Text = "Codice CUP"
        '
        'txtCodiceCUP
        '
        Me.txtCodiceCUP.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodiceCUP.Location = New System.Drawing.Point(15, 159)
        Me.txtCodiceCUP.Name = "txtCodiceCUP"
        Me.txtCodiceCUP.Size = New System.Drawing.Size(260, 22)
        Me.txtCodiceCUP.TabIndex = 86
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(298, 71)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(203, 16)
        Me.Label2.TabIndex = 85
        Me.Label2.Text = "Codice Commessa Convenzione"
        '
        'txtCommessa
        '
        Me.txtCommessa.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCommessa.Location = New System.Drawing.Point(301, 92)
        Me.txtCommessa.Name = "txtCommessa"
        Me.txtCommessa.Size = New System.Drawing.Size(288, 22)
        Me.txtCommessa.TabIndex = 84
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 71)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(163, 16)
        Me.Label1.TabIndex = 83
        Me.Label1.Text = "Numero Linea Documento"
        '
        'txtNumeroLinea
        '
        Me.txtNumeroLinea.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumeroLinea.Location = New System.Drawing.Point(15, 92)
        Me.txtNumeroLinea.Name = "txtNumeroLinea"
        Me.txtNumeroLinea.Size = New System.Drawing.Size(260, 22)
        Me.txtNumeroLinea.TabIndex = 82
        '
        'dataDocumento
        '
        Me.dataDocumento.CustomFormat = " "
        Me.dataDocumento.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dataDocumento.Location = New System.Drawing.Point(301, 32)
        Me.dataDocumento.Name = "dataDocumento"
        Me.dataDocumento.Size = New System.Drawing.Size(288, 20)
        Me.dataDocumento.TabIndex = 81
        '
        'txtData
        '
        Me.txtData.AutoSize = True
        Me.txtData.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtData.Location = New System.Drawing.Point(298, 9)
        Me.txtData.Name = "txtData"
        Me.txtData.Size = New System.Drawing.Size(36, 16)
        Me.txtData.TabIndex = 80
        Me.txtData.Text = "Data"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(12, 9)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(127, 16)
        Me.Label6.TabIndex = 79
        Me.Label6.Text = "Numero Documento"
        '
        'txtNumeroDocumento
        '
        Me.txtNumeroDocumento.BackColor = System.Drawing.SystemColors.Info
        Me.txtNumeroDocumento.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumeroDocumento.Location = New System.Drawing.Point(15, 30)
        Me.txtNumeroDocumento.Name = "txtNumeroDocumento"
        Me.txtNumeroDocumento.Size = New System.Drawing.Size(260, 22)
        Me.txtNumeroDocumento.TabIndex = 78
        '
        'bindingSource
        '
        Me.bindingSource.DataSource = GetType(FatturaElettronica.Ordinaria.FatturaOrdinaria)
        '
        'frmDatoFattureCollegate
        '
        Me.ClientSize = New System.Drawing.Size(599, 252)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.btnSalva)
        Me.Controls.Add(Me.lblCodiceCIG)
        Me.Controls.Add(Me.txtCodiceCIG)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtCodiceCUP)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtCommessa)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtNumeroLinea)
        Me.Controls.Add(Me.dataDocumento)
        Me.Controls.Add(Me.txtData)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtNumeroDocumento)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDatoFattureCollegate"
        Me.Text = "Fatture Collegate"
        CType(Me.bindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Button1 As Button
    Friend WithEvents btnSalva As Button
    Friend WithEvents lblCodiceCIG As Label
    Friend WithEvents txtCodiceCIG As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents txtCodiceCUP As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents txtCommessa As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents txtNumeroLinea As TextBox
    Friend WithEvents dataDocumento As DateTimePicker
    Friend WithEvents txtData As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents txtNumeroDocumento As TextBox
    Private WithEvents bindingSource As BindingSource
End Class
