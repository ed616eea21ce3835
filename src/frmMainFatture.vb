' Drives the main invoice window's list of e-invoices, with the menu, keyboard and context-menu
' actions that act on it. The list is virtual: each row is built on demand from dtFatture by
' index, so sorting replaces dtFatture with a reordered copy. An invoice file's folder is always
' derived from its stored outcome ("esito") and direction. The actions that open an invoice form
' then re-run tw_AfterSelect and conteggioNodi to reload the list and the node counts. Option
' Compare Text makes every string "=" and "<>" here case-insensitive, including the column-tag,
' article-code and "FPA12" checks.
Option Compare Text
Imports FatturaElettronica
Imports FatturaElettronica.Defaults
Imports FatturaElettronica.Common
Imports System.Net.Mail
Imports System.Windows.Forms.VisualStyles.VisualStyleElement

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Ctrl+F9 opens the first selected invoice in the ordinary-invoice form. A null outcome falls
    ''' back to Stati.ricevute, and the outcome and direction together pick the folder that holds
    ''' the file. F5 runs the same code as the refresh button.
    ''' </summary>
    Private Sub frmMain_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.Modifiers = Keys.Control AndAlso e.KeyCode = Keys.F9 Then
            If lstfatture.SelectedIndices.Count > 0 Then
                Dim curstat As Stati = Stati.ricevute
                Dim esito As String = ""
                If Not IsDBNull(dtFatture.Rows(lstfatture.SelectedIndices(0)).Item("Esito")) Then
                    esito = dtFatture.Rows(lstfatture.SelectedIndices(0)).Item("Esito")
                End If
                Dim direzione As String = dtFatture.Rows(lstfatture.SelectedIndices(0)).Item("Direzione")
                If esito <> "" Then
                    ' The stored outcome text is converted to the Stati enum by implicit
                    ' conversion.
                    curstat = esito
                End If
                Dim folder As String = clsmain.getFolderFromEsito(curstat, direzione)
                Dim frm As New frmFatturaOrdinaria()
                frm.caricaFattura(clsmain.getUserPath(folder) & dtFatture.Rows(lstfatture.SelectedIndices(0)).Item("File"))

                ' The list and counters are reloaded only when the form returns OK.
                If frm.ShowDialog = DialogResult.OK Then
                    tw_AfterSelect(tw, Nothing)
                    conteggioNodi()
                End If
                frm.Dispose()
            End If
        End If

        If e.KeyCode = Keys.F5 Then
            Cursor = Cursors.WaitCursor
            tbtnDIaggiorna_Click_1(Nothing, Nothing)
            Cursor = Cursors.Default
        End If

    End Sub

    Private Sub frmMain_Closed(sender As Object, e As EventArgs) Handles Me.Closed
        ' The window placement is saved, and the bold list font is released because it is only
        ' ever created on demand and reused.
        My.Settings.NODBwindowsstate.Save(Me, True, True)
        If _fontGrassettoLista IsNot Nothing Then _fontGrassettoLista.Dispose()
    End Sub
    Private Sub tsmModifica_Click(sender As Object, e As EventArgs) Handles tsmModifica.Click
        ' These context-menu entries forward to the matching toolbar or menu handlers, which
        ' ignore their arguments.
        ModificaConFormToolStripMenuItem_Click(Nothing, Nothing)
    End Sub

    Private Sub tsmElimina_Click(sender As Object, e As EventArgs) Handles tsmElimina.Click
        tbtnElimina_Click(Nothing, Nothing)
    End Sub

    Private Sub tsmVisualizza_Click(sender As Object, e As EventArgs) Handles tsmVisualizza.Click
        tbtnVisualizza_Click(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Duplicates the first selected invoice, so a row must be selected. duplicaFattura returns the
    ''' new file, the next number (or the text "NULL" when there is none), the type, the
    ''' transmission progressive, the payment method id and the invoice id.
    ''' </summary>
    Private Sub tsmDuplica_Click(sender As Object, e As EventArgs) Handles tsmDuplica.Click
        Cursor = Cursors.WaitCursor
        Dim fileName As String = dtFatture.Rows(lstfatture.SelectedIndices(0)).Item("File")
        Dim dupres = clsmain.duplicaFattura(fileName, Now.Date)
        Dim frm As New frmFatturaOrdinaria()
        frm.caricaFattura(dupres.file)
        If dupres.lastnum <> "NULL" Then
            ' Single quotes are stripped because the number comes back quoted as an SQL literal.
            frm.fbodyitem.DatiGenerali.DatiGeneraliDocumento.Numero = dupres.lastnum.Replace("'", "")
            frm.numeroDocumento.Text = frm.fbodyitem.DatiGenerali.DatiGeneraliDocumento.Numero
        End If
        frm.fbodyitem.DatiGenerali.DatiGeneraliDocumento.Data = Now
        frm.fbodyitem.DatiGenerali.DatiGeneraliDocumento.TipoDocumento = dupres.tipo
        frm.f.FatturaElettronicaHeader.DatiTrasmissione.ProgressivoInvio = dupres.progid
        ' Payment details are cleared, so the copy does not carry over the source's payment data.
        ' The method is reselected only when an id other than 0 was returned.
        frm.fbodyitem.DatiPagamento.Clear()
        If dupres.id_pag <> 0 Then
            frm.ddmetodopag.SelectedValue = dupres.id_pag
        End If

        ' Descriptions are restored from the saved invoice rows. A line takes a row's description
        ' when its first article code equals that row's code. Rows with an empty or null code are
        ' skipped.
        Dim ds As DataSet = clsmain.getSqlDataset("select codice,descrizione from tbl_fatture_righe where id_fattura=" & dupres.id_fattura, Nothing)
        For Each r As DataRow In ds.Tables(0).Rows
            If Not IsDBNull(r("codice")) AndAlso r("codice") <> "" Then
                For Each el In frm.f.FatturaElettronicaBody(0).DatiBeniServizi.DettaglioLinee
                    If el.CodiceArticolo.Count > 0 AndAlso el.CodiceArticolo(0).CodiceValore = r("codice") Then
                        el.Descrizione = r("descrizione")
                    End If
                Next

            End If
        Next
        ' The list is refreshed whatever the dialog result, because the duplicate file already
        ' exists.
        frm.ShowDialog()
        frm.Dispose()
        tw_AfterSelect(tw, Nothing)
        conteggioNodi()
        Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Reads mail from a chosen date. BeginInvoke runs getMessages asynchronously, so the wait
    ''' cursor is reset at once rather than when reading ends. Without a valid configured address,
    ''' the user is offered the configuration form with its second tab selected.
    ''' </summary>
    Private Sub LeggiDaDataToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LeggiDaDataToolStripMenuItem.Click
        Dim frm As New frmCambiaDataLeggiMail
        If frm.ShowDialog = DialogResult.OK Then
            If clsmain.isValidMailAddress(My.Settings.emailaddress) Then
                Cursor = Cursors.WaitCursor
                Dim getmsg As New dlggetmessage(AddressOf clsmain.getMessages)
                getmsg.BeginInvoke(Me, True, Nothing, Nothing)
                Cursor = Cursors.Default

            Else
                Dim res As DialogResult = MessageBox.Show(Me, "La configurazione della casella di posta elettronica certificata è incompleta o mancante, per ricevere le fatture con DallaNix è necessario inserire tutti i dati relativi alla PEC nella sezione File/Configurazione/PEC." & vbCrLf & "Vuoi configurare la PEC ora?", "Errore", MessageBoxButtons.YesNo, MessageBoxIcon.Information)
                If res = DialogResult.Yes Then
                    Dim frmconf As New frmConfigurazione()
                    frmconf.tabs.SelectedIndex = 1
                    frmconf.ShowDialog()
                    frmconf.Dispose()
                End If
            End If
        End If
        frm.Dispose()
    End Sub

    Private Sub ProdottiToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ProdottiToolStripMenuItem.Click
        Dim frmc As New frmProdottiList
        frmc.ShowDialog()
        frmc.Dispose()
    End Sub
    ''' <summary>
    ''' Clicking the sorted column again flips the direction, and a new column starts ascending. For
    ''' example, a first click on the "Numero" column sorts by "ordnumero ASC" and a second click by
    ''' "ordnumero DESC". The sort string is saved to settings.
    ''' </summary>
    Private Sub lstfatture_ColumnClick(sender As Object, e As ColumnClickEventArgs) Handles lstfatture.ColumnClick
        Dim ascdesc As String = "DESC"
        If e.Column = lvwColumnSorter.SortColumn Then
            ' Reverse the current sort direction for this column.
            If lvwColumnSorter.Order = SortOrder.Ascending Then
                lvwColumnSorter.Order = SortOrder.Descending
                ascdesc = "DESC"
            Else
                lvwColumnSorter.Order = SortOrder.Ascending
                ascdesc = "ASC"
            End If
        Else
            ' Set the column number that is to be sorted; default to ascending.
            lvwColumnSorter.SortColumn = e.Column
            lvwColumnSorter.Order = SortOrder.Ascending
            ascdesc = "ASC"
        End If
        ' Perform the sort with these new sort options.
        Dim tagoncol As String = lstfatture.Columns(e.Column).Tag
        ' Columns are sorted by the table field named in their Tag. Numero is swapped for
        ' ordnumero, a separate field.
        If lstfatture.Columns(e.Column).Tag = "Numero" Then
            tagoncol = "ordnumero"
        End If
        Dim dv As DataView = dtFatture.DefaultView
        dv.Sort = tagoncol & " " & ascdesc
        My.Settings.NODBlstFattureOrd = dv.Sort
        My.Settings.Save()
        ' ToTable builds a reordered copy. This is needed because RetrieveVirtualItem reads
        ' dtFatture.Rows by position, and setting the view's sort alone would leave that order
        ' unchanged.
        dtFatture = dv.ToTable()
        lstfatture.Refresh()
    End Sub
    Private Sub ContiCorrentiBancariToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ContiCorrentiBancariToolStripMenuItem.Click
        Dim frmc As New frmConticorrentiList
        frmc.ShowDialog()
        frmc.Dispose()
    End Sub
    Private Sub frmMain_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        ' The panel is sized from the form, leaving room for the toolbar, status strip and menu
        ' plus a fixed margin.
        pnlMainCont.Width = Me.Width - 30
        pnlMainCont.Height = Me.Height - tbtnInviaSDI.Height - StatusStrip1.Height - MenuStrip1.Height - 50


    End Sub


    ''' <summary>
    ''' Bold font shared by the cells of unread incoming invoices. It is created once from the first
    ''' such row's font and disposed when the form closes.
    ''' </summary>
    Private _fontGrassettoLista As Font

    ''' <summary>
    ''' Builds a virtual list row from dtFatture at the requested index. The cells are file, date,
    ''' number, type name, receipt/delivery date, amount, counterpart, payment state, then the
    ''' counterpart again when present. An outcome not listed keeps the default image, and a null
    ''' outcome shows image 1.
    ''' </summary>
    Private Sub lstfatture_RetrieveVirtualItem(sender As Object, e As RetrieveVirtualItemEventArgs) Handles lstfatture.RetrieveVirtualItem
        If dtFatture.Rows.Count > 0 Then
            Dim lvi As New ListViewItem()
            Dim dr As DataRow
            dr = dtFatture.Rows(e.ItemIndex)
            If Not IsDBNull(dr("esito")) Then
                Select Case dr("esito")
                    Case Stati.inviate : lvi.ImageIndex = 2
                    Case Stati.rifiutate : lvi.ImageIndex = 4
                    Case Stati.consegnate : lvi.ImageIndex = 7
                    Case Stati.mancataconsegna : lvi.ImageIndex = 10
                    Case Stati.errore : lvi.ImageIndex = 0
                End Select
            Else
                lvi.ImageIndex = 1 'In lavorazione
            End If
            lvi.Text = dr("file")
            lvi.SubItems.Add(dr!Data)
            If Not IsDBNull(dr!Numero) Then
                lvi.SubItems.Add(dr!Numero)
            Else
                lvi.SubItems.Add("")
            End If
            If Not IsDBNull(dr!tipo) Then
                ' The type code is looked up in the library's document-type table to show its
                ' name. A code that is not found gives an empty cell.
                Dim tipodoc As New FatturaElettronica.Tabelle.TipoDocumento
                Dim TrovatoTD As Boolean = False
                For Each ctd In tipodoc.List
                    If ctd.Codice = dr!tipo Then
                        lvi.SubItems.Add(ctd.Nome)
                        TrovatoTD = True
                        Exit For
                    End If
                Next
                If Not TrovatoTD Then
                    lvi.SubItems.Add("")
                End If
            Else
                lvi.SubItems.Add("")
            End If
            If Not IsDBNull(dr!DataRicezioneInvio) Then
                lvi.SubItems.Add(dr!DataRicezioneInvio)
            Else
                lvi.SubItems.Add("")
            End If
            ' Format with "#,##0.00" uses the current culture's separators; 1234.5 becomes
            ' "1.234,50" under Italian settings.
            lvi.SubItems.Add(Format("€ " & Format(dr!ImportoTotaleDocumento, "#,##0.00")))
            If Not IsDBNull(dr!CCDenominazione) Then
                lvi.SubItems.Add(dr!CCDenominazione)
            Else
                lvi.SubItems.Add("")
            End If
            If Not IsDBNull(dr!direzione) Then
                ' A true direction marks an incoming invoice. Headers are renamed per row, so they
                ' match the direction of the last row retrieved.
                If dr!direzione Then
                    lstfatture.Columns(6).Text = "Fornitore"
                    lstfatture.Columns(4).Text = "Data Ricezione"
                Else
                    lstfatture.Columns(6).Text = "Cliente"
                    lstfatture.Columns(4).Text = "Data Consegna"
                End If
            End If
            If dr!direzione Then

                If dr!saldata Then
                    lvi.SubItems.Add("Pagata")
                Else
                    lvi.SubItems.Add("Da Pagare")

                End If
                ' Unread incoming invoices are drawn with every cell in bold.
                If Not dr!letto Then
                    If lvi.SubItems.Count > 0 Then
                        If _fontGrassettoLista Is Nothing Then _fontGrassettoLista = New Font(lvi.SubItems(0).Font, FontStyle.Bold)
                        Dim nfont = _fontGrassettoLista
                        For Each it As ListViewItem.ListViewSubItem In lvi.SubItems
                            it.Font = nfont
                        Next
                    End If
                End If
            Else
                If dr!saldata Then
                    lvi.SubItems.Add("Incassata")
                Else
                    lvi.SubItems.Add("Da Incassare")
                End If
            End If
            If Not IsDBNull(dr!CCDenominazione) Then
                lvi.SubItems.Add(dr!CCDenominazione)
            End If
            e.Item = lvi
        End If
    End Sub

    ''' <summary>
    ''' Ctrl+C copies the header texts and then, for each selected row, the raw table values of each
    ''' column's Tag field, tab-separated. The copied values are therefore unformatted (for example
    ''' the type code rather than its name).
    ''' </summary>
    Private Sub lstfatture_KeyUp(sender As Object, e As KeyEventArgs) Handles lstfatture.KeyUp
        Cursor = Cursors.WaitCursor
        If e.Control And e.KeyCode = Keys.C Then
            If lstfatture.SelectedIndices.Count > 0 Then
                Dim res As New Text.StringBuilder()
                For Each col In lstfatture.Columns
                    res.Append(col.text & vbTab)
                Next
                res.Append(vbCrLf)
                For Each i In lstfatture.SelectedIndices
                    For Each col In lstfatture.Columns
                        res.Append(dtFatture.Rows(i).Item(col.tag) & vbTab)
                    Next
                    res.Append(vbCrLf)
                Next
                Clipboard.SetText(res.ToString())
            End If
        End If
        Cursor = Cursors.Default
    End Sub

    Private Sub ApriArchivioToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ApriArchivioToolStripMenuItem.Click
        ' Opening from the menu shows the archive dialog, while switching through the drop-down
        ' reloads without it.
        carica(dialogArchivi.si)
    End Sub
    Private Sub ddArchivi_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ddArchivi.SelectedIndexChanged
        ' Changes are ignored while _load is set. The current settings are saved and written to
        ' the database before the directory setting changes, so they stay with the archive being
        ' left.
        If Not IsNothing(ddArchivi.SelectedItem) AndAlso Not _load Then
            My.Settings.Save()
            MySettingsToDB()
            My.Settings.NODBCurDirectory = ddArchivi.SelectedItem.Tag
            My.Settings.Save()
            carica(dialogArchivi.no)
        End If
    End Sub


    ''' <summary>
    ''' Exports every row in its current sorted order in the same tab-delimited layout as the
    ''' clipboard copy. The chosen file is overwritten, and any error is shown as a warning.
    ''' </summary>
    Private Sub EsportaListaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EsportaListaToolStripMenuItem.Click
        Cursor = Cursors.WaitCursor
        Try
            SaveFileDialog1.Filter = "TXT Tab Delimited (*.txt*)|*.txt"
            If SaveFileDialog1.ShowDialog = DialogResult.OK Then
                Dim result As New Text.StringBuilder()
                For Each col As ColumnHeader In lstfatture.Columns
                    result.Append(col.Text & vbTab)
                Next
                result.Append(vbCrLf)
                For Each row As DataRow In dtFatture.Rows
                    For Each col As ColumnHeader In lstfatture.Columns
                        result.Append(row.Item(col.Tag) & vbTab)
                    Next
                    result.Append(vbCrLf)
                Next
                My.Computer.FileSystem.WriteAllText(SaveFileDialog1.FileName, result.ToString, False)
            End If
        Catch ex As Exception
            MessageBox.Show(Me, ex.Message, "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
        Cursor = Cursors.Default
    End Sub

    Private Sub SemplificataToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SemplificataToolStripMenuItem.Click
        Dim frm As New frmFatturaSemplificata()
        ' Creates a new simplified invoice; the second menu entry below reuses this handler.
        frm.creaFattura(Instance.Semplificata)
        If frm.ShowDialog = DialogResult.OK Then
            tw_AfterSelect(tw, Nothing)
            conteggioNodi()
        End If
        frm.Dispose()
    End Sub

    Private Sub SemplificataToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles SemplificataToolStripMenuItem1.Click
        SemplificataToolStripMenuItem_Click(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Opens the invoice form on a new document of the given format and group; a variation note
    ''' for an issued invoice also gets that invoice's customer and a reference to it.
    ''' </summary>
    Private Sub creaFatturaOrdinaria(tipo As Instance, gruppo As gruppoTipoDocumento, Optional collegata As Ordinaria.FatturaOrdinaria = Nothing)
        ' The list and counters are reloaded only when the form returns OK.
        Dim frm As New frmFatturaOrdinaria()
        frm.creaFattura(tipo, gruppo)
        If Not IsNothing(collegata) Then frm.collegaFattura(collegata)
        If frm.ShowDialog = DialogResult.OK Then
            tw_AfterSelect(tw, Nothing)
            conteggioNodi()
        End If
        frm.Dispose()
    End Sub

    ''' <summary>
    ''' Each handler serves two menu items and differs only in the pair of format (Privati or
    ''' PubblicaAmministrazione) and document group it passes.
    ''' </summary>
    Private Sub CreaFatturaToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles CreaFatturaToolStripMenuItem1.Click, FatturaTD01ToolStripMenuItem.Click
        creaFatturaOrdinaria(Instance.Privati, gruppoTipoDocumento.Fattura)
    End Sub

    Private Sub CreaNotaDiVariazioneToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles CreaNotaDiVariazioneToolStripMenuItem1.Click, NoteDiVariazioneToolStripMenuItem.Click
        creaFatturaOrdinaria(Instance.Privati, gruppoTipoDocumento.NotaVariazione)
    End Sub

    Private Sub CreaAutofatturaToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles CreaAutofatturaToolStripMenuItem1.Click, AutofattureToolStripMenuItem.Click
        creaFatturaOrdinaria(Instance.Privati, gruppoTipoDocumento.Autofattura)
    End Sub

    Private Sub CreaFatturaToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles CreaFatturaToolStripMenuItem2.Click, CreaFatturaToolStripMenuItem.Click
        creaFatturaOrdinaria(Instance.PubblicaAmministrazione, gruppoTipoDocumento.Fattura)
    End Sub

    Private Sub CreaNotaDiVariazioneToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles CreaNotaDiVariazioneToolStripMenuItem2.Click, CreaNotaDiVariazioneToolStripMenuItem.Click
        creaFatturaOrdinaria(Instance.PubblicaAmministrazione, gruppoTipoDocumento.NotaVariazione)
    End Sub

    Private Sub CreaAutofatturaToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles CreaAutofatturaToolStripMenuItem2.Click, CreaAutofatturaToolStripMenuItem.Click
        creaFatturaOrdinaria(Instance.PubblicaAmministrazione, gruppoTipoDocumento.Autofattura)
    End Sub

    ''' <summary>
    ''' A variation note for the selected issued invoice, which the menu offers only once that
    ''' invoice can no longer be edited. The note keeps the invoice's format (FPA12 or FPR12).
    ''' </summary>
    Private Sub mnuNotaVar_Click(sender As Object, e As EventArgs) Handles mnuNotaVar.Click
        Dim dr As DataRow = dtFatture.Rows(lstfatture.SelectedIndices(0))
        ' The source invoice is read from the folder derived from its outcome and direction. Any
        ' format other than FPA12 produces a private-format note.
        Dim fo As Ordinaria.FatturaOrdinaria = clsmain.readFatturaElettronica(getUserPath(getFolderFromEsito(dr("esito"), dr("direzione"))) & dr("File"), False)
        If IsNothing(fo) Then
            MessageBox.Show("Impossibile trovare il file " & dr("File"))
        ElseIf fo.FatturaElettronicaHeader.DatiTrasmissione.FormatoTrasmissione = "FPA12" Then
            creaFatturaOrdinaria(Instance.PubblicaAmministrazione, gruppoTipoDocumento.NotaVariazione, fo)
        Else
            creaFatturaOrdinaria(Instance.Privati, gruppoTipoDocumento.NotaVariazione, fo)
        End If
    End Sub

    Private Sub RinominaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RinominaToolStripMenuItem.Click
        Dim currfile As String = dtFatture.Rows(lstfatture.SelectedIndices(0)).Item("File")
        Dim newname As String = InputBox("Nuovo nome file", "Rinomina Fattura", currfile)
        ' An empty answer, which is also what cancelling the input box returns, stops the rename.
        If newname <> "" Then
            If MessageBox.Show(Me, "Sicuro di volre rinominare la fattura? Ricorda che se il nome non corrisponde al nome originale della fattura e non è nel formato corretto, la fattura verrà scartata e le notifiche non verranno associate ad essa, continuare?", "Rinomina fattura", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = System.Windows.Forms.DialogResult.Yes Then
                ' Single quotes are doubled to escape the SQL literal. The file is renamed before
                ' the table is updated; if the rename throws, only the message is shown and the
                ' table keeps the old name.
                Dim statoFile As Stati = Stati.ricevute
                If Not IsDBNull(dtFatture.Rows(lstfatture.SelectedIndices(0)).Item("esito")) Then
                    statoFile = dtFatture.Rows(lstfatture.SelectedIndices(0)).Item("esito")
                End If
                Dim folder As String = getUserPath(getFolderFromEsito(statoFile, dtFatture.Rows(lstfatture.SelectedIndices(0)).Item("direzione")))
                ' When the file is missing from its folder, only the table and the list row are
                ' renamed.
                If IO.File.Exists(folder & currfile) Then
                    Try
                        ' RenameFile takes the new name only, so the file stays in the same
                        ' folder.
                        My.Computer.FileSystem.RenameFile(folder & currfile, newname)
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                        Exit Sub
                    End Try
                End If
                execsql("update tbl_fatture set file='" & newname.Replace("'", "''") & "' where file='" & currfile.Replace("'", "''") & "'")
                dtFatture.Rows(lstfatture.SelectedIndices(0)).Item("File") = newname
            End If
        End If

    End Sub


    ''' <summary>
    ''' Clicking re-runs the selection handler, so clicking the item that is already selected still
    ''' updates whatever that handler refreshes.
    ''' </summary>
    Private Sub lstfatture_MouseClick(sender As Object, e As MouseEventArgs) Handles lstfatture.MouseClick
        lstfatture_SelectedIndexChanged(Nothing, Nothing)
    End Sub
End Class
