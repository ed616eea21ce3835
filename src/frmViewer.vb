Option Compare Text
Imports System.Data.SQLite
Imports System.IO
Imports System.Xml
Imports FatturaElettronica

Imports System.Xml.Xsl
Imports System.ComponentModel

Imports System.Windows.Forms.DataVisualization.Charting
Imports FatturaElettronica.Ordinaria.DatiGeneraliDocumento
Imports FatturaElettronica.Common

Public Class frmViewer
    ''' <summary>
    ''' Database id of the invoice row whose file column matches the name of _file. It stays 0 until
    ''' shownotifiche finds that row. It is then used for the read flag, the renewal panel and the
    ''' email form.
    ''' </summary>
    Dim _idfattura As Long


    ''' <summary>
    ''' Not computed here; openFinestraPagamento only copies it to the payment window.
    ''' </summary>
    Public _totaledocumento As Decimal
    ''' <summary>
    ''' Declared As Object, so members such as FatturaElettronicaBody and WriteXml are resolved
    ''' late, at run time, on whatever invoice object carica stored here.
    ''' </summary>
    Public f As Object
    ''' <summary>
    ''' Full path of the invoice XML. It must be set before the form loads, because carica reads it
    ''' and shownotifiche matches its file name against tbl_fatture.
    ''' </summary>
    Public _file As String = ""
    Dim htmlSdi As String = ""
    Public htmlDallanix As String = ""
    ''' <summary>
    ''' fileesito and filenotificaesito hold only the notification file names read from the
    ''' database. They stay empty when no receipt exists, and that gates the extra PDFs in the email
    ''' and the paths in the export.
    ''' </summary>
    Dim fileesito As String = ""
    Dim filenotificaesito As String = ""
    Dim _ricevutaHtml As String = ""
    Dim _notificaesitoHtml As String = ""
    Dim _tipofattura As clsmain.FatturaVersione
    ''' <summary>
    ''' carica compares this against the numeric value 0 to decide whether the renewal button is
    ''' shown.
    ''' </summary>
    Public _direzione As clsmain.direzionePagamento = clsmain.direzionePagamento.Entrata

    ''' <summary>
    ''' Loads the named stylesheet from the application startup folder on every call, runs it over
    ''' the XML text and returns the produced text. A missing or invalid stylesheet raises an
    ''' exception to the caller.
    ''' </summary>
    Public Function renderxslt(_xml As String, _xsl As String) As String
        Dim myXslTrans As New System.Xml.Xsl.XslCompiledTransform()

        myXslTrans.Load(Application.StartupPath & "\" & _xsl)
        Dim sw As New StringWriter()
        Dim pathotput As New StringWriter()
        Dim reader As XmlReader
        reader = Xml.XmlReader.Create(New StringReader(_xml))
        pathotput.ToString()
        myXslTrans.Transform(reader, Nothing, sw)
        sw.Flush()
        sw.Close()
        Return sw.ToString

    End Function

    Private Sub frmViewer_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Places the renewal panel just below the toolbar so it overlays the tab area rather than
        ' the buttons.
        PartRinnovoAutomatico1.Location = New Point(PartRinnovoAutomatico1.Location.X, ToolStrip1.Height)
        ' Plugins are loaded only after carica, so they receive a form that is already filled in.
        carica()
        clsmain.loadplugins(Me)
    End Sub

    Public Sub carica()
        ' Whichever direzionePagamento member has value 0 hides the renewal button.
        If _direzione = 0 Then
            tsRinnovo.Visible = False
        End If
        My.Settings.NODBwindowsstate.Restore(Me, False, True, True)
        ' readfile yields Nothing when the file cannot be read. The Else branch then warns and
        ' closes the form.
        Dim _stream As System.IO.MemoryStream = clsmain.readfile(Me._file)

        If Not IsNothing(_stream) Then
            Dim binded As Boolean = False

            ' The detected version picks both the reader used to parse the invoice and the
            ' stylesheet used for the SDI view.
            _tipofattura = clsmain.getFatturaVersione(_stream)

            ' binded is set only for Ordinaria and PubblicaAmministrazione. A Semplificata invoice
            ' skips the body and attachment menus below, because that code casts f to
            ' FatturaOrdinaria.
            Select Case _tipofattura
                Case clsmain.FatturaVersione.Ordinaria
                    Me.f = clsmain.readFatturaElettronica(_file, False, _stream)
                    binded = True
                Case clsmain.FatturaVersione.PubblicaAmministrazione
                    Me.f = clsmain.readFatturaElettronica(_file, False, _stream)
                    binded = True
                Case clsmain.FatturaVersione.Semplificata
                    Me.f = clsmain.readFatturaElettronicaSemplificata(_file, False, _stream)

            End Select

            Dim xmlText As String = ""
            ' The parsed object is serialized back into XML text so the same text can feed both
            ' stylesheet renderings. The writer must be flushed before the StringWriter is read,
            ' or the text would be incomplete.
            Dim sw As New StringWriter()
            Dim writer As XmlWriter = Xml.XmlWriter.Create(sw)
            Me.f.WriteXml(writer)
            writer.Flush()
            Dim parsedEmpl As XmlReader = Xml.XmlReader.Create(New StringReader(sw.ToString()))
            xmlText = sw.ToString
            writer.Close()
            ' Chooses the SDI stylesheet that matches the detected invoice version.
            Select Case _tipofattura
                Case clsmain.FatturaVersione.Ordinaria
                    htmlSdi = renderxslt(xmlText, "fatturaOrdinaria_v1.2.1.xsl")
                Case clsmain.FatturaVersione.PubblicaAmministrazione
                    htmlSdi = renderxslt(xmlText, "fatturaPA_v1.2.1.xsl")
                Case clsmain.FatturaVersione.Semplificata
                    htmlSdi = renderxslt(xmlText, "fatturaSemplificata_v1.0.xsl")
            End Select

            ' The second rendering, with sdipecstyle.xsl, always runs. It fills websdipec and is
            ' the HTML later turned into the invoice PDF for email and export.
            htmlDallanix = renderxslt(xmlText, "sdipecstyle.xsl")

            ' Attachments stay hidden unless the count k below ends above zero.
            btmAttachment.Visible = False
            If Me.f.FatturaElettronicaBody.count > 0 Then

                If binded = True Then
                    ' nbody numbers the bodies in order: three bodies get tags 0, 1 and 2. That
                    ' tag is the index openFinestraPagamento uses.
                    Dim nbody As Short = 0
                    Dim k As Short = 0
                    If CType(f, FatturaElettronica.Ordinaria.FatturaOrdinaria).FatturaElettronicaBody.Count > 0 Then
                        For Each fatel As FatturaElettronica.Ordinaria.FatturaElettronicaBody.FatturaElettronicaBody In CType(f, FatturaElettronica.Ordinaria.FatturaOrdinaria).FatturaElettronicaBody
                            Dim child = New ToolStripMenuItem()
                            ' The menu text reads "<Numero> del <Data>" for each body.
                            child.Text = fatel.DatiGenerali.DatiGeneraliDocumento.Numero & " del " & fatel.DatiGenerali.DatiGeneraliDocumento.Data
                            child.Tag = nbody
                            nbody = nbody + 1
                            AddHandler child.Click, AddressOf tbtnPagamenti_ItemClicked
                            tbtnPagamenti.DropDownItems.Add(child)
                            If Not IsNothing(fatel.Allegati) Then
                                ' k sums attachments across all bodies. For example, 2 in the
                                ' first body and 1 in the second give "&Allegati (3)", where the
                                ' ampersand makes Alt+A the access key.
                                k = k + fatel.Allegati.Count


                                Dim i As Short = 0
                                For Each item As FatturaElettronica.Common.Allegati In fatel.Allegati

                                    Dim child2 = New ToolStripMenuItem()
                                    child2.Text = item.NomeAttachment
                                    ' The Tag keeps the raw attachment bytes, which
                                    ' DropDown_ItemClicked writes to disk.
                                    child2.Tag = item.Attachment
                                    btmAttachment.DropDownItems.Add(child2)

                                    ' Removing before adding keeps exactly one ItemClicked handler
                                    ' on the dropdown, even though this runs once per attachment.
                                    ' Removing a handler that is not attached does nothing.
                                    RemoveHandler btmAttachment.DropDown.ItemClicked, AddressOf DropDown_ItemClicked
                                    AddHandler btmAttachment.DropDown.ItemClicked, AddressOf DropDown_ItemClicked
                                    i = i + 1
                                Next
                            End If
                        Next
                    End If
                    If k > 0 Then
                        btmAttachment.Visible = True
                        btmAttachment.Text = "&Allegati (" & k & ")"
                    End If
                End If
            End If

            ' This must run before the update below, because shownotifiche is what sets
            ' _idfattura. Without it, the update would target id 0.
            shownotifiche()
            clsmain.execsql("update tbl_fatture set letto=1 where id=" & _idfattura, Nothing)

            ' Both browsers are filled only when the SDI rendering produced text.
            If htmlSdi <> "" Then
                webSDI.DocumentText = htmlSdi

                websdipec.DocumentText = Me.htmlDallanix
            End If


        Else

            MessageBox.Show(Me, "Impossibile trovare il file " & _file, "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

            Me.Close()
        End If
    End Sub

    Public Sub tbtnPagamenti_ItemClicked(sender As Object, e As EventArgs)
        ' The clicked item's Tag is the body index set in carica.
        openFinestraPagamento(CType(sender, ToolStripMenuItem).Tag)
    End Sub

    ''' <summary>
    ''' Reads the invoice's database row, renders any outcome notification and receipt into their
    ''' tabs, and removes the tabs that got nothing. It also shows the accept button for esito 3 and
    ''' loads the renewal panel.
    ''' </summary>
    Public Sub shownotifiche()

        Dim ricevutaduo As Boolean = False
        Dim notificaesitoDue As Boolean = False


        ' The row is found by file name alone, with single quotes doubled for the SQL literal. If
        ' no row matches, every notification step is skipped and both notification tabs are
        ' removed.
        Dim irow As DataRow = clsmain.getSqlRow("Select id, esito,esitomsg,NotificaEsito from tbl_fatture where file='" & Replace(Path.GetFileName(_file), "'", "''") & "'", Nothing)

        If Not IsNothing(irow) Then
            _idfattura = irow("id")

            If Not IsDBNull(irow("esito")) Then
                ' esito 3 offers the accept button. btnAccetta_Click moves the invoice to esito 2.
                If irow("esito") = 3 Then
                    btnAccetta.Visible = True
                    sep1.Visible = True
                Else
                    btnAccetta.Visible = False
                    sep1.Visible = False
                End If

            End If

            If Not IsDBNull(irow("NotificaEsito")) Then
                filenotificaesito = irow("NotificaEsito")
                Dim xslt As New System.Xml.Xsl.XslCompiledTransform(True)
                ' An outcome notification is rendered only when its stored file name contains
                ' _NE_. The file is read from the user's notifiche folder.
                If irow("NotificaEsito").ToString.Contains("_NE_") Then
                    xslt.Load(Application.StartupPath & "\NE_v1.0.xsl")

                    If Not IsNothing(xslt) Then

                        Dim _streamxmlNotificaEsito As System.IO.MemoryStream = clsmain.readfile(clsmain.getUserPath("\notifiche\") & irow("NotificaEsito").ToString)
                        If Not IsNothing(_streamxmlNotificaEsito) Then

                            ' The stream is rewound so the XML reader starts from the first byte.
                            _streamxmlNotificaEsito.Position = 0
                            Dim textout As New StringWriter()

                            xslt.Transform(XmlReader.Create(_streamxmlNotificaEsito), Nothing, textout)
                            textout.Flush()
                            textout.Close()

                            ' Only non-empty output keeps the outcome tab and is stored for export
                            ' and email.
                            If textout.ToString() <> "" Then
                                _notificaesitoHtml = textout.ToString
                                webNotificaEsito.DocumentText = textout.ToString()
                                notificaesitoDue = True
                            End If
                        End If

                    End If
                End If
            End If

            If Not IsDBNull(irow("esitomsg")) Then
                fileesito = irow("esitomsg")
                Dim xslt As New System.Xml.Xsl.XslCompiledTransform(True)
                Dim trovato As Boolean = False
                ' These checks run one after another and each may reload the stylesheet. A name
                ' containing several markers ends up with the last match, MC over NS over RC.
                ' trovato stays False for any other name, and nothing is rendered.
                If irow("esitomsg").ToString.Contains("_RC_") Then
                    xslt.Load(Application.StartupPath & "\RC_v1.1.xsl")
                    trovato = True
                End If
                If irow("esitomsg").ToString.Contains("_NS_") Then
                    xslt.Load(Application.StartupPath & "\NS_v1.1.xsl")
                    trovato = True
                End If
                If irow("esitomsg").ToString.Contains("_MC_") Then
                    xslt.Load(Application.StartupPath & "\MC_v1.1.xsl")
                    trovato = True
                End If

                If trovato = True Then

                    If Not IsNothing(xslt) Then
                        Dim _streamxmlRicevuta As System.IO.MemoryStream = clsmain.readfile(clsmain.getUserPath("\notifiche\") & irow("esitomsg").ToString)
                        If Not IsNothing(_streamxmlRicevuta) Then
                            _streamxmlRicevuta.Position = 0
                            Dim mt As New StringWriter()

                            xslt.Transform(XmlReader.Create(_streamxmlRicevuta), Nothing, mt)
                            mt.Flush()
                            mt.Close()
                            If mt.ToString() <> "" Then
                                _ricevutaHtml = mt.ToString
                                WebRicevuta.DocumentText = mt.ToString()
                                ricevutaduo = True
                            End If
                        End If
                    End If
                End If
            End If
        End If

        ' Tabs are removed by key when nothing was rendered for them, which shifts the positions
        ' of the later tabs.
        If Not ricevutaduo Then

            TabControl1.TabPages.RemoveByKey("tabNotifica")
        End If
        If Not notificaesitoDue Then

            TabControl1.TabPages.RemoveByKey("tabNotificaEsito")
        End If
        Dim Partrinnovo As New partRinnovoAutomatico
        Partrinnovo.Carica(_idfattura)

        ' The embedded renewal panel loads its settings for this invoice. frmViewer_Closing saves
        ' them back with the same id.
        PartRinnovoAutomatico1.Carica(_idfattura)
        tsRinnovo.ShowDropDownArrow = True
    End Sub

    Private Sub tbtnDIaggiorna_Click(sender As Object, e As EventArgs) Handles tbtnDIaggiorna.Click
        Cursor = Cursors.WaitCursor
        ' Printing is chosen by tab position: 0 prints websdipec, 1 webSDI, 2 WebRicevuta. After
        ' shownotifiche removes tabs, position 2 is whichever page now sits third. Other positions
        ' print nothing.
        Select Case TabControl1.SelectedIndex
            Case 0
                websdipec.ShowPrintDialog()
            Case 1
                webSDI.ShowPrintDialog()
            Case 2
                WebRicevuta.ShowPrintDialog()
        End Select
        Cursor = Cursors.Default
    End Sub

    Private Sub tbtnPagamenti_Click(sender As Object, e As EventArgs) Handles tbtnPagamenti.Click

        ' When body menu items exist, the dropdown items open the payment window instead. This
        ' direct open of body 0 happens only when no items were built.
        If tbtnPagamenti.DropDownItems.Count = 0 Then
            openFinestraPagamento(0)
        End If

    End Sub
    ''' <summary>
    ''' Opens the payment window for one body. The payment detail list is pre-filled only when f is
    ''' exactly a FatturaOrdinaria whose body has payment data, and then only from its first
    ''' DatiPagamento entry.
    ''' </summary>
    Public Sub openFinestraPagamento(nbody As Short)
        Dim frmpag As New frmGestionePagamenti
        If Me.f.GetType Is GetType(FatturaElettronica.Ordinaria.FatturaOrdinaria) Then
            If Not IsNothing(Me.f.FatturaElettronicaBody(nbody).DatiPagamento) Then
                If Me.f.FatturaElettronicaBody(nbody).DatiPagamento.Count > 0 Then

                    frmpag.dettagliopagamentolist = New BindingList(Of FatturaElettronica.Ordinaria.FatturaElettronicaBody.DatiPagamento.DettaglioPagamento)(Me.f.FatturaElettronicaBody(nbody).DatiPagamento(0).DettaglioPagamento)
                End If

            End If
        End If
        frmpag._totaledocumento = _totaledocumento
        frmpag.f = f
        frmpag._direzione = _direzione
        ' The payment window's record is located from the invoice file name and the body index.
        frmpag.carica(clsmain.idFatturaFromFilename(Path.GetFileName(_file), nbody))
        frmpag.Show()
    End Sub
    Private Sub DropDown_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs)
        Try
            Dim g As Guid = Guid.NewGuid()
            ' A GUID in "N" format, 32 hex digits without hyphens, prefixes the name so repeated
            ' opens never collide. Path.GetFileName strips any folder parts from the attachment
            ' name.
            Dim fullpath As String = clsmain.getUserPath("temp") & g.ToString("N") & "-" & Path.GetFileName(e.ClickedItem.Text)
            File.WriteAllBytes(fullpath, CType(e.ClickedItem.Tag, Byte()))
            ' Extensions listed in partAllegati.estensioniApribili, compared in lower case, are
            ' opened with their associated program. Any other file is only selected in Explorer.
            If Array.IndexOf(partAllegati.estensioniApribili, Path.GetExtension(fullpath).ToLowerInvariant()) >= 0 Then
                Process.Start(fullpath)
            Else
                Process.Start("explorer.exe", "/select,""" & fullpath & """")
            End If
        Catch ex As Exception
            ' Any failure while writing or launching is reported instead of being thrown to the
            ' caller.
            MessageBox.Show(Me, ex.Message, "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub
    ''' <summary>
    ''' Builds PDFs of the invoice and of any receipt or outcome notification in the temp folder. It
    ''' then opens the email form with them attached and, where one can be found, the customer's
    ''' administration address pre-filled.
    ''' </summary>
    Private Sub tbInviaViaEmail_Click(sender As Object, e As EventArgs) Handles tbInviaViaEmail.Click
        Cursor = Cursors.WaitCursor
        Dim objEnv As Object
        Try
            Dim fileFa As String = ""
            Dim fileRicevua As String = ""
            Dim fileRicevuaNotificaEsito As String = ""
            Dim patt As String = "Fattura"
            Dim patt2 As String = "Ricevuta"
            Dim patt3 As String = "Notifica Esito"
            ' More than one body switches the file name prefix to the plural "Fatture".
            If Me.f.FatturaElettronicaBody.count > 1 Then
                patt = "Fatture"
            End If

            For i As Short = 0 To Me.f.FatturaElettronicaBody.count - 1
                ' Each body adds "<Numero>-<Data> ", so bodies 5 and 6 give "5-<Data> 6-<Data> "
                ' before getcleanfilename processes it.
                fileFa += Me.f.FatturaElettronicaBody(i).DatiGenerali.DatiGeneraliDocumento.Numero & "-" & Me.f.FatturaElettronicaBody(i).DatiGenerali.DatiGeneraliDocumento.Data & " "
                If fileesito <> "" Then
                    fileRicevua += Me.f.FatturaElettronicaBody(i).DatiGenerali.DatiGeneraliDocumento.Numero & "-" & Me.f.FatturaElettronicaBody(i).DatiGenerali.DatiGeneraliDocumento.Data & " "
                End If
                If filenotificaesito <> "" Then
                    fileRicevuaNotificaEsito += Me.f.FatturaElettronicaBody(i).DatiGenerali.DatiGeneraliDocumento.Numero & "-" & Me.f.FatturaElettronicaBody(i).DatiGenerali.DatiGeneraliDocumento.Data & " "
                End If
            Next
            ' The invoice PDF path is always built. The receipt paths remain empty strings when no
            ' notification file name is known.
            fileFa = clsmain.getUserPath("temp") & patt & " n " & clsmain.getcleanfilename(fileFa) & ".pdf"
            If fileRicevua <> "" Then
                fileRicevua = clsmain.getUserPath("temp") & patt2 & clsmain.getcleanfilename(fileRicevua) & ".pdf"
            End If
            If fileRicevuaNotificaEsito <> "" Then
                fileRicevuaNotificaEsito = clsmain.getUserPath("temp") & patt3 & clsmain.getcleanfilename(fileRicevuaNotificaEsito) & ".pdf"
            End If
            ' The invoice PDF comes from the sdipecstyle rendering, not from the SDI view.
            clsmain.salvaPDF(htmlDallanix, fileFa)
            If fileesito <> "" Then
                clsmain.salvaPDF(_ricevutaHtml, fileRicevua)
            End If
            If filenotificaesito <> "" Then
                clsmain.salvaPDF(_notificaesitoHtml, fileRicevuaNotificaEsito)
            End If
            Dim myFrm As New frmInviaViaEmail
            myFrm.id_fattura = _idfattura
            myFrm._allegati = fileFa
            myFrm.lblallegato1.Text = Path.GetFileName(fileFa)
            If fileRicevua <> "" Then
                myFrm.lblAllegato2.Text = Path.GetFileName(fileRicevua)
                ' Attachment paths are joined with semicolons, invoice first.
                myFrm._allegati += ";" & fileRicevua
            End If
            If fileRicevuaNotificaEsito <> "" Then
                myFrm.lblallegato3.Text = Path.GetFileName(fileRicevuaNotificaEsito)
                myFrm._allegati += ";" & fileRicevuaNotificaEsito
            End If

            ' The customer's email is looked up first by VAT IdCodice. If that lookup is skipped
            ' or yields Nothing, it is then looked up by CodiceFiscale.
            If Not IsNothing(Me.f.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.IdFiscaleIVA) Then
                objEnv = clsmain.getSqlValue("select emailAmministrazione from fa_cliente where PartitaIva='" & Replace(Me.f.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.IdFiscaleIVA.IdCodice, "'", "''") & "'", Nothing)
            End If
            If IsNothing(objEnv) Then
                If Not IsNothing(Me.f.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.CodiceFiscale) Then
                    objEnv = clsmain.getSqlValue("select emailAmministrazione from fa_cliente where CodiceFiscale='" & Replace(Me.f.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.CodiceFiscale, "'", "''") & "'", Nothing)
                End If
            End If

            If Not IsNothing(objEnv) Then
                myFrm.txtIndirizzoEmail.Text = objEnv.ToString()
            End If


            ' The form is shown modally, so Dispose runs only after the user closes it.
            myFrm.ShowDialog()
            myFrm.Dispose()
        Catch ex As Exception
            MessageBox.Show(ex.Message)

        End Try
        ' The wait cursor is reset after the Try block, so it is restored even when an exception
        ' was shown.
        Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Sends a file to a printer chosen in a dialog, using the shell "printto" verb with the quoted
    ''' printer name. The launched program gets 3 seconds after it goes idle, then is asked to close
    ''' its main window, or is killed if that request fails.
    ''' </summary>
    Public Sub printpdf(Filepath As String)
        Using dlg As New PrintDialog
            If dlg.ShowDialog() <> DialogResult.OK Then Exit Sub

            Dim ps As ProcessStartInfo = New ProcessStartInfo()
            ps.Verb = "printto"
            ps.Arguments = """" & dlg.PrinterSettings.PrinterName & """"
            ps.CreateNoWindow = True
            ps.FileName = Filepath
            ps.WindowStyle = ProcessWindowStyle.Hidden
            Dim p As Process = New Process()
            p.StartInfo = ps
            p.Start()
            p.WaitForInputIdle()
            System.Threading.Thread.Sleep(3000)
            If False = p.CloseMainWindow() Then p.Kill()

        End Using
    End Sub

    Private Sub btnAccetta_Click(sender As Object, e As EventArgs) Handles btnAccetta.Click
        If MessageBox.Show(Me, "Vuoi spostare questa fattura tra quelle accettate?", "Sposta Fattura", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            ' Accepting sets esito 2 on the row with the same file name. The main window's tree
            ' and node counts are then refreshed so the invoice appears in its new group.
            clsmain.execsql("update tbl_fatture set esito=2 where file='" & Replace(Path.GetFileName(_file), "'", "''") & "'", Nothing)
            sep1.Visible = False
            btnAccetta.Visible = False
            frmMain.tw_AfterSelect(frmMain.tw, Nothing)
            frmMain.conteggioNodi()
        End If


    End Sub

    Private Sub frmViewer_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Ctrl+F8 reveals the otherwise hidden move button.
        If e.Modifiers = Keys.Control AndAlso e.KeyCode = Keys.F8 Then
            tbtnSposta.Visible = True
        End If

    End Sub

    Private Sub tbtnSposta_Click(sender As Object, e As EventArgs) Handles tbtnSposta.Click
        Dim frm As New frmSposta
        frm.carica(_file)
        ' Any result other than None refreshes the main window's tree and counts.
        If frm.ShowDialog() <> Windows.Forms.DialogResult.None Then
            frmMain.tw_AfterSelect(frmMain.tw, Nothing)
            frmMain.conteggioNodi()
        End If
        frm.Dispose()

    End Sub

    Private Sub frmViewer_Closed(sender As Object, e As EventArgs) Handles Me.Closed

        ' The window layout is saved for the next carica restore, and the dialog result is set to
        ' OK on every close.
        My.Settings.NODBwindowsstate.Save(Me, True, True)
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub tsRinnovo_Click(sender As Object, e As EventArgs) Handles tsRinnovo.Click

        ' Toggles the renewal panel that overlays the tabs.
        PartRinnovoAutomatico1.Visible = Not (PartRinnovoAutomatico1.Visible)

    End Sub


    Private Sub TabControl1_MouseMove(sender As Object, e As MouseEventArgs) Handles TabControl1.MouseMove
        ' Moving the mouse over the tabs hides the overlaid renewal panel.
        PartRinnovoAutomatico1.Visible = False
    End Sub
    ''' <summary>
    ''' This has no Handles clause, so it runs only where a handler is attached with AddHandler.
    ''' </summary>
    Private Sub WebRicevuta_GotFocus(sender As Object, e As EventArgs)

        PartRinnovoAutomatico1.Visible = False
    End Sub

    Private Sub frmViewer_Closing(sender As Object, e As CancelEventArgs) Handles Me.Closing
        ' Saves the renewal settings under the id found by shownotifiche, before the form closes.
        PartRinnovoAutomatico1.Salva(_idfattura)
    End Sub

    Private Sub tbtnEsporta_Click(sender As Object, e As EventArgs) Handles tbtnEsporta.Click
        Dim myFrm As New frmEsporta
        myFrm.htmlRicevuta = Me._ricevutaHtml
        myFrm.htmlSDI = htmlSdi
        myFrm.htmlDallaNix = htmlDallanix
        myFrm.fileFattura = Me._file
        If filenotificaesito <> "" Then
            ' The export receives full paths in the notifiche folder, and only for notifications
            ' whose file names are known.
            myFrm.fileNotificaEsito = clsmain.getUserPath("\notifiche\") & filenotificaesito
        End If
        myFrm.htmlNotificaEsito = Me._notificaesitoHtml
        If fileesito <> "" Then
            myFrm.fileRicevuta = clsmain.getUserPath("\notifiche\") & fileesito
        End If

        ' Attachments are reported as present when the attachment menu received any items in
        ' carica.
        myFrm.hasAllegati = btmAttachment.HasDropDownItems
        ' The invoice object is passed only for the Ordinaria and PubblicaAmministrazione
        ' versions, not for Semplificata.
        If _tipofattura = clsmain.FatturaVersione.Ordinaria Or _tipofattura = clsmain.FatturaVersione.PubblicaAmministrazione Then
            myFrm.f = f
        End If
        myFrm.ShowDialog()
        myFrm.Dispose()
    End Sub

    Private Sub ToolStrip1_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles ToolStrip1.ItemClicked

    End Sub

    Private Sub webNotificaEsito_DocumentCompleted(sender As Object, e As WebBrowserDocumentCompletedEventArgs) Handles webNotificaEsito.DocumentCompleted

    End Sub
End Class
