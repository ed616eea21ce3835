Imports DallaNix

''' <summary>
''' Puts back after each test the settings it changed (company data, defaults the forms remember),
''' read once Archivio has moved the settings to the run's own folder.
''' </summary>
Public MustInherit Class ImpostazioniRipristinate
    Implements IDisposable

    ''' <summary>
    ''' Keyed by setting name. It holds the value each setting had when the test object was built,
    ''' and Dispose writes every entry back.
    ''' </summary>
    Private ReadOnly _impostazioni As New Dictionary(Of String, Object)

    Protected Sub New()
        ' Runs the shared constructor of Archivio before anything is read, so that the snapshot
        ' below holds the values as they are once that constructor has done its work, and not the
        ' values from before it ran.
        Runtime.CompilerServices.RuntimeHelpers.RunClassConstructor(GetType(Archivio).TypeHandle)
        ' Walks every property My.Settings declares, so settings a test changes are put back as
        ' well, such as those Azienda sets or faTipoPredefinito.
        For Each p As Configuration.SettingsProperty In DallaNix.My.Settings.Properties
            _impostazioni(p.Name) = DallaNix.My.Settings(p.Name)
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Writes back only the names taken in the constructor. Each value goes back by name
        ' through the settings indexer.
        For Each kv In _impostazioni
            DallaNix.My.Settings(kv.Key) = kv.Value
        Next
    End Sub
End Class

