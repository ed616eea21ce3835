Imports System.Globalization
Imports System.Threading
Imports DallaNix
Imports Defaults = FatturaElettronica.Defaults

''' <summary>
''' The rules the program's own members rest on, on a real archive: folders and states,
''' numbering, payments, receipts, settings per archive.
''' </summary>
<Collection("archivio")>
Public Class ClsmainTest

    ''' <summary>
    ''' An invoice (ModelloTest.FatturaCompleta) of the given type, number and date under the next
    ''' sending progressive, written into its folder and stored by fatturestoredata as the forms and
    ''' the import do. Returns its file name.
    ''' </summary>
    Private Shared Function Registra(tipo As String, numero As String, data As Date, Optional ricevuta As Boolean = False) As String
        ' Only the progressive, type, number and date below change from the full model invoice,
        ' and duplicaFattura groups and counts by these.
        Dim f = ModelloTest.FatturaCompleta(Defaults.Instance.Privati)
        ' getNextInvioFatture advances the stored progressive on each call. With it set to 34 in
        ' DuplicaNumeraPerGruppoEAnno, the five invoices registered there take 35 to 39, so the
        ' copy made next gets 40.
        f.FatturaElettronicaHeader.DatiTrasmissione.ProgressivoInvio = clsmain.getNextInvioFatture()
        With f.FatturaElettronicaBody(0).DatiGenerali.DatiGeneraliDocumento
            .TipoDocumento = tipo
            .Numero = numero
            .Data = data
        End With
        ' getFolderFromEsito with NotSet gives the folder for unsent invoices (da inviare for an
        ' issued one). getUserPath makes that folder in the archive if it is missing, and
        ' getXmlFileName turns the progressive into the file name.
        Dim file = clsmain.getUserPath(clsmain.getFolderFromEsito(clsmain.Stati.NotSet, ricevuta)) & clsmain.getXmlFileName(f.FatturaElettronicaHeader.DatiTrasmissione.ProgressivoInvio)
        ' The file is written first, so the row that fatturestoredata stores next points to a file
        ' that exists.
        clsmain.writefile(file, f)
        clsmain.fatturestoredata(f, file, ricevuta, Nothing)
        ' Only the bare name is returned, because tbl_fatture.file holds it without a folder, as
        ' the lookups by file in the tests show.
        Return Path.GetFileName(file)
    End Function

    ''' <summary>
    ''' A receipt or notice of the SDI (messages v1.0) about the invoice file nomeFile: RC delivery,
    ''' NS rejection, MC not delivered, NE outcome from the public administration.
    ''' </summary>
    Friend Shared Function Ricevuta(tipo As String, nomeFile As String, Optional esito As String = "EC01") As String
        ' One fixed SdI identifier serves every kind of message. The NE message uses it twice,
        ' outside and inside EsitoCommittente.
        Dim id = "<IdentificativoSdI>4711</IdentificativoSdI>"
        Dim nome = "<NomeFile>" & nomeFile & "</NomeFile>"
        ' Each kind maps to its root element name and to the body placed inside it. Every body
        ' carries NomeFile set to the invoice's file name.
        Dim parti = New Dictionary(Of String, String()) From {
            {"RC", {"RicevutaConsegna", id & nome & "<Hash>ab12</Hash><DataOraRicezione>2024-03-06T10:23:45.000+01:00</DataOraRicezione><DataOraConsegna>2024-03-06T10:30:00.000+01:00</DataOraConsegna><Destinatario><Codice>0000000</Codice><Descrizione>Mario Rossi</Descrizione></Destinatario>"}},
            {"NS", {"NotificaScarto", id & nome & "<Hash>ab13</Hash><DataOraRicezione>2024-03-07T09:00:00.000+01:00</DataOraRicezione><ListaErrori><Errore><Codice>00404</Codice><Descrizione>Fattura duplicata</Descrizione></Errore></ListaErrori>"}},
            {"MC", {"NotificaMancataConsegna", id & nome & "<DataOraRicezione>2024-03-08T08:15:00.000+01:00</DataOraRicezione><Descrizione>Casella PEC piena</Descrizione>"}},
            {"NE", {"NotificaEsito", id & "<EsitoCommittente>" & id & "<Esito>" & esito & "</Esito></EsitoCommittente>" & nome}}}
        ' The root name fills {0} in both the opening and the closing tag, with the ns3 prefix
        ' bound to the messages v1.0 namespace. MessageId comes after the kind's own elements.
        Return String.Format("<?xml version=""1.0"" encoding=""UTF-8""?><ns3:{0} xmlns:ns3=""http://www.fatturapa.gov.it/sdi/messaggi/v1.0"" versione=""1.0"">{1}<MessageId>901</MessageId></ns3:{0}>", parti(tipo)(0), parti(tipo)(1))
    End Function

    <Fact>
    Public Sub CartellaPerEsitoEFattureModificabili()
        Using a As New Archivio()
            Assert.Equal("da inviare", clsmain.getFolderFromEsito(clsmain.Stati.NotSet))
            ' All four sent states share one folder. Only the direction, issued or received,
            ' changes it.
            For Each inviata In {clsmain.Stati.consegnate, clsmain.Stati.NonRecapitata, clsmain.Stati.Accettate, clsmain.Stati.mancataconsegna}
                Assert.Equal("inviate", clsmain.getFolderFromEsito(inviata))
                Assert.Equal("ricevute", clsmain.getFolderFromEsito(inviata, True))
            Next
            ' The folder is made in the archive when missing, with a separator at the end.
            Dim cartella = clsmain.getUserPath("\notifiche\")
            ' Whatever separators the argument uses, the result ends with
            ' Path.DirectorySeparatorChar and adds none between the archive's folder and the name.
            Assert.Equal(a.Cartella & "notifiche" & Path.DirectorySeparatorChar, cartella)
            Assert.True(Directory.Exists(cartella))

            ' Only issued invoices still to send, or rejected, open in the form.
            Assert.True(clsmain.canEdit(clsmain.Stati.NotSet, "False"))
            Assert.True(clsmain.canEdit(clsmain.Stati.NonRecapitata, "False"))
            Assert.False(clsmain.canEdit(clsmain.Stati.consegnate, "False"))
            Assert.False(clsmain.canEdit(clsmain.Stati.Accettate, "False"))
            Assert.False(clsmain.canEdit(clsmain.Stati.mancataconsegna, "False"))
            ' A received invoice is refused even in state NotSet.
            Assert.False(clsmain.canEdit(clsmain.Stati.NotSet, "True"))
        End Using
    End Sub

    <Fact>
    Public Sub DuplicaNumeraPerGruppoEAnno()
        Using a As New Archivio()
            ' The progressive starts from a known value, so the copy's progressive and file name
            ' can be traced.
            DallaNix.My.Settings.progressivoInvioFatture = 34
            Dim fattura = Registra("TD01", "41", #3/5/2024#)
            Registra("TD05", "44", #7/1/2024#)
            Registra("TD01", "90", #3/5/2023#)
            Registra("TD01", "95", #3/5/2024#, ricevuta:=True)
            Dim nota = Registra("TD04", "7", #3/5/2024#)
            ' The copy's first line ends up with this product's description, with the placeholders
            ' filled by the month name and year of the new date, as the check on DettaglioLinee(0)
            ' shows.
            clsmain.execsql("insert into fa_prodotti (codice,descrizione) values ('CONS','Consulenza di {df - mese t} {df - anno}')")

            ' TD01 and TD05 share a numbering; other years and received invoices do not count.
            Dim copia = clsmain.duplicaFattura(fattura, #9/10/2024#)
            ' lastnum is the group's highest number in the new date's year plus one, in single
            ' quotes. TD01 41 and TD05 44 give 45, while the TD01 90 of another year and the
            ' received 95 are left out.
            Assert.Equal("'45'", copia.lastnum)
            Assert.Equal("TD01", copia.tipo)
            ' The next sending progressive (40, "14" in base 36), mirrored in the archive.
            Assert.Equal(40L, CLng(copia.progid))
            Assert.Equal(a.Percorso("da inviare") & clsmain.getPreFileName() & "_00014.xml", copia.file)
            Assert.Equal("40", a.Valore("select value from tbl_settings where key='progressivoInvioFatture'"))
            Dim letta = clsmain.readFatturaElettronica(copia.file, False)
            Dim b = letta.FatturaElettronicaBody(0)
            Assert.Equal("45", b.DatiGenerali.DatiGeneraliDocumento.Numero)
            Assert.Equal(#9/10/2024#, b.DatiGenerali.DatiGeneraliDocumento.Data)
            Assert.Equal("Consulenza di settembre 2024", b.DatiBeniServizi.DettaglioLinee(0).Descrizione)
            ' The original's payment data is not carried into the copy.
            Assert.Empty(b.DatiPagamento)
            Assert.Equal("2024-09-10", Format(a.Valore("select data from tbl_fatture where numero='45' and id=@p0", copia.id_fattura), "yyyy-MM-dd"))

            ' Credit notes have their own numbering; a new year starts again from 1.
            Assert.Equal("'8'", clsmain.duplicaFattura(nota, #9/10/2024#).lastnum)
            ' The copy numbered 45 belongs to the earlier year, so the next year's group is still
            ' empty and the copy there gets 1.
            Assert.Equal("'1'", clsmain.duplicaFattura(fattura, #1/2/2025#).lastnum)
        End Using
    End Sub

    <Fact>
    Public Sub PagamentiAggiuntiETolti()
        Using a As New Archivio()
            Dim id = clsmain.idFatturaFromFilename(Registra("TD01", "1", #3/5/2024#), 0)
            Assert.NotEqual(0L, id)
            clsmain.addPagamento(id, 61.5D, #4/4/2024#, #4/10/2024#, 0, 1, "bonifico 1")
            clsmain.addPagamento(id, 57.82D, #5/4/2024#, #5/12/2024#, 0, 2)
            ' Without a row number the payment is stored with numeroRigaDettaglio null, which the
            ' count below checks.
            clsmain.addPagamento(id, 1D, #5/4/2024#, #5/4/2024#, 0)
            Dim r = clsmain.getSqlRow("select * from tbl_pagamenti where numeroRigaDettaglio=1", Nothing)
            Assert.Equal(61.5D, CDec(r("Uscita")))
            Assert.Equal("2024-04-04", Format(r("DataRiferimento"), "yyyy-MM-dd"))
            Assert.Equal("2024-04-10", Format(r("DataEsecuzione"), "yyyy-MM-dd"))
            Assert.Equal("bonifico 1", r("Riferimento"))
            Assert.Equal(1L, CLng(a.Valore("select count(*) from tbl_pagamenti where numeroRigaDettaglio is null")))

            ' Unchecking one instalment removes only its payment; the invoice's removal, all.
            clsmain.delPagamento(id, 1, 0)
            ' After row 1 is removed, the payment of row 2 and the one without a row remain: 2.
            Assert.Equal(2L, CLng(a.Valore("select count(*) from tbl_pagamenti where id_fattura=@p0", id)))
            Assert.Equal(0L, CLng(a.Valore("select count(*) from tbl_pagamenti where numeroRigaDettaglio=1")))
            ' With only the id, every payment of the invoice goes, the one without a row included.
            clsmain.delPagamento(id)
            Assert.Equal(0L, CLng(a.Valore("select count(*) from tbl_pagamenti")))
        End Using
    End Sub

    <Fact>
    Public Sub RicevuteRegistrateSullaFattura()
        Using a As New Archivio()
            ' The five invoices have the same type, number and date, so only their file names tell
            ' them apart.
            Dim fatture = {"RC", "NS", "MC", "EC01", "EC02"}.ToDictionary(Function(k) k, Function(k) Registra("TD01", "1", #3/5/2024#))
            ' Only the invoice that gets the rejection has a tbl_invii row, which memorizzascarti
            ' updates as well.
            Archivio.Sql("insert into tbl_invii (File) values (@p0)", fatture("NS"))
            ' A message's file name is the invoice's name without extension, then the kind, then
            ' _001.xml.
            Dim nome = Function(k As String, tipo As String) Path.GetFileNameWithoutExtension(fatture(k)) & "_" & tipo & "_001.xml"
            Using conn = clsmain.openConn()
                clsmain.memorizzaRicetutaConsegne(clsmain.DeserializeConsegna(Ricevuta("RC", fatture("RC"))), nome("RC", "RC"), conn)
                clsmain.memorizzascarti(clsmain.DeserializeScarti(Ricevuta("NS", fatture("NS"))), nome("NS", "NS"), conn)
                clsmain.memorizzamancataconsegna(clsmain.DeserializeMancatiRecapiti(Ricevuta("MC", fatture("MC"))), nome("MC", "MC"), conn)
                clsmain.memorizzanotificaesito(clsmain.DeserializeNotificaEsito(Ricevuta("NE", fatture("EC01"), "EC01")), nome("EC01", "NE"), conn)
                clsmain.memorizzanotificaesito(clsmain.DeserializeNotificaEsito(Ricevuta("NE", fatture("EC02"), "EC02")), nome("EC02", "NE"), conn)
            End Using
            ' esito|esitomsg|NotificaEsito|DataRicezioneInvio of the invoice.
            Dim riga = Function(k As String) a.Valore("select esito||'|'||ifnull(esitomsg,'')||'|'||ifnull(NotificaEsito,'')||'|'||ifnull(DataRicezioneInvio,'') from tbl_fatture where file=@p0", fatture(k))

            ' A delivery receipt gives esito 2, its own file name in esitomsg, and a date with no
            ' time.
            Assert.Equal("2|" & nome("RC", "RC") & "||2024-03-06", riga("RC"))
            Assert.StartsWith("1|", riga("NS"))
            Assert.Equal(nome("NS", "NS"), a.Valore("select esitomsg from tbl_invii where File=@p0", fatture("NS")))
            ' A not-delivered notice gives esito 3 with the date of its DataOraRicezione.
            Assert.Equal("3|" & nome("MC", "MC") & "||2024-03-08", riga("MC"))
            ' The outcome goes beside the delivery receipt, which it leaves as it was.
            Assert.Equal("2||" & nome("EC01", "NE") & "|", riga("EC01"))
            ' Outcome EC02 gives esito 1, while EC01 gives 2 and leaves esitomsg and
            ' DataRicezioneInvio empty.
            Assert.StartsWith("1|", riga("EC02"))
        End Using
    End Sub

    <Fact>
    Public Sub ImpostazioniViaggianoConLArchivioTranneNODB()
        Dim cultura = Thread.CurrentThread.CurrentCulture
        ' An Italian culture writes decimals with a comma, so the stored 20.5 shows the value is
        ' written in a culture-independent form.
        Thread.CurrentThread.CurrentCulture = New CultureInfo("it-IT")
        Try
            Using a As New Archivio()
                DallaNix.My.Settings.CPDenominazione = "Ditta Uno Srl"
                DallaNix.My.Settings.faRitenutaAliquota = 20.5D
                ' MySettingsToDB writes one tbl_settings row per setting, keyed by the setting's
                ' name.
                clsmain.MySettingsToDB()
                Assert.Equal("Ditta Uno Srl", a.Valore("select value from tbl_settings where key='CPDenominazione'"))
                Assert.Equal("20.5", a.Valore("select value from tbl_settings where key='faRitenutaAliquota'"))
                Assert.Equal(0L, CLng(a.Valore("select count(*) from tbl_settings where key like 'NODB%'")))

                ' Opening the archive again brings its values back; a NODB row found there is not read.
                DallaNix.My.Settings.CPDenominazione = "Altra Ditta"
                DallaNix.My.Settings.faRitenutaAliquota = 4D
                clsmain.execsql("insert into tbl_settings (key,value) values ('NODBCurDirectory','/altrove/')")
                clsmain.MySettingsFromDB()
                Assert.Equal("Ditta Uno Srl", DallaNix.My.Settings.CPDenominazione)
                Assert.Equal(20.5D, DallaNix.My.Settings.faRitenutaAliquota)
                ' NODBCurDirectory keeps the archive's folder, not the path of the row inserted
                ' above.
                Assert.Equal(a.Cartella, DallaNix.My.Settings.NODBCurDirectory)
            End Using
        Finally
            ' The culture is restored in Finally, so later tests on this thread keep theirs even
            ' when an assertion fails.
            Thread.CurrentThread.CurrentCulture = cultura
        End Try
    End Sub
End Class
