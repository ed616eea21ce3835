Imports DallaNix

''' <summary>
''' The simplified invoice (frmFatturaSemplificata) made from its menu item and edited; the
''' export of an invoice (frmEsporta); the customers and
''' suppliers (frmClientiList, frmClientigest).
''' </summary>
<Collection("archivio")>
Public Class FormeTest
    Inherits ImpostazioniRipristinate

    ''' <summary>Adds a line through frmRigaFatturaSemplificata.</summary>
    Private Shared Sub Riga(d As Dialoghi, f As frmFatturaSemplificata, descrizione As String, importo As String, aliquota As Decimal)
        ' Fills the line form that btnAggiungi opens. The price goes in as text and the rate as a
        ' Decimal SelectedValue; SemplificataRigaConLAliquotaPredefinita leaves the rate unset to
        ' get the default.
        FatturaTest.Apri(Of frmRigaFatturaSemplificata)(d, f.btnAggiungi, Sub(r)
            r.txtdescrizione.Text = descrizione
            r.txtpu.Text = importo
            r.ddAliquota.SelectedValue = aliquota
            r.btnSalva.PerformClick()
        End Sub)
    End Sub

    ''' <summary>Number S1 to Bar Centrale, Milano, with no VAT number yet.</summary>
    Private Shared Sub Cliente(f As frmFatturaSemplificata)
        ' Only the customer's name, address, recipient code and number are set here; the VAT
        ' number is set by each caller, so SemplificataSenzaIdPaeseRifiutata can first press Salva
        ' without one.
        f.denominazione.Text = "Bar Centrale"
        f.indirizzoSede.Text = "Via Roma 1"
        f.capSede.Text = "20100"
        f.comuneSede.Text = "Milano"
        f.provinciaSede.SelectedValue = "MI"
        f.codiceDestinatario.Text = "0000000"
        f.numeroDocumento.Text = "S1"
    End Sub

    ''' <summary>
    ''' A simplified invoice S1 to Bar Centrale with two lines (100 at 10%, 2 at 4%), made from
    ''' Fatture > Nuova Fattura > Semplificata and saved, then selected in the shown list. Gives the
    ''' total that the form showed.
    ''' </summary>
    Private Shared Function Semplificata(a As Archivio, d As Dialoghi) As String
        ' Runs before the form is opened, so whatever it prepares is in place when the invoice is
        ' built; the seller name asserted later depends on it.
        FatturaTest.Azienda()
        ' Captured inside the lambda and read before Salva, while the form still shows the total.
        Dim totale As String = Nothing
        FatturaTest.Apri(Of frmFatturaSemplificata)(d, a.Main.SemplificataToolStripMenuItem1, Sub(f)
            Cliente(f)
            f.idCodiceDatiAnagrafici.Text = "12345678903"
            Riga(d, f, "Pranzo di lavoro", "100", 10D)
            Riga(d, f, "Giornale", "2", 4D)
            ' Two lines, each with its VAT: 100 at 10% gives 110 and 2 at 4% gives 2.08, so the
            ' label should read 112.08 in the current culture's currency format.
            totale = f.lbltotaledoc.Text
            f.btnSalva.PerformClick()
        End Sub)
        a.Main.Show()
        ' Nodes.Find searches all children, and indexing the result at 0 fails if the node is
        ' missing; selecting the node is what loads lstfatture.
        a.Main.tw.SelectedNode = a.Main.tw.Nodes.Find("ndDaInviare", True)(0)
        ' The saved invoice is the only row, so index 0 is it; the menu items used afterwards
        ' (Modifica con Form, Visualizza) act on this selection.
        a.Main.lstfatture.SelectedIndices.Add(0)
        Return totale
    End Function

    <Fact>
    Public Sub FatturaSemplificataConDueRigheSalvataEModificata()
        Using a As New Archivio(), d As New Dialoghi()
            Dim totale = Semplificata(a, d)
            Assert.Empty(d.Messaggi)
            ' Format uses the current culture, the same one the form used, so the expected string
            ' matches on any locale.
            Assert.Equal("€ " & Format(112.08D, "#,##0.00"), totale)
            Assert.Equal(1, a.Main.lstfatture.VirtualListSize)
            Dim file = a.Main.lstfatture.Items(0).Text
            ' The row is found by file name through @p0, and SQLite's || joins type, number, total
            ' and customer into one string to compare at once.
            Assert.Equal("TD07|S1|112.08|Bar Centrale", a.Valore("select Tipo||'|'||numero||'|'||ImportoTotaleDocumento||'|'||CCDenominazione from tbl_fatture where file=@p0", file))
            ' The file name comes from the list's first column and the folder from the archive's
            ' "da inviare" path, so this reads back exactly what Salva wrote.
            Dim letta = clsmain.readFatturaElettronicaSemplificata(a.Percorso("da inviare") & file, False)
            Assert.Equal({"Pranzo di lavoro", "Giornale"}, letta.FatturaElettronicaBody(0).DatiBeniServizi.Select(Function(r) r.Descrizione))
            Assert.Equal("Ditta Prova Srl", letta.FatturaElettronicaHeader.CedentePrestatore.Denominazione)
            ' Saving the invoice also stored the customer, with the VAT number typed in the form.
            Assert.Equal("12345678903|Bar Centrale", a.Valore("select PartitaIva||'|'||Denominazione from fa_cliente"))

            ' Modifica con Form opens it again; without its second line it is saved in the same file.
            Dim righe As Integer
            FatturaTest.Apri(Of frmFatturaSemplificata)(d, a.Main.ModificaConFormToolStripMenuItem, Sub(f)
                righe = f.benieservizilist.Count
                ' Row 1 is the second line, Giornale; the current cell decides which row
                ' btnElimina removes.
                f.DataGridView1.CurrentCell = f.DataGridView1.Rows(1).Cells(0)
                f.btnElimina.PerformClick()
                f.btnSalva.PerformClick()
            End Sub)
            ' Read before the deletion, it shows that both lines were loaded back from the saved
            ' file.
            Assert.Equal(2, righe)
            Assert.Equal("Pranzo di lavoro", clsmain.readFatturaElettronicaSemplificata(a.Percorso("da inviare") & file, False).FatturaElettronicaBody(0).DatiBeniServizi.Single().Descrizione)
            ' Without the 2 at 4% line the total is 100 plus 10%, that is 110.
            Assert.Equal(110D, CDec(a.Valore("select ImportoTotaleDocumento from tbl_fatture where file=@p0", file)))
            ' Still one row: saving a reopened invoice writes into the same record and file
            ' instead of adding one.
            Assert.Equal(1L, CLng(a.Valore("select count(*) from tbl_fatture")))
        End Using
    End Sub

    ''' <summary>A line added without choosing the rate is saved at the default rate of the settings.</summary>
    <Fact>
    Public Sub SemplificataRigaConLAliquotaPredefinita()
        Using a As New Archivio(), d As New Dialoghi()
            FatturaTest.Azienda()
            ' The setting is a string, while the assertion below reads the rate back as a Decimal
            ' 10.
            DallaNix.My.Settings.defaliquotaiva = "10"
            FatturaTest.Apri(Of frmFatturaSemplificata)(d, a.Main.SemplificataToolStripMenuItem1, Sub(f)
                Cliente(f)
                f.idCodiceDatiAnagrafici.Text = "12345678903"
                FatturaTest.Apri(Of frmRigaFatturaSemplificata)(d, f.btnAggiungi, Sub(r)
                    r.txtdescrizione.Text = "Pranzo di lavoro"
                    r.txtpu.Text = "100"
                    ' ddAliquota is never touched, so the rate comes from the setting.
                    r.btnSalva.PerformClick()
                End Sub)
                f.btnSalva.PerformClick()
            End Sub)
            Assert.Empty(d.Messaggi)
            ' Single also checks that exactly one invoice was saved under Da Inviare.
            Dim file = FatturaTest.Elenco(a, "ndDaInviare").Single()
            Assert.Equal(10D, CDec(clsmain.readFatturaElettronicaSemplificata(a.Percorso("da inviare") & file, False).FatturaElettronicaBody(0).DatiBeniServizi.Single().DatiIVA.Aliquota))
        End Using
    End Sub

    ''' <summary>
    ''' A Salva refused for the empty VAT number clears its country; with the number typed, Salva is
    ''' refused again for the missing country, as in the ordinary invoice, and nothing is written.
    ''' </summary>
    <Fact>
    Public Sub SemplificataSenzaIdPaeseRifiutata()
        Using a As New Archivio(), d As New Dialoghi()
            FatturaTest.Azienda()
            FatturaTest.Apri(Of frmFatturaSemplificata)(d, a.Main.SemplificataToolStripMenuItem1, Sub(f)
                Cliente(f)
                Riga(d, f, "Pranzo di lavoro", "100", 10D)
                ' First refusal, with the VAT number empty; each refused Salva adds one message,
                ' so two attempts give two.
                f.btnSalva.PerformClick()
                f.idCodiceDatiAnagrafici.Text = "12345678903"
                f.btnSalva.PerformClick()
            End Sub)
            Assert.Equal(2, d.Messaggi.Count)
            Assert.Contains("Id Paese", d.Messaggi(1))
            ' No row means neither refused Salva wrote anything.
            Assert.Equal(0L, CLng(a.Valore("select count(*) from tbl_fatture")))
        End Using
    End Sub

    <Fact>
    Public Sub EsportaScriveIFileScelti()
        Using a As New Archivio(), d As New Dialoghi()
            Semplificata(a, d)
            Dim file = a.Main.lstfatture.Items(0).Text
            ' Created beforehand, since txtCartella is pointed at it and the export writes into
            ' it.
            Dim cartella = Path.Combine(a.Cartella, "esportati")
            Directory.CreateDirectory(cartella)
            Dim scelte As String = Nothing
            FatturaTest.Apri(Of frmViewer)(d, a.Main.tbtnVisualizza, Sub(v)
                FatturaTest.Apri(Of frmEsporta)(d, v.tbtnEsporta, Sub(x)
                    ' With no receipt yet, the invoice and its two renderings can be chosen.
                    scelte = String.Join(",", {x.chkFattura, x.chkPdfDallaNix, x.chkPdfSDI, x.chkRicevuta, x.chkPdfRicevuta}.Select(Function(c) c.Enabled))
                    ' With the SDI rendering unchecked, only the invoice and the DallaNix PDF are
                    ' expected in the folder.
                    x.chkPdfSDI.Checked = False
                    x.txtCartella.Text = cartella
                    x.btnEsporta.PerformClick()
                End Sub)
            End Sub)
            ' Enabled flags are joined as True/False text; the two receipt choices are off because
            ' the invoice has no receipt yet.
            Assert.Equal("True,True,True,False,False", scelte)
            Assert.Equal("Esportazione completata in " & cartella, d.Messaggi.Single())
            Dim nome = Path.GetFileNameWithoutExtension(file)
            ' Both names share the stem, so the extension decides the order; the ordinal comparer
            ' keeps that order independent of the culture.
            Assert.Equal({nome & ".pdf", file}, Directory.GetFiles(cartella).Select(Function(x) Path.GetFileName(x)).OrderBy(Function(x) x, StringComparer.Ordinal))
            ' Byte comparison: the exported invoice is an exact copy of the file under da inviare.
            Assert.Equal(IO.File.ReadAllBytes(a.Percorso("da inviare") & file), IO.File.ReadAllBytes(Path.Combine(cartella, file)))
            ' A PDF file begins with the %PDF header.
            Assert.StartsWith("%PDF", IO.File.ReadAllText(Path.Combine(cartella, nome & ".pdf")))
        End Using
    End Sub

    <Fact>
    Public Sub ClienteAggiuntoModificatoEdEliminato()
        ' Yes answers the delete confirmation, which is expected to be the only message.
        Using a As New Archivio(), d As New Dialoghi(DialogResult.Yes)
            ' Inserted so the category combo has an entry at index 1, which the loaded form shows
            ' back as Consulenze.
            clsmain.execsql("insert into tbl_categorie_spesa (Categoria) values ('Consulenze')")
            Dim elencati As New List(Of Integer), caricato As String = Nothing, modificato As String = Nothing
            FatturaTest.Apri(Of frmClientiList)(d, a.Main.ClientiToolStripMenuItem, Sub(l)
                FatturaTest.Apri(Of frmClientigest)(d, l.ToolStripSplitButton2, Sub(g)
                    g.txtDenominazione.Text = "Verdi Spa"
                    g.txtPartitaIva.Text = "12345678903"
                    g.txtComune.Text = "Milano"
                    g.chkFornitore.Checked = True
                    g.ddRegimeFiscale.SelectedValue = "RF01"
                    g.DdCategorie1.ddCategoria.SelectedIndex = 1
                    g.btnSalva.PerformClick()
                End Sub)
                ' One row after the first save.
                elencati.Add(l.gdv.Rows.Count)
                l.gdv.Rows(0).Selected = True
                FatturaTest.Apri(Of frmClientigest)(d, l.ToolStripButton1, Sub(g)
                    ' Checked is joined as True, while the database stores fornitore as 1, as the
                    ' second assertion shows.
                    caricato = String.Join("|", g.txtDenominazione.Text, g.txtComune.Text, g.chkFornitore.Checked, g.ddRegimeFiscale.SelectedValue, g.DdCategorie1.ddCategoria.Text)
                    g.txtComune.Text = "Torino"
                    g.btnSalva.PerformClick()
                End Sub)
                ' The subquery turns id_cat_spesa into the category name, so the stored link to
                ' Consulenze is checked as well.
                modificato = a.Valore("select Denominazione||'|'||Comune||'|'||fornitore||'|'||regimefiscale||'|'||(select Categoria from tbl_categorie_spesa where id=id_cat_spesa) from fa_cliente")
                l.gdv.Rows(0).Selected = True
                ' Deletes the selected row once Dialoghi answers Yes to the confirmation.
                l.ToolStripButton3.PerformClick()
                elencati.Add(l.gdv.Rows.Count)
            End Sub)
            Assert.Equal("Verdi Spa|Milano|True|RF01|Consulenze", caricato)
            Assert.Equal("Verdi Spa|Torino|1|RF01|Consulenze", modificato)
            Assert.Equal({"Eliminare definitivamente il cliente/fornitore selezionato?"}, d.Messaggi)
            ' Counts taken after the add and after the delete.
            Assert.Equal({1, 0}, elencati)
            Assert.Equal(0L, CLng(a.Valore("select count(*) from fa_cliente")))
        End Using
    End Sub

End Class
