Partial Class frmMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ddArchivi As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents lblArchivi As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents EsportaListaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Public WithEvents tw As System.Windows.Forms.TreeView
    Public WithEvents tbtnCreaFattura As System.Windows.Forms.ToolStripDropDownButton
    Public WithEvents tbtnElimina As System.Windows.Forms.ToolStripButton
    Friend WithEvents SemplificataToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

    Friend WithEvents SemplificataToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents prgBarQuota As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents lblQuotaInfo As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents RinominaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsbtnanno As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents lstfatture As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader8 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader9 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader10 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader11 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader12 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader13 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader14 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents lstAltreUscite As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader15 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader16 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ContextMenuStrip2 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmModifica2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmElimina2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem10 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents tbtncreaaltrauscita As System.Windows.Forms.ToolStripButton
    Friend WithEvents SpostaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Statistiche1 As DallaNix.statistichenew
    Public WithEvents tbtnModifica As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents ModificaConFormToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ModificaConEditorXmlToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmModificaXMLEditor As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RegistraVersioneSupporterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents tbtnDIInvia As System.Windows.Forms.ToolStripButton
    Public WithEvents tbtnDIaggiorna As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents ImpostazioniPluginToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents webinfo As System.Windows.Forms.WebBrowser
End Class