''' <summary>
''' New invoices, variation notes and self-invoices made in frmFatturaOrdinaria
''' from the Crea... items of the main window, compiled section by section and saved with Avanti.
''' </summary>
<Collection("archivio")>
Public Class FatturaTest
    Inherits ImpostazioniRipristinate

    ''' <summary>
    ''' The user's company, as Configurazione stores it, and no optional section ticked by default
    ''' on a new invoice.
    ''' </summary>
    Friend Shared Sub Azienda()
        With DallaNix.My.Settings
            .CPPIVA = "01234567897"
            .CPPREIVA = "IT"
            .CPCDF = "01234567897"
            .CDFAmministratore = "01234567897"
            .CPDenominazione = "Ditta Prova Srl"
            .CPIndirizzo = "Via Verdi"
            .CPCivico = "2"
            .CPCap = "10100"
            .CPComune = "Torino"
            .CPProvincia = "TO"
            .CPNazione = "IT"
            .CPregimefiscale = "RF01"
            .emailaddress = "ditta@pec.it"
            ' Given as text, unlike the flags below, which are set as Boolean through the indexer.
            .faAllegaCopiaCortesia = "False"
        End With
        ' Each optional section starts unticked, so Avanti visits only the sections a test ticks
        ' itself with Sezione(..., True).
        For Each s In {"faConvenzione", "faFattureCollegate", "faOrdineAcquisto", "faRitenuta", "faCausale", "faDatiDDT", "faBollo", "faVeicolo", "faCassaPrev", "faAllegati", "faSconti"}
            DallaNix.My.Settings(s) = False
        Next
    End Sub

    ''' <summary>
    ''' Clicks the menu item or button and runs the steps on the modal form of type T that it
    ''' opens, once the handler of Dialoghi has returned (so that the message boxes and dialogs
    ''' they open are answered). A form the steps leave open is closed and an error in them is
    ''' thrown here, so that a failing step ends the test instead of leaving a window waiting.
    ''' </summary>
    Friend Shared Sub Apri(Of T As Form)(d As Dialoghi, voce As Object, passi As Action(Of T))
        ' Set by the closure on the form's thread and read after PerformClick returns, because the
        ' modal form has closed by then.
        Dim errore As Exception = Nothing
        ' BeginInvoke posts the steps to the form's message queue. They run once the Gestisci
        ' handler has returned and the modal loop is pumping, so the dialogs they open can be
        ' shown and handled.
        d.Gestisci(Of T)(Sub(x) x.BeginInvoke(Sub()
            Try
                passi(x)
            Catch ex As Exception
                errore = ex
            End Try
            ' A form still open after the steps is closed here, so that its ShowDialog returns and
            ' the PerformClick below can return too.
            If x.Visible Then x.Close()
        End Sub))
        ' voce is typed as Object, so PerformClick is bound late and the same helper serves both
        ' menu items and buttons. The call returns only after the modal form is closed.
        voce.PerformClick()
        ' The original exception is kept as inner exception, so its stack trace still shows which
        ' step failed.
        If errore IsNot Nothing Then Throw New Exception(errore.Message, errore)
    End Sub

    ''' <summary>Shows a section of the form (ticked first if asked), as a click on the left list does.</summary>
    Private Shared Sub Sezione(f As frmFatturaOrdinaria, tag As String, Optional spunta As Boolean = False)
        Dim item = f.getItemFromTag(tag)
        ' Ticking comes before selecting, so the section is already among the ticked ones when it
        ' is shown.
        If spunta Then item.Checked = True
        item.Selected = True
    End Sub

    ''' <summary>
    ''' Fills the customer section with a fixed address in Milano. A partita IVA or codice fiscale
    ''' passed as "" leaves that box empty, which the PA test and the rejection test rely on.
    ''' </summary>
    Private Shared Sub Cliente(f As frmFatturaOrdinaria, denominazione As String, partitaIva As String, codiceFiscale As String, destinatario As String)
        Sezione(f, "pnlCliente")
        f.denominazione.Text = denominazione
        f.idCodiceDatiAnagrafici.Text = partitaIva
        f.codiceFiscale.Text = codiceFiscale
        f.indirizzoSede.Text = "Via Roma"
        f.numeroCivicoSede.Text = "1"
        f.capSede.Text = "20100"
        f.comuneSede.Text = "Milano"
        f.provinciaSede.SelectedValue = "MI"
        f.codiceDestinatario.Text = destinatario
    End Sub

    ''' <summary>The document type chosen in Dati Fattura, which numbers the document.</summary>
    Private Shared Sub Tipo(f As frmFatturaOrdinaria, codice As String)
        Sezione(f, "pnlDatiFattura")
        f.ddtipodocumento.SelectedValue = codice
        ' Setting SelectedValue from code does not raise SelectionChangeCommitted in WinForms, so
        ' the handler is called directly. That handler is what numbers the document.
        f.ddtipodocumento_SelectionChangeCommitted(f.ddtipodocumento, EventArgs.Empty)
    End Sub

    ''' <summary>Adds a line at 22% with Aggiungi of Dati Fattura, through the line dialog.</summary>
    Private Shared Sub Riga(d As Dialoghi, f As frmFatturaOrdinaria, descrizione As String, quantita As String, prezzo As String, Optional ritenuta As Boolean = False, Optional cassa As Boolean = False)
        Sezione(f, "pnlDatiFattura")
        ' Button2 is the Aggiungi button of Dati Fattura. This Apri runs nested inside the Apri of
        ' the invoice form, and the inner modal dialog pumps the messages its own steps need.
        Apri(Of frmRigaFatturaOrdinaria)(d, f.Button2, Sub(r)
            r.txtdescrizione.Text = descrizione
            r.txtqta.Text = quantita
            r.txtpu.Text = prezzo
            ' Given as a Decimal, because SelectedValue finds its item with Equals, and a boxed
            ' Integer 22 would not equal a boxed Decimal 22.
            r.ddAliquota.SelectedValue = 22D
            r.chkRitenuta.Checked = ritenuta
            r.chkCassaPrev.Checked = cassa
            r.btnSalva.PerformClick()
        End Sub)
    End Sub

    Private Shared Sub MetodoPagamento(f As frmFatturaOrdinaria, nome As String)
        Sezione(f, "pnlMetodoPagamento")
        ' FindStringExact returns -1 for a name not in the list, and -1 leaves no method selected,
        ' so the name must match the list text exactly.
        f.ddmetodopag.SelectedIndex = f.ddmetodopag.FindStringExact(nome)
    End Sub

    ''' <summary>Avanti through the ticked sections; on the last one it saves.</summary>
    Friend Shared Sub Avanti(f As frmFatturaOrdinaria)
        ' Each click moves to the next ticked section. If islastchecked never turns True, this
        ' loop does not end.
        Do Until f.islastchecked()
            f.btnAvanti.PerformClick()
        Loop
        ' The click made on the last ticked section is the one that saves.
        f.btnAvanti.PerformClick()
    End Sub

    ''' <summary>The files of the list under the tree node.</summary>
    Friend Shared Function Elenco(a As Archivio, nodo As String) As List(Of String)
        ' Searches the whole tree. (0) throws when no node has that key. Selecting the node is
        ' what fills lstfatture.
        a.Main.tw.SelectedNode = a.Main.tw.Nodes.Find(nodo, True)(0)
        Dim l = a.Main.lstfatture
        ' The list is virtual, so each row is built by index through Items(i) up to
        ' VirtualListSize, and only the Text of each row is kept.
        Return Enumerable.Range(0, l.VirtualListSize).Select(Function(i) l.Items(i).Text).ToList()
    End Function

    ''' <summary>The only invoice under Da Inviare, read from its file.</summary>
    Private Shared Function DaInviare(a As Archivio, ByRef file As String) As FatturaElettronica.Ordinaria.FatturaOrdinaria
        ' Single fails the test if there is not exactly one file. The file name is handed back
        ' through ByRef for later queries and reads.
        file = Elenco(a, "ndDaInviare").Single()
        Return clsmain.readFatturaElettronica(a.Percorso("da inviare") & file, False)
    End Function

    ''' <summary>Selects the first row of the list under the node, in the shown main window.</summary>
    Private Shared Sub Seleziona(a As Archivio, nodo As String)
        ' The main window is shown first, and the list is filled through Elenco, so that row 0
        ' exists and is selected for the menu commands that act on the selection.
        a.Main.Show()
        Elenco(a, nodo)
        a.Main.lstfatture.SelectedIndices.Clear()
        a.Main.lstfatture.SelectedIndices.Add(0)
    End Sub

    <Fact>
    Public Sub FatturaAPrivatoConDueRateSalvataEPoiModificata()
        ' Both are disposed at the end of the test, even when an assertion fails.
        Using a As New Archivio(), d As New Dialoghi()
            Azienda()
            Apri(Of frmFatturaOrdinaria)(d, a.Main.CreaFatturaToolStripMenuItem1, Sub(f)
                Cliente(f, "Rossi Mario Srl", "12345678903", "", "0000000")
                Tipo(f, "TD01")
                Riga(d, f, "Consulenza", "2", "100")
                Riga(d, f, "Materiale", "1", "50,5")
                MetodoPagamento(f, "Riba 30 - 60 giorni F.M")
                Avanti(f)
            End Sub)
            ' No message box or dialog was recorded by Dialoghi while the invoice was made.
            Assert.Empty(d.Messaggi)
            Dim file As String = Nothing
            Dim letta = DaInviare(a, file)
            Dim doc = letta.FatturaElettronicaBody(0).DatiGenerali.DatiGeneraliDocumento
            ' The first TD01 in an empty archive gets number 1.
            Assert.Equal("TD01 1", doc.TipoDocumento & " " & doc.Numero)
            Assert.Equal(305.61D, CDec(doc.ImportoTotaleDocumento))
            Assert.Equal("Ditta Prova Srl", letta.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.Anagrafica.Denominazione)
            ' Two instalments of 50%, the last one taking the cent left over.
            Assert.Equal({152.8D, 152.81D}, letta.FatturaElettronicaBody(0).DatiPagamento(0).DettaglioPagamento.Select(Function(p) CDec(p.ImportoPagamento)))
            Assert.Equal("TD01|1|305.61|0|-1", a.Valore("select Tipo||'|'||numero||'|'||ImportoTotaleDocumento||'|'||direzione||'|'||esito from tbl_fatture"))
            ' prezzo*quantita is 2*100 = 200 for the first line and 1*50.5 for the second, ordered
            ' by nRiga.
            Assert.Equal("Consulenza 200;Materiale 50.5", a.Valore("select group_concat(descrizione||' '||(prezzo*quantita),';') from (select * from tbl_fatture_righe order by nRiga)"))
            ' Each new product without a code gets its own price in the catalogue.
            Assert.Equal("Consulenza 100;Materiale 50.5", a.Valore("select group_concat(descrizione||' '||prezzo,';') from (select p.descrizione,z.prezzo from fa_prodotti p join fa_prezzi z on z.id_prodotto=p.id order by p.id)"))
            ' Both instalments are stored under MP12, the code of the chosen Riba method, with the
            ' split shown in the XML.
            Assert.Equal("MP12 152.8;MP12 152.81", a.Valore("select group_concat(ModalitaPagamento||' '||ImportoPagamento,';') from (select * from fa_dettaglio_pagamenti order by numeroRiga)"))
            Assert.Equal("12345678903|Rossi Mario Srl|0000000", a.Valore("select PartitaIva||'|'||Denominazione||'|'||CodiceDestinatario from fa_cliente"))

            ' Modifica con Form opens it again with its data, and saving rewrites the same file.
            Seleziona(a, "ndDaInviare")
            Dim caricata As String = Nothing
            Apri(Of frmFatturaOrdinaria)(d, a.Main.ModificaConFormToolStripMenuItem, Sub(f)
                ' Captured while the form is open, before anything is changed: the customer name,
                ' the 2 lines and the 2 instalment rows.
                caricata = f.denominazione.Text & " " & f.benieservizilist.Count & " " & f.dgDettagliPagamenti.Rows.Count
                ' The extra 10 brings the taxable amount to 260.5. At 22% that is 57.31 of VAT,
                ' for a total of 317.81.
                Riga(d, f, "Trasferta", "1", "10")
                ' A double-click on the first instalment, to give it an early-payment discount.
                d.Gestisci(Of frmDettaglioPagamento)(Sub(p) p.BeginInvoke(Sub()
                    p.txtScontoPagamentoAnticipato.Text = "5"
                    p.btnSalva.PerformClick()
                End Sub))
                ' The handler is not public, so it is called through reflection with column 0 and
                ' row 0, the first instalment.
                GetType(frmFatturaOrdinaria).GetMethod("dgDettagliPagamenti_CellDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, {f.dgDettagliPagamenti, New DataGridViewCellEventArgs(0, 0)})
                Avanti(f)
            End Sub)
            Assert.Equal("Rossi Mario Srl 2 2", caricata)
            ' DaInviare calls Single again, so this also proves that saving rewrote the one file
            ' instead of adding a second.
            Assert.Equal(5D, CDec(DaInviare(a, file).FatturaElettronicaBody(0).DatiPagamento(0).DettaglioPagamento(0).ScontoPagamentoAnticipato))
            Assert.Equal(317.81D, CDec(DaInviare(a, file).FatturaElettronicaBody(0).DatiGenerali.DatiGeneraliDocumento.ImportoTotaleDocumento))
            ' Three lines now, and still one customer row, so saving again did not add a duplicate
            ' customer.
            Assert.Equal("317.81|3|1", a.Valore("select ImportoTotaleDocumento||'|'||(select count(*) from tbl_fatture_righe)||'|'||(select count(*) from fa_cliente) from tbl_fatture"))
        End Using
    End Sub

    <Fact>
    Public Sub FatturaAPubblicaAmministrazione()
        Using a As New Archivio(), d As New Dialoghi()
            Azienda()
            Dim titolo As String = Nothing
            ' This menu item opens the public-administration form, as the title asserted below
            ' shows.
            Apri(Of frmFatturaOrdinaria)(d, a.Main.CreaFatturaToolStripMenuItem2, Sub(f)
                titolo = f.Text
                ' No partita IVA, only a codice fiscale, and a six-character recipient code.
                Cliente(f, "Comune di Prova", "", "80012345678", "UFABCD")
                f.riferimentoAmministrazione.Text = "UFFICIO-TECNICO"
                Tipo(f, "TD01")
                Riga(d, f, "Servizio", "1", "500")
                MetodoPagamento(f, "Bonifico vista fattura")
                Avanti(f)
            End Sub)
            Assert.Equal("Fattura a Pubblica Amministrazione", titolo)
            Assert.Empty(d.Messaggi)
            Dim file As String = Nothing
            Dim letta = DaInviare(a, file)
            ' The public-administration format, with the code given in the form.
            Assert.Equal("FPA12 UFABCD", letta.FatturaElettronicaHeader.DatiTrasmissione.FormatoTrasmissione & " " & letta.FatturaElettronicaHeader.DatiTrasmissione.CodiceDestinatario)
            Assert.Equal("80012345678", letta.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.CodiceFiscale)
            ' 500 + 22% VAT of 110 = 610.
            Assert.Equal(610D, CDec(letta.FatturaElettronicaBody(0).DatiGenerali.DatiGeneraliDocumento.ImportoTotaleDocumento))
            ' The reference is stored in lower case although it was typed in upper case. The empty
            ' partita IVA is stored as null.
            Assert.Equal("80012345678|UFABCD|ufficio-tecnico", a.Valore("select CodiceFiscale||'|'||CodiceDestinatario||'|'||rifAmm from fa_cliente where PartitaIva is null"))
        End Using
    End Sub

    <Fact>
    Public Sub NotaDiVariazioneSuUnaFatturaInviata()
        Using a As New Archivio(), d As New Dialoghi()
            Azienda()
            Apri(Of frmFatturaOrdinaria)(d, a.Main.CreaFatturaToolStripMenuItem1, Sub(f)
                Cliente(f, "Rossi Mario Srl", "12345678903", "", "0000000")
                Tipo(f, "TD01")
                Riga(d, f, "Consulenza", "1", "100")
                Avanti(f)
            End Sub)
            ' Sent: moved to In Attesa, where it can no longer be edited.
            Seleziona(a, "ndDaInviare")
            ' Registered before the Sposta click so that the move dialog is answered. The steps
            ' run in the handler itself, not through BeginInvoke.
            d.Gestisci(Of frmSposta)(Sub(s)
                s.ddstato.SelectedItem = "In Attesa"
                s.btnSalva.PerformClick()
            End Sub)
            a.Main.SpostaToolStripMenuItem.PerformClick()
            Seleziona(a, "ndAttesa")
            ' The variation-note command is enabled for the waiting invoice that is now selected.
            Assert.True(a.Main.mnuNotaVar.Enabled)
            Apri(Of frmFatturaOrdinaria)(d, a.Main.mnuNotaVar, Sub(f)
                ' Only the type and a line are set. The customer and the linked invoice come from
                ' the selected invoice.
                Tipo(f, "TD04")
                ' 100 + 22 of VAT, stored as 122 below.
                Riga(d, f, "Storno consulenza", "1", "100")
                Avanti(f)
            End Sub)
            Assert.Empty(d.Messaggi)
            Dim file As String = Nothing
            Dim nota = DaInviare(a, file)
            Dim generali = nota.FatturaElettronicaBody(0).DatiGenerali
            ' Numbered apart from the invoices, and referring to invoice 1 of its date.
            Assert.Equal("TD04 1", generali.DatiGeneraliDocumento.TipoDocumento & " " & generali.DatiGeneraliDocumento.Numero)
            Assert.Equal("1 " & Today.ToString("yyyy-MM-dd"), generali.DatiFattureCollegate.Single().IdDocumento & " " & CDate(generali.DatiFattureCollegate.Single().Data).ToString("yyyy-MM-dd"))
            ' The customer of the invoice.
            Assert.Equal("12345678903 Rossi Mario Srl", nota.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.IdFiscaleIVA.IdCodice & " " & nota.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.Anagrafica.Denominazione)
            ' @p0 takes the file name, to pick the note's row out of the two saved documents.
            Assert.Equal("TD04|122", a.Valore("select Tipo||'|'||ImportoTotaleDocumento from tbl_fatture where file=@p0", file))
        End Using
    End Sub

    <Fact>
    Public Sub AutofatturaConIlFornitoreNelCedente()
        Using a As New Archivio(), d As New Dialoghi()
            Azienda()
            Apri(Of frmFatturaOrdinaria)(d, a.Main.CreaAutofatturaToolStripMenuItem1, Sub(f)
                ' In a self-invoice the supplier goes in the Cedente section, and the user's
                ' company becomes the customer, as asserted below.
                Sezione(f, "pnlCedentePrestatore")
                f.cptxtdenominazione.Text = "Fornitore Srl"
                f.cpidPaeseDatiAnagrafici.SelectedValue = "IT"
                f.cpidCodiceDatiAnagrafici.Text = "09876543217"
                f.cpindirizzoSede.Text = "Via Napoli"
                f.cpcapSede.Text = "00100"
                f.cpcomuneSede.Text = "Roma"
                f.cpprovinciaSede.SelectedValue = "RM"
                f.cpnazioneSede.SelectedValue = "IT"
                f.cpddregimefiscale.SelectedValue = "RF01"
                f.cpcodiceDestinatario.Text = "0000000"
                Tipo(f, "TD16")
                ' Typed after Tipo, which numbers the document, so this number takes the place of
                ' the one Tipo gave.
                f.numeroDocumento.Text = "AF1"
                ' 300 + 22% of 66 = 366.
                Riga(d, f, "Servizi in reverse charge", "1", "300")
                Avanti(f)
            End Sub)
            Assert.Empty(d.Messaggi)
            Dim file As String = Nothing
            Dim letta = DaInviare(a, file)
            With letta.FatturaElettronicaHeader
                Assert.Equal("09876543217 Fornitore Srl", .CedentePrestatore.DatiAnagrafici.IdFiscaleIVA.IdCodice & " " & .CedentePrestatore.DatiAnagrafici.Anagrafica.Denominazione)
                Assert.Equal("01234567897 Ditta Prova Srl", .CessionarioCommittente.DatiAnagrafici.IdFiscaleIVA.IdCodice & " " & .CessionarioCommittente.DatiAnagrafici.Anagrafica.Denominazione)
                ' The PEC comes from emailaddress as set in Azienda.
                Assert.Equal("ditta@pec.it", .DatiTrasmissione.PECDestinatario)
            End With
            Assert.Equal("TD16|AF1|366", a.Valore("select Tipo||'|'||numero||'|'||ImportoTotaleDocumento from tbl_fatture"))
            ' The supplier is saved among the customers, with fornitore set to 1 and its tax
            ' regime.
            Assert.Equal("Fornitore Srl|1|RF01", a.Valore("select Denominazione||'|'||fornitore||'|'||regimefiscale from fa_cliente"))
        End Using
    End Sub

    <Fact>
    Public Sub CassaPrevidenzialeERitenutaNelTotaleENelNetto()
        Using a As New Archivio(), d As New Dialoghi()
            Azienda()
            Dim totali As String = Nothing
            Apri(Of frmFatturaOrdinaria)(d, a.Main.CreaFatturaToolStripMenuItem1, Sub(f)
                Cliente(f, "Studio Bianchi", "12345678903", "", "0000000")
                ' Ticked so that Avanti passes through these sections and their data are part of
                ' the invoice.
                Sezione(f, "PartCassaPrevidenziale1", True)
                Sezione(f, "PartRitenuta1", True)
                Tipo(f, "TD01")
                ' Only this line is subject to cassa and withholding. The Spese line below is
                ' subject to neither.
                Riga(d, f, "Parcella", "1", "1000", ritenuta:=True, cassa:=True)
                Riga(d, f, "Spese", "1", "100")
                ' Shown again because Riga left Dati Fattura selected.
                Sezione(f, "PartCassaPrevidenziale1")
                Apri(Of frmCassaPrevidenziale)(d, f.PartCassaPrevidenziale1.btnadd, Sub(c)
                    c.ddTipoCassa.SelectedValue = "TC22"
                    c.txtAliquota.Text = "4"
                    ' The contribution is itself taxed at 22% and, through the check below,
                    ' subject to the withholding.
                    c.ddAliquota.SelectedValue = 22D
                    c.chkRitenuta.Checked = True
                    c.btnSalva.PerformClick()
                End Sub)
                Sezione(f, "PartRitenuta1")
                Apri(Of frmRitenuta)(d, f.PartRitenuta1.btnadd, Sub(r)
                    r.ddRitenutaTipo.SelectedValue = "RT01"
                    r.ddRitanutaCausale.SelectedValue = "A"
                    r.txtRitenutaAliquota.Text = "20"
                    r.txtPercImponibile.Text = "100"
                    r.btnSalva.PerformClick()
                End Sub)
                MetodoPagamento(f, "Bonifico vista fattura")
                ' Read before saving, as the labels show them, with the euro sign and the current
                ' culture's #,##0.00 format.
                totali = f.lbltotaledoc.Text & " " & f.lblnettoapagare.Text
                Avanti(f)
            End Sub)
            Assert.Empty(d.Messaggi)
            ' Contribution 4% of the line subject to cassa (40), taxed at 22% with the lines:
            ' (1000 + 100 + 40) + 250.80 = 1390.80. Withholding 20% of the line and of the
            ' contribution subject to it (1040): 208. Net to pay 1182.80, the one instalment.
            Assert.Equal("€ " & Format(1390.8D, "#,##0.00") & " € " & Format(1182.8D, "#,##0.00"), totali)
            Dim file As String = Nothing
            Dim doc = DaInviare(a, file).FatturaElettronicaBody(0)
            With doc.DatiGenerali.DatiGeneraliDocumento
                Assert.Equal(1390.8D, CDec(.ImportoTotaleDocumento))
                Dim cassa = .DatiCassaPrevidenziale.Single(), ritenuta = .DatiRitenuta.Single()
                Assert.Equal({"TC22", "RT01", "A"}, {cassa.TipoCassa, ritenuta.TipoRitenuta, ritenuta.CausalePagamento})
                Assert.Equal({1000D, 40D, 208D}, {CDec(cassa.ImponibileCassa), CDec(cassa.ImportoContributoCassa), CDec(ritenuta.ImportoRitenuta)})
            End With
            Assert.Equal(1182.8D, CDec(doc.DatiPagamento.Single().DettaglioPagamento.Single().ImportoPagamento))
            Assert.Equal(1182.8D, CDec(a.Valore("select ImportoPagamento from fa_dettaglio_pagamenti")))
            ' cassaPrev is 1 for the Parcella line and 0 for Spese, in nRiga order.
            Assert.Equal("1|0", a.Valore("select group_concat(cassaPrev,'|') from (select * from tbl_fatture_righe order by nRiga)"))
        End Using
    End Sub

    <Fact>
    Public Sub SalvataggioRifiutatoConIlMessaggioDelModello()
        ' Dialoghi is given DialogResult.Yes here. After it, the test expects the exit question as
        ' the third message and nothing saved.
        Using a As New Archivio(), d As New Dialoghi(DialogResult.Yes)
            Azienda()
            Dim sezione As String = Nothing, colore As Drawing.Color
            Apri(Of frmFatturaOrdinaria)(d, a.Main.CreaFatturaToolStripMenuItem1, Sub(f)
                Cliente(f, "Senza Codici", "", "", "0000000")
                Tipo(f, "TD01")
                Riga(d, f, "Consulenza", "1", "100")
                ' This first save fails, because the customer has neither a partita IVA nor a
                ' codice fiscale. That check is the first message below.
                Avanti(f)
                ' With a codice fiscale but no number: back to Dati Fattura, the number marked.
                f.codiceFiscale.Text = "RSSMRA80A01F205X"
                f.numeroDocumento.Text = ""
                ' Saving again now fails only on the missing number, which brings Dati Fattura
                ' back with the box coloured.
                f.btnAvanti.PerformClick()
                sezione = f.lstmoduli.SelectedItems(0).Tag
                colore = f.numeroDocumento.BackColor
                ' Button1 leads to the exit question, the third message.
                f.Button1.PerformClick()
            End Sub)
            ' Only the text before the first carriage return is compared.
            Assert.Equal("IdFiscaleIVA e CodiceFiscale non valorizzati (almeno uno dei due deve essere valorizzato)", d.Messaggi(0).Split(ChrW(13))(0))
            Assert.EndsWith("[FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Numero]", d.Messaggi(1))
            Assert.Equal("Uscire senza salvare?", d.Messaggi(2))
            Assert.Equal("pnlDatiFattura", sezione)
            Assert.Equal(Drawing.Color.LightCoral, colore)
            ' The rejected save left no row, no file in "da inviare" and no customer.
            Assert.Equal(0L, CLng(a.Valore("select count(*) from tbl_fatture")))
            Assert.Empty(Directory.GetFiles(a.Percorso("da inviare")))
            Assert.Equal(0L, CLng(a.Valore("select count(*) from fa_cliente")))
        End Using
    End Sub

End Class
