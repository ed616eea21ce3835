<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class partVeicolo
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtdata = New System.Windows.Forms.DateTimePicker()
        Me.lblimm = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TotalePercorso = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(151, 19)
        Me.Label1.TabIndex = 66
        Me.Label1.Text = "Dati Veicolo (2.3)"
        '
        'txtdata
        '
        Me.txtdata.CustomFormat = " "
        Me.txtdata.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.txtdata.Location = New System.Drawing.Point(293, 55)
        Me.txtdata.Name = "txtdata"
        Me.txtdata.Size = New System.Drawing.Size(176, 20)
        Me.txtdata.TabIndex = 70
        '
        'lblimm
        '
        Me.lblimm.AutoSize = True
        Me.lblimm.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblimm.Location = New System.Drawing.Point(290, 32)
        Me.lblimm.Name = "lblimm"
        Me.lblimm.Size = New System.Drawing.Size(178, 16)
        Me.lblimm.TabIndex = 69
        Me.lblimm.Text = "Data Prima Immatricolazione"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(4, 32)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(103, 16)
        Me.Label6.TabIndex = 68
        Me.Label6.Text = "Totale percorso"
        '
        'TotalePercorso
        '
        Me.TotalePercorso.BackColor = System.Drawing.SystemColors.Info
        Me.TotalePercorso.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TotalePercorso.Location = New System.Drawing.Point(7, 53)
        Me.TotalePercorso.Name = "TotalePercorso"
        Me.TotalePercorso.Size = New System.Drawing.Size(260, 22)
        Me.TotalePercorso.TabIndex = 67
        '
        'partVeicolo
        '
        Me.Controls.Add(Me.txtdata)
        Me.Controls.Add(Me.lblimm)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.TotalePercorso)
        Me.Controls.Add(Me.Label1)
        Me.Name = "partVeicolo"
        Me.Size = New System.Drawing.Size(482, 91)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtdata As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblimm As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TotalePercorso As System.Windows.Forms.TextBox

End Class
