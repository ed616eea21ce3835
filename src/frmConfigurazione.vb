' Partial designer half of a Windows Forms configuration form that declares its controls,
' per-instance state fields and a constructor that builds the controls. Dispose releases the
' component container before the base form.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmConfigurazione
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base Dispose run even if disposing the components throws.
        Try
            ' Components are disposed only on an explicit Dispose call, and not when the container
            ' is Nothing.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents NumeroREA As System.Windows.Forms.TextBox
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents TextBox14 As System.Windows.Forms.TextBox
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents pnlParametriEmail As System.Windows.Forms.Panel
    Friend WithEvents lblCercaEmail As System.Windows.Forms.Label
    Friend WithEvents piclogo As System.Windows.Forms.PictureBox
    Friend WithEvents OpenFileDialog2 As System.Windows.Forms.OpenFileDialog

    Public nostore As Boolean = False

    ''' <summary>
    ''' Each form instance gets its own certificate list, which starts empty.
    ''' </summary>
    Private lstcert As New List(Of Security.Cryptography.X509Certificates.X509Certificate2)
    Private oldidpaese As Short

    Private _verificaconfigurazionepec As Boolean = True

    Private _autocompilanomeutente As Boolean = False

    ''' <summary>
    ''' The constructor builds the controls, so the WithEvents fields stay Nothing until it has run.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub
End Class
