Imports System.Diagnostics
Imports System.Security.Cryptography.Pkcs
Imports System.Security.Cryptography.X509Certificates
Imports System.Xml
Imports DallaNix
Imports FatturaElettronica.Common
Imports FatturaElettronica.Ordinaria
Imports FatturaElettronica.Ordinaria.FatturaElettronicaBody
Imports FatturaElettronica.Semplificata
Imports Defaults = FatturaElettronica.Defaults

''' <summary>
''' The invoice model as the program uses it. Invoices written by clsmain.writefile (or
''' WriteXml as the forms call it) read back through clsmain's readers, signed ones too; the
''' validators' messages reach the fields of the forms through clsmain.showErrorMessages.
''' </summary>
<Collection("archivio")>
Public Class ModelloTest

    ''' <summary>
    ''' Fills an address block in one go and always sets Nazione to "IT"; provincia defaults to
    ''' Nothing, so a call without it leaves Provincia unset, as FatturaSemplice does.
    ''' </summary>
    Private Shared Sub Indirizzo(s As Sede, via As String, cap As String, comune As String, Optional provincia As String = Nothing)
        s.Indirizzo = via : s.CAP = cap : s.Comune = comune : s.Provincia = provincia : s.Nazione = "IT"
    End Sub

    ''' <summary>
    ''' An ordinary (or PA) invoice with the blocks the forms fill: seller with REA, buyer as a
    ''' person, withholding, pension fund, order, a discounted line and an exempt one, VAT summary,
    ''' payment, attachment.
    ''' </summary>
    Friend Shared Function FatturaCompleta(formato As Defaults.Instance) As FatturaOrdinaria
        Dim f = FatturaOrdinaria.CreateInstance(formato)
        With f.FatturaElettronicaHeader
            .DatiTrasmissione.IdTrasmittente = New FatturaElettronicaHeader.DatiTrasmissione.IdTrasmittente With {.IdPaese = "IT", .IdCodice = "01234567890"}
            .DatiTrasmissione.ProgressivoInvio = "00012"
            ' The recipient code follows the format: a six-character code for the public
            ' administration, the seven-character one otherwise.
            ' VersioneDistingueOrdinariaPAESemplificata builds both variants from this one
            ' function.
            .DatiTrasmissione.CodiceDestinatario = If(formato = Defaults.Instance.PubblicaAmministrazione, "UFABCD", "0000000")
            .CedentePrestatore.DatiAnagrafici = New FatturaElettronicaHeader.CedentePrestatore.DatiAnagraficiCedentePrestatore With {
                .IdFiscaleIVA = New IdFiscaleIVA With {.IdPaese = "IT", .IdCodice = "01234567890"}, .CodiceFiscale = "01234567890",
                .Anagrafica = New Anagrafica With {.Denominazione = "Studio Alfa Srl"}, .RegimeFiscale = "RF01"}
            ' The REA block is only on the seller; the buyer below is a person with Nome and
            ' Cognome instead of a Denominazione.
            .CedentePrestatore.IscrizioneREA = New FatturaElettronicaHeader.CedentePrestatore.IscrizioneREA With {.Ufficio = "RM", .NumeroREA = "123456", .StatoLiquidazione = "LN"}
            Indirizzo(.CedentePrestatore.Sede, "Via Roma 1", "00100", "Roma", "RM")
            .CessionarioCommittente.DatiAnagrafici.CodiceFiscale = "RSSMRA80A01H501U"
            .CessionarioCommittente.DatiAnagrafici.Anagrafica = New Anagrafica With {.Nome = "Mario", .Cognome = "Rossi"}
            Indirizzo(.CessionarioCommittente.Sede, "Corso Italia 5", "20122", "Milano", "MI")
        End With
        Dim b As New FatturaElettronica.Ordinaria.FatturaElettronicaBody.FatturaElettronicaBody
        With b.DatiGenerali.DatiGeneraliDocumento
            ' ImportoTotaleDocumento is given as a plain value and is not worked out from the
            ' lines here. WriteXml then writes it as it stands.
            .TipoDocumento = "TD01" : .Divisa = "EUR" : .Data = #3/5/2024# : .Numero = "12/A" : .ImportoTotaleDocumento = 119.32D
            ' Withholding at 20% of the 90.90 taxable line: 90.90 × 0.20 = 18.18.
            .DatiRitenuta.Add(New DatiGenerali.DatiRitenuta With {.TipoRitenuta = "RT01", .ImportoRitenuta = 18.18D, .AliquotaRitenuta = 20D, .CausalePagamento = "A"})
            ' Pension fund at 4% of 90.90: 90.90 × 0.04 = 3.636, rounded to 3.64.
            .DatiCassaPrevidenziale.Add(New DatiGenerali.DatiCassaPrevidenziale With {.TipoCassa = "TC22", .AlCassa = 4D, .ImportoContributoCassa = 3.64D, .ImponibileCassa = 90.9D, .AliquotaIVA = 22D})
        End With
        b.DatiGenerali.DatiOrdineAcquisto.Add(New DatiGenerali.DatiOrdineAcquisto With {.IdDocumento = "ORD-7", .Data = #2/20/2024#, .CodiceCIG = "Z123456789"})
        ' PrezzoTotale is consistent with the discount added below: 2 × 50.50 = 101.00, less 10% =
        ' 90.90.
        Dim riga As New DatiBeniServizi.DettaglioLinee With {.NumeroLinea = 1, .Descrizione = "Consulenza", .Quantita = 2D, .UnitaMisura = "ore", .PrezzoUnitario = 50.5D, .PrezzoTotale = 90.9D, .AliquotaIVA = 22D, .Ritenuta = "SI"}
        riga.CodiceArticolo.Add(New DatiBeniServizi.CodiceArticolo With {.CodiceTipo = "codice", .CodiceValore = "CONS"})
        riga.ScontoMaggiorazione.Add(New ScontoMaggiorazione With {.Tipo = "SC", .Percentuale = 10D})
        b.DatiBeniServizi.DettaglioLinee.Add(riga)
        ' The exempt line has Natura but no AliquotaIVA. The written file is expected to carry it
        ' as 0.00, one of the strings checked in the round-trip test.
        b.DatiBeniServizi.DettaglioLinee.Add(New DatiBeniServizi.DettaglioLinee With {.NumeroLinea = 2, .Descrizione = "Marca da bollo", .PrezzoUnitario = 2D, .PrezzoTotale = 2D, .Natura = "N1"})
        ' The 22% summary taxes the line plus the fund contribution: 90.90 + 3.64 = 94.54, and
        ' 94.54 × 0.22 = 20.7988, rounded to 20.80.
        b.DatiBeniServizi.DatiRiepilogo.Add(New DatiBeniServizi.DatiRiepilogo With {.AliquotaIVA = 22D, .ImponibileImporto = 94.54D, .Imposta = 20.8D, .EsigibilitaIVA = "I"})
        b.DatiBeniServizi.DatiRiepilogo.Add(New DatiBeniServizi.DatiRiepilogo With {.Natura = "N1", .ImponibileImporto = 2D, .RiferimentoNormativo = "Art. 15 DPR 633/72"})
        b.DatiPagamento.Add(New DatiPagamento.DatiPagamento With {.CondizioniPagamento = "TP02"})
        b.DatiPagamento(0).DettaglioPagamento.Add(New DatiPagamento.DettaglioPagamento With {.ModalitaPagamento = "MP05", .DataScadenzaPagamento = #4/4/2024#, .ImportoPagamento = 119.32D, .IBAN = "IT60X0542811101000000123456"})
        ' The attachment bytes are UTF-8 text, so the round-trip test can decode them back and
        ' compare strings.
        b.Allegati.Add(New Allegati With {.NomeAttachment = "nota.txt", .FormatoAttachment = "TXT", .Attachment = Text.Encoding.UTF8.GetBytes("allegato di prova")})
        f.FatturaElettronicaBody.Add(b)
        Return f
    End Function

    ''' <summary>A simplified invoice (TD07): one line with its VAT amount, one exempt line.</summary>
    Friend Shared Function FatturaSemplice() As FatturaSemplificata
        Dim f = FatturaSemplificata.CreateInstance(Defaults.Instance.Semplificata)
        With f.FatturaElettronicaHeader
            .DatiTrasmissione.IdTrasmittente = New FatturaElettronicaHeader.DatiTrasmissione.IdTrasmittente With {.IdPaese = "IT", .IdCodice = "01234567890"}
            .DatiTrasmissione.ProgressivoInvio = "00013"
            .DatiTrasmissione.CodiceDestinatario = "0000000"
            .CedentePrestatore.IdFiscaleIVA = New IdFiscaleIVA With {.IdPaese = "IT", .IdCodice = "01234567890"}
            .CedentePrestatore.Denominazione = "Bar Centrale"
            .CedentePrestatore.RegimeFiscale = "RF01"
            Indirizzo(.CedentePrestatore.Sede, "Piazza Duomo 2", "50122", "Firenze")
            .CessionarioCommittente.IdentificativiFiscali.CodiceFiscale = "VRDLGU75B02D612K"
            .CessionarioCommittente.AltriDatiIdentificativi.Nome = "Luigi"
            .CessionarioCommittente.AltriDatiIdentificativi.Cognome = "Verdi"
        End With
        Dim b As New FatturaElettronica.Semplificata.FatturaElettronicaBody.FatturaElettronicaBody
        With b.DatiGenerali.DatiGeneraliDocumento
            .TipoDocumento = "TD07" : .Divisa = "EUR" : .Data = #6/30/2024# : .Numero = "S-3"
        End With
        b.DatiBeniServizi.Add(New FatturaElettronica.Semplificata.FatturaElettronicaBody.DatiBeniServizi.DatiBeniServizi With {.Descrizione = "Pranzo di lavoro", .Importo = 45.5D})
        ' DatiIVA is reached on the item after it is added rather than set in the initializer. The
        ' VAT amount is 10% of 45.50, which is 4.55.
        b.DatiBeniServizi(0).DatiIVA.Imposta = 4.55D
        ' The second item has only a Natura and no VAT amount.
        b.DatiBeniServizi.Add(New FatturaElettronica.Semplificata.FatturaElettronicaBody.DatiBeniServizi.DatiBeniServizi With {.Descrizione = "Giornale", .Importo = 1.5D, .Natura = "N2.2"})
        f.FatturaElettronicaBody.Add(b)
        Return f
    End Function

    ''' <summary>The XML of an invoice as frmViewer.carica makes it from the object.</summary>
    Friend Shared Function Xml(f As FatturaElettronica.FatturaBase) As String
        Dim sw As New StringWriter()
        ' The writer is disposed before the text is read, so everything buffered is flushed into
        ' the StringWriter first.
        Using w = XmlWriter.Create(sw)
            f.WriteXml(w)
        End Using
        Return sw.ToString()
    End Function

    <Fact>
    Public Sub FatturaScrittaDaWritefileSiRileggeUguale()
        Using a As New Archivio()
            Dim f = FatturaCompleta(Defaults.Instance.Privati)
            ' The file goes into the archive's outgoing folder, under a name in the
            ' transmitter-id_progressive form.
            Dim file = a.Percorso("da inviare") & "IT01234567890_0000C.xml"
            clsmain.writefile(file, f)

            ' The file of the specification: root in its namespace with versione, decimals with a
            ' dot, dates yyyy-MM-dd, empty optional blocks left out.
            Dim doc As New XmlDocument
            doc.Load(file)
            ' The root must carry the namespace and the versione attribute of the specification,
            ' whatever prefix is used.
            Assert.Equal("http://ivaservizi.agenziaentrate.gov.it/docs/xsd/fatture/v1.2", doc.DocumentElement.NamespaceURI)
            Assert.Equal("FPR12", doc.DocumentElement.GetAttribute("versione"))
            Dim testo = IO.File.ReadAllText(file)
            ' Decimals are expected with exactly two digits after a dot, whatever the current
            ' culture. Dates are expected as yyyy-MM-dd.
            For Each atteso In {"<Data>2024-03-05</Data>", "<Quantita>2.00</Quantita>", "<PrezzoUnitario>50.50</PrezzoUnitario>", "<Percentuale>10.00</Percentuale>", "<ImportoTotaleDocumento>119.32</ImportoTotaleDocumento>", "<AliquotaIVA>0.00</AliquotaIVA>"}
                Assert.Contains(atteso, testo)
            Next
            ' Optional blocks the model creates empty must be left out of the file, not written as
            ' empty elements.
            For Each assente In {"<DatiVeicoli", "<DatiBollo", "<IdFiscaleIVA />", "<DatiConvenzione"}
                Assert.DoesNotContain(assente, testo)
            Next

            Dim firmaok As Boolean = False
            Dim letta = clsmain.readFatturaElettronica(file, firmaok)
            ' For an unsigned XML file the reader is expected to report the flag as true.
            Assert.True(firmaok)
            ' Both objects are compared through their serialized XML text. Any field lost or
            ' changed by the write-then-read cycle therefore shows up as a difference.
            Assert.Equal(Xml(f), Xml(letta))
            Assert.Equal("allegato di prova", Text.Encoding.UTF8.GetString(letta.FatturaElettronicaBody(0).Allegati(0).Attachment))
        End Using
    End Sub

    <Fact>
    Public Sub VersioneDistingueOrdinariaPAESemplificata()
        Using a As New Archivio()
            Dim casi As New Dictionary(Of clsmain.FatturaVersione, String) From {
                {clsmain.FatturaVersione.Ordinaria, Xml(FatturaCompleta(Defaults.Instance.Privati))},
                {clsmain.FatturaVersione.PubblicaAmministrazione, Xml(FatturaCompleta(Defaults.Instance.PubblicaAmministrazione))},
                {clsmain.FatturaVersione.Semplificata, Xml(FatturaSemplice())}}
            For Each c In casi
                ' Each format is written to a file named after its expected enum value, so a
                ' failure names the case.
                Dim file = a.Percorso("ricevute") & c.Key.ToString() & ".xml"
                IO.File.WriteAllText(file, c.Value)
                Assert.Equal(c.Key, clsmain.getFatturaVersione(file))
                ' The stream form also reads a file sent as Base64 text.
                Dim base64 As New MemoryStream(Text.Encoding.ASCII.GetBytes(Convert.ToBase64String(Text.Encoding.UTF8.GetBytes(c.Value))))
                Assert.Equal(c.Key, clsmain.getFatturaVersione(base64))
            Next
        End Using
    End Sub

    <Fact>
    Public Sub FatturaFirmataP7mSiRilegge()
        Using a As New Archivio()
            Dim cert = CertificatoDiProva(a.Cartella)
            Dim f = FatturaCompleta(Defaults.Instance.Privati)
            Dim file = a.Percorso("da inviare") & "IT01234567890_0000E.xml"
            clsmain.writefile(file, f)

            Dim errore As String = Nothing
            ' The signing call reports problems through the errore argument rather than by
            ' throwing, so Nothing there means success.
            Dim p7m = clsmain.FirmaFileBouncy(file, cert, errore)
            Assert.Null(errore)
            ' A real CMS signature of the file, by that certificate.
            Dim cms As New SignedCms
            cms.Decode(p7m)
            ' With True, CheckSignature verifies only the signature and skips validating the
            ' certificate chain. A self-signed test certificate would fail chain building.
            cms.CheckSignature(True)
            ' The signer in the envelope must be the exact certificate passed in, matched by
            ' thumbprint.
            Assert.Equal(cert.Thumbprint, cms.SignerInfos(0).Certificate.Thumbprint)

            ' The .p7m extension is what leads the reader to open the envelope. The same path is
            ' then read back to the model.
            IO.File.WriteAllBytes(file & ".p7m", p7m)
            Assert.Equal(Xml(f), Xml(clsmain.readFatturaElettronica(file & ".p7m", False)))
            ' The same envelope sent as Base64 text.
            IO.File.WriteAllText(file & "64.p7m", Convert.ToBase64String(p7m))
            ' The Base64 variant has the same extension but text content. The reader must
            ' recognise and decode it before opening the CMS envelope.
            Assert.Equal(Xml(f), Xml(clsmain.readFatturaElettronica(file & "64.p7m", False)))
        End Using
    End Sub

    ''' <summary>A throwaway self-signed certificate with its key, made with openssl.</summary>
    Private Shared Function CertificatoDiProva(cartella As String) As X509Certificate2
        Dim pfx = Path.Combine(cartella, "prova.pfx")
        ' openssl runs through sh in the given folder, so the relative file names land there. The
        ' PKCS#12 file is protected with SHA1/3DES and a SHA1 MAC instead of openssl's defaults.
        ' WaitForExit holds back the load below until the file is written.
        Process.Start(New ProcessStartInfo("sh", "-c ""openssl req -x509 -newkey rsa:2048 -nodes -days 2 -subj /CN=Prova -keyout k.pem -out c.pem && openssl pkcs12 -export -in c.pem -inkey k.pem -out prova.pfx -passout pass:prova -certpbe PBE-SHA1-3DES -keypbe PBE-SHA1-3DES -macalg sha1""") With {.WorkingDirectory = cartella, .UseShellExecute = False}).WaitForExit()
        ' The password matches the -passout value above. Exportable lets the private key be
        ' exported from the loaded certificate.
        Return New X509Certificate2(pfx, "prova", X509KeyStorageFlags.Exportable)
    End Function

    <Fact>
    Public Sub MessaggiDiValidazioneEvidenzianoIlCampo()
        ' Dialoghi collects every message shown, in order, across both forms in this block.
        Using a As New Archivio(), d As New Dialoghi()
            ' Natura required at rate 0, on the pension fund form.
            Using cassa As New frmCassaPrevidenziale
                cassa.carica = New DatiGenerali.DatiCassaPrevidenziale With {.TipoCassa = "TC22", .AlCassa = 4D, .AliquotaIVA = 0D}
                cassa.Show()
                cassa.btnSalva.PerformClick()
                ' Exactly one message is expected. The field name in brackets on its last line is
                ' what drives the red highlight checked next.
                Assert.Equal("Natura non presente a fronte di AliquotaIVA pari a zero" & vbCrLf & "[Natura]", d.Messaggi.Single())
                Assert.Equal(Drawing.Color.LightCoral, cassa.ddNatura.BackColor)
                ' The failed check keeps the form open instead of saving and closing.
                Assert.True(cassa.Visible)
            End Using
            ' A discount with its type and neither a percentage nor an amount.
            Using sconto As New frmScontiMaggiorazioni
                sconto.carica(New ScontoMaggiorazione With {.Tipo = "SC"}, 0)
                sconto.Show()
                sconto.btnAvanti.PerformClick()
                ' The index is 1 because the pension fund form's message is still first in the
                ' same Dialoghi list.
                Assert.Equal("Percentuale e Importo non presenti a fronte di Tipo valorizzato" & vbCrLf & "[Percentuale]", d.Messaggi(1))
                Assert.Equal(Drawing.Color.LightCoral, sconto.txtperc.BackColor)
                ' DialogResult stays None, so the dialog does not close on the failed check.
                Assert.Equal(DialogResult.None, sconto.DialogResult)
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub RigaRicalcolaIlTotaleAlCambiareDeiValori()
        ' The line form is attached to an invoice form before showing, as the invoice form would
        ' do when it opens a line.
        Using a As New Archivio(), d As New Dialoghi(), fattura As New frmFatturaOrdinaria(), riga As New frmRigaFatturaOrdinaria With {._frmFatturaOrdinaria = fattura}
            ' The default VAT rate setting is given a value before the line form is shown.
            DallaNix.My.Settings.defaliquotaiva = "22"
            riga.Show()
            riga.txtpu.Text = "50"
            riga.txtqta.Text = "2"
            ' Editing the text boxes recomputes the total at once: 50 × 2 = 100.
            Assert.Equal(100D, riga._riga.PrezzoTotale)
            ' The discount list as frmScontiMaggiorazioni hands it back to the line.
            riga._riga.ScontoMaggiorazione = {New ScontoMaggiorazione With {.Tipo = "SC", .Percentuale = 10D}}.ToList()
            ' Assigning a new discount list to the line recomputes the total too: 100 less 10% =
            ' 90. The total text box follows.
            Assert.Equal(90D, riga._riga.PrezzoTotale)
            Assert.Equal(90D, CDec(riga.txtprezzototale.Text))
        End Using
    End Sub
End Class
