Imports DallaNix
Imports FatturaElettronica.Ordinaria
Imports FatturaElettronica.Ordinaria.FatturaElettronicaBody

''' <summary>The jobs of the main window on an existing invoice, from their controls.</summary>
<Collection("archivio")>
Public Class FatturaEsistenteTest

    ''' <summary>
    ''' An invoice dated today written and stored by the program's own code (writefile,
    ''' fatturestoredata) as the invoice form and the import save it: one line of 100 at 22%, one
    ''' instalment for each amount given; issued and to send, issued with the esito given, or
    ''' received. Returns its file name.
    ''' </summary>
    Private Function Nuova(numero As String, Optional rate As Decimal() = Nothing, Optional esito As Integer = -1, Optional ricevuta As Boolean = False) As String
        ' The invoice is built from the library's empty template for private parties. The header,
        ' body, payments and attachment are filled in below.
        Dim f = FatturaOrdinaria.CreateInstance(FatturaElettronica.Defaults.Instance.Privati)
        With f.FatturaElettronicaHeader
            .DatiTrasmissione.IdTrasmittente.IdPaese = "IT"
            .DatiTrasmissione.IdTrasmittente.IdCodice = "01234567890"
            ' Each call takes the next sending progressive, which also names the file.
            .DatiTrasmissione.ProgressivoInvio = clsmain.getNextInvioFatture()
            .DatiTrasmissione.CodiceDestinatario = "0000000"
            .CedentePrestatore.DatiAnagrafici.IdFiscaleIVA.IdPaese = "IT"
            .CedentePrestatore.DatiAnagrafici.IdFiscaleIVA.IdCodice = "01234567890"
            .CedentePrestatore.DatiAnagrafici.Anagrafica.Denominazione = "Cedente Srl"
            .CedentePrestatore.DatiAnagrafici.RegimeFiscale = "RF01"
            .CessionarioCommittente.DatiAnagrafici.CodiceFiscale = "RSSMRA80A01H501U"
            .CessionarioCommittente.DatiAnagrafici.Anagrafica.Denominazione = "Cliente Spa"
            For Each sede As FatturaElettronica.Common.Sede In {.CedentePrestatore.Sede, .CessionarioCommittente.Sede}
                sede.Indirizzo = "Via Roma 1"
                sede.CAP = "00100"
                sede.Comune = "Roma"
                sede.Nazione = "IT"
            Next
        End With
        ' The body's figures agree: one line of 100 at 22% gives 22 of tax and a document total of
        ' 122.
        Dim b As New FatturaElettronica.Ordinaria.FatturaElettronicaBody.FatturaElettronicaBody
        With b.DatiGenerali.DatiGeneraliDocumento
            .TipoDocumento = "TD01"
            .Divisa = "EUR"
            .Data = Today
            .Numero = numero
            .ImportoTotaleDocumento = 122D
        End With
        b.DatiBeniServizi.DettaglioLinee.Add(New DatiBeniServizi.DettaglioLinee With {.NumeroLinea = 1, .Descrizione = "Consulenza", .PrezzoUnitario = 100D, .PrezzoTotale = 100D, .AliquotaIVA = 22D})
        b.DatiBeniServizi.DatiRiepilogo.Add(New DatiBeniServizi.DatiRiepilogo With {.AliquotaIVA = 22D, .ImponibileImporto = 100D, .Imposta = 22D, .EsigibilitaIVA = "I"})
        ' When rate is given, one DatiPagamento holds one instalment per amount, each due today.
        ' Two amounts of 61 add up to the 122 of the total.
        If rate IsNot Nothing Then
            Dim p As New DatiPagamento.DatiPagamento With {.CondizioniPagamento = "TP01"}
            For Each r In rate
                p.DettaglioPagamento.Add(New DatiPagamento.DettaglioPagamento With {.ModalitaPagamento = "MP05", .DataRiferimentoTerminiPagamento = Today, .ImportoPagamento = r})
            Next
            b.DatiPagamento.Add(p)
        End If
        ' The viewer test opens this attachment and reads its text back from the temp folder.
        b.Allegati.Add(New FatturaElettronica.Common.Allegati With {.NomeAttachment = "nota.txt", .Attachment = Text.Encoding.UTF8.GetBytes("nota")})
        f.FatturaElettronicaBody.Add(b)
        ' With the default esito of -1 and not received, the file lands in da inviare, where the
        ' tests look for it.
        Dim file = clsmain.getUserPath(clsmain.getFolderFromEsito(esito, ricevuta)) & clsmain.getXmlFileName(f.FatturaElettronicaHeader.DatiTrasmissione.ProgressivoInvio)
        clsmain.writefile(file, f)
        clsmain.fatturestoredata(f, file, ricevuta, Nothing)
        ' For an issued invoice the stored esito is then overwritten with the given value, -1
        ' included. A received one keeps what fatturestoredata wrote.
        If Not ricevuta Then
            Archivio.Sql("update tbl_fatture set esito=@p0 where file=@p1", esito, Path.GetFileName(file))
        End If
        Return Path.GetFileName(file)
    End Function

    ''' <summary>Shows the main window and the node of its tree, and selects the row of the file.</summary>
    Private Sub Seleziona(a As Archivio, nodo As String, file As String)
        a.Main.Show()
        ' Find searches the whole tree, since its second argument is True, and the first match is
        ' taken.
        a.Main.tw.SelectedNode = a.Main.tw.Nodes.Find(nodo, True)(0)
        Dim l = a.Main.lstfatture
        l.SelectedIndices.Clear()
        ' lstfatture is virtual, so indexes 0 to VirtualListSize - 1 are scanned for the item
        ' whose text is the file name. First throws if none matches.
        l.SelectedIndices.Add(Enumerable.Range(0, l.VirtualListSize).First(Function(i) l.Items(i).Text = file))
    End Sub

    ''' <summary>
    ''' Opens the viewer on an issued invoice, then its attachment and the export window, and checks
    ''' the HTML, the saved attachment and the read flag.
    ''' </summary>
    <Fact>
    Public Sub VisualizzaMostraNumeroETotale()
        Using a As New Archivio(), d As New Dialoghi()
            Dim file = Nuova("7")
            Seleziona(a, "ndDaInviare", file)
            Dim html As String = Nothing, allegati As String = Nothing, esporta As String = Nothing
            ' Runs when the viewer shows: it captures the HTML and the attachment button's
            ' caption, then queues the rest.
            d.Gestisci(Of frmViewer)(Sub(v)
                                         html = v.htmlDallanix
                                         allegati = v.btmAttachment.Text
                                         ' BeginInvoke runs the queued steps from the viewer's own
                                         ' message loop, once its modal display has started.
                                         v.BeginInvoke(Sub()
                                                           ' A click on the attachment's entry, as the mouse raises it.
                                                           GetType(ToolStrip).GetMethod("OnItemClicked", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(v.btmAttachment.DropDown, {New ToolStripItemClickedEventArgs(v.btmAttachment.DropDownItems(0))})
                                                           ' The export handler is registered before Esporta is
                                                           ' clicked, so the timer of Dialoghi finds it when
                                                           ' the export window shows.
                                                           d.Gestisci(Of frmEsporta)(Sub(x)
                                                                                         esporta = x.htmlDallaNix
                                                                                         x.Close()
                                                                                     End Sub)
                                                           v.tbtnEsporta.PerformClick()
                                                           ' Closing the viewer ends its modal loop, which lets
                                                           ' the click on Visualizza return.
                                                           v.Close()
                                                       End Sub)
                                     End Sub)
            a.Main.tbtnVisualizza.PerformClick()
            ' The HTML carries the document number and the total, written with a dot as the
            ' decimal separator.
            Assert.Contains("n. 7 del", html)
            Assert.Contains("122.00", html)
            ' The caption counts the attachments, one here.
            Assert.Equal("&Allegati (1)", allegati)
            Assert.Equal(html, esporta)
            ' The attachment is written to temp to be opened (opening it needs the desktop: under Mono it fails with a message).
            Assert.Equal("nota", IO.File.ReadAllText(Directory.GetFiles(a.Percorso("temp"), "*-nota.txt").Single()))
            ' Viewing sets the letto flag on the invoice row.
            Assert.True(CBool(a.Valore("select letto from tbl_fatture where file=@p0", file)))
        End Using
    End Sub

    <Fact>
    Public Sub DuplicaDaIlNumeroSuccessivo()
        ' Every message box shown during duplication is answered No.
        Using a As New Archivio(), d As New Dialoghi(DialogResult.No)
            Nuova("41")
            Dim file = Nuova("42")
            Seleziona(a, "ndDaInviare", file)
            Dim numero As String = Nothing
            d.Gestisci(Of frmFatturaOrdinaria)(Sub(f)
                                                   numero = f.numeroDocumento.Text
                                                   f.Close()
                                               End Sub)
            a.Main.tsmDuplica.PerformClick()
            ' Numbers 41 and 42 exist this year, so the copy gets 43.
            Assert.Equal("43", numero)
            Assert.Equal(1L, CLng(a.Valore("select count(*) from tbl_fatture where numero='43' and data=@p0", Format(Today, "yyyy-MM-dd"))))
            ' The copy is already stored before the form opens, so closing the form leaves three
            ' invoices in Da Inviare.
            Assert.Equal(3, FatturaTest.Elenco(a, "ndDaInviare").Count)
        End Using
    End Sub

    <Fact>
    Public Sub SpostaInErroriSpostaIlFileEIlNodo()
        Using a As New Archivio(), d As New Dialoghi()
            Dim file = Nuova("1")
            Seleziona(a, "ndDaInviare", file)
            d.Gestisci(Of frmSposta)(Sub(f)
                                         ' Choosing Errori puts the row under ndErrori and the
                                         ' file in the inviate folder, as the checks below show.
                                         f.ddstato.SelectedItem = "Errori"
                                         f.btnSalva.PerformClick()
                                     End Sub)
            a.Main.SpostaToolStripMenuItem.PerformClick()
            Assert.False(IO.File.Exists(a.Percorso("da inviare") & file))
            Assert.True(IO.File.Exists(a.Percorso("inviate") & file))
            Assert.Empty(FatturaTest.Elenco(a, "ndDaInviare"))
            Assert.Equal({file}, FatturaTest.Elenco(a, "ndErrori"))
            ' With no state chosen, as for a received invoice, Salva neither stores a state nor moves the file.
            Dim ricevuta = Nuova("2", ricevuta:=True)
            ' The state is cleared, so the row holds null before the window opens.
            Archivio.Sql("update tbl_fatture set esito=null where file=@p0", ricevuta)
            Seleziona(a, "ndRicevute", ricevuta)
            d.Gestisci(Of frmSposta)(Sub(f)
                                         f.btnSalva.PerformClick()
                                         f.Close()
                                     End Sub)
            a.Main.SpostaToolStripMenuItem.PerformClick()
            Assert.IsType(Of DBNull)(a.Valore("select esito from tbl_fatture where file=@p0", ricevuta))
            Assert.True(IO.File.Exists(a.Percorso("ricevute") & ricevuta))
        End Using
    End Sub

    ''' <summary>
    ''' Deleting asks for confirmation twice, and Dialoghi answers Yes to both.
    ''' </summary>
    <Fact>
    Public Sub EliminaConDueConfermeTogliRigaEFile()
        Using a As New Archivio(), d As New Dialoghi(DialogResult.Yes)
            Dim file = Nuova("1")
            Seleziona(a, "ndDaInviare", file)
            a.Main.tbtnElimina.PerformClick()
            Assert.Equal({"Eliminare definitivamente la fattura selezionata?", "Sicuro di voler eliminare la fattura selezionata?"}, d.Messaggi)
            ' Both the row and the file are gone.
            Assert.Equal(0L, CLng(a.Valore("select count(*) from tbl_fatture")))
            Assert.False(IO.File.Exists(a.Percorso("da inviare") & file))
        End Using
    End Sub

    ''' <summary>
    ''' A received invoice of 122 in two instalments of 61 counts as paid only once both instalments
    ''' are registered.
    ''' </summary>
    <Fact>
    Public Sub PagataSoloConLaSecondaDiDueRate()
        Using a As New Archivio(), d As New Dialoghi()
            ' Received with two instalments, it starts under ndDaPagare.
            Dim file = Nuova("5", {61D, 61D}, ricevuta:=True)
            Seleziona(a, "ndDaPagare", file)
            Dim saldate As New List(Of Boolean)
            d.Gestisci(Of frmViewer)(Sub(v) v.BeginInvoke(Sub()
                                                           ' The first Pagamenti entry opens the payments
                                                           ' window, which is not modal, since code goes on and
                                                           ' finds it among the open forms.
                                                           v.tbtnPagamenti.DropDownItems(0).PerformClick()
                                                           Dim g = Application.OpenForms.OfType(Of frmGestionePagamenti).Single()
                                                           For riga = 0 To 1
                                                               ' Checking an instalment opens frmRegPagamenti. Its
                                                               ' handler is set again before each check, because
                                                               ' Dialoghi drops a handler once used.
                                                               d.Gestisci(Of frmRegPagamenti)(Sub(r) r.btnSalva.PerformClick())
                                                               ' Column 4 holds the instalment's paid check box.
                                                               g.dgDettagliPagamenti.Rows(riga).Cells(4).Value = True
                                                               ' saldata is read after each check: False after the
                                                               ' first, True after the second.
                                                               saldate.Add(CBool(a.Valore("select saldata from tbl_fatture where file=@p0", file)))
                                                           Next
                                                           g.btnSalva.PerformClick()
                                                           v.Close()
                                                       End Sub))
            a.Main.tbtnVisualizza.PerformClick()
            Assert.Equal({False, True}, saldate)
            ' One payment of 61 is stored per instalment.
            Assert.Equal(2L, CLng(a.Valore("select count(*) from tbl_pagamenti where Uscita=61")))
            Assert.Empty(FatturaTest.Elenco(a, "ndDaPagare"))
            ' Once paid, the invoice moves from ndDaPagare to ndPagate.
            Assert.Equal({file}, FatturaTest.Elenco(a, "ndPagate"))
        End Using
    End Sub

    ''' <summary>
    ''' Sets a monthly renewal from the viewer and creates the renewed invoice from Statistiche.
    ''' Then it checks that a fixed renewal date survives a plain open and close of the viewer.
    ''' </summary>
    <Fact>
    Public Sub RinnovoDalViewerECreaFatturaDaRinnovare()
        Using a As New Archivio(), d As New Dialoghi(DialogResult.Yes)
            Dim file = Nuova("3", esito:=clsmain.Stati.Accettate)
            Seleziona(a, "ndAccettate", file)
            d.Gestisci(Of frmViewer)(Sub(v)
                                         v.tsRinnovo.PerformClick()
                                         ' With renewal every one month, closing the viewer stores
                                         ' 1 in RinnovaOgni.
                                         v.PartRinnovoAutomatico1.chkRinnovaTra.Checked = True
                                         v.PartRinnovoAutomatico1.ddmesi.SelectedValue = 1
                                         v.Close()
                                     End Sub)
            a.Main.tbtnVisualizza.PerformClick()
            Assert.Equal(1L, CLng(a.Valore("select RinnovaOgni from tbl_fatture where file=@p0", file)))
            a.Main.tw.SelectedNode = a.Main.tw.Nodes.Find("ndstatistiche", True)(0)
            ' This invoice is the only row of the renewal grid in the statistics panel.
            Dim g = a.Main.Statistiche1.dgDaRinnovare
            g.Rows(0).Selected = True
            Dim numero As String = Nothing, data As Date
            d.Gestisci(Of frmFatturaOrdinaria)(Sub(f)
                                                   numero = f.numeroDocumento.Text
                                                   data = f.fbodyitem.DatiGenerali.DatiGeneraliDocumento.Data
                                                   f.Close()
                                               End Sub)
            ' CMSCrea creates the renewed invoice and opens it in the form, where the handler
            ' reads its number and date.
            a.Main.Statistiche1.CMSCrea.PerformClick()
            ' Dated on the renewal day, numbered after the invoices of that day's year.
            Assert.Equal(Today.AddMonths(1), data)
            ' This year already holds number 3, so the renewal gets 4. If one month ahead falls in
            ' the next year, it starts from 1.
            Assert.Equal(If(Today.AddMonths(1).Year = Today.Year, "4", "1"), numero)
            ' A fixed renewal date is kept when the viewer is just opened and closed.
            Dim il = Format(Today.AddDays(10), "yyyy-MM-dd")
            ' This sets a fixed date ten days ahead and clears the monthly fields.
            Archivio.Sql("update tbl_fatture set RinnovaIl=@p0,RinnovaOgni=null,rinnovofinemese=null where file=@p1", il, file)
            Seleziona(a, "ndAccettate", file)
            d.Gestisci(Of frmViewer)(Sub(v) v.Close())
            a.Main.tbtnVisualizza.PerformClick()
            Assert.Equal(il & "|", a.Valore("select ifnull(RinnovaIl,'')||'|'||ifnull(RinnovaOgni,'') from tbl_fatture where file=@p0", file))
        End Using
    End Sub

    <Fact>
    Public Sub ModificaDiUnaScartataTieneNomeEProgressivo()
        Using a As New Archivio(), d As New Dialoghi()
            ' State NonRecapitata puts the file in inviate and the row under ndErrori.
            Dim file = Nuova("4", esito:=clsmain.Stati.NonRecapitata)
            ' The progressive is taken before editing and compared afterwards, since saving this
            ' invoice takes no new one.
            Dim progressivo = DallaNix.My.Settings.progressivoInvioFatture
            Seleziona(a, "ndErrori", file)
            FatturaTest.Apri(Of frmFatturaOrdinaria)(d, a.Main.ModificaConFormToolStripMenuItem, AddressOf FatturaTest.Avanti)
            ' Saved without a notification of the outcome, it goes back to Da Inviare under the same name.
            Assert.Equal(progressivo, DallaNix.My.Settings.progressivoInvioFatture)
            Assert.Equal({file}, FatturaTest.Elenco(a, "ndDaInviare"))
            Assert.True(IO.File.Exists(a.Percorso("da inviare") & file))
        End Using
    End Sub

    ''' <summary>
    ''' Saves from the XML editor first without the required Numero, which is refused and marked,
    ''' then with Numero put back.
    ''' </summary>
    <Fact>
    Public Sub EditorXmlRifiutaElementoMancanteEScriveIlFile()
        Using a As New Archivio(), d As New Dialoghi()
            Dim file = Nuova("9")
            Seleziona(a, "ndDaInviare", file)
            Dim rossa As Boolean
            d.Gestisci(Of frmRawXml)(Sub(f) f.BeginInvoke(Sub()
                                                           Dim ed = f.TextEditorControl1
                                                           ' The first button checks the text, which gives the
                                                           ' first message.
                                                           f.ToolStripButton1.PerformClick()
                                                           ' Removing Numero breaks the schema order of
                                                           ' DatiGeneraliDocumento.
                                                           ed.Text = ed.Text.Replace("<Numero>9</Numero>", "")
                                                           ' The second button saves, and with the schema error
                                                           ' it shows the second message.
                                                           f.ToolStripButton2.PerformClick()
                                                           ' The line of the element that comes where Numero is required is marked red.
                                                           Dim riga = ed.Document.LineSegmentCollection(ed.Text.Split(vbLf).ToList().FindIndex(Function(l) l.Contains("<ImportoTotaleDocumento>")))
                                                           ed.TextArea.Select(riga.Offset, riga.Length)
                                                           ' Colours are compared by ToArgb, because Color
                                                           ' equality also compares how the colour was named.
                                                           rossa = ed.TextArea.SelectionColor.ToArgb() = Drawing.Color.Red.ToArgb()
                                                           ' Numero 10 goes back in just before
                                                           ' ImportoTotaleDocumento, its place in the schema.
                                                           ed.Text = ed.Text.Replace("<ImportoTotaleDocumento>", "<Numero>10</Numero><ImportoTotaleDocumento>")
                                                           f.ToolStripButton2.PerformClick()
                                                       End Sub))
            a.Main.ModificaConEditorXmlToolStripMenuItem.PerformClick()
            Assert.Equal("Formato corretto", d.Messaggi(0))
            Assert.Contains("'DatiGeneraliDocumento' has invalid child element 'ImportoTotaleDocumento'", d.Messaggi(1))
            ' The valid save adds no message.
            Assert.Equal(2, d.Messaggi.Count)
            Assert.True(rossa)
            Assert.Contains("<Numero>10</Numero>", IO.File.ReadAllText(a.Percorso("da inviare") & file))
            ' Saving from the editor sets editedWeditor on the row.
            Assert.True(CBool(a.Valore("select editedWeditor from tbl_fatture where file=@p0", file)))
        End Using
    End Sub
End Class
