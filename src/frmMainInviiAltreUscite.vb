' Handles the main form's list of sending batches (invii) and its list of other expenses (altre
' uscite), along with the edit and move actions on the selected invoice. Both virtual lists build
' each row on demand from dtInvii or dtAltreUscite, using the list index directly as the DataTable
' row index. Invoice actions work out the file's folder from the row's Esito and Direzione through
' getFolderFromEsito and pass the full path to a dialog. After a dialog reports a change,
' tw_AfterSelect and then conteggioNodi are called, always in that order. Option Compare Text
' makes string comparisons in this file, such as esito <> "" and the URL scheme test,
' case-insensitive.
Option Compare Text
Imports System.IO
Imports System.Security.Cryptography
Imports System.Windows.Forms.DataVisualization.Charting
Imports AutoUpdaterDotNET
Imports FluentValidation
Imports ICSharpCode.TextEditor
Imports Newtonsoft.Json
Imports DallaNix.Ricevute
Imports System.Data.SQLite
Imports System.ServiceModel
Imports System.Xml.Serialization
Imports System.Text
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    'uso questo al posto delle select lente



    Private Sub lstinvii_RetrieveVirtualItem(ByVal sender As Object, ByVal e As System.Windows.Forms.RetrieveVirtualItemEventArgs) Handles lstinvii.RetrieveVirtualItem
        ' The ListView raises this for each index it has to draw, so row order in dtInvii is the
        ' display order. When the table is empty, no item is assigned.
        If dtInvii.Rows.Count > 0 Then
            Dim lvt As New ListViewItem
            Dim dr As DataRow
            dr = dtInvii.Rows(e.ItemIndex)
            ' Image 4 is the default. A row gets image 2 when esitomsg is not null, which marks a
            ' batch that has a notice file read by the double-click handler.
            lvt.ImageIndex = 4
            If Not IsDBNull(dr("esitomsg")) Then
                lvt.ImageIndex = 2
            End If
            ' Text and two sub-items fill the three columns: file, DataInvio and Conteggio.
            lvt.Text = dr("file")
            lvt.SubItems.Add(dr("DataInvio"))
            lvt.SubItems.Add(dr("Conteggio"))
            e.Item = lvt
        End If
    End Sub


    ''' <summary>
    ''' Only the first selected batch is used. With no esitomsg, its invoices are shown. With a
    ''' notice, its errors are listed and the user may reset the batch.
    ''' </summary>
    Private Sub lstinvii_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lstinvii.MouseDoubleClick
        If Not IsNothing(lstinvii.SelectedIndices) Then
            If lstinvii.SelectedIndices.Count > 0 Then


                If IsDBNull(dtInvii.Rows(lstinvii.SelectedIndices(0)).Item("esitomsg")) Then
                    'open invio
                    lstinvii.Visible = False
                    ' Hiding the batch list and the statistics and showing pnlFatture switches the
                    ' view. The invoices are then filtered by batch, e.g. batch id 12 gives the
                    ' filter "id_invio=12".
                    Statistiche1.Visible = False
                    pnlFatture.Visible = True
                    visualizzaFatture("id_invio=" & dtInvii.Rows(lstinvii.SelectedIndices(0)).Item("id"))
                    tw.SelectedNode = Nothing


                Else
                    Dim elencoscartate As String


                    ' esitomsg is a file name relative to the notifiche user folder. Its bytes are
                    ' read into memory and deserialized as a RicevutaScarto.
                    Dim minuta As IO.MemoryStream = readfile(getUserPath("notifiche") & dtInvii.Rows(lstinvii.SelectedIndices(0)).Item("esitomsg"))
                    Dim sReader As StreamReader
                    sReader = New StreamReader(minuta)
                    Dim Scarto As RicevutaScarto = DeserializeScarti(sReader.ReadToEnd)
                    sReader.Close()

                    ' Each error description becomes one dash-prefixed line, e.g. two errors give
                    ' "-A" and "-B" above the question.
                    elencoscartate = ""
                    For Each st As Errore In Scarto.ListaErrori
                        elencoscartate &= "-" & st.Descrizione & vbCrLf
                    Next


                    ' Answering No leaves the database and the files unchanged.
                    If MessageBox.Show(Me, elencoscartate & vbCrLf & "Vuoi rimettere le fatture in stato 'Da Inviare'?", "Notifica di scarto", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = Windows.Forms.DialogResult.Yes Then

                        Dim conn As SQLiteConnection
                        conn = openConn()


                        Dim d As DataSet
                        ' Each invoice of the batch is read with its current esito, so that its
                        ' file can be moved out of the folder that matches that state.
                        d = getSqlDataset("select file,esito from tbl_fatture where id_invio=" & dtInvii.Rows(lstinvii.SelectedIndices(0)).Item("id"), conn)
                        For Each r As DataRow In d.Tables(0).Rows
                            ' esito=-1 is the value written for the state the prompt calls 'Da
                            ' Inviare', and the file goes to the Stati.NotSet folder. Single
                            ' quotes are doubled inside the SQL literal, e.g. O'Neil.xml becomes
                            ' 'O''Neil.xml'.
                            execsql("update tbl_fatture set esito=-1 where file='" & r("file").ToString.Replace("'", "''") & "'", conn)
                            'sposta fisicamente i file
                            filemove(getUserPath(getFolderFromEsito(r("esito"), False)) & r("file"), getUserPath(getFolderFromEsito(Stati.NotSet, False)) & r("file"))
                        Next
                        ' The batch row itself is removed only after the loop has reset and moved
                        ' every one of its invoices.
                        execsql("delete from tbl_invii where id=" & dtInvii.Rows(lstinvii.SelectedIndices(0)).Item("id"), conn)
                        If Not IsNothing(conn) Then
                            conn.Close()
                        End If

                        ' Refreshes the view only when the user chose to reset.
                        tw_AfterSelect(tw, Nothing)
                        conteggioNodi()
                    End If




                End If
            End If
        End If
    End Sub


    ''' <summary>
    ''' Links travel in the URL fragment. For a page of the form "page#target", the target opens in
    ''' the default browser and the control goes back to "page".
    ''' </summary>
    Private Sub webinfo_DocumentCompleted(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles webinfo.DocumentCompleted
        ' A URL that contains 404 anywhere is left alone.
        If Not e.Url.ToString.Contains("404") Then
            Dim v() As String = e.Url.ToString.Split("#")
            If v.Length > 1 Then
                Dim link As Uri = Nothing
                ' Only an absolute http or https target is launched. Any other fragment is
                ' dropped, but the navigation back still happens.
                If Uri.TryCreate(v(1), UriKind.Absolute, link) AndAlso (link.Scheme = Uri.UriSchemeHttp OrElse link.Scheme = Uri.UriSchemeHttps) Then
                    Process.Start(link.AbsoluteUri)
                End If
                ' Navigating to the part before '#' raises DocumentCompleted again. That URL has
                ' no fragment, so v.Length is 1 and the handler stops.
                webinfo.Navigate(New Uri(v(0)))
            End If

        End If

    End Sub


    ''' <summary>
    ''' Opens the expense dialog without an id. The views refresh only on OK, and the dialog is
    ''' disposed in either case.
    ''' </summary>
    Private Sub tbtncreaaltrauscita_Click(sender As Object, e As EventArgs) Handles tbtncreaaltrauscita.Click
        Dim f As New frmAltreUsciteGest
        If f.ShowDialog() = Windows.Forms.DialogResult.OK Then
            tw_AfterSelect(tw, Nothing)
            conteggioNodi()
        End If
        f.Dispose()
    End Sub

    ''' <summary>
    ''' Uses the same on-demand scheme as lstinvii, over dtAltreUscite. A null numerorif leaves the
    ''' item text empty, and null Denominazione or Descrizione become empty sub-items, so every row
    ''' keeps six columns.
    ''' </summary>
    Private Sub lstAltreUscite_RetrieveVirtualItem(sender As Object, e As RetrieveVirtualItemEventArgs) Handles lstAltreUscite.RetrieveVirtualItem
        If dtAltreUscite.Rows.Count > 0 Then
            Dim lvt As New ListViewItem
            Dim dr As DataRow
            dr = dtAltreUscite.Rows(e.ItemIndex)


            If Not IsDBNull(dr("numerorif")) Then
                lvt.Text = dr("numerorif")
            End If


            lvt.SubItems.Add(dr("Datarif"))

            If Not IsDBNull(dr("Denominazione")) Then
                lvt.SubItems.Add(dr("Denominazione"))
            Else
                lvt.SubItems.Add("")
            End If

            If Not IsDBNull(dr("Descrizione")) Then
                lvt.SubItems.Add(dr("Descrizione"))
            Else
                lvt.SubItems.Add("")
            End If

            ' The amount gets thousands grouping and two decimals, e.g. 1234.5 becomes "€
            ' 1.234,50" under Italian culture settings. The outer Format with an empty pattern
            ' returns that string unchanged.
            lvt.SubItems.Add(Format("€ " & Format(dr("ImportoTotaleDocumento"), "#,##0.00"), ""))

            ' The saldata column, converted with CBool, chooses between "Pagata" and "Da Pagare".
            If CBool(dr("saldata")) Then
                lvt.SubItems.Add("Pagata")
            Else
                lvt.SubItems.Add("Da Pagare")
            End If


            e.Item = lvt
        End If
    End Sub

    ''' <summary>
    ''' All edit commands start disabled, and a selection re-enables only delete and modify. The
    ''' XML-editor item stays disabled here because it works only on invoices.
    ''' </summary>
    Private Sub lstAltreUscite_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstAltreUscite.SelectedIndexChanged
        tbtnElimina.Enabled = False
        tbtnModifica.Enabled = False
        tsmElimina2.Enabled = False
        tsmModifica2.Enabled = False
        ModificaConEditorXmlToolStripMenuItem.Enabled = False
        If Not IsNothing(lstAltreUscite.SelectedIndices) Then
            If lstAltreUscite.SelectedIndices.Count > 0 Then
                tbtnElimina.Enabled = True
                tbtnModifica.Enabled = True
                tsmElimina2.Enabled = True
                tsmModifica2.Enabled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Goes through the shared modify handler, which checks pnlFatture.Visible to choose between
    ''' invoices and other expenses.
    ''' </summary>
    Private Sub lstAltreUscite_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles lstAltreUscite.MouseDoubleClick
        ModificaConFormToolStripMenuItem_Click(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Re-runs the toggle on every click, so the buttons follow the current selection.
    ''' </summary>
    Private Sub lstAltreUscite_MouseClick(sender As Object, e As MouseEventArgs) Handles lstAltreUscite.MouseClick
        lstAltreUscite_SelectedIndexChanged(Nothing, Nothing)
    End Sub

    Private Sub ToolStripMenuItem6_Click(sender As Object, e As EventArgs) Handles tsmModifica2.Click
        ModificaConFormToolStripMenuItem_Click(Nothing, Nothing)
    End Sub

    Private Sub ToolStripMenuItem7_Click(sender As Object, e As EventArgs) Handles tsmElimina2.Click
        tbtnElimina_Click(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Writes a tab-separated text file: first a line of lstAltreUscite column titles, then one
    ''' line per dtAltreUscite row. Each column's Tag names the DataTable column to read, and every
    ''' field, the last one included, is followed by a tab.
    ''' </summary>
    Private Sub ToolStripMenuItem10_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem10.Click
        Cursor = Cursors.WaitCursor
        Try

            SaveFileDialog1.Filter = "TXT Tab Delimited (*.txt*)|*.txt"
            If SaveFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
                Dim st As New Text.StringBuilder


                'INTESTAZIONE
                For Each ch As ColumnHeader In lstAltreUscite.Columns
                    st.Append(ch.Text & vbTab)
                Next
                st.Append(vbCrLf)

                For Each dr As DataRow In dtAltreUscite.Rows
                    For Each ch As ColumnHeader In lstAltreUscite.Columns
                        st.Append(dr.Item(ch.Tag) & vbTab)
                    Next
                    st.Append(vbCrLf)
                Next
                ' Passing False for append overwrites a file that already exists. Any exception
                ' along the way, such as a Tag that names no column, is shown in a message before
                ' the cursor is reset.
                My.Computer.FileSystem.WriteAllText(SaveFileDialog1.FileName, st.ToString, False)
            End If
        Catch ex As Exception
            MessageBox.Show(Me, ex.Message, "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Works on the first selected invoice. A non-empty Esito replaces the default state ricevute,
    ''' and Direzione is converted with CBool for the folder lookup.
    ''' </summary>
    Private Sub SpostaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SpostaToolStripMenuItem.Click

        Dim stato As Stati = Stati.ricevute
        Dim esito As String = ""


        If Not IsDBNull(dtFatture.Rows(lstfatture.SelectedIndices(0)).Item("Esito")) Then esito = dtFatture.Rows(lstfatture.SelectedIndices(0)).Item("Esito")
        Dim direzione As String = ""
        If Not IsDBNull(dtFatture.Rows(lstfatture.SelectedIndices(0)).Item("Direzione")) Then direzione = dtFatture.Rows(lstfatture.SelectedIndices(0)).Item("Direzione")
        ' Esito is stored as text and converted implicitly, e.g. "2" becomes the Stati member
        ' whose value is 2.
        If esito <> "" Then stato = esito

        Dim path As String = getFolderFromEsito(stato, CBool(direzione))
        Dim f As New frmSposta
        f.carica(getUserPath(path) & dtFatture.Rows(lstfatture.SelectedIndices(0)).Item("File"))
        ' Every result except None refreshes the views, so closing the move dialog with Cancel
        ' also refreshes.
        If f.ShowDialog <> Windows.Forms.DialogResult.None Then
            'aggiorna
            tw_AfterSelect(tw, Nothing)
            conteggioNodi()
        End If
        f.Dispose()

    End Sub

    Private Sub Statistiche1_Load(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' When the invoice panel is visible, the first selected invoice opens in the form that matches
    ''' its version. Otherwise, the first selected other expense opens in frmAltreUsciteGest.
    ''' </summary>
    Private Sub ModificaConFormToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ModificaConFormToolStripMenuItem.Click
        If pnlFatture.Visible Then
            If Not IsNothing(lstfatture.SelectedIndices) Then
                If lstfatture.SelectedIndices.Count > 0 Then
                    Dim path As String

                    'se non inviata allo sdi mando sempre alla cartella ricevute, sennò alla cartella della fattura
                    Dim stato As Stati = Stati.ricevute
                    Dim esito As String = ""

                    ' editedWeditor is set by the XML editor handler below. The user is warned
                    ' that the form recalculates totals and can stop here.
                    If CBool(dtFatture.Rows(lstfatture.SelectedIndices(0)).Item("editedWeditor")) Then
                        If MessageBox.Show(Me, "La fattura che si sta cercando di aprire è stata precedentemente modificata con l'editor XML, aprendola con il form tutti i totali verranno ricalcolati, vuoi procedere comunque?", "Attenzione", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = Windows.Forms.DialogResult.No Then Exit Sub
                    End If


                    If Not IsDBNull(dtFatture.Rows(lstfatture.SelectedIndices(0)).Item("Esito")) Then esito = dtFatture.Rows(lstfatture.SelectedIndices(0)).Item("Esito")

                    Dim direzione As String = dtFatture.Rows(lstfatture.SelectedIndices(0)).Item("Direzione")
                    If esito <> "" Then stato = esito

                    path = getFolderFromEsito(stato, direzione)

                    ' canEdit decides from the state and the direction. When it refuses, only a
                    ' message is shown.
                    If canEdit(stato, direzione) Then
                        Dim FormToLoad
                        ' Ordinaria and PubblicaAmministrazione share frmFatturaOrdinaria, and
                        ' Semplificata uses frmFatturaSemplificata. FormToLoad has no declared
                        ' type, so caricaFattura and ShowDialog are bound at run time.
                        Select Case getFatturaVersione(getUserPath(path) & dtFatture.Rows(lstfatture.SelectedIndices(0)).Item("File"))
                            Case clsmain.FatturaVersione.Ordinaria, clsmain.FatturaVersione.PubblicaAmministrazione
                                FormToLoad = New frmFatturaOrdinaria
                            Case clsmain.FatturaVersione.Semplificata
                                FormToLoad = New frmFatturaSemplificata
                        End Select

                        FormToLoad.caricaFattura(getUserPath(path) & dtFatture.Rows(lstfatture.SelectedIndices(0)).Item("File"))
                        ' An exception from the dialog is shown to the user and the list is refreshed.
                        Try
                            If FormToLoad.ShowDialog = Windows.Forms.DialogResult.OK Then
                                tw_AfterSelect(tw, Nothing)
                                conteggioNodi()
                            End If
                        Catch ex As Exception
                            MessageBox.Show(Me, ex.Message, "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            tw_AfterSelect(tw, Nothing)
                            conteggioNodi()
                        End Try
                        ' The form is disposed after both the OK path and the error path.
                        FormToLoad.Dispose()

                    Else
                        MessageBox.Show(Me, "Impossibile modificare questo tipo di fattura, si possono modificare solo fatture non ancora inviate allo SDI o se sono state scartate", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        Exit Sub
                    End If
                End If

            End If

        Else
            'altre uscite
            If Not IsNothing(lstAltreUscite.SelectedIndices) Then
                If lstAltreUscite.SelectedIndices.Count > 0 Then
                    Dim f As New frmAltreUsciteGest
                    ' The row's id goes in through _id before the dialog opens. The create button
                    ' leaves _id unset.
                    f._id = dtAltreUscite.Rows(lstAltreUscite.SelectedIndices(0)).Item("id")
                    If f.ShowDialog = Windows.Forms.DialogResult.OK Then
                        'aggiorna
                        tw_AfterSelect(tw, Nothing)
                        conteggioNodi()
                    End If
                    f.Dispose()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Acts only on invoices. When pnlFatture is hidden, nothing happens.
    ''' </summary>
    Private Sub ModificaConEditorXmlToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ModificaConEditorXmlToolStripMenuItem.Click
        If pnlFatture.Visible Then
            If Not IsNothing(lstfatture.SelectedIndices) Then
                If lstfatture.SelectedIndices.Count > 0 Then
                    Dim path As String

                    'se non inviata allo sdi mando sempre alla cartella ricevute, sennò alla cartella della fattura
                    Dim stato As Stati = Stati.ricevute
                    Dim esito As String = ""
                    If Not IsDBNull(dtFatture.Rows(lstfatture.SelectedIndices(0)).Item("Esito")) Then esito = dtFatture.Rows(lstfatture.SelectedIndices(0)).Item("Esito")

                    Dim direzione As String = dtFatture.Rows(lstfatture.SelectedIndices(0)).Item("Direzione")
                    If esito <> "" Then stato = esito

                    path = getFolderFromEsito(stato, direzione)

                    If canEdit(stato, direzione) Then
                        Dim ff As String = getUserPath(path) & dtFatture.Rows(lstfatture.SelectedIndices(0)).Item("File")
                        Dim m As IO.MemoryStream = readfile(ff)
                        Dim sr As New StreamReader(m)
                        Dim docText As String
                        docText = sr.ReadToEnd
                        sr.Close()

                        Dim f As New frmRawXml
                        If docText <> String.Empty Then

                            ' Despite its name, lastLine holds the text before the first line
                            ' break, which is the file's first line. That line is kept out of the
                            ' editor.
                            Dim lastLine As String = docText.Split(Environment.NewLine)(0)
                            f.TextEditorControl1.Text = docText.Replace(lastLine & Environment.NewLine, String.Empty)
                            If f.ShowDialog = Windows.Forms.DialogResult.Yes Then
                                ' Only a Yes result saves. The first line is put back in front of
                                ' the edited text, and the row is then flagged editedWeditor so
                                ' the form editor warns before it recalculates totals.
                                writefile(ff, lastLine & Environment.NewLine & f.TextEditorControl1.Text)

                                'update tbl fatture and set flag "editedWeditor"
                                execsql("update tbl_fatture set editedWeditor=True where file='" & dtFatture.Rows(lstfatture.SelectedIndices(0)).Item("File").ToString.Replace("'", "''") & "'")

                            End If


                        End If
                        f.Dispose()

                    Else
                        MessageBox.Show(Me, "Impossibile modificare questo tipo di fattura, si possono modificare solo fatture non ancora inviate allo SDI o se sono state scartate", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        Exit Sub
                    End If
                End If
            End If

        End If
    End Sub

    ''' <summary>
    ''' Toolbar entry that forwards to the same XML editor handler.
    ''' </summary>
    Private Sub tsmModificaXMLEditor_Click(sender As Object, e As EventArgs) Handles tsmModificaXMLEditor.Click
        ModificaConEditorXmlToolStripMenuItem_Click(sender, e)
    End Sub

    ''' <summary>
    ''' adwbox is called only when the registration dialog returns OK.
    ''' </summary>
    Private Sub RegistraVersioneSupporterToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RegistraVersioneSupporterToolStripMenuItem.Click
        Dim f As New frmRegistrati
        If f.ShowDialog() = Windows.Forms.DialogResult.OK Then
            adwbox()
        End If
        f.Dispose()
    End Sub

End Class
