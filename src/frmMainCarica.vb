' Loads and shows the main form's invoice archive. On load it starts the auto-updater and repairs
' or migrates user settings; then carica picks an archive folder, makes sure a writable SQLite
' database exists there, and loads settings, plugins and the navigation tree before refreshing the
' view. The fiscal-year menu stores the chosen year in NODBannoesercizio, where 9999 means all
' years, and each visualiza function reads that setting to filter its query before filling a
' DataTable that backs a virtual ListView. Two maintenance helpers rewrite table data in place:
' one clears dangling references and one normalises date strings. Option Compare Text makes the =
' string comparisons below case-insensitive, such as the menu caption test and the archive path
' match.
Option Compare Text

Imports System.Data
Imports System.Data.SQLite
Imports System.Xml
Imports System.IO
Imports System.Net.Mail
Imports Newtonsoft.Json
Imports System.Configuration
Imports System.Windows.Forms.VisualStyles.VisualStyleElement.Window
Imports DallaNix.clsmain
Imports FatturaElettronica
Imports FatturaElettronica.XmlClasses
Imports FatturaElettronica.Ordinaria
Imports DallaNix.clsrecuperofatture
Imports DallaNix.clsPEC
Imports FluentValidation.Results
Imports System.Collections.Generic
Imports AutoUpdaterDotNET
Imports System.ServiceModel
Imports LeaxDev.WindowStates
Imports FluentValidation

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Clears dangling references. Each distinct non-null value of campo in tabella is looked up as
    ''' chiave in tabellaEsterna, and when no row is found, every row holding that value gets campo
    ''' set to NULL. Values are quoted as text with single quotes doubled, so O'Neil becomes
    ''' 'O''Neil'. One lookup and at most one update run per distinct value, not per row.
    ''' </summary>
    Public Sub verificaIntegrita(ByVal tabella As String, ByVal campo As String, ByVal tabellaEsterna As String, ByVal chiave As String, ByVal conn As SQLiteConnection)
        Dim dtClienti As DataSet = clsmain.getSqlDataset("select " & campo & " from " & tabella & " group by " & campo)
        If Not (IsNothing(dtClienti)) Then
            For Each dr As DataRow In dtClienti.Tables(0).Rows
                If Not IsDBNull(dr(0)) Then
                    If IsNothing(clsmain.getSqlValue("select " & chiave & " from " & tabellaEsterna & " where " & chiave & "='" & dr(0).ToString().Replace("'", "''") & "'", conn)) Then
                        clsmain.execsql("update " & tabella & " set " & campo & "=NULL where " & campo & "='" & dr(0).ToString().Replace("'", "''") & "'", conn)
                    End If
                End If
            Next
        End If
    End Sub
    ''' <summary>
    ''' Normalises a date column in two passes. First every value is cut to its first ten
    ''' characters, which drops any trailing time part. Then each non-null value is read back and
    ''' rewritten by id through Format with yyyy-MM-dd. The table must have an id column.
    ''' </summary>
    Public Sub fixdata(ByVal conn As SQLiteConnection, ByVal tabella As String, ByVal campo As String)
        Dim dt As New DataSet
        clsmain.execsql("update " & tabella & " Set " & campo & " = substr(" & campo & ", 1, 10)", conn)
        dt = clsmain.getSqlDataset("Select id, " & campo & " from " & tabella, conn)
        For Each dr As DataRow In dt.Tables(0).Rows
            If Not IsDBNull(dr(campo)) Then
                clsmain.execsql("update " & tabella & " Set " & campo & " = '" & Format(dr(campo), "yyyy-MM-dd") & "' where id=" & dr("id"), conn)
            End If
        Next
        dt.Clear()
    End Sub
    Private Sub frmMain_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The exit handler is registered before Start, so it is already in place when the update
        ' check raises the event.
        AutoUpdater.ShowSkipButton = False
        AddHandler AutoUpdater.ApplicationExitEvent, AddressOf autoUpdater_ApplicationExitEvent
        AutoUpdater.Start("https://www.updates.example/public/app/autoupdater.xml")

        Try
            ' Upgrade runs only while the flag is set; the flag is then cleared and saved, so
            ' later starts skip it.
            If My.Settings.NODBupgraderequired Then
                My.Settings.Upgrade()
                My.Settings.NODBupgraderequired = False
                My.Settings.Save()
            End If
        Catch ex As ConfigurationException
            ' A ConfigurationException here means the user config file cannot be read. OK deletes
            ' the file named by the inner exception and restarts, while Cancel ends the process;
            ' in both cases End stops execution at once.
            If MessageBox.Show(Me, "Attenzione, il file di configurazione è corrotto, è necessario riavviare il programma e probabilmente reinserire i dati di configurazione", "Attenzione", MessageBoxButtons.OKCancel, MessageBoxIcon.Error) = System.Windows.Forms.DialogResult.OK Then
                IO.File.Delete(CType(ex.InnerException, ConfigurationException).Filename)
                Application.Restart()
                End
            Else
                End
            End If
        Catch ex As Exception
            ' Any other failure only clears the flag, so the upgrade is not retried on every
            ' start.
            My.Settings.NODBupgraderequired = False
            My.Settings.Save()
        End Try

        ' carica must run before the automatic import and the node selection, because it opens the
        ' database and builds the tree they use.
        carica()

        ' With automatic import on, an import form is opened non-modally, bound to this form, and
        ' its two steps are driven by calling their click handlers directly, in this order.
        If Not IsNothing(My.Settings.NODBImportaAuto) Then
            If My.Settings.NODBImportaAuto Then
                Dim fattureAuto As New frmImportFatture
                fattureAuto._noimportconfirm = True
                fattureAuto.frmmain = Me
                fattureAuto.Show()
                fattureAuto.Refresh()
                fattureAuto.btnAvanti_Click(Nothing, Nothing)
                fattureAuto.Button2_Click(Nothing, Nothing)
            End If
        End If

        ' Starts on the received-invoices node when the tree has it; Find with False searches
        ' top-level nodes only.
        Dim nds As TreeNode() = tw.Nodes.Find("ndRicevute", False)
        If nds.Count > 0 Then
            tw.SelectedNode = nds.First
        End If
        ' carica reads isShown: from this point on, cancelling the archive dialog no longer ends
        ' the program.
        isShown = True
        clsmain.getNumeratori()


    End Sub
    ''' <summary>
    ''' Rebuilds the year dropdown with a fixed all-years item, one item per distinct anno in
    ''' tbl_fatture, and one extra item for annoMax when the current year is not stored. If the
    ''' query fails, dtAnno stays Nothing and only the all-years and extra items appear. The saved
    ''' year is then reapplied through the click handler, which also reloads the view.
    ''' </summary>
    Public Sub Renderannoesercizio()
        tsbtnanno.DropDownItems.Clear()
        Dim dtAnno As DataSet
        Try
            dtAnno = getSqlDataset("select anno from tbl_fatture group by anno order by anno")
        Catch ex As Exception

        End Try
        Dim annoMax As Short = Now.Year
        Dim current As Boolean = False

        Dim tbtntutti As New ToolStripMenuItem
        tbtntutti.Text = "tutti gli anni"
        AddHandler tbtntutti.Click, AddressOf tbtnanno_ItemClicked
        tsbtnanno.DropDownItems.Add(tbtntutti)

        If Not IsNothing(dtAnno) Then
            For Each rw As Object In dtAnno.Tables(0).Rows
                Dim tbtn As New ToolStripMenuItem
                tbtn.Text = rw("anno")
                If Now.Year = rw("anno") Then
                    current = True
                End If
                ' annoMax ends as the later of the current year and the highest stored year
                ' plus one. With no rows it stays the current year.
                annoMax = Math.Max(annoMax, CInt(rw("anno")) + 1)

                AddHandler tbtn.Click, AddressOf tbtnanno_ItemClicked
                tsbtnanno.DropDownItems.Add(tbtn)
            Next
        End If
        ' Example: with current year Y and stored years Y-2 and Y-1, the extra item is Y. If Y+1
        ' is stored instead, the extra item is Y+2, so the current year itself may have no item.
        If Not current Then
            Dim tbtncurrent As New ToolStripMenuItem
            tbtncurrent.Text = annoMax
            AddHandler tbtncurrent.Click, AddressOf tbtnanno_ItemClicked
            tsbtnanno.DropDownItems.Add(tbtncurrent)
        End If

        ' When a specific year is saved, the first item whose numeric caption matches it is
        ' clicked. If none matches, no item is checked and the button caption keeps its previous
        ' text.
        If My.Settings.NODBannoesercizio <> 9999 Then
            For Each itm As ToolStripMenuItem In tsbtnanno.DropDown.Items
                If IsNumeric(itm.Text) Then
                    If CInt(itm.Text) = My.Settings.NODBannoesercizio Then
                        tbtnanno_ItemClicked(itm, Nothing)
                        Return
                    End If
                End If
            Next
        Else
            tbtntutti.Checked = True
            tbtnanno_ItemClicked(tbtntutti, Nothing)
        End If
    End Sub
    ''' <summary>
    ''' Handles every year item. It clears all checks, stores the chosen year (or 9999 for the
    ''' all-years caption) and saves it. It then reruns the tree selection handler, so the current
    ''' list is requeried with the new year filter, and recounts the nodes. The sender must be a
    ''' ToolStripMenuItem; e is unused, so code can call this with Nothing.
    ''' </summary>
    Public Sub tbtnanno_ItemClicked(sender As Object, e As EventArgs)
        For Each itm As ToolStripMenuItem In tsbtnanno.DropDown.Items
            itm.Checked = False
        Next
        If CType(sender, ToolStripMenuItem).Text = "tutti gli anni" Then
            My.Settings.NODBannoesercizio = 9999
            tsbtnanno.Text = "Anno esercizio: tutti gli anni"
        Else
            My.Settings.NODBannoesercizio = CInt(CType(sender, ToolStripMenuItem).Text)
            tsbtnanno.Text = "Anno esercizio: " & CType(sender, ToolStripMenuItem).Text
        End If

        CType(sender, ToolStripMenuItem).Checked = True
        My.Settings.Save()
        tw_AfterSelect(tw, Nothing)
        conteggioNodi()
    End Sub
    ''' <summary>
    ''' Opens the active archive and builds the main view, in order: load the archive list, maybe
    ''' show the archive dialog, resolve the archive path, create or replace the database, load
    ''' settings, year menu, plugins, window state and tree, then refresh the data. With auto the
    ''' dialog appears only when more than one archive exists, si always shows it, and any other
    ''' value skips it.
    ''' </summary>
    Public Sub carica(Optional ByVal apriDialogArchivi As dialogArchivi = dialogArchivi.auto)
        Me.Cursor = Cursors.WaitCursor
        ' _load stays True while the form is being built and is cleared only just before the final
        ' refresh.
        _load = True

        ' A virtual list is never sorted by its comparer (.NET skips the sort; Mono would throw).
        If Not lstfatture.VirtualMode Then lstfatture.ListViewItemSorter = lvwColumnSorter
        lstfatture.ContextMenuStrip = ContextMenuStrip1


        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)

        SplitContainer1.PerformAutoScale()


        ' Must run before the archive checks below, because it fills lstArchivi from settings or
        ' creates the default archive on first start.
        fixNuoviArchivi()

        ddArchivi.Visible = False
        lblArchivi.Visible = False
        If lstArchivi.list.Count > 1 Then
            ddArchivi.Visible = True
            lblArchivi.Visible = True
        End If

        Dim listArch As Boolean = False
        Select Case apriDialogArchivi
            Case dialogArchivi.auto
                If lstArchivi.list.Count > 1 Then
                    listArch = True
                End If
            Case dialogArchivi.si
                listArch = True
        End Select
        If listArch Then

            Dim listArchivi As New frmGestioneArchiviList
            listArchivi._frmmain = Me
            Dim d As DialogResult = listArchivi.ShowDialog
            listArchivi.Dispose()
            ' Cancelling before the form was first shown ends the program; once the form has been
            ' shown, cancel keeps the archive that is already open.
            If d = DialogResult.Cancel Then
                If IsNothing(Me) Then
                    End
                Else
                    If Not isShown Then
                        End
                    End If
                End If
            End If


            ' The combo holds ListViewItem objects as carriers, with the archive name as Text and
            ' its folder as Tag. The item whose path equals the current directory is preselected.
            If lstArchivi.list.Count > 1 Then
                ddArchivi.Visible = True
                lblArchivi.Visible = True

                ddArchivi.ComboBox.DisplayMember = "Text"
                ddArchivi.ComboBox.ValueMember = "Tag"
                ddArchivi.ComboBox.Items.Clear()
                Dim selectedArch As System.Windows.Forms.ListViewItem
                For Each arch In lstArchivi.list
                    Dim item As New System.Windows.Forms.ListViewItem
                    item.Text = arch.nome
                    item.Tag = arch.path
                    If arch.path = My.Settings.NODBCurDirectory Then
                        selectedArch = item
                    End If
                    ddArchivi.ComboBox.Items.Add(item)
                Next
                If Not IsNothing(selectedArch) Then
                    ddArchivi.SelectedItem = selectedArch
                End If

            End If

        End If

        ' With no current archive, the first one in the list is used.
        If My.Settings.NODBCurDirectory = "" Then
            If lstArchivi.list.Count > 0 Then
                My.Settings.NODBCurDirectory = lstArchivi.list(0).path
            End If
        End If


        ' If no archive path is known even now, the application exits, but only while the form
        ' title is still empty.
        If My.Settings.NODBCurDirectory <> "" Then


            Dim userpath = clsmain.getUserPath("database")

            If Not userpath.StartsWith("https://") Then
                If IO.Directory.Exists(userpath) Then
                    Dim writeable As Boolean = False
                    Do Until writeable
                        Try
                            My.Computer.FileSystem.WriteAllText(userpath & "test.txt", "test", False)
                            writeable = True
                        Catch ex As Exception
                            Dim r As New frmReadOnlyPath
                            r.txtpath.Text = userpath
                            Dim rv = r.ShowDialog()
                            r.Dispose()
                            If rv = DialogResult.Abort Then
                                Me.Close()
                                Return
                            End If
                        End Try
                    Loop
                End If
            End If
            ' A missing database is seeded from the copy beside the executable, except for https
            ' archives.
            If Not IO.File.Exists(userpath & "\dallanix.sqlite") Then
                If Not My.Settings.NODBCurDirectory.Contains("https://") Then
                    IO.File.Copy(System.Windows.Forms.Application.StartupPath & "\dallanix.sqlite", userpath & "\dallanix.sqlite")
                End If
            End If

            ' When checkdb returns False, the archive database is overwritten with that same
            ' template copy, since the overwrite flag is True.
            If Not checkdb() Then
                IO.File.Copy(System.Windows.Forms.Application.StartupPath & "\dallanix.sqlite", clsmain.getUserPath("database") & "\dallanix.sqlite", True)
            End If

            ' Settings stored in the database are loaded before the year menu is built, because
            ' Renderannoesercizio reads NODBannoesercizio and triggers a view reload.
            clsmain.MySettingsFromDB()
            Renderannoesercizio()

            ' An empty tax regime setting opens the configuration dialog modally before loading
            ' continues.
            If My.Settings.CPregimefiscale = "" Then
                ConfigurazioneToolStripMenuItem_Click(Nothing, Nothing)
            End If

            ' The plugin is loaded once here; its optional hooks are called only after hasmethod
            ' confirms they exist.
            plugin = clsmain.loadplugins(Me)
            Dim frmtitle = adwbox()
            patches()
            ' Restore needs a saved window state object, so an empty one is created when none
            ' exists.
            If IsNothing(My.Settings.NODBwindowsstate) Then
                My.Settings.NODBwindowsstate = New WindowStates
            End If
            My.Settings.NODBwindowsstate.Restore(Me, False, True, True)
            lstnodes.Clear()

            ' The node list is cleared and the tree rebuilt fully expanded, then the send-history
            ' and ndAU nodes are collapsed again; both nodes are expected at top level.
            PrintNodesRecursive(Nothing)
            tw.ExpandAll()
            tw.Nodes.Find("storicoInvii", False).First.Collapse()
            tw.Nodes.Find("ndAU", False).First.Collapse()

            refeshthree()

            If clsmain.hasmethod(plugin, "lstnodes_completed") Then
                plugin.lstnodes_completed(Me)
            End If
            _load = False
            tbtnDIaggiorna_Click_1(Nothing, Nothing)
            Me.Text = "DallaNix - [" & frmtitle & "]"
            If clsmain.hasmethod(plugin, "showImpostazioni") Then
                ImpostazioniPluginToolStripMenuItem.Visible = True
            End If
        Else
            If Me.Text = "" Then
                Application.Exit()
            End If
        End If
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Loads the archive list from the JSON in NODBArchivi. When that setting is Nothing or empty,
    ''' it instead creates one default archive and makes it current, naming it after CPDenominazione
    ''' when that is set. It then saves the list as indented JSON, so later starts take the
    ''' deserialize branch.
    ''' </summary>
    Private Sub fixNuoviArchivi()
        Dim firstStart As Boolean = False
        If IsNothing(My.Settings.NODBArchivi) Then
            firstStart = True
        Else
            If My.Settings.NODBArchivi = "" Then
                firstStart = True
            End If
        End If
        If My.Settings.NODBArchivi = "" Then
            firstStart = True
        End If

        If firstStart Then
            Dim ArchDefault As String
            ' The default archive lives in a dati folder beside UserAppDataPath. A non-empty
            ' directorylavoro moves it to directorylavoro\DallaNix\.
            ArchDefault = Path.GetDirectoryName(System.Windows.Forms.Application.UserAppDataPath)
            ArchDefault = ArchDefault & "\dati\"
            If Not IsNothing(My.Settings.directorylavoro) Then
                If My.Settings.directorylavoro <> "" Then
                    ArchDefault = My.Settings.directorylavoro & "\DallaNix\"
                End If
            End If
            If Not IO.Directory.Exists(ArchDefault) Then
                IO.Directory.CreateDirectory(ArchDefault)
            End If

            Dim archivio As New clsArchivio
            archivio.nome = "(predefinito)"
            archivio.path = ArchDefault
            My.Settings.NODBCurDirectory = ArchDefault
            If Not String.IsNullOrEmpty(My.Settings.CPDenominazione) Then
                archivio.nome = My.Settings.CPDenominazione
            End If
            archivio.predefino = True

            lstArchivi.list.Add(archivio)
            Dim jsonLstArchivi = JsonConvert.SerializeObject(lstArchivi, Newtonsoft.Json.Formatting.Indented)
            My.Settings.NODBArchivi = jsonLstArchivi
            My.Settings.Save()
        Else
            lstArchivi = JsonConvert.DeserializeObject(Of clsArchivioList)(My.Settings.NODBArchivi)

        End If
    End Sub
    ''' <summary>
    ''' End after Close stops the process immediately, even if other forms are still open.
    ''' </summary>
    Private Sub EsciToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EsciToolStripMenuItem.Click

        Me.Close()
        End

    End Sub
    Private Sub ConfigurazioneToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ConfigurazioneToolStripMenuItem.Click
        Dim frm As New frmConfigurazione()
        frm.ShowDialog()
        frm.Dispose()
    End Sub

    ''' <summary>
    ''' Requeries tbl_altre_uscite with the caller's where clause and stores the rows in
    ''' dtAltreUscite, which backs the virtual list. Setting VirtualListSize makes the list request
    ''' only the rows it displays. where must be a complete condition, because the year filter is
    ''' appended with a leading and. Denominazione falls back to Nome and cognome joined by a space
    ''' when it is null.
    ''' </summary>
    Public Function visualizzaAltreUscite(ByVal where As String) As Integer

        Me.Cursor = Cursors.WaitCursor
        tsprogressbar.Minimum = 0
        tsprogressbar.Value = 0

        Dim conteggio As Integer
        Dim Dati As DataSet

        Dim orderby As String = "DataRif desc"

        ' The year filter compares strftime('%Y', datarif) as text, so datarif must be stored in a
        ' form SQLite date functions parse, such as yyyy-MM-dd.
        If My.Settings.NODBannoesercizio <> 9999 Then
            where = where & " and strftime('%Y', datarif)='" & My.Settings.NODBannoesercizio & "'"
        End If

        Dati = getSqlDataset("select id,(case when Denominazione is null then Nome || ' ' || cognome else Denominazione end) as denominazione,NumeroRif,DataRif,Saldata,Descrizione,importototaledocumento
                                                    from tbl_altre_uscite  where " & where & " 
                                                    order by " & orderby)

        dtAltreUscite = Dati.Tables(0)
        lstAltreUscite.VirtualListSize = Dati.Tables(0).Rows.Count
        lstAltreUscite.Refresh()

        tsprogressbar.Value = 0

        Me.Cursor = Cursors.Default
        Return conteggio
    End Function
    ''' <summary>
    ''' Same pattern for sends. Each tbl_invii row is joined to its invoices through id_invio and
    ''' grouped, so conteggio in the result is the number of invoices per send. Because of the inner
    ''' join, a send with no invoice does not appear. Rows go to dtInvii behind the virtual
    ''' lstinvii, newest dataInvio first.
    ''' </summary>
    Public Function visualizzaInvii(ByVal where As String) As Integer

        Me.Cursor = Cursors.WaitCursor
        tsprogressbar.Minimum = 0
        tsprogressbar.Value = 0

        Dim conteggio As Integer
        Dim Dati As DataSet

        Dim orderby As String = "dataInvio desc"

        If My.Settings.NODBannoesercizio <> 9999 Then
            where = where & " and strftime('%Y', dataInvio)='" & My.Settings.NODBannoesercizio & "'"
        End If

        Dati = getSqlDataset("select tbl_invii.id,tbl_invii.file,tbl_invii.dataInvio,tbl_invii.esitomsg,count(tbl_fatture.id) as conteggio
                                                    from tbl_invii inner join tbl_fatture on tbl_invii.id=tbl_fatture.id_invio where " & where & " 
                                                    group by tbl_invii.id,tbl_invii.file
                                                    order by " & orderby)


        dtInvii = Dati.Tables(0)
        lstinvii.VirtualListSize = Dati.Tables(0).Rows.Count
        lstinvii.Refresh()

        tsprogressbar.Value = 0

        Me.Cursor = Cursors.Default
        Return conteggio
    End Function

    ''' <summary>
    ''' Loads invoices matching where into dtFatture behind the virtual lstfatture. The inner join
    ''' with tbl_segno_tipo_doc keeps only invoices whose tipo has a row there, and the year filter
    ''' uses the stored anno column.
    ''' </summary>
    Public Function visualizzaFatture(ByVal where As String) As Integer
        Me.Cursor = Cursors.WaitCursor
        tsprogressbar.Minimum = 0
        tsprogressbar.Value = 0
        Dim conteggio As Integer

        Dim Dati As DataSet
        ' The default order is newest date first, then number cast to an integer, so 10 sorts
        ' above 9 rather than below it as text would. A saved order replaces this default, with
        ' Tipo prefixed by tbl_fatture because both joined tables have that column.
        Dim orderby As String = "data desc,CAST(numero AS INT) desc"
        If Not IsNothing(My.Settings.NODBlstFattureOrd) Then
            If My.Settings.NODBlstFattureOrd <> "" Then
                orderby = My.Settings.NODBlstFattureOrd.Replace("Tipo", "tbl_fatture.Tipo")
            End If
        End If
        If My.Settings.NODBannoesercizio <> 9999 Then
            where = where & " and anno=" & My.Settings.NODBannoesercizio
        End If
        Dati = getSqlDataset("select id,
                                                       id_invio,
                                                       File,
                                                       numero,
                                                       tbl_fatture.Tipo,
                                                       data,
                                                       ImportoTotaleDocumento,
                                                       anno,
                                                       piva,
                                                       cdf,
                                                       esito,
                                                       esitomsg,
                                                       saldata,
                                                       CCDenominazione,
                                                       id_metodo_pagamento,
                                                       direzione,
                                                       path,
                                                       esitoXML,
                                                       mese,
                                                       id_invio_comm,
                                                       RinnovaOgni,
                                                       RinnovoFineMese,
                                                       RinnovaIl,
                                                       ImponibileTotaleDocumento,
                                                       IvaTotale,
                                                       DataRicezioneInvio,
                                                       rinnovata,
                                                       nbody,
                                                       id_cliente,editedWeditor,CAST(numero AS INT) as ordnumero,letto from tbl_fatture inner join tbl_segno_tipo_doc on tbl_fatture.tipo=tbl_segno_tipo_doc.tipo where " & where & " order by " & orderby)

        dtFatture = Dati.Tables(0)
        lstfatture.VirtualListSize = Dati.Tables(0).Rows.Count
        lstfatture.Refresh()

        tsprogressbar.Value = 0
        tslabel.Text = "Lettura fatture completata"

        ' The list is rebuilt with nothing selected, so every action that needs a selected invoice
        ' is disabled.
        tbtnModifica.Enabled = False
        tbtnElimina.Enabled = False
        tbtnVisualizza.Enabled = False
        tsmDuplica.Enabled = False
        tsmElimina.Enabled = False
        tsmModifica.Enabled = False
        tsmModificaXMLEditor.Enabled = False
        tsmVisualizza.Enabled = False
        mnuNotaVar.Enabled = False
        RinominaToolStripMenuItem.Enabled = False


        Me.Cursor = Cursors.Default
        Return conteggio
    End Function


End Class
