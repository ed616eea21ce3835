<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRawXml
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
   'Non modificarla nell'editor del codice.
   <System.Diagnostics.DebuggerStepThrough()> _
   Private Sub InitializeComponent()
      Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRawXml))
      Me.TextEditorControl1 = New ICSharpCode.TextEditor.TextEditorControl
      Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
      Me.tbtnredo = New System.Windows.Forms.ToolStripButton
      Me.tbtnundo = New System.Windows.Forms.ToolStripButton
      Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
      Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel
      Me.ddCerca = New System.Windows.Forms.ToolStripComboBox
      Me.tbtnFind = New System.Windows.Forms.ToolStripButton
      Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton
      Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton
      Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
      Me.ToolStrip1.SuspendLayout()
      Me.SuspendLayout()
      '
      'TextEditorControl1
      '
      Me.TextEditorControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                  Or System.Windows.Forms.AnchorStyles.Left) _
                  Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Me.TextEditorControl1.Location = New System.Drawing.Point(1, 28)
      Me.TextEditorControl1.Name = "TextEditorControl1"
      Me.TextEditorControl1.ShowEOLMarkers = True
      Me.TextEditorControl1.ShowSpaces = True
      Me.TextEditorControl1.ShowTabs = True
      Me.TextEditorControl1.ShowVRuler = True
      Me.TextEditorControl1.Size = New System.Drawing.Size(992, 593)
      Me.TextEditorControl1.TabIndex = 0
      '
      'ToolStrip1
      '
      Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tbtnredo, Me.tbtnundo, Me.ToolStripSeparator1, Me.ToolStripLabel1, Me.ddCerca, Me.tbtnFind, Me.ToolStripSeparator2, Me.ToolStripButton1, Me.ToolStripButton2})
      Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
      Me.ToolStrip1.Name = "ToolStrip1"
      Me.ToolStrip1.Size = New System.Drawing.Size(994, 25)
      Me.ToolStrip1.TabIndex = 1
      Me.ToolStrip1.Text = "ToolStrip1"
      '
      'tbtnredo
      '
      Me.tbtnredo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
      Me.tbtnredo.Image = CType(resources.GetObject("tbtnredo.Image"), System.Drawing.Image)
      Me.tbtnredo.ImageTransparentColor = System.Drawing.Color.Magenta
      Me.tbtnredo.Name = "tbtnredo"
      Me.tbtnredo.Size = New System.Drawing.Size(23, 22)
      Me.tbtnredo.Text = "ToolStripButton1"
      Me.tbtnredo.ToolTipText = "Annulla"
      '
      'tbtnundo
      '
      Me.tbtnundo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
      Me.tbtnundo.Image = CType(resources.GetObject("tbtnundo.Image"), System.Drawing.Image)
      Me.tbtnundo.ImageTransparentColor = System.Drawing.Color.Magenta
      Me.tbtnundo.Name = "tbtnundo"
      Me.tbtnundo.Size = New System.Drawing.Size(23, 22)
      Me.tbtnundo.Text = "ToolStripButton2"
      Me.tbtnundo.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
      Me.tbtnundo.ToolTipText = "Ripeti"
      '
      'ToolStripSeparator1
      '
      Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
      Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
      '
      'ToolStripLabel1
      '
      Me.ToolStripLabel1.Name = "ToolStripLabel1"
      Me.ToolStripLabel1.Size = New System.Drawing.Size(40, 22)
      Me.ToolStripLabel1.Text = "Cerca:"
      '
      'ddCerca
      '
      Me.ddCerca.Name = "ddCerca"
      Me.ddCerca.Size = New System.Drawing.Size(121, 25)
      '
      'tbtnFind
      '
      Me.tbtnFind.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
      Me.tbtnFind.Image = CType(resources.GetObject("tbtnFind.Image"), System.Drawing.Image)
      Me.tbtnFind.ImageTransparentColor = System.Drawing.Color.Magenta
      Me.tbtnFind.Name = "tbtnFind"
      Me.tbtnFind.Size = New System.Drawing.Size(23, 22)
      Me.tbtnFind.Text = "ToolStripButton1"
      Me.tbtnFind.ToolTipText = "Cerca"
      '
      'ToolStripButton1
      '
      Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
      Me.ToolStripButton1.Image = My.Resources.Resources.accettata
      Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
      Me.ToolStripButton1.Name = "ToolStripButton1"
      Me.ToolStripButton1.Size = New System.Drawing.Size(23, 22)
      Me.ToolStripButton1.Text = "ToolStripButton1"
      Me.ToolStripButton1.ToolTipText = "Verifica"
      '
      'ToolStripButton2
      '
      Me.ToolStripButton2.Image = My.Resources.Resources.saveHS
      Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
      Me.ToolStripButton2.Name = "ToolStripButton2"
      Me.ToolStripButton2.Size = New System.Drawing.Size(112, 22)
      Me.ToolStripButton2.Text = "&Applica e chiudi"
      '
      'ToolStripSeparator2
      '
      Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
      Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
      '
      'frmRawXml
      '
      Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
      Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
      Me.ClientSize = New System.Drawing.Size(994, 623)
      Me.Controls.Add(Me.ToolStrip1)
      Me.Controls.Add(Me.TextEditorControl1)
      Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
      Me.Name = "frmRawXml"
      Me.Text = " "
      Me.ToolStrip1.ResumeLayout(False)
      Me.ToolStrip1.PerformLayout()
      Me.ResumeLayout(False)
      Me.PerformLayout()

   End Sub
   Public WithEvents TextEditorControl1 As ICSharpCode.TextEditor.TextEditorControl
   Friend WithEvents ToolStrip1 As ToolStrip
   Friend WithEvents tbtnredo As ToolStripButton
   Friend WithEvents tbtnundo As ToolStripButton
   Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
   Friend WithEvents tbtnFind As ToolStripButton
   Friend WithEvents ddCerca As ToolStripComboBox
   Friend WithEvents ToolStripLabel1 As ToolStripLabel
   Friend WithEvents ToolStripButton1 As ToolStripButton
   Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
   Friend WithEvents ToolStripButton2 As ToolStripButton
End Class
