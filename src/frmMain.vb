' Main window of the application, declared as a partial class. PrintNodesRecursive flattens the tw
' tree into lstnodes, checkdb probes the local SQLite database, and the updater's exit handler
' ends the process. The form also holds the invoice data tables, the archive list and the menu
' items for creating invoices, variation notes and self-invoices.
Imports DallaNix.VersionAggiornamento
Imports DallaNix.Classi.clsmain
Imports System.IO
Imports Newtonsoft.Json
Imports System.Net.Http.Headers
Imports DallaNix.Classi
Imports FatturaElettronica

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    Dim dtInvii As DataTable
    Dim dtAltreUscite As DataTable
    Public lstArchivi As New clsArchivioList
    Public _frmmain As frmMain

    Public lstnodes As New System.Collections.Generic.List(Of TreeNode)

    Public isShown As Boolean = False

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Walks depth-first, adding each node before its children; with no argument it starts from
    ''' every root of tw. Root A with children B and C, where B has child D, gives A, B, D, C.
    ''' lstnodes is not cleared here, so each call appends every node again.
    ''' </summary>
    Public Sub PrintNodesRecursive(Optional oParentNode As TreeNode = Nothing)

        If Not IsNothing(oParentNode) Then
            lstnodes.Add(oParentNode)

            For Each oSubNode As TreeNode In oParentNode.Nodes
                PrintNodesRecursive(oSubNode)
            Next
        Else
            For Each oSubNode As TreeNode In tw.Nodes
                PrintNodesRecursive(oSubNode)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Ends the process at once with the current exit code, without closing forms the normal way.
    ''' </summary>
    Private Sub autoUpdater_ApplicationExitEvent()
        Environment.Exit(Environment.ExitCode)
    End Sub

    Public Function checkdb() As Boolean
        Dim ret As Boolean = True


        If Not My.Settings.NODBCurDirectory.Contains("https://") Then
            Dim db As New SQLite.SQLiteConnection(My.Settings.connstr.Replace("{path}", clsmain.getUserPath("database") & "\"), True)
            Try
                db.Open()
                Dim cmd As New SQLite.SQLiteCommand("select id from tbl_fatture", db)
                cmd.ExecuteScalar()
                ret = True
            Catch ex As Exception
                ret = False
            End Try

            db.Close()
        End If
        Return ret
    End Function

    Private _load As Boolean = False


    Private lvwColumnSorter As Object = New ListViewColumnSorter()


    Private dtFatture As New DataTable
    Private plugin As Object

    'Richiesto da Progettazione Windows Form
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents FatturaTD01ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NoteDiVariazioneToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AutofattureToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CreaFatturaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CreaNotaDiVariazioneToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CreaAutofatturaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CreaFatturaToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CreaNotaDiVariazioneToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CreaAutofatturaToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CreaFatturaToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CreaNotaDiVariazioneToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CreaAutofatturaToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuNotaVar As System.Windows.Forms.ToolStripMenuItem

End Class
