<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class partBollo
    Inherits System.Windows.Forms.UserControl

    'UserControl esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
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
    'Non modificarla nell'editor del codice
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtImportoBollo = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.chkbollo = New System.Windows.Forms.CheckBox()
        Me.chkAggiungi = New System.Windows.Forms.CheckBox()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(121, 20)
        Me.Label1.TabIndex = 68
        Me.Label1.Text = "Bollo (2.1.1.6)"
        '
        'txtImportoBollo
        '
        Me.txtImportoBollo.Enabled = False
        Me.txtImportoBollo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtImportoBollo.Location = New System.Drawing.Point(26, 118)
        Me.txtImportoBollo.Name = "txtImportoBollo"
        Me.txtImportoBollo.Size = New System.Drawing.Size(127, 22)
        Me.txtImportoBollo.TabIndex = 70
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(23, 99)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(86, 16)
        Me.Label3.TabIndex = 69
        Me.Label3.Text = "Importo Bollo"
        '
        'chkbollo
        '
        Me.chkbollo.AutoSize = True
        Me.chkbollo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.chkbollo.Location = New System.Drawing.Point(26, 58)
        Me.chkbollo.Margin = New System.Windows.Forms.Padding(2)
        Me.chkbollo.Name = "chkbollo"
        Me.chkbollo.Size = New System.Drawing.Size(154, 20)
        Me.chkbollo.TabIndex = 71
        Me.chkbollo.Text = "Applica Bollo Virtuale"
        Me.chkbollo.UseVisualStyleBackColor = True
        '
        'chkAggiungi
        '
        Me.chkAggiungi.AutoSize = True
        Me.chkAggiungi.Enabled = False
        Me.chkAggiungi.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.chkAggiungi.Location = New System.Drawing.Point(26, 168)
        Me.chkAggiungi.Margin = New System.Windows.Forms.Padding(2)
        Me.chkAggiungi.Name = "chkAggiungi"
        Me.chkAggiungi.Size = New System.Drawing.Size(213, 20)
        Me.chkAggiungi.TabIndex = 73
        Me.chkAggiungi.Text = "Aggiungi importo a totale fattura"
        Me.chkAggiungi.UseVisualStyleBackColor = True
        '
        'partBollo
        '
        Me.Controls.Add(Me.chkAggiungi)
        Me.Controls.Add(Me.chkbollo)
        Me.Controls.Add(Me.txtImportoBollo)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label1)
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.Name = "partBollo"
        Me.Size = New System.Drawing.Size(474, 388)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As Label
    Friend WithEvents txtImportoBollo As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents chkbollo As CheckBox
    Friend WithEvents chkAggiungi As CheckBox
End Class
