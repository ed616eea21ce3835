' Saves one parsed ordinary e-invoice into the SQLite archive and returns the tbl_fatture id of
' each stored body, in body order. A gate first decides whether the file belongs to this archive;
' if not, nothing is written. For each body, on one shared connection, the code upserts the
' tbl_fatture header row, syncs its payment details, renumbers and upserts its lines, removes
' lines that are gone, and upserts the counterparty in fa_cliente before linking it to the
' invoice. Option Compare Text makes every = and <> between strings here case-insensitive.
Option Compare Text
Imports System.Data.SQLite
Imports FatturaElettronica
Imports FatturaElettronica.Common
Imports FatturaElettronica.Ordinaria
Imports FatturaElettronica.Ordinaria.FatturaElettronicaBody
Imports FatturaElettronica.Ordinaria.FatturaElettronicaBody.DatiBeniServizi
Imports FatturaElettronica.Ordinaria.FatturaElettronicaBody.DatiPagamento
Imports System.IO
Imports Ionic.Zip
Imports OpenHtmlToPdf
Imports IWshRuntimeLibrary
Imports Newtonsoft.Json
Partial Public Class clsmain

    ''' <summary>
    ''' filename finds rows that already exist, and nuovofilename (by default the file name part of
    ''' filename) is the name stored, so saving again under a new name moves the rows. The returned
    ''' list is empty when the gate rejects the file. Both f (its line numbers) and
    ''' DettagliLineeSoggetteACassa are changed in place, so the caller sees the renumbered values.
    ''' </summary>
    Shared Function fatturestoredata(f As FatturaOrdinaria, filename As String, fatturaInEntrata As Boolean, DettagliLineeSoggetteACassa As List(Of Integer), Optional nuovofilename As String = Nothing) As List(Of Long)
        Dim ritorno As New List(Of Long)
        Dim pfa As Boolean = False
        Dim anagind As New clsArchivioList
        Dim tot, ivatot, importoTotaleDocumento As Decimal
        Dim idcliente As Long
        ' When the setting is missing or empty, the new default instance is kept.
        If Not IsNothing(My.Settings.NODBArchivi) AndAlso My.Settings.NODBArchivi <> "" Then
            anagind = JsonConvert.DeserializeObject(Of clsArchivioList)(My.Settings.NODBArchivi)
        End If
        ' The ownership test runs only when more than one archive is listed. With one or none,
        ' every invoice is accepted.
        If anagind.list.Count > 1 Then
            If fatturaInEntrata = True Then
                If Not IsNothing(f.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.IdFiscaleIVA) Then
                    If Not IsNothing(f.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.IdFiscaleIVA.IdCodice) Then
                        ' An incoming invoice counts as ours when the buyer's VAT code, after
                        ' trimming, equals CPPIVA. Because of Option Compare Text, "it0123"
                        ' matches "IT0123".
                        If f.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.IdFiscaleIVA.IdCodice.Trim = My.Settings.CPPIVA Then pfa = True
                    End If
                End If
                ' The tax code is the fallback test and is compared untrimmed.
                If pfa = False Then
                    If f.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.CodiceFiscale = My.Settings.CPCDF Then pfa = True
                End If
            Else
                ' Outgoing invoices are always accepted, because the seller is this archive's
                ' owner.
                pfa = True
            End If
        Else
            pfa = True
        End If
        ' When pfa is False, no connection is opened and the empty list is returned.
        If pfa = True Then
            ' One connection serves every statement in the loop. The Finally block closes it even
            ' when a body throws partway through, and rows already written for earlier bodies
            ' stay.
            Dim ct As SQLiteConnection = openConn()
            Try
            ' Every body has its own tbl_fatture row, keyed by file name plus nbody = i, so a file
            ' with three bodies gives three rows and three ids.
            For i As Short = 0 To f.FatturaElettronicaBody.Count - 1
                ' This is set only on the first pass. Later bodies reuse the same name.
                If IsNothing(nuovofilename) Then nuovofilename = Path.GetFileName(filename)
                ' These hold ready-made SQL fragments: the bare word NULL, or a quoted value with
                ' each apostrophe doubled, so they can be joined into statements unchanged.
                Dim pa As String = "NULL"
                Dim piva As String = "NULL"
                Dim cdf As String = "NULL"
                ' The counterparty is the buyer on outgoing invoices and the seller on incoming
                ' ones.
                If fatturaInEntrata = False Then
                    If Not IsNothing(f.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.Anagrafica.Denominazione) Then
                        pa = "'" & f.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.Anagrafica.Denominazione.Replace("'", "''") & "'"
                    End If
                    ' A personal name wins over a company name when both are present. Nome "Anna"
                    ' and Cognome "Rossi" give 'Anna Rossi'.
                    If Not IsNothing(f.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.Anagrafica.Nome) Then
                        pa = "'" & (f.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.Anagrafica.Nome & " " & f.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.Anagrafica.Cognome).ToString.Replace("'", "''") & "'"
                    End If
                    If Not IsNothing(f.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.IdFiscaleIVA) Then
                        If Not IsNothing(f.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.IdFiscaleIVA.IdCodice) Then
                            If Not IsNothing(f.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.IdFiscaleIVA.IdPaese) Then
                                ' The stored VAT number is the country prefix plus the trimmed
                                ' code: IdPaese "IT" and IdCodice " 0123 " give 'IT0123'. This
                                ' branch requires both parts.
                                piva = "'" & (f.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.IdFiscaleIVA.IdPaese & f.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.IdFiscaleIVA.IdCodice.Trim).Replace("'", "''") & "'"
                            End If
                        End If
                    End If
                    If Not IsNothing(f.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.CodiceFiscale) Then
                        cdf = "'" & f.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.CodiceFiscale.Replace("'", "''") & "'"
                    End If
                Else
                    If Not IsNothing(f.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.Anagrafica.Denominazione) Then
                        pa = "'" & f.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.Anagrafica.Denominazione.Replace("'", "''") & "'"
                    End If
                    If Not IsNothing(f.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.Anagrafica.Nome) Then
                        pa = "'" & (f.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.Anagrafica.Nome & " " & f.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.Anagrafica.Cognome).ToString.Replace("'", "''") & "'"
                    End If
                    ' This branch checks only that IdFiscaleIVA exists before reading its two
                    ' parts.
                    If Not IsNothing(f.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.IdFiscaleIVA) Then
                        piva = "'" & (f.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.IdFiscaleIVA.IdPaese & f.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.IdFiscaleIVA.IdCodice.Trim()).Replace("'", "''") & "'"
                    End If
                    If Not IsNothing(f.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.CodiceFiscale) Then
                        cdf = "'" & f.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.CodiceFiscale.Replace("'", "''") & "'"
                    End If
                End If

                Dim insert As Boolean = False
                Dim pid As Long
                Dim s As Short
                ' The totals are reset for each body, so one body's sums never carry into the
                ' next.
                tot = 0
                ivatot = 0
                importoTotaleDocumento = 0
                If Not IsNothing(f.FatturaElettronicaBody(i).DatiGenerali.DatiGeneraliDocumento.ImportoTotaleDocumento) Then
                    importoTotaleDocumento = f.FatturaElettronicaBody(i).DatiGenerali.DatiGeneraliDocumento.ImportoTotaleDocumento
                End If
                ' Taxable amount and VAT are summed over the summary rows. Rows of 100/22 and 50/5
                ' give tot 150 and ivatot 27.
                For Each riepilogo As DatiRiepilogo In f.FatturaElettronicaBody(i).DatiBeniServizi.DatiRiepilogo
                    tot = tot + riepilogo.ImponibileImporto
                    ivatot = ivatot + riepilogo.Imposta
                Next
                ' When the document omits its total, or states it as 0, the total becomes tot +
                ' ivatot: 177 in the example above.
                If importoTotaleDocumento = 0 Then
                    importoTotaleDocumento = tot + ivatot
                End If
                ' The row is updated first, matched on the old file name, and the new name is
                ' written in. A result of 0 is treated as "no such row" and leads to an insert.
                ' Decimals have their comma replaced by a dot, so a comma-decimal culture still
                ' produces valid SQL numbers.
                If execsql("update tbl_fatture set ImponibileTotaleDocumento=" & tot.ToString.Replace(",", ".") & _
                        ",IvaTotale=" & ivatot.ToString.Replace(",", ".") & _
                        ",numero='" & Replace(f.FatturaElettronicaBody(i).DatiGenerali.DatiGeneraliDocumento.Numero, "'", "''") & "'" &
                        ",Tipo='" & Replace(f.FatturaElettronicaBody(i).DatiGenerali.DatiGeneraliDocumento.TipoDocumento, "'", "''") & "'" &
                        ",data='" & Format(f.FatturaElettronicaBody(i).DatiGenerali.DatiGeneraliDocumento.Data, "yyyy-MM-dd") & "'" &
                        ",ImportoTotaleDocumento=" & importoTotaleDocumento.ToString.Replace(",", ".") &
                        ",CCDenominazione=" & pa & ",anno=" & f.FatturaElettronicaBody(i).DatiGenerali.DatiGeneraliDocumento.Data.Year & ",mese=" & f.FatturaElettronicaBody(i).DatiGenerali.DatiGeneraliDocumento.Data.Month & "" & ",piva= " & piva & ",cdf=" & cdf & ",file='" & Replace(nuovofilename, "'", "''") & "',direzione=" & fatturaInEntrata & " where File='" & Replace(Path.GetFileName(filename), "'", "''") & "' and nbody=" & i, ct) = 0 Then
                    ' A new row starts with letto = 0. direzione receives the Boolean's text form.
                    execsql("INSERT INTO tbl_fatture (ImponibileTotaleDocumento,IvaTotale,File, numero, Tipo, data, ImportoTotaleDocumento, CCDenominazione, anno,mese, piva, cdf,direzione,nbody,letto)
                           values (" & tot.ToString.Replace(",", ".") & "," & ivatot.ToString.Replace(",", ".") & ",'" & Replace(nuovofilename, "'", "''") & "','" & Replace(f.FatturaElettronicaBody(i).DatiGenerali.DatiGeneraliDocumento.Numero, "'", "''") & "','" & Replace(f.FatturaElettronicaBody(i).DatiGenerali.DatiGeneraliDocumento.TipoDocumento, "'", "''") & "', '" & Format(f.FatturaElettronicaBody(i).DatiGenerali.DatiGeneraliDocumento.Data, "yyyy-MM-dd") & "', " & importoTotaleDocumento.ToString.Replace(",", ".") &
                           "," & pa & "," & f.FatturaElettronicaBody(i).DatiGenerali.DatiGeneraliDocumento.Data.Year & "," & f.FatturaElettronicaBody(i).DatiGenerali.DatiGeneraliDocumento.Data.Month & ", " & piva & "," & cdf & "," & fatturaInEntrata & "," & i & ",0)", ct)
                    insert = True
                End If

                ' The id is read back using the new file name, which both the update and the
                ' insert have just stored.
                pid = getSqlValue("select id from tbl_fatture where File='" & Replace(nuovofilename, "'", "''") & "' and nbody=" & i, ct)
                If insert Then
                    ' For a freshly inserted invoice, the payment details are written with no
                    ' comparison.
                    storeDettPag(f, ct, pid, i)
                Else
                    Dim modificato As Boolean = False
                    ' s numbers the payment details 1, 2, 3… across all DatiPagamento blocks in
                    ' order. The lookup expects numeroRiga to follow that same sequence.
                    s = 1
                    For Each pag In f.FatturaElettronicaBody(i).DatiPagamento
                        For Each dett In pag.DettaglioPagamento
                            ' A stored detail matches only when the invoice id, amount, row number
                            ' and body all agree. The lookup runs in one direction, from each
                            ' invoice detail to the table.
                            If IsNothing(getSqlValue("select id from fa_dettaglio_pagamenti where id_fattura=" & pid & " and ImportoPagamento= " & dett.ImportoPagamento.ToString.Replace(",", ".") & " and numeroRiga=" & s & " and nbody=" & i, ct)) Then
                                modificato = True
                                ' Exit For leaves only the inner loop. Once modificato is True it
                                ' stays True, so the outer loop's remaining passes change nothing.
                                Exit For
                            Else
                                s = s + 1
                            End If
                        Next
                    Next
                    If modificato = True Then
                        ' Changed details are rebuilt from scratch. In tbl_pagamenti, only rows
                        ' tied to a detail row (numeroRigaDettaglio not null) are removed; rows
                        ' with a null value survive.
                        execsql("delete from fa_dettaglio_pagamenti where id_fattura=" & pid & " and nbody=" & i, ct)
                        execsql("delete from tbl_pagamenti where id_fattura=" & pid & " and numeroRigaDettaglio is not null and nbody=" & i, ct)
                        storeDettPag(f, ct, pid, i)
                    End If
                End If
                s = 1
                ' Every cassa line number is pushed up by 1000000 to mark it as an old number.
                ' Without this, a number already remapped to s could be mistaken for a later line
                ' that still carries that old number.
                If IsNothing(DettagliLineeSoggetteACassa) = False Then
                    For y As Integer = 0 To DettagliLineeSoggetteACassa.Count - 1
                        DettagliLineeSoggetteACassa(y) = DettagliLineeSoggetteACassa(y) + 1000000
                    Next
                End If
                For Each line In f.FatturaElettronicaBody(i).DatiBeniServizi.DettaglioLinee
                    If line.NumeroLinea <> s Then
                        If IsNothing(DettagliLineeSoggetteACassa) = False Then
                            For y As Integer = 0 To DettagliLineeSoggetteACassa.Count - 1
                                If DettagliLineeSoggetteACassa(y) = line.NumeroLinea + 1000000 Then DettagliLineeSoggetteACassa(y) = s
                            Next
                        End If
                        ' This writes the new number back into f, so the stored nRiga and any
                        ' later use of f see the sequential numbers.
                        line.NumeroLinea = s
                    End If
                    s = s + 1
                Next
                ' Entries never remapped, either because their line was already in place or
                ' because it does not exist, lose the offset and get their old number back. This
                ' whole step repeats for each body, using the list as the previous body left it.
                If IsNothing(DettagliLineeSoggetteACassa) = False Then
                    For y As Integer = 0 To DettagliLineeSoggetteACassa.Count - 1
                        If DettagliLineeSoggetteACassa(y) > 1000000 Then DettagliLineeSoggetteACassa(y) = DettagliLineeSoggetteACassa(y) - 1000000
                    Next
                End If
                ' Each line is upserted by invoice id and nRiga.
                For Each line In f.FatturaElettronicaBody(i).DatiBeniServizi.DettaglioLinee
                    Dim articolo As String = "NULL"
                    ' Only the first article code of a line is kept.
                    If line.CodiceArticolo.Count > 0 Then
                        articolo = "'" & line.CodiceArticolo(0).CodiceValore.ToString.Replace("'", "''") & "'"
                    End If
                    Dim quantita As String = "NULL"
                    Dim um As String = "NULL"
                    ' Quantity and unit of measure are optional, so they become SQL NULL when
                    ' absent.
                    If Not IsNothing(line.Quantita) Then quantita = line.Quantita.ToString.Replace(",", ".")
                    If Not IsNothing(line.UnitaMisura) Then um = "'" & line.UnitaMisura.ToString.Replace("'", "''") & "'"

                    ' Each save resets id_prodotto to NULL. cassaPrev is computed from the
                    ' renumbered line number, which is why the renumbering must come first. An
                    ' update result of 0 falls through to the insert.
                    If execsql("update tbl_fatture_righe set um=" & um & ",id_prodotto=NULL,codice=" & articolo & ",descrizione= '" & line.Descrizione.Replace("'", "''") & "',prezzo=" & line.PrezzoUnitario.ToString.Replace(",", ".") & ",quantita=" & quantita & ",aliquotaIva=" & line.AliquotaIVA.ToString.Replace(",", ".") & ",cassaPrev=" & hasCassa(DettagliLineeSoggetteACassa, line.NumeroLinea) & " where id_fattura=" & pid & " and nRiga=" & line.NumeroLinea, ct) = 0 Then
                        execsql("insert into tbl_fatture_righe (id_fattura,nRiga,id_prodotto,codice,descrizione,prezzo,quantita,um,aliquotaIva,cassaPrev) 
                                   values (" & pid & ",
                                                " & line.NumeroLinea & ",
                                   NULL," & articolo & ",
                                   '" & line.Descrizione.Replace("'", "''") & "',
                                   " & line.PrezzoUnitario.ToString.Replace(",", ".") & ",
                                   " & quantita & ",
                                   " & um & ",
                                   " & line.AliquotaIVA.ToString.Replace(",", ".") & "," & hasCassa(DettagliLineeSoggetteACassa, line.NumeroLinea) & ")", ct)
                    End If
                Next
                ' When an invoice is saved again, stored lines whose nRiga no longer appears among
                ' the renumbered lines are deleted. A line count that drops from 4 to 3 removes
                ' nRiga 4.
                If Not insert Then
                    Dim ds = getSqlDataset("select nRiga from tbl_fatture_righe where id_fattura=" & pid, ct)
                    For Each riga In ds.Tables(0).Rows
                        Dim trov As Boolean = False
                        For Each line In f.FatturaElettronicaBody(i).DatiBeniServizi.DettaglioLinee
                            If line.NumeroLinea = riga("nRiga") Then
                                trov = True
                                Exit For
                            End If
                        Next
                        If trov = False Then
                            execsql("delete from tbl_fatture_righe where id_fattura=" & pid & " and nRiga=" & riga("nriga"), ct)
                        End If
                    Next
                    ds.Clear()
                End If
                ' -1 means no lookup key was available, so the invoice stays unlinked. 0 is later
                ' taken to mean no match, which leads to an insert.
                idcliente = -1
                ' On incoming invoices, the seller is recorded as a supplier (fornitore = true).
                If fatturaInEntrata = True Then 'cliente (Siamo cliente del nostro cliente)
                    Dim cliente As FatturaElettronica.Ordinaria.FatturaElettronicaHeader.CedentePrestatore.CedentePrestatore = f.FatturaElettronicaHeader.CedentePrestatore
                    Dim query As String = ""
                    ' Lookup uses the bare IdCodice, with no country prefix and no trimming,
                    ' unlike the piva column of tbl_fatture. The tax code is tried only when there
                    ' is no VAT code.
                    If Not IsNothing(cliente.DatiAnagrafici.IdFiscaleIVA) AndAlso Not IsNothing(cliente.DatiAnagrafici.IdFiscaleIVA.IdCodice) Then query = "Select id From fa_cliente where partitaiva='" & cliente.DatiAnagrafici.IdFiscaleIVA.IdCodice.Replace("'", "''") & "'"
                    If query = "" AndAlso Not IsNothing(cliente.DatiAnagrafici.CodiceFiscale) Then query = "select id From fa_cliente where CodiceFiscale='" & cliente.DatiAnagrafici.CodiceFiscale.Replace("'", "''") & "'"
                    If query <> "" Then
                        ' This lookup passes Nothing instead of ct.
                        idcliente = getSqlValue(query, Nothing)
                        Dim partitaiva As String = "NULL"
                        Dim partitaivan As String = "NULL"
                        Dim cdiva As String = "NULL"
                        Dim denominazione As String = "NULL"
                        Dim nome As String = "NULL"
                        Dim cognome As String = "NULL"
                        Dim indirizzo As String = "NULL"
                        Dim civico As String = "NULL"
                        Dim cap As String = "NULL"
                        Dim comune As String = "NULL"
                        Dim provincia As String = "NULL"
                        Dim nazione As String = "NULL"
                        ' Routing code and PEC are never read for suppliers: a new one gets NULL,
                        ' a stored one keeps its own.
                        Dim CodiceDestinatario As String = "NULL"
                        Dim PECDestinatario As String = "NULL"
                        Dim emailAmministrazione As String = "NULL"
                        ' Email is stored lower-cased.
                        If Not IsNothing(cliente.Contatti.Email) Then
                            emailAmministrazione = "'" & cliente.Contatti.Email.ToLower.Replace("'", "''") & "'"
                        End If
                        If Not IsNothing(cliente.DatiAnagrafici.IdFiscaleIVA) AndAlso Not IsNothing(cliente.DatiAnagrafici.IdFiscaleIVA.IdPaese) Then
                            partitaivan = "'" & cliente.DatiAnagrafici.IdFiscaleIVA.IdPaese.Replace("'", "''") & "'"
                        End If
                        If Not IsNothing(cliente.Sede.Provincia) Then
                            provincia = "'" & cliente.Sede.Provincia.Replace("'", "''") & "'"
                        End If
                        If Not IsNothing(cliente.Sede.Nazione) Then
                            nazione = "'" & cliente.Sede.Nazione.Replace("'", "''") & "'"
                        End If
                        If Not IsNothing(cliente.DatiAnagrafici.IdFiscaleIVA.IdCodice) Then
                            partitaiva = "'" & cliente.DatiAnagrafici.IdFiscaleIVA.IdCodice.Replace("'", "''") & "'"
                        End If
                        If Not IsNothing(cliente.DatiAnagrafici.Anagrafica.Denominazione) Then
                            denominazione = "'" & cliente.DatiAnagrafici.Anagrafica.Denominazione.Replace("'", "''") & "'"
                        End If
                        If Not IsNothing(cliente.DatiAnagrafici.CodiceFiscale) Then
                            cdiva = "'" & cliente.DatiAnagrafici.CodiceFiscale.Replace("'", "''") & "'"
                        End If
                        If Not IsNothing(cliente.DatiAnagrafici.Anagrafica.Nome) Then
                            nome = "'" & cliente.DatiAnagrafici.Anagrafica.Nome.Replace("'", "''") & "'"
                        End If
                        If Not IsNothing(cliente.DatiAnagrafici.Anagrafica.Cognome) Then
                            cognome = "'" & cliente.DatiAnagrafici.Anagrafica.Cognome.Replace("'", "''") & "'"
                        End If
                        If Not IsNothing(cliente.Sede.Indirizzo) Then
                            indirizzo = "'" & cliente.Sede.Indirizzo.Replace("'", "''") & "'"
                        End If
                        If Not IsNothing(cliente.Sede.NumeroCivico) Then
                            civico = "'" & cliente.Sede.NumeroCivico.Replace("'", "''") & "'"
                        End If
                        If Not IsNothing(cliente.Sede.CAP) Then
                            cap = "'" & cliente.Sede.CAP.Replace("'", "''") & "'"
                        End If
                        If Not IsNothing(cliente.Sede.Comune) Then
                            comune = "'" & cliente.Sede.Comune.Replace("'", "''") & "'"
                        End If
                        ' An id of 0 inserts a new supplier. Any other id updates that row.
                        If idcliente = 0 Then
                            execsql("INSERT INTO fa_cliente (fornitore, PartitaIva, PartitaIvaPre, CodiceFiscale, Denominazione, Nome, Cognome, Indirizzo, Civico, Cap, Comune, Provincia, Nazione, CodiceDestinatario, PECDestinatario ,emailAmministrazione ) values (true," & partitaiva & "," & partitaivan & "," & cdiva & "," & denominazione & "," & nome & "," & cognome & "," & indirizzo & "," & civico & "," & cap & "," & comune & "," & provincia & "," & nazione & "," & CodiceDestinatario & "," & PECDestinatario & "," & emailAmministrazione & ")", ct)
                        Else
                            ' Every column is overwritten, not merged, so a field missing from
                            ' this invoice clears the stored value; only the contact fields keep it.
                            execsql("UPDATE fa_cliente Set Fornitore=true,PartitaIva = " & partitaiva & ", PartitaIvaPre = " & partitaivan & ", CodiceFiscale = " & cdiva & ", Denominazione = " & denominazione & ", Nome = " & nome & ", Cognome = " & cognome & ", Indirizzo = " & indirizzo & ", Civico = " & civico & ", Cap = " & cap & ", Comune = " & comune & ", Provincia = " & provincia & ", Nazione = " & nazione & ", CodiceDestinatario = ifnull(" & CodiceDestinatario & ", CodiceDestinatario), PECDestinatario = ifnull(" & PECDestinatario & ", PECDestinatario),emailAmministrazione=ifnull(" & emailAmministrazione & ", emailAmministrazione) where id=" & idcliente, ct)
                        End If
                    End If
                Else 'fornitore (Siamo fornitore del nostro fornitore)
                    ' On outgoing invoices, the buyer is recorded as a customer (fornitore =
                    ' false). A party seen on both sides ends up with the flag of the last invoice
                    ' stored.
                    Dim cliente As FatturaElettronica.Ordinaria.FatturaElettronicaHeader.CessionarioCommittente.CessionarioCommittente = f.FatturaElettronicaHeader.CessionarioCommittente
                    Dim query As String = ""
                    If Not IsNothing(cliente.DatiAnagrafici.IdFiscaleIVA) AndAlso Not IsNothing(cliente.DatiAnagrafici.IdFiscaleIVA.IdCodice) Then query = "Select id From fa_cliente where partitaiva='" & cliente.DatiAnagrafici.IdFiscaleIVA.IdCodice.Replace("'", "''") & "'"
                    If query = "" AndAlso Not IsNothing(cliente.DatiAnagrafici.CodiceFiscale) Then query = "select id From fa_cliente where CodiceFiscale='" & cliente.DatiAnagrafici.CodiceFiscale.Replace("'", "''") & "'"
                    If query <> "" Then
                        idcliente = getSqlValue(query, Nothing)
                        Dim partitaiva As String = "NULL"
                        Dim partitaivan As String = "NULL"
                        Dim cdiva As String = "NULL"
                        Dim denominazione As String = "NULL"
                        Dim nome As String = "NULL"
                        Dim cognome As String = "NULL"
                        Dim indirizzo As String = "NULL"
                        Dim civico As String = "NULL"
                        Dim cap As String = "NULL"
                        Dim comune As String = "NULL"
                        Dim provincia As String = "NULL"
                        Dim nazione As String = "NULL"
                        Dim CodiceDestinatario As String = "NULL"
                        Dim PECDestinatario As String = "NULL"
                        If Not IsNothing(cliente.DatiAnagrafici.IdFiscaleIVA) AndAlso Not IsNothing(cliente.DatiAnagrafici.IdFiscaleIVA.IdPaese) Then
                            partitaivan = "'" & cliente.DatiAnagrafici.IdFiscaleIVA.IdPaese.Replace("'", "''") & "'"
                        End If
                        If Not IsNothing(cliente.Sede.Provincia) Then
                            provincia = "'" & cliente.Sede.Provincia.Replace("'", "''") & "'"
                        End If
                        If Not IsNothing(cliente.Sede.Nazione) Then
                            nazione = "'" & cliente.Sede.Nazione.Replace("'", "''") & "'"
                        End If
                        If Not IsNothing(cliente.DatiAnagrafici.IdFiscaleIVA.IdCodice) Then
                            partitaiva = "'" & cliente.DatiAnagrafici.IdFiscaleIVA.IdCodice.Replace("'", "''") & "'"
                        End If
                        If Not IsNothing(cliente.DatiAnagrafici.Anagrafica.Denominazione) Then
                            denominazione = "'" & cliente.DatiAnagrafici.Anagrafica.Denominazione.Replace("'", "''") & "'"
                        End If
                        If Not IsNothing(cliente.DatiAnagrafici.CodiceFiscale) Then
                            cdiva = "'" & cliente.DatiAnagrafici.CodiceFiscale.Replace("'", "''") & "'"
                        End If
                        If Not IsNothing(cliente.DatiAnagrafici.Anagrafica.Nome) Then
                            nome = "'" & cliente.DatiAnagrafici.Anagrafica.Nome.Replace("'", "''") & "'"
                        End If
                        If Not IsNothing(cliente.DatiAnagrafici.Anagrafica.Cognome) Then
                            cognome = "'" & cliente.DatiAnagrafici.Anagrafica.Cognome.Replace("'", "''") & "'"
                        End If
                        If Not IsNothing(cliente.Sede.Indirizzo) Then
                            indirizzo = "'" & cliente.Sede.Indirizzo.Replace("'", "''") & "'"
                        End If
                        If Not IsNothing(cliente.Sede.NumeroCivico) Then
                            civico = "'" & cliente.Sede.NumeroCivico.Replace("'", "''") & "'"
                        End If
                        If Not IsNothing(cliente.Sede.CAP) Then
                            cap = "'" & cliente.Sede.CAP.Replace("'", "''") & "'"
                        End If
                        If Not IsNothing(cliente.Sede.Comune) Then
                            comune = "'" & cliente.Sede.Comune.Replace("'", "''") & "'"
                        End If
                        ' The routing code and PEC come from the transmission header, because for
                        ' outgoing invoices they identify the buyer.
                        If Not IsNothing(f.FatturaElettronicaHeader.DatiTrasmissione) Then
                            If Not IsNothing(f.FatturaElettronicaHeader.DatiTrasmissione.CodiceDestinatario) Then
                                CodiceDestinatario = "'" & f.FatturaElettronicaHeader.DatiTrasmissione.CodiceDestinatario.Replace("'", "''") & "'"
                            End If
                            If Not IsNothing(f.FatturaElettronicaHeader.DatiTrasmissione.PECDestinatario) Then
                                PECDestinatario = "'" & f.FatturaElettronicaHeader.DatiTrasmissione.PECDestinatario.Replace("'", "''") & "'"
                            End If
                        End If
                        If idcliente = 0 Then
                            execsql("INSERT INTO fa_cliente (fornitore, PartitaIva, PartitaIvaPre, CodiceFiscale, Denominazione, Nome, Cognome, Indirizzo, Civico, Cap, Comune, Provincia, Nazione, CodiceDestinatario, PECDestinatario  ) values (false," & partitaiva & "," & partitaivan & "," & cdiva & "," & denominazione & "," & nome & "," & cognome & "," & indirizzo & "," & civico & "," & cap & "," & comune & "," & provincia & "," & nazione & "," & CodiceDestinatario & "," & PECDestinatario & ")", ct)
                        Else
                            ' Unlike the supplier branch, here the routing code and PEC are
                            ' overwritten outright, so an invoice without them clears the stored
                            ' values. emailAmministrazione is left untouched.
                            execsql("UPDATE fa_cliente Set Fornitore=false,PartitaIva = " & partitaiva & ", PartitaIvaPre = " & partitaivan & ", CodiceFiscale = " & cdiva & ", Denominazione = " & denominazione & ", Nome = " & nome & ", Cognome = " & cognome & ", Indirizzo = " & indirizzo & ", Civico = " & civico & ", Cap = " & cap & ", Comune = " & comune & ", Provincia = " & provincia & ", Nazione = " & nazione & ", CodiceDestinatario = " & CodiceDestinatario & ", PECDestinatario = " & PECDestinatario & " where id=" & idcliente, ct)
                        End If
                    End If
                End If
                ' After an insert, the new id is taken as the highest id in fa_cliente. It is read
                ' only when the first read returns a real value.
                If idcliente = 0 Then
                    Dim idx = getSqlValue("select max(id) from fa_cliente", ct)
                    If Not IsNothing(idx) AndAlso Not IsDBNull(idx) Then
                        idcliente = getSqlValue("select max(id) from fa_cliente", ct)
                    End If
                End If
                ' Only a positive id links the invoice. -1, or 0 with an empty table, leaves
                ' id_cliente as it was.
                If idcliente > 0 Then execsql("update tbl_fatture set id_cliente=" & idcliente & " where id=" & pid, ct)
                ' One id is returned per body, matching that body's tbl_fatture row.
                ritorno.Add(pid)
            Next
            Finally
            If Not IsNothing(ct) Then ct.Close()
            End Try
        End If
        Return ritorno
    End Function

End Class
