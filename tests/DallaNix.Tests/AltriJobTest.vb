Imports System.Reflection
Imports FatturaElettronica.Ordinaria
Imports Corpo = FatturaElettronica.Ordinaria.FatturaElettronicaBody
Imports Semplice = FatturaElettronica.Semplificata
Imports DallaNix

''' <summary>
''' Import from folders, export of a month, other outflows, control panel.
''' Invoices reach the archive through the import form, as a user brings them in.
''' </summary>
<Collection("archivio")>
Public Class AltriJobTest

    ''' <summary>
    ''' End-to-end tests that drive the application's forms as a user would: invoice import from
    ''' folders, export of a month to a zip, the other-outflow list and the control panel
    ''' statistics. Fixture files are written with the FatturaElettronica model into folders under
    ''' the Archivio's folder, then brought in through frmImportFatture by Importa. Form interaction
    ''' is queued with d.Gestisci before the menu or toolbar click that opens the form, and
    ''' BeginInvoke defers clicks until the form is up. Results are checked by querying the archive
    ''' with a.Valore and reading d.Messaggi. Anno, the current year, dates every fixture so the
    ''' year-filtered lists show them.
    ''' </summary>
    Private Shared ReadOnly Anno As Integer = Now.Year

    ''' <summary>An invoice written with the model: one line of 100 at 22%, paid in rate equal instalments of the 122.</summary>
    Private Shared Sub ScriviFattura(cartella As String, nome As String, numero As String, data As Date, cedente As String, cessionario As String, Optional pa As Boolean = False, Optional rate As Integer = 1)
        ' Builds the header and one body by hand; the two VAT numbers are derived from the name
        ' lengths so each party gets a stable, distinct number.
        Dim f = FatturaOrdinaria.CreateInstance(If(pa, FatturaElettronica.Defaults.Instance.PubblicaAmministrazione, FatturaElettronica.Defaults.Instance.Privati))
        With f.FatturaElettronicaHeader
            .CedentePrestatore.DatiAnagrafici.IdFiscaleIVA.IdPaese = "IT"
            ' Mod binds tighter than &, so this appends the last digit of the name length:
            ' "Fornitore Uno" has 13 characters, giving "01234567893", the number the tests look
            ' up for that supplier.
            .CedentePrestatore.DatiAnagrafici.IdFiscaleIVA.IdCodice = "0123456789" & cedente.Length Mod 10
            .CedentePrestatore.DatiAnagrafici.Anagrafica.Denominazione = cedente
            .CedentePrestatore.DatiAnagrafici.RegimeFiscale = "RF01"
            .CessionarioCommittente.DatiAnagrafici.IdFiscaleIVA.IdPaese = "IT"
            ' "Mia Ditta" has 9 characters, giving "98765432109"; "Cliente Uno" also has 11
            ' characters, so it becomes "98765432101".
            .CessionarioCommittente.DatiAnagrafici.IdFiscaleIVA.IdCodice = "9876543210" & cessionario.Length Mod 10
            .CessionarioCommittente.DatiAnagrafici.Anagrafica.Denominazione = cessionario
        End With
        Dim b As New Corpo.FatturaElettronicaBody
        ' The document total 122 matches the single line below: 100 taxable plus 22% VAT.
        b.DatiGenerali.DatiGeneraliDocumento = New Corpo.DatiGenerali.DatiGeneraliDocumento With {.TipoDocumento = "TD01", .Divisa = "EUR", .Data = data, .Numero = numero, .ImportoTotaleDocumento = 122D}
        b.DatiBeniServizi.DettaglioLinee.Add(New Corpo.DatiBeniServizi.DettaglioLinee With {.NumeroLinea = 1, .Descrizione = "Consulenza", .PrezzoUnitario = 100D, .PrezzoTotale = 100D, .AliquotaIVA = 22D})
        b.DatiBeniServizi.DatiRiepilogo.Add(New Corpo.DatiBeniServizi.DatiRiepilogo With {.AliquotaIVA = 22D, .ImponibileImporto = 100D, .Imposta = 22D, .EsigibilitaIVA = "I"})
        Dim pag As New Corpo.DatiPagamento.DatiPagamento With {.CondizioniPagamento = "TP02"}
        ' Each instalment is 122 / rate: rate 2 gives two of 61, which the first test reads back
        ' as "61|61"; rate 0 runs no iteration.
        For r = 1 To rate
            pag.DettaglioPagamento.Add(New Corpo.DatiPagamento.DettaglioPagamento With {.ModalitaPagamento = "MP05", .ImportoPagamento = 122D / rate})
        Next
        ' With rate 0 the payment block is left out altogether, so the invoice has no instalments,
        ' as invoice 2 in the control panel test needs.
        If rate > 0 Then b.DatiPagamento.Add(pag)
        f.FatturaElettronicaBody.Add(b)
        Directory.CreateDirectory(cartella)
        clsmain.writefile(Path.Combine(cartella, nome), f)
    End Sub

    ''' <summary>A simplified invoice (FSM10) of 12.20 from Bar Sport, by VAT number or only by the fiscal code given, to VAT number 09999999999.</summary>
    Private Shared Sub ScriviSemplificata(cartella As String, nome As String, data As Date, Optional codiceFiscale As String = Nothing)
        ' Without a fiscal code the seller is identified by VAT number 01111111111; with one, the
        ' VAT identity is left unset so only the fiscal code can match the supplier.
        Dim f = Semplice.FatturaSemplificata.CreateInstance(FatturaElettronica.Defaults.Instance.Semplificata)
        f.FatturaElettronicaHeader.CedentePrestatore.Denominazione = "Bar Sport"
        f.FatturaElettronicaHeader.CedentePrestatore.CodiceFiscale = codiceFiscale
        If codiceFiscale Is Nothing Then
            f.FatturaElettronicaHeader.CedentePrestatore.IdFiscaleIVA.IdPaese = "IT"
            f.FatturaElettronicaHeader.CedentePrestatore.IdFiscaleIVA.IdCodice = "01111111111"
        End If
        f.FatturaElettronicaHeader.CessionarioCommittente.IdentificativiFiscali.IdFiscaleIVA.IdPaese = "IT"
        f.FatturaElettronicaHeader.CessionarioCommittente.IdentificativiFiscali.IdFiscaleIVA.IdCodice = "09999999999"
        Dim b As New Semplice.FatturaElettronicaBody.FatturaElettronicaBody
        b.DatiGenerali.DatiGeneraliDocumento = New Semplice.FatturaElettronicaBody.DatiGenerali.DatiGeneraliDocumento With {.TipoDocumento = "TD07", .Divisa = "EUR", .Data = data, .Numero = "S1"}
        b.DatiBeniServizi.Add(New Semplice.FatturaElettronicaBody.DatiBeniServizi.DatiBeniServizi With {.Descrizione = "Pranzo", .Importo = 12.2D})
        f.FatturaElettronicaBody.Add(b)
        Directory.CreateDirectory(cartella)
        ' Written straight through an XmlWriter rather than clsmain.writefile, which the ordinary
        ' invoice uses.
        Using w = Xml.XmlWriter.Create(Path.Combine(cartella, nome))
            f.WriteXml(w)
        End Using
    End Sub

    ''' <summary>An SDI delivery receipt (RC) for an invoice file.</summary>
    Private Shared Sub ScriviRicevuta(cartella As String, fattura As String, data As Date)
        Directory.CreateDirectory(cartella)
        ' The receipt is named after the invoice file plus "_RC_001" and names the invoice inside
        ' NomeFile; the reception time is fixed at 10:00 on the given day.
        File.WriteAllText(Path.Combine(cartella, Path.GetFileNameWithoutExtension(fattura) & "_RC_001.xml"),
            "<ns3:RicevutaConsegna xmlns:ns3=""http://www.fatturapa.gov.it/sdi/messaggi/v1.0""><NomeFile>" & fattura &
            "</NomeFile><DataOraRicezione>" & data.ToString("yyyy-MM-dd") & "T10:00:00.000+01:00</DataOraRicezione></ns3:RicevutaConsegna>")
    End Sub

    ''' <summary>Fatture > Importa Fatture...: folders and options set in the form, then Importa and Chiudi.</summary>
    Private Shared Sub Importa(a As Archivio, d As Dialoghi, opzioni As Action(Of frmImportFatture))
        ' The handler is registered before the menu click at the end, which is what opens the
        ' form.
        d.Gestisci(Of frmImportFatture)(
            Sub(f)
                ' Every folder and option is reset first, so each call starts from the same state
                ' whatever the previous import left in the form, and opzioni only states what
                ' differs.
                f.txtdirattive.Text = ""
                f.txtdirpassive.Text = ""
                f.txtdirnotifiche.Text = ""
                f.rdbInviateInAttesa.Checked = True
                f.chkRename.Checked = False
                f.chkGiàPagate.Checked = False
                f.chkReimporta.Checked = False
                f.chkCancella.Checked = False
                opzioni(f)
                ' Deferred so the clicks run after the handler returns and the form is showing.
                f.BeginInvoke(Sub()
                                  Try
                                      f.btnAvanti.PerformClick()
                                  Catch ex As Exception
                                      ' An error from Importa is kept as a message so Button2
                                      ' still closes the form and the test can go on.
                                      d.Messaggi.Add(ex.Message)
                                  End Try
                                  f.Button2.PerformClick()
                              End Sub)
            End Sub)
        a.Main.ImportaFattureToolStripMenuItem.PerformClick()
    End Sub

    ''' <summary>
    ''' Answers the next save dialog of dlg with a path, as a user typing it and pressing Salva
    ''' (under Mono the dialog is a CommonDialog+DialogForm, out of Dialoghi's reach).
    ''' </summary>
    Private Shared Sub SalvaCome(dlg As FileDialog, percorso As String)
        ' The folder the dialog opens in must exist (Mono starts from the last one used).
        dlg.InitialDirectory = Path.GetDirectoryName(percorso)
        ' Polls every 100 ms because the dialog is shown modally later, by the click the caller
        ' makes next.
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick,
            Sub()
                ' The dialog is recognised by its type name only, the first visible DialogForm
                ' found.
                If Application.OpenForms.Cast(Of Form).Any(Function(x) x.Visible AndAlso x.GetType().Name = "DialogForm") Then
                    ' Stopped first so no later tick answers the same or another dialog a second
                    ' time.
                    t.Stop()
                    ' The private file name box and the Salva handler of FileDialog are reached by
                    ' reflection; the typed path is then confirmed as a button press would.
                    CType(GetType(FileDialog).GetField("fileNameComboBox", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(dlg), ComboBox).Text = percorso
                    GetType(FileDialog).GetMethod("OnClickOpenSaveButton", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(dlg, {Nothing, EventArgs.Empty})
                End If
            End Sub
        t.Start()
    End Sub

    Friend Shared Sub Seleziona(a As Archivio, nodo As String)
        ' Sets the fiscal year to Anno, the year every fixture is dated in, before the tree
        ' selection reads the lists.
        DallaNix.My.Settings.NODBannoesercizio = Anno
        ' Selecting the node already selected raises nothing: the list is read again as a user
        ' clicking another node and back.
        a.Main.tw.SelectedNode = Nothing
        ' Nodes.Find searches the whole tree by node key; First throws if no node has that key.
        a.Main.tw.SelectedNode = a.Main.tw.Nodes.Find(nodo, True).First()
    End Sub

    ''' <summary>Puts one other outflow in the archive through the form and selects it in the list.</summary>
    Private Shared Sub UnaAltraUscita(a As Archivio, d As Dialoghi)
        ' Selecting the other-outflow node first puts the main form in the state where the create
        ' button works on that list.
        Seleziona(a, "ndAU")
        d.Gestisci(Of frmAltreUsciteGest)(
            Sub(f)
                f.denominazione.Text = "Energia Spa"
                f.txtnrif.Text = "B-12"
                ' Typed as an Italian user does: 10 February.
                f.txtData.Text = "10/02/" & Anno
                ' 80 with 8 of VAT is the 80 and the -8 that the control panel test adds to
                ' February.
                f.txtimporto.Text = "80"
                f.txtIVA.Text = "8"
                f.btnSalva.PerformClick()
            End Sub)
        ' Opens the form, which runs the handler queued above and saves the outflow.
        a.Main.tbtncreaaltrauscita.PerformClick()
        Seleziona(a, "ndAU")
        ' A virtual list under Mono selects only once it has its window handle.
        Assert.NotEqual(IntPtr.Zero, a.Main.lstAltreUscite.Handle)
        ' Selects the only row, so tsmModifica2 and tsmElimina2 act on this outflow.
        a.Main.lstAltreUscite.SelectedIndices.Add(0)
    End Sub

    <Fact>
    Public Sub ImportaEmesseRicevuteENotificheConLeOpzioni()
        Using a As New Archivio(), d As New Dialoghi()
            Dim att = Path.Combine(a.Cartella, "attive"), pas = Path.Combine(a.Cartella, "passive"), noti = Path.Combine(a.Cartella, "notifiche")
            ' An issued invoice to a public administration, with a receipt in the notices folder a
            ' day later.
            ScriviFattura(att, "IT01234567890_00001.xml", "1", New Date(Anno, 1, 15), "Mia Ditta", "Comune di Prova", True)
            ScriviRicevuta(noti, "IT01234567890_00001.xml", New Date(Anno, 1, 16))
            ' A received invoice in two instalments of 61, from the supplier whose VAT number
            ' 01234567893 is stored below with a routing code.
            ScriviFattura(pas, "IT05555555555_0AB12.xml", "F7", New Date(Anno, 2, 10), "Fornitore Uno", "Mia Ditta", rate:=2)
            ScriviSemplificata(pas, "IT01111111111_S0001.xml", New Date(Anno, 2, 11))
            ' Not an invoice, so the import reports it and goes on with the rest.
            File.WriteAllText(Path.Combine(pas, "nota.xml"), "<nota>non una fattura</nota>")
            Archivio.Sql("insert into fa_cliente (fornitore,PartitaIva,Denominazione,CodiceDestinatario) values (1,@p0,@p1,@p2)", "01234567893", "Fornitore Uno", "ABC1234")
            Importa(a, d, Sub(f)
                f.rdbInviate.Checked = True
                f.txtdirattive.Text = att
                f.txtdirpassive.Text = pas
                f.txtdirnotifiche.Text = noti
                ' A notices folder rules out "Inviate (accettate)": the receipts decide.
                Assert.False(f.rdbInviate.Enabled)
                Assert.True(f.rdbInviateInAttesa.Checked)
                f.chkGiàPagate.Checked = True
            End Sub)
            ' Exactly these two messages in this order: the warning for nota.xml and the final
            ' one.
            Assert.Equal({"Il file nota.xml non sembra essere una fattura validata, controllare e riprovare l'import", "Import Terminato"}, d.Messaggi)
            ' Three rows: the issued PA invoice, F7 and the simplified one.
            Assert.Equal(3L, CLng(a.Valore("select count(*) from tbl_fatture")))
            ' The receipt accepted the issued invoice; received ones have no esito.
            Assert.Equal(2L, CLng(a.Valore("select esito from tbl_fatture where direzione=0")))
            Assert.Equal("IT01234567890_00001_RC_001.xml", a.Valore("select esitomsg from tbl_fatture where direzione=0"))
            Assert.Equal(0L, CLng(a.Valore("select count(*) from tbl_fatture where direzione=1 and esito is not null")))
            Assert.Equal("Fornitore Uno", a.Valore("select CCDenominazione from tbl_fatture where numero='F7'"))
            ' Percorso seems to return a folder path ending in a separator, as the file name is
            ' appended with & alone.
            Assert.True(File.Exists(a.Percorso("inviate") & "IT01234567890_00001.xml"))
            Assert.True(File.Exists(a.Percorso("ricevute") & "IT01111111111_S0001.xml"))
            ' "Importa come già pagate": all paid, one payment each (PA, ordinary and simplified).
            Assert.Equal(3L, CLng(a.Valore("select count(*) from tbl_fatture where saldata")))
            Assert.Equal(3L, CLng(a.Valore("select count(distinct id_fattura) from tbl_pagamenti")))
            Assert.Equal(3L, CLng(a.Valore("select count(*) from fa_dettaglio_pagamenti where pagata")))
            ' Each of F7's two instalments is paid with its own amount.
            Assert.Equal("61|61", a.Valore("select group_concat(Uscita,'|') from tbl_pagamenti where id_fattura=(select id from tbl_fatture where numero='F7')"))
            ' The supplier already stored keeps the routing code that no received invoice carries.
            Assert.Equal("ABC1234", a.Valore("select CodiceDestinatario from fa_cliente where PartitaIva='01234567893'"))
            ' The options are kept for the next time.
            Assert.Equal(pas, DallaNix.My.Settings.NODBpathimportPassive)
            Assert.Equal(2S, CShort(DallaNix.My.Settings.NODBimportaIn))
        End Using
    End Sub

    ''' <summary>Simplified invoices are linked to their counterpart: the supplier, found by VAT number or fiscal code, for a received one; the customer for an issued one.</summary>
    <Fact>
    Public Sub ImportaSemplificateCollegaLaControparte()
        Using a As New Archivio(), d As New Dialoghi()
            Dim att = Path.Combine(a.Cartella, "attive"), pas = Path.Combine(a.Cartella, "passive")
            ' S0001 carries VAT number 01111111111; S0002 carries only the fiscal code.
            ScriviSemplificata(pas, "IT01111111111_S0001.xml", New Date(Anno, 2, 11))
            ScriviSemplificata(pas, "IT01111111111_S0002.xml", New Date(Anno, 2, 12), "BRSPRT80A01F205X")
            ' Issued to 09999999999, a customer not in the archive.
            ScriviSemplificata(att, "IT01234567890_S0003.xml", New Date(Anno, 2, 13))
            ' The stored supplier has VAT number and PEC but no fiscal code.
            Archivio.Sql("insert into fa_cliente (fornitore,PartitaIva,Denominazione,PECDestinatario) values (1,@p0,@p1,@p2)", "01111111111", "Bar Sport", "bar@pec.it")
            Importa(a, d, Sub(f)
                f.txtdirattive.Text = att
                f.txtdirpassive.Text = pas
            End Sub)
            Assert.Equal({"Import Terminato"}, d.Messaggi)
            Dim controparte = Function(file As String) a.Valore("select id_cliente from tbl_fatture where file=@p0", file)
            ' The supplier already stored keeps the PEC that no invoice carries.
            Assert.Equal("bar@pec.it", a.Valore("select PECDestinatario from fa_cliente where PartitaIva='01111111111'"))
            ' Matched by VAT number to the row inserted above.
            Assert.Equal(a.Valore("select id from fa_cliente where PartitaIva='01111111111'"), controparte("IT01111111111_S0001.xml"))
            Assert.Equal(a.Valore("select id from fa_cliente where CodiceFiscale='BRSPRT80A01F205X'"), controparte("IT01111111111_S0002.xml"))
            ' No counterpart gives 0 rather than a null id.
            Assert.Equal(0L, CLng(controparte("IT01234567890_S0003.xml")))
        End Using
    End Sub

    <Fact>
    Public Sub ImportaDaInviareRinominaSaltaIDoppiECancellaLaSorgente()
        Using a As New Archivio(), d As New Dialoghi()
            Dim sorgente = Path.Combine(a.Cartella, "sorgente")
            ' The source name does not follow the SDI pattern, so renaming is visible in the
            ' stored file name.
            ScriviFattura(sorgente, "vecchio nome.xml", "3", New Date(Anno, 3, 1), "Mia Ditta", "Cliente Uno")
            Importa(a, d, Sub(f)
                f.txtdirattive.Text = sorgente
                f.rdbDaInviare.Checked = True
                f.chkRename.Checked = True
            End Sub)
            ' With renaming on, the stored name comes from clsmain.getXmlFileName and the
            ' progressive counter, as the next assert checks.
            Dim nome As String = a.Valore("select file from tbl_fatture")
            Assert.Equal(clsmain.getXmlFileName(DallaNix.My.Settings.progressivoInvioFatture), nome)
            Assert.Equal(-1L, CLng(a.Valore("select esito from tbl_fatture")))
            Assert.True(File.Exists(a.Percorso("da inviare") & nome))
            ' Without renaming, a file already in the archive is skipped; the sources go when asked.
            File.Copy(a.Percorso("da inviare") & nome, Path.Combine(sorgente, nome))
            ' The source folder now holds "vecchio nome.xml", still there since the first import
            ' did not delete it, and the copy under the new name.
            Importa(a, d, Sub(f)
                f.txtdirattive.Text = sorgente
                f.rdbDaInviare.Checked = True
                f.chkCancella.Checked = True
            End Sub)
            ' Trace: the copy is already in the archive and is skipped, while "vecchio nome.xml"
            ' is imported a second time without renaming, so the count goes from 1 to 2.
            Assert.Equal(2L, CLng(a.Valore("select count(*) from tbl_fatture")))
            ' Only the imported source is deleted; the skipped copy stays in the folder.
            Assert.False(File.Exists(Path.Combine(sorgente, "vecchio nome.xml")))
            Assert.True(File.Exists(Path.Combine(sorgente, nome)))
        End Using
    End Sub

    <Fact>
    Public Sub ImportaInAutomaticoAllAvvio()
        Using a As New Archivio(), d As New Dialoghi()
            Dim sorgente = Path.Combine(a.Cartella, "sorgente")
            ScriviFattura(sorgente, "IT01234567890_00009.xml", "9", New Date(Anno, 4, 1), "Fornitore Due", "Mia Ditta")
            ' Automatic import reads its folders from these settings, not from the form; only the
            ' received folder is given.
            With DallaNix.My.Settings
                .NODBImportaAuto = True
                .NODBpathimport = ""
                .NODBpathimportPassive = sorgente
                .NODBpathimportNotifiche = ""
                .NODBImportaCancella = False
            End With
            ' Showing the main form is what runs the automatic import.
            a.Main.Show()
            Assert.Equal("Fornitore Due", a.Valore("select CCDenominazione from tbl_fatture where direzione=1"))
            ' Unlike the manual import, the automatic one ends without the "Import Terminato"
            ' message.
            Assert.DoesNotContain("Import Terminato", d.Messaggi)
            a.Main.Hide()
        End Using
    End Sub

    <Fact>
    Public Sub EsportaIlMeseConFattureRicevuteERiepilogo()
        Using a As New Archivio(), d As New Dialoghi()
            Dim att = Path.Combine(a.Cartella, "attive"), pas = Path.Combine(a.Cartella, "passive"), noti = Path.Combine(a.Cartella, "notifiche")
            ScriviFattura(att, "IT01234567890_00001.xml", "1", New Date(Anno, 1, 15), "Mia Ditta", "Cliente Uno")
            ScriviRicevuta(noti, "IT01234567890_00001.xml", New Date(Anno, 1, 16))
            ' F7 is dated January and F8 February, so January holds two invoices and February one.
            ScriviFattura(pas, "IT05555555555_0AB12.xml", "F7", New Date(Anno, 1, 20), "Fornitore Uno", "Mia Ditta")
            ScriviFattura(pas, "IT05555555555_0AB13.xml", "F8", New Date(Anno, 2, 3), "Fornitore Uno", "Mia Ditta")
            Importa(a, d, Sub(f)
                f.txtdirattive.Text = att
                f.txtdirpassive.Text = pas
                f.txtdirnotifiche.Text = noti
            End Sub)
            ' Cleared so only the export's own messages are checked below.
            d.Messaggi.Clear()
            Dim zip = Path.Combine(a.Cartella, "gennaio.zip")
            Dim visti As New List(Of String)
            d.Gestisci(Of frmInviaA)(
                Sub(f)
                    ' Groups the list by invoice date.
                    f.rdbDataFattura.Checked = True
                    f.BeginInvoke(
                        Sub()
                            For Each li As ListViewItem In f.lstDaInviare.Items
                                ' Each row is recorded as year-month:count, giving the expected
                                ' Anno-2:1 and Anno-1:2 in list order.
                                visti.Add(li.Text & "-" & li.SubItems(1).Text & ":" & li.SubItems(2).Text)
                            Next
                            ' No month ticked.
                            SalvaCome(f.SaveFileDialog1, Path.Combine(a.Cartella, "vuoto.zip"))
                            ' Pressed with no month ticked, which gives "Nulla da esportare".
                            f.btnAvanti.PerformClick()
                            ' Ticks the row whose month column is "1", January.
                            f.lstDaInviare.Items.Cast(Of ListViewItem).First(Function(li) li.SubItems(1).Text = "1").Checked = True
                            SalvaCome(f.SaveFileDialog1, zip)
                            f.btnAvanti.PerformClick()
                            ' The label text after the export is kept to check the completion
                            ' message.
                            visti.Add(f.lblInfo.Text)
                            f.Button1.PerformClick()
                        End Sub)
                End Sub)
            ' The toolbar button opens frmInviaA and with it the handler queued above.
            a.Main.tbtnArchivia.PerformClick()
            Assert.Equal({Anno & "-2:1", Anno & "-1:2", "Esportazione completata"}, visti)
            Assert.Equal({"Nulla da esportare"}, d.Messaggi)
            Using z = Ionic.Zip.ZipFile.Read(zip)
                ' Entry names are normalised to forward slashes without a leading slash and
                ' sorted, so the comparison does not depend on how the zip stores paths.
                Dim voci = z.Entries.Select(Function(x) x.FileName.TrimStart("/"c, "\"c).Replace("\", "/")).OrderBy(Function(x) x)
                ' January's issued invoice with its receipt, F7 and the summary; F8 of February is
                ' not exported.
                Assert.Equal({"attive/IT01234567890_00001.xml", "attive/notifiche/IT01234567890_00001.xml", "passive/IT05555555555_0AB12.xml", "riepilogo.txt"}, voci)
                Dim riepilogo = New StreamReader(z.Entries.First(Function(x) x.FileName.EndsWith("riepilogo.txt")).OpenReader()).ReadToEnd()
                ' The summary line for F7 has the file name, "Passivo", the VAT number with
                ' country and the supplier name, with one empty field before the name.
                Assert.Contains("IT05555555555_0AB12.xml" & vbTab & "Passivo" & vbTab & "IT01234567893" & vbTab & vbTab & "Fornitore Uno", riepilogo)
            End Using
            ' The exported month leaves "Da esportare"; the history records it.
            Assert.Equal(1L, CLng(a.Valore("select count(*) from tbl_fatture where id_invio_comm is null")))
            Assert.Equal("1-" & Anno, a.Valore("select descrizione from tbl_storico_invii_comm"))
        End Using
    End Sub

    <Fact>
    Public Sub AggiungiAltraUscitaRifiutaSenzaImportoOIdentita()
        Using a As New Archivio(), d As New Dialoghi()
            Dim sorgente = Path.Combine(a.Cartella, "sorgente")
            ScriviFattura(sorgente, "IT05555555555_0AB12.xml", "F7", New Date(Anno, 2, 10), "Fornitore Uno", "Mia Ditta")
            ' Importing F7 stores Fornitore Uno as a supplier, which the Enter key below finds.
            Importa(a, d, Sub(f) f.txtdirpassive.Text = sorgente)
            Seleziona(a, "ndAU")
            d.Gestisci(Of frmAltreUsciteGest)(
                Sub(f) f.BeginInvoke(
                    Sub()
                        ' First save: date and amount but no identity, rejected with the message
                        ' counted below.
                        f.txtData.Text = "03/03/" & Anno
                        f.txtimporto.Text = "50"
                        f.btnSalva.PerformClick()
                        ' Enter in Ragione Sociale fills the identity from the suppliers.
                        f.denominazione.Text = "fornitore uno"
                        ' OnKeyDown is protected, so it is called by reflection with an Enter key,
                        ' as if typed in the field; the lower-case name still finds the stored
                        ' supplier.
                        GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f.denominazione, {New KeyEventArgs(Keys.Enter)})
                        ' Second save: identity present but an amount that is not a number,
                        ' rejected with the same message.
                        f.txtimporto.Text = "dieci"
                        f.btnSalva.PerformClick()
                        ' Third save: comma as the Italian decimal separator, stored as 50.5 and
                        ' paid.
                        f.txtimporto.Text = "50,5"
                        f.txtIVA.Text = "11"
                        f.txtDescrizione.Text = "Affitto d'ufficio"
                        f.rdbPagato.Checked = True
                        f.btnSalva.PerformClick()
                    End Sub))
            ' Opens the form; the three saves above then run in order.
            a.Main.tbtncreaaltrauscita.PerformClick()
            ' Exactly two rejections, one for each of the first two saves.
            Assert.Equal(2, d.Messaggi.Where(Function(m) m = "Importo,data e almeno uno dei dati identificativi sono obbligatori").Count)
            ' Denominazione is the stored supplier's spelling, with its VAT number split into
            ' country and number.
            Assert.Equal(50.5D, CDec(a.Valore("select ImportoTotaleDocumento from tbl_altre_uscite where Denominazione='Fornitore Uno' and PartitaIvaPre='IT' and PartitaIva='01234567893' and saldata and DataRif=@p0", Anno & "-03-03")))
            ' The list is read again when the node is selected.
            Seleziona(a, "ndAUPagate")
            ' The one outflow, saved as paid, is the only row under the paid node.
            Assert.Equal(1, a.Main.lstAltreUscite.VirtualListSize)
            ' An amount typed with the thousands separator, on editing it.
            Assert.NotEqual(IntPtr.Zero, a.Main.lstAltreUscite.Handle)
            a.Main.lstAltreUscite.SelectedIndices.Add(0)
            d.Gestisci(Of frmAltreUsciteGest)(
                Sub(f)
                    ' "1.234,50" uses the dot as thousands separator and the comma as decimal one,
                    ' read as 1234.5.
                    f.txtimporto.Text = "1.234,50"
                    f.btnSalva.PerformClick()
                End Sub)
            ' Opens the form on the selected row, so the save changes that outflow.
            a.Main.tsmModifica2.PerformClick()
            Assert.Equal(1234.5D, CDec(a.Valore("select ImportoTotaleDocumento from tbl_altre_uscite where saldata")))
            Seleziona(a, "ndAUDaPagare")
            ' Still paid after the edit, so the to-pay node is empty.
            Assert.Equal(0, a.Main.lstAltreUscite.VirtualListSize)
        End Using
    End Sub

    <Fact>
    Public Sub ModificaAltraUscita()
        Using a As New Archivio(), d As New Dialoghi()
            UnaAltraUscita(a, d)
            Dim letti As String = ""
            d.Gestisci(Of frmAltreUsciteGest)(
                Sub(f)
                    ' The fields loaded for editing are joined into one string to check them in a
                    ' single assert.
                    letti = f.denominazione.Text & "|" & f.txtnrif.Text & "|" & f.txtData.Text & "|" & f.RadioButton2.Checked
                    f.txtimporto.Text = "95"
                    f.rdbPagato.Checked = True
                    f.btnSalva.PerformClick()
                End Sub)
            a.Main.tsmModifica2.PerformClick()
            Assert.Equal("Energia Spa|B-12|10/02/" & Anno & "|True", letti)
            Assert.Equal(95D, CDec(a.Valore("select ImportoTotaleDocumento from tbl_altre_uscite where saldata")))
            ' One row only: saving from the edit updates the outflow instead of adding one.
            Assert.Equal(1L, CLng(a.Valore("select count(*) from tbl_altre_uscite")))
        End Using
    End Sub

    <Fact>
    Public Sub EliminaAltraUscitaDopoConferma()
        ' The confirmation is answered No, so the outflow stays.
        Using a As New Archivio(), d As New Dialoghi(DialogResult.No)
            UnaAltraUscita(a, d)
            a.Main.tsmElimina2.PerformClick()
            Assert.Equal(1L, CLng(a.Valore("select count(*) from tbl_altre_uscite")))
        End Using
        ' A new archive answered Yes: the row is deleted and the list emptied.
        Using a As New Archivio(), d As New Dialoghi(DialogResult.Yes)
            UnaAltraUscita(a, d)
            a.Main.tsmElimina2.PerformClick()
            Assert.Contains("Eliminare l'altra uscita selezionata?", d.Messaggi)
            Assert.Equal(0L, CLng(a.Valore("select count(*) from tbl_altre_uscite")))
            Assert.Equal(0, a.Main.lstAltreUscite.VirtualListSize)
        End Using
    End Sub

    <Fact>
    Public Sub EsportaListaAltreUscite()
        Using a As New Archivio(), d As New Dialoghi()
            UnaAltraUscita(a, d)
            Dim txt = Path.Combine(a.Cartella, "uscite.txt")
            ' Queued before the menu click that shows the save dialog.
            SalvaCome(a.Main.SaveFileDialog1, txt)
            a.Main.ToolStripMenuItem10.PerformClick()
            Assert.Empty(d.Messaggi)
            Dim righe = File.ReadAllLines(txt)
            ' The first line holds the tab-separated headers, the second the outflow from
            ' UnaAltraUscita.
            Assert.StartsWith("Numero Riferimento" & vbTab & "Data Riferimento" & vbTab & "Fornitore", righe(0))
            Assert.StartsWith("B-12" & vbTab, righe(1))
            Assert.Contains("Energia Spa", righe(1))
        End Using
    End Sub

    <Fact>
    Public Sub PannelloDiControlloEntrateUsciteIvaDaPagareDaIncassare()
        Using a As New Archivio(), d As New Dialoghi()
            Dim sorgente = Path.Combine(a.Cartella, "sorgente")
            Dim pas = Path.Combine(a.Cartella, "passive")
            ScriviFattura(sorgente, "IT01234567890_00001.xml", "1", New Date(Anno, 1, 15), "Mia Ditta", "Cliente Uno")
            ' Invoice 2 has no instalments, so its collection is recorded below with addPagamento
            ' alone.
            ScriviFattura(sorgente, "IT01234567890_00002.xml", "2", New Date(Anno, 2, 15), "Mia Ditta", "Cliente Uno", rate:=0)
            Importa(a, d, Sub(f)
                f.txtdirattive.Text = sorgente
                ' Imported as sent and accepted, so both issued invoices count as to collect.
                f.rdbInviate.Checked = True
            End Sub)
            ScriviFattura(pas, "IT05555555555_0AB12.xml", "F7", New Date(Anno, 2, 10), "Fornitore Uno", "Mia Ditta")
            Importa(a, d, Sub(f) f.txtdirpassive.Text = pas)
            ' 40 collected of invoice 2, which has no instalments; F7 paid in two parts, 50 and 30.
            clsmain.addPagamento(CLng(a.Valore("select id from tbl_fatture where numero='2'")), 40D, Today, Today, 0)
            For Each parte In {50D, 30D}
                clsmain.addPagamento(CLng(a.Valore("select id from tbl_fatture where numero='F7'")), parte, Today, Today, 0)
            Next
            UnaAltraUscita(a, d)
            ' Monthly VAT first; the dropdown below switches to quarters and stores the setting.
            DallaNix.My.Settings.chartIvaTrimestrale = False
            Seleziona(a, "ndstatistiche")
            Dim s = a.Main.Statistiche1
            Dim punti = Function(serie As DataVisualization.Charting.Series) serie.Points.Select(Function(p) p.AxisLabel & "=" & p.YValues(0))
            ' Income and expenses by month: January 100 / 0, February 100 / 100 + 80 other outflow.
            Assert.Equal({"Gennaio=100", "Febbraio=100"}, punti(s.chEntrateUscite.Series(0)))
            Assert.Equal({"Gennaio=0", "Febbraio=180"}, punti(s.chEntrateUscite.Series(1)))
            ' The pie has two points, presumably income and expenses.
            Assert.Equal(2, s.pieeu.Series(0).Points.Count)
            ' VAT: January 22, February 22 - 22 - 8 of the other outflow; then by quarter.
            Assert.Equal({"Gennaio=22", "Febbraio=-8"}, punti(s.chrtiva.Series(0)))
            s.ddiva.SelectedIndex = 1
            Assert.True(DallaNix.My.Settings.chartIvaTrimestrale)
            ' Trace: January 22 plus February -8 gives 14 for the first quarter.
            Assert.Equal({"1° Trimestre=14"}, punti(s.chrtiva.Series(0)))
            ' What is left of the received invoice is to pay; of the two accepted issued ones, to collect.
            Assert.Equal(1, s.dgDaPagare.Rows.Count)
            ' F7's 122 less the two payments of 50 and 30 leaves 42.
            Assert.Equal(42D, CDec(s.dgDaPagare.Rows(0).Cells(3).Value))
            Assert.Equal(2, s.dgDaIncassare.Rows.Count)
            ' Invoice 1's 122 plus invoice 2's 122 less the 40 collected gives 204.
            Assert.Contains("204", s.lbltotdainc.Text)
        End Using
    End Sub

    <Fact>
    Public Sub AnalisiUscitePerFornitoreEdEntratePerCliente()
        Using a As New Archivio(), d As New Dialoghi()
            Dim att = Path.Combine(a.Cartella, "attive"), pas = Path.Combine(a.Cartella, "passive")
            ScriviFattura(att, "IT01234567890_00001.xml", "1", New Date(Anno, 1, 15), "Mia Ditta", "Cliente Uno")
            ScriviFattura(pas, "IT05555555555_0AB12.xml", "F7", New Date(Anno, 2, 10), "Fornitore Uno", "Mia Ditta")
            Importa(a, d, Sub(f)
                f.txtdirattive.Text = att
                f.txtdirpassive.Text = pas
            End Sub)
            UnaAltraUscita(a, d)
            Seleziona(a, "ndstatistiche")
            Dim s = a.Main.Statistiche1
            ' Under Mono the tab control raises Selected only once it has its window handle.
            Assert.NotEqual(IntPtr.Zero, s.TabControl1.Handle)
            s.TabControl1.SelectedIndex = 1
            ' Each row reads as name=amount from the name and amount columns, in grid order.
            Dim righe = s.dgUscite.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(3).Value & "=" & CDec(r.Cells(4).Value))
            Assert.Equal({"Fornitore Uno=100", "Energia Spa=80"}, righe)
            ' 100 from F7 plus 80 from the other outflow, formatted with the current culture's
            ' separators.
            Assert.Equal("€. " & Format(180, "#,##0.00"), s.lblTotUscite.Text)
            ' The supplier's row shows its articles; a double-click on the other outflow opens it.
            s.dgUscite.CurrentCell = s.dgUscite.Rows(0).Cells(3)
            Assert.Equal("Consulenza", s.dgDettUscite.Rows(0).Cells(2).Value)
            Dim aperta As Long = 0
            d.Gestisci(Of frmAltreUsciteGest)(
                Sub(f)
                    ' Records the id of the outflow the form opened with, then closes it with
                    ' Button1.
                    aperta = f._id
                    f.Button1.PerformClick()
                End Sub)
            ' OnCellDoubleClick is protected, so it is invoked by reflection on column 3 of row 1,
            ' the other outflow's row.
            GetType(DataGridView).GetMethod("OnCellDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(s.dgUscite, {New DataGridViewCellEventArgs(3, 1)})
            Assert.Equal(CLng(a.Valore("select id from tbl_altre_uscite")), aperta)
            ' The third tab shows income by customer: the one issued invoice of 100.
            s.TabControl1.SelectedIndex = 2
            Assert.Equal("Cliente Uno", s.dgEntrate.Rows(0).Cells(3).Value)
            Assert.Equal("€. " & Format(100, "#,##0.00"), s.lbltotentrate.Text)
            s.dgEntrate.CurrentCell = s.dgEntrate.Rows(0).Cells(3)
            Assert.Equal(100D, CDec(s.dgDettEntrate.Rows(0).Cells(3).Value))
        End Using
    End Sub
End Class
