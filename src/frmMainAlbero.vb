' Keeps the main window's navigation tree and invoice lists in step with the database.
' conteggioNodi turns each node's Tag into a WHERE clause, joins them into one multi-count query,
' and writes the counts back into the node captions. tw_AfterSelect shows the panel that fits the
' chosen node and loads it through that node's Tag. The toolbar and menu handlers fetch, send,
' view, edit and delete documents, then call refeshthree or conteggioNodi so the list and the
' counts match again. The filter button's Tag is state shared with tw_AfterSelect: while it marks
' an active filter, refreshes made from code leave the filtered list alone. Option Compare Text
' makes the string comparisons below, including Select Case on node names, ignore case.
Option Compare Text

Imports FatturaElettronica
Imports System.ComponentModel
Imports System.Runtime.Remoting.Contexts
Imports System.IO
Imports DallaNix.clsmain

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "NODI"

    ''' <summary>
    ''' Builds one SELECT of scalar subqueries, one per node with a non-empty Tag, and runs it once.
    ''' The single result row has one column per node, named after it. Any exception is swallowed,
    ''' so the node captions just stay as they were.
    ''' </summary>
    Sub conteggioNodi()
        Try
            Dim q As String = ""
            For Each nd As TreeNode In lstnodes
                Dim sql As String = ""
                Select Case nd.Name
                    ' Send-history nodes count rows in tbl_invii. The year filter uses SQLite
                    ' strftime on dataInvio.
                    Case "storicoInvii", "storicoInviiErrori", "storicoInviiInviati"
                        If nd.Tag <> "" Then
                            ' A year setting of 9999 means no year condition is added, so the node
                            ' counts every year.
                            If My.Settings.NODBannoesercizio = 9999 Then
                                sql = $"Select count(id) As {nd.Name} from tbl_invii where " & nd.Tag
                            Else
                                sql = $"Select count(id) As {nd.Name} from tbl_invii where " & nd.Tag & " and strftime('%Y', dataInvio)='" & My.Settings.NODBannoesercizio & "'"
                            End If
                        End If

                    ' The other-expense nodes count tbl_altre_uscite and filter the year on
                    ' dataRif.
                    Case "ndAU", "ndAUDaPagare", "ndAUPagate"
                        If nd.Tag <> "" Then
                            If My.Settings.NODBannoesercizio = 9999 Then
                                sql = $"Select count(id) As {nd.Name} from tbl_altre_uscite where " & nd.Tag
                            Else
                                sql = $"Select count(id) As {nd.Name} from tbl_altre_uscite where " & nd.Tag & " and strftime('%Y', dataRif)='" & My.Settings.NODBannoesercizio & "'"
                            End If
                        End If
                    ' Every other node counts invoices. The join with tbl_segno_tipo_doc lets node
                    ' Tags refer to columns of either table, and the year is matched on the anno
                    ' column.
                    Case Else
                        If nd.Tag <> "" Then
                            If My.Settings.NODBannoesercizio = 9999 Then
                                sql = $"Select count(id) As {nd.Name} from tbl_fatture inner join tbl_segno_tipo_doc on tbl_fatture.tipo=tbl_segno_tipo_doc.tipo where " & nd.Tag
                            Else
                                sql = $"Select count(id) As {nd.Name} from tbl_fatture inner join tbl_segno_tipo_doc on tbl_fatture.tipo=tbl_segno_tipo_doc.tipo where " & nd.Tag & " and anno=" & My.Settings.NODBannoesercizio
                            End If

                        End If


                End Select
                If sql <> "" Then
                    ' Each subquery is aliased with the node name, giving for example "(Select
                    ' count(id) As ndDaInviare from ... where <Tag>) as ndDaInviare,". The column
                    ' name is how the result is mapped back to the node.
                    q += "(" & sql & ") as " & nd.Name & ","
                End If

            Next
            ' Removes the trailing comma. If no node contributed, the length is -1, Left raises an
            ' exception, and the outer Try ends the method with no caption changed.
            q = "select " & Microsoft.VisualBasic.Left(q, Len(q) - 1)
            Dim r As DataRow = getSqlRow(q)

            If Not IsNothing(r) Then
                For Each c As DataColumn In r.Table.Columns
                    ' Column names come from node names, so the lookup finds the node. It is
                    ' case-insensitive, so a change in letter case does not break it.
                    Dim node As TreeNode = findNodeByName(c.ColumnName)
                    If Not IsNothing(node) Then

                        ' The count of the ndDaInviare node also decides whether the send button
                        ' is enabled.
                        If r(c.ColumnName) = 0 Then
                            If c.ColumnName = "ndDaInviare" Then
                                tbtnDIInvia.Enabled = False
                            End If
                            ' Removes any earlier count suffix. "Da inviare (3)" is split at "("
                            ' and trimmed, giving "Da inviare".
                            node.Text = Trim(node.Text.Split("(")(0))
                        Else
                            If c.ColumnName = "ndDaInviare" Then
                                tbtnDIInvia.Enabled = True

                            End If
                            ' With a count of 5, the caption "Da inviare (3)" becomes "Da inviare
                            ' (5)". The old suffix is always removed first, so suffixes never pile
                            ' up.
                            node.Text = Trim(node.Text.Split("(")(0)) & " (" & r(c.ColumnName) & ")"

                        End If
                    End If

                Next
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Scans lstnodes in order and returns the first node whose name matches without regard to
    ''' case. If none matches, the function falls through and returns Nothing.
    ''' </summary>
    Private Function findNodeByName(name As String) As TreeNode
        For Each n As TreeNode In lstnodes
            If n.Name.ToLower = name.ToLower Then
                Return n
            End If
        Next
    End Function

#End Region

    Public Sub tw_AfterSelect(sender As Object, e As System.Windows.Forms.TreeViewEventArgs) Handles tw.AfterSelect
        ' Does nothing while _load is set. It also returns when called from code (e is Nothing)
        ' while the filter is active, so a refresh keeps the filtered list.
        If Not _load AndAlso Not (tsFilter.Tag = "1" And e Is Nothing) Then
            Dim nd As TreeNode
            ' A call from code has no event args, so the node currently selected in the tree is
            ' reloaded.
            If IsNothing(e) Then
                nd = tw.SelectedNode
            Else
                nd = e.Node
            End If
            Me.Cursor = Cursors.WaitCursor
            If Not IsNothing(nd) Then
                ' Each case sets panel and toolbar visibility for one of four views: statistics,
                ' other expenses, send history, or invoices. The node's Tag is passed as the
                ' filter for loading that view.
                Select Case nd.Name
                    Case "ndstatistiche"
                        ' The statistics control gets this form before visualizza is called.
                        Statistiche1._frmmain = Me
                        Statistiche1.visualizza()
                        Statistiche1.Visible = True
                        pnlFatture.Visible = False
                        lstinvii.Visible = False
                        lstAltreUscite.Visible = False
                        tbtnArchivia.Visible = True
                        tbtnCreaFattura.Visible = True
                        tbtncreaaltrauscita.Visible = False
                    Case "ndAU", "ndAUDaPagare", "ndAUPagate"
                        Statistiche1.Visible = False
                        pnlFatture.Visible = False
                        lstinvii.Visible = False
                        lstAltreUscite.Visible = True
                        tbtnArchivia.Visible = False
                        tbtnCreaFattura.Visible = False
                        tbtncreaaltrauscita.Visible = True
                        visualizzaAltreUscite(nd.Tag)
                        ' Called with Nothing to bring the toolbar in line with whatever is
                        ' selected in the newly loaded list.
                        lstAltreUscite_SelectedIndexChanged(Nothing, Nothing)
                    Case "storicoInvii", "storicoInviiErrori", "storicoInviiInviati"
                        Statistiche1.Visible = False
                        pnlFatture.Visible = False
                        lstinvii.Visible = True
                        lstAltreUscite.Visible = False
                        tbtnArchivia.Visible = True
                        tbtnCreaFattura.Visible = True
                        tbtncreaaltrauscita.Visible = False
                        visualizzaInvii(nd.Tag)
                    Case Else
                        lstinvii.Visible = False
                        Statistiche1.Visible = False
                        pnlFatture.Visible = True
                        lstAltreUscite.Visible = False
                        tbtnArchivia.Visible = True
                        tbtnCreaFattura.Visible = True
                        tbtncreaaltrauscita.Visible = False

                        ' Invoice nodes with an empty Tag only switch to the invoice panel; the
                        ' list is not reloaded.
                        If nd.Tag <> "" Then
                            visualizzaFatture(nd.Tag)
                            lstfatture_SelectedIndexChanged(Nothing, Nothing)
                        End If
                End Select
            End If
            Me.Cursor = Cursors.Default
        End If

    End Sub
    Public Sub refeshthree()

        ' Reuses the selected node with e set to Nothing, so an active filter is kept, while the
        ' node counts are always recomputed.
        tw_AfterSelect(tw, Nothing)
        conteggioNodi()
    End Sub
    Private Sub tbtnDIaggiorna_Click_1(sender As Object, e As EventArgs) Handles tbtnDIaggiorna.Click, AggiornaToolStripMenuItem.Click

        ' A loaded plugin that has getMessages takes over fetching completely, and the PEC path
        ' below is skipped.
        If Not IsNothing(plugin) Then
            If clsmain.hasmethod(plugin, "getMessages") Then
                Me.Cursor = Cursors.WaitCursor
                Dim imp As New frmImportFatture

                plugin.getMessages(Me, imp)

                Me.Cursor = Cursors.Default
                Exit Sub
            End If
        End If

        If clsmain.isValidMailAddress(My.Settings.emailaddress) Then

            Me.Cursor = Cursors.WaitCursor

            ' BeginInvoke runs clsmain.getMessages asynchronously on a thread-pool thread, so the
            ' cursor comes back at once, before fetching is done.
            Dim dlg As New dlggetmessage(AddressOf clsmain.getMessages)
            dlg.BeginInvoke(Me, False, Nothing, Nothing)
            Me.Cursor = Cursors.Default
        End If
    End Sub
    Private Sub tbtnDIInvia_Click(sender As Object, e As EventArgs) Handles tbtnDIInvia.Click
        ' Sending is allowed with either a valid mailbox address or a plugin that exposes sendXML.
        If clsmain.isValidMailAddress(My.Settings.emailaddress) Or clsmain.hasmethod(plugin, "sendXML") Then
            Dim f As New frminviaASDI With {._frmmain = Me}
            f.ShowDialog()
            ' The tree view and the counts are refreshed only when the send dialog closes with OK.
            If f.DialogResult = DialogResult.OK Then
                tw_AfterSelect(tw, Nothing)
                conteggioNodi()
            End If
            f.Dispose()
        Else
            ' With neither channel available, offers to open the configuration dialog with tab
            ' index 1 selected.
            If MessageBox.Show(Me, "La configurazione della casella di posta elettronica certificata è incompleta o mancante, per ricevere le fatture con DallaNix è necessario inserire tutti i dati relativi alla PEC nella sezione File/Configurazione/PEC." & vbCrLf & "Vuoi configurare la PEC ora?", "Errore", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = Windows.Forms.DialogResult.Yes Then
                Dim f As New frmConfigurazione
                f.tabs.SelectedIndex = 1
                f.ShowDialog()
                f.Dispose()

            End If


        End If
    End Sub

    ''' <summary>
    ''' Editable documents open in the edit form. All others open read-only in frmViewer, and
    ''' afterwards the list and the counts are refreshed.
    ''' </summary>
    Private Sub lstFatture_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles lstfatture.MouseDoubleClick
        If Not IsNothing(lstfatture.SelectedIndices) AndAlso lstfatture.SelectedIndices.Count > 0 Then
            Dim stato As Stati = Stati.ricevute
            Dim esito As String = ""
            If Not IsDBNull(dtFatture.Rows(lstfatture.SelectedIndices(0))("Esito")) Then
                esito = dtFatture.Rows(lstfatture.SelectedIndices(0))("Esito")
            End If
            Dim dir As String = ""
            If Not IsDBNull(dtFatture.Rows(lstfatture.SelectedIndices(0))("Direzione")) Then
                dir = dtFatture.Rows(lstfatture.SelectedIndices(0))("Direzione")
            End If

            ' Esito is text that is converted to the Stati enum. When it is empty or DBNull, the
            ' state stays ricevute.
            If esito <> "" Then
                stato = esito
            End If

            ' The storage folder depends on the state and the direction, and the file path is
            ' built from it below.
            Dim folder As String = clsmain.getFolderFromEsito(stato, dir)
            If clsmain.canEdit(stato, dir) Then
                Me.Cursor = Cursors.WaitCursor
                ModificaConFormToolStripMenuItem_Click(ModificaConFormToolStripMenuItem, Nothing)
                Me.Cursor = Cursors.Default
            Else
                Me.Cursor = Cursors.WaitCursor

                Dim f As New frmViewer
                ' The Direzione text is converted to Boolean: "True" means Entrata, and anything
                ' converting to False means Uscita.
                If dir Then
                    f._direzione = direzionePagamento.Entrata
                    f._totaledocumento = dtFatture.Rows(lstfatture.SelectedIndices(0))("ImportoTotaleDocumento")
                Else
                    f._direzione = direzionePagamento.Uscita
                    f._totaledocumento = dtFatture.Rows(lstfatture.SelectedIndices(0))("ImportoTotaleDocumento")
                End If
                ' The full path is the user folder for this state and direction followed by the
                ' file name stored in the row.
                f._file = clsmain.getUserPath(folder) & dtFatture.Rows(lstfatture.SelectedIndices(0))("File")


                Me.Cursor = Cursors.Default
                f.ShowDialog()
                f.Dispose()
                refeshthree()
            End If


            tbtnVisualizza.Enabled = True
        End If
    End Sub
    Private Sub FatturaAPubblicaAmministrazioneToolStripMenuItem_Click(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' Same viewer path as a double-click, but without the canEdit check. Direzione is read without
    ''' a DBNull guard here.
    ''' </summary>
    Private Sub tbtnVisualizza_Click(sender As Object, e As EventArgs) Handles tbtnVisualizza.Click
        If Not IsNothing(lstfatture.SelectedIndices) AndAlso lstfatture.SelectedIndices.Count > 0 Then
            Dim stato As Stati = Stati.ricevute
            Dim esito As String = ""
            If Not IsDBNull(dtFatture.Rows(lstfatture.SelectedIndices(0))("Esito")) Then
                esito = dtFatture.Rows(lstfatture.SelectedIndices(0))("Esito")
            End If
            Dim dir As String = dtFatture.Rows(lstfatture.SelectedIndices(0))("Direzione")
            If esito <> "" Then
                stato = esito
            End If

            Dim folder As String = clsmain.getFolderFromEsito(stato, dir)


            Dim f As New frmViewer
            If dir Then
                f._direzione = direzionePagamento.Entrata
                f._totaledocumento = dtFatture.Rows(lstfatture.SelectedIndices(0))("ImportoTotaleDocumento")
            Else
                f._direzione = direzionePagamento.Uscita
                f._totaledocumento = dtFatture.Rows(lstfatture.SelectedIndices(0))("ImportoTotaleDocumento")
            End If
            f._file = clsmain.getUserPath(folder) & dtFatture.Rows(lstfatture.SelectedIndices(0))("File")
            f.ShowDialog()
            f.Dispose()
            refeshthree()
        End If
    End Sub

    Private Sub tbtnElimina_Click(sender As Object, e As EventArgs) Handles tbtnElimina.Click
        ' The visible panel decides what is deleted. With the invoice panel shown, the selected
        ' invoice is deleted; otherwise the selected other expense is.
        If pnlFatture.Visible Then
            If Not IsNothing(lstfatture.SelectedIndices) AndAlso lstfatture.SelectedIndices.Count > 0 Then
                Dim stato As Stati = Stati.ricevute
                Dim esito As String = ""
                If Not IsDBNull(dtFatture.Rows(lstfatture.SelectedIndices(0))("Esito")) Then
                    esito = dtFatture.Rows(lstfatture.SelectedIndices(0))("Esito")
                End If
                Dim dir As String = dtFatture.Rows(lstfatture.SelectedIndices(0))("Direzione")
                If esito <> "" Then
                    stato = esito
                End If

                ' The folder is worked out from this row before the row is removed, because that
                ' needs the row's Esito and Direzione.
                Dim folder As String = clsmain.getFolderFromEsito(stato, dir)


                If MessageBox.Show(Me, "Eliminare definitivamente la fattura selezionata?", "Elimina", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
                    ' A second confirmation, because this removes both the database row and the
                    ' file on disk.
                    If MessageBox.Show(Me, "Sicuro di voler eliminare la fattura selezionata?", "Elimina", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
                        ' The row is matched by file name, and single quotes are doubled so the
                        ' SQL literal stays intact.
                        execsql("delete from tbl_fatture where file='" & dtFatture.Rows(lstfatture.SelectedIndices(0))("File").Replace("'", "''") & "'")
                        ' The path is built before Rows.Remove. After the removal, the same
                        ' selected index would point at the next row.
                        Dim f As String = clsmain.getUserPath(folder) & dtFatture.Rows(lstfatture.SelectedIndices(0))("File")
                        If IO.File.Exists(f) Then
                            IO.File.Delete(f)
                        End If
                        dtFatture.Rows.Remove(dtFatture.Rows(lstfatture.SelectedIndices(0)))
                        ' lstfatture is a virtual list backed by dtFatture, so its size must be
                        ' reset to the row count after a removal.
                        lstfatture.VirtualListSize = dtFatture.Rows.Count
                        conteggioNodi()
                    End If
                End If
            End If
        Else
            If Not IsNothing(lstAltreUscite.SelectedIndices) AndAlso lstAltreUscite.SelectedIndices.Count > 0 Then
                If MessageBox.Show(Me, "Eliminare l'altra uscita selezionata?", "Elimina", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
                    ' The id is handled as text and quoted, with any quotes doubled, in the same
                    ' way as the file name above.
                    execsql("delete from tbl_altre_uscite where id='" & dtAltreUscite.Rows(lstAltreUscite.SelectedIndices(0))("id").ToString.Replace("'", "''") & "'")
                    dtAltreUscite.Rows.Remove(dtAltreUscite.Rows(lstAltreUscite.SelectedIndices(0)))
                    lstAltreUscite.VirtualListSize = dtAltreUscite.Rows.Count
                    conteggioNodi()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Starts by disabling every action, then enables them again from the selected row's state and
    ''' direction. It is also called with Nothing after a list is loaded.
    ''' </summary>
    Private Sub lstfatture_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstfatture.SelectedIndexChanged
        tbtnElimina.Enabled = False
        tbtnModifica.Enabled = False
        tbtnVisualizza.Enabled = False
        tsmDuplica.Enabled = False
        RinominaToolStripMenuItem.Enabled = False
        tsmElimina.Enabled = False
        tsmModifica.Enabled = False
        tsmModificaXMLEditor.Enabled = False
        tsmVisualizza.Enabled = False
        mnuNotaVar.Enabled = False
        ' When Esito is DBNull, st keeps the enum's default value and is passed to canEdit as it
        ' is.
        Dim st As Stati
        If Not IsNothing(lstfatture.SelectedIndices) AndAlso lstfatture.SelectedIndices.Count > 0 Then

            If Not IsDBNull(dtFatture.Rows(lstfatture.SelectedIndices(0))("Esito")) Then

                st = dtFatture.Rows(lstfatture.SelectedIndices(0))("Esito")

            End If

            Dim dir As String = ""
            If Not IsDBNull(dtFatture.Rows(lstfatture.SelectedIndices(0))("direzione")) Then
                dir = dtFatture.Rows(lstfatture.SelectedIndices(0))("direzione")
            End If


            If canEdit(st, dir) Then
                tbtnElimina.Enabled = True
                tbtnModifica.Enabled = True
                tsmElimina.Enabled = True
                tsmModifica.Enabled = True
                tsmModificaXMLEditor.Enabled = True
                ModificaConEditorXmlToolStripMenuItem.Enabled = True
            Else
                ' For documents that cannot be edited, incoming ones (Direzione True) may be
                ' deleted. Outgoing ones get the variation-note menu instead.
                If dir Then
                    tbtnElimina.Enabled = True
                    tsmElimina.Enabled = True
                Else
                    tbtnElimina.Enabled = False
                    tsmElimina.Enabled = False
                    mnuNotaVar.Enabled = True
                End If

                tbtnModifica.Enabled = False
                tsmModifica.Enabled = False
                tsmModificaXMLEditor.Enabled = False
                ModificaConEditorXmlToolStripMenuItem.Enabled = False
            End If

            ' Duplicate and rename are offered only when Direzione is the text "false", in any
            ' case.
            If dir.ToLower = "false" Then
                tsmDuplica.Enabled = True
                RinominaToolStripMenuItem.Enabled = True
            Else
                tsmDuplica.Enabled = False
                RinominaToolStripMenuItem.Enabled = False
            End If


            tbtnVisualizza.Enabled = True
            tsmVisualizza.Enabled = True
            ' These lines enable delete for every selected row, overriding what was decided above.
            tbtnElimina.Enabled = True
            tsmElimina.Enabled = True
        End If

    End Sub

    Private Sub PrivatoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PrivatoToolStripMenuItem.Click

    End Sub

    Private Sub PubblicaAmministrazioneToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PubblicaAmministrazioneToolStripMenuItem.Click, tbntcreafatturapa.Click

    End Sub

    Private Sub ImportaFattureToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ImportaFattureToolStripMenuItem.Click
        Dim f As New frmImportFatture With {.frmmain = Me}
        f.ShowDialog()
        f.Dispose()
    End Sub

    Private Sub TipiPagamentoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TipiPagamentoToolStripMenuItem.Click
        Dim f As New frmTipiPagamento
        frmTipiPagamento.ShowDialog()
        frmTipiPagamento.Close()
        frmTipiPagamento.Dispose()
    End Sub


    Private Sub tsFilter_Click(sender As Object, e As EventArgs) Handles tsFilter.Click
        ' A Tag of 0 means no filter is active, so clicking opens the filter dialog. Any other
        ' value clears the active filter.
        If CType(sender, ToolStripButton).Tag = 0 Then

            Dim f As New frmFiltri With {.frmmain = Me}


            If f.ShowDialog() = DialogResult.OK Then

                ' When the filter matched nothing, a warning is shown and the node view is
                ' reloaded. The Tag is still 0 at that point, so the reload is not blocked.
                If lstfatture.Items.Count = 0 Then
                    MessageBox.Show(Me, "Nessun elemento corrispondente hai criteri di ricerca immessi", "Atenzione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    tw_AfterSelect(tsFilter, Nothing)
                    CType(sender, ToolStripButton).Image = My.Resources.filter_16x16
                    CType(sender, ToolStripButton).Tag = 0
                Else

                    ' Marks the filter as active, so later calls to tw_AfterSelect from code keep
                    ' the filtered list.
                    CType(sender, ToolStripButton).Tag = 1

                    Statistiche1.Visible = False
                    pnlFatture.Visible = True
                End If

            End If
            f.Dispose()

        Else

            CType(sender, ToolStripButton).Image = My.Resources.filter_16x16
            ' The Tag is reset before tw_AfterSelect runs; otherwise the filter guard would stop
            ' the list from reloading.
            CType(sender, ToolStripButton).Tag = 0
            tw_AfterSelect(tw, Nothing)

        End If
    End Sub


    Private Sub btnArchivia_Click(sender As Object, e As EventArgs) Handles tbtnArchivia.Click
        Dim f As New frmInviaA
        f.ShowDialog()
        f.Dispose()
    End Sub

    Private Sub ArchiviaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ArchiviaToolStripMenuItem.Click
        ' The archive menu item uses the toolbar button's handler.
        btnArchivia_Click(Nothing, Nothing)
    End Sub

    Private Sub GuidaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles GuidaToolStripMenuItem.Click
        ' Opens the online guide through the shell, so the system's default handler for the URL
        ' starts.
        Process.Start("https://www.guida-fatture.example/guida/introduzione/")
    End Sub

    Private Sub InfoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles InfoToolStripMenuItem.Click
        Dim f As New frmInfo
        f.ShowDialog()
        f.Dispose()
    End Sub

    ' Shown only when the loaded plugin has showImpostazioni (carica); the plugin gets the main
    ' window, as in its other hooks.
    Private Sub ImpostazioniPluginToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ImpostazioniPluginToolStripMenuItem.Click
        plugin.showImpostazioni(Me)
    End Sub

    Private Sub ClientiToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ClientiToolStripMenuItem.Click
        Dim f As New frmClientiList
        f.ShowDialog()
        f.Dispose()
    End Sub

    Private Sub frmMain_Closing(sender As Object, e As CancelEventArgs) Handles Me.Closing
        ' Settings are saved to the database outside the Try, so a failure there is not swallowed.
        clsmain.MySettingsToDB()
        ' Each later step is attempted in order. The first exception skips the rest, but the form
        ' still closes.
        Try
            clsmain.storeNumeratori()
            ' Removes the temp folder and everything in it.
            If System.IO.Directory.Exists(getUserPath("temp")) Then
                System.IO.Directory.Delete(getUserPath("temp"), True)
            End If

            ' Every invoice still unread is marked as read when the window closes.
            execsql("update tbl_fatture set letto=1 where letto=0")
        Catch ex As Exception
        End Try

    End Sub

End Class
