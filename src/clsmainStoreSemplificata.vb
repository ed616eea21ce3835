' Stores a simplified electronic invoice in the SQLite archive: one tbl_fatture row per body, that
' body's goods and services lines in tbl_fatture_righe and, for an incoming invoice, its supplier
' in fa_cliente. When more than one archive is configured, an incoming invoice is stored only if
' its customer matches the VAT code or CodiceFiscale set for this archive. Each row is upserted:
' an UPDATE is tried first and an INSERT follows only when it changed no row, so storing the same
' file again refreshes its rows instead of duplicating them. All statements share one connection
' from openConn, which the Finally block closes. The method returns the ids of the stored invoice
' rows in body order.
Option Compare Text

Imports System.IO
Imports System.Data.SQLite
Imports FatturaElettronica
Imports Newtonsoft.Json

Partial Public Class clsmain

    ''' <summary>
    ''' Returns one tbl_fatture id per body, or an empty list when the archive check rejects the
    ''' invoice. When nuovofilename is given, it becomes the stored File value, while existing rows
    ''' are still found by the bare file name of filename, so an invoice already stored is renamed
    ''' in place.
    ''' </summary>
    Public Shared Function fatturestoredata(ByVal f As FatturaElettronica.Semplificata.FatturaSemplificata, ByVal filename As String, ByVal fatturaInEntrata As Boolean, ByVal DettagliLineeSoggetteACassa As List(Of Integer), Optional ByVal nuovofilename As String = Nothing) As List(Of Long)
        Dim lista_id_fattura As New List(Of Long)
        ' Gates the whole store: while it stays False, nothing is written and the empty list is
        ' returned.
        Dim cppinseritonellalista As Boolean = False
        Dim archiviosettings As New clsArchivioList
        ' A missing or empty setting leaves the default-constructed archive list in place.
        If Not IsNothing(My.Settings.NODBArchivi) AndAlso My.Settings.NODBArchivi <> "" Then
            archiviosettings = JsonConvert.DeserializeObject(Of clsArchivioList)(My.Settings.NODBArchivi)
        End If
        ' The customer check runs only for an incoming invoice when several archives exist; with
        ' one archive or none, and for any outgoing invoice, the invoice is accepted.
        If archiviosettings.list.Count > 1 Then
            If fatturaInEntrata Then
                If Not IsNothing(f.FatturaElettronicaHeader.CessionarioCommittente.IdentificativiFiscali.IdFiscaleIVA) AndAlso Not IsNothing(f.FatturaElettronicaHeader.CessionarioCommittente.IdentificativiFiscali.IdFiscaleIVA.IdCodice) Then
                    ' Option Compare Text makes this comparison, and the CodiceFiscale one below,
                    ' case-insensitive. The VAT code is trimmed first, and the CodiceFiscale is
                    ' tried only when the VAT code gave no match.
                    If f.FatturaElettronicaHeader.CessionarioCommittente.IdentificativiFiscali.IdFiscaleIVA.IdCodice.Trim = My.Settings.CPPIVA Then
                        cppinseritonellalista = True
                    End If
                End If
                If cppinseritonellalista = False Then
                    If f.FatturaElettronicaHeader.CessionarioCommittente.IdentificativiFiscali.CodiceFiscale = My.Settings.CPCDF Then
                        cppinseritonellalista = True
                    End If
                End If
            Else
                cppinseritonellalista = True
            End If
        Else
            cppinseritonellalista = True
        End If
        If cppinseritonellalista Then

            Dim ImponibileTotaleDocumento As Decimal
            Dim IvaTotale As Decimal
            Dim ImportoTotaleDocumento As Decimal
            Dim id_cliente As Long
            Dim idfattura As Long

            ' The one connection passed to every execsql, getSqlValue and getSqlDataset call in
            ' the loop.
            Dim conn As SQLiteConnection = openConn()
            Try

            ' x counts bodies from 0 and is stored as nbody; together with the file name, it
            ' identifies one tbl_fatture row.
            For x As Int16 = 0 To f.FatturaElettronicaBody.Count - 1
                ' Filled only on the first pass, because the parameter itself is overwritten, so
                ' every body gets the same stored name.
                If IsNothing(nuovofilename) Then
                    nuovofilename = Path.GetFileName(filename)
                End If
                ' These hold ready-made SQL literals, either the word NULL or a quoted value with
                ' single quotes doubled, and are concatenated into the statements without further
                ' quoting.
                Dim sqlCCDenominazione As String = "NULL"
                Dim sqlIDPiva As String = "NULL"
                Dim sqlCDF As String = "NULL"
                ' For an outgoing invoice, the counterpart is the customer. Name, VAT and
                ' CodiceFiscale are read only when AltriDatiIdentificativi is present; otherwise
                ' all three are stored as NULL.
                If fatturaInEntrata = False Then
                    If Not IsNothing(f.FatturaElettronicaHeader.CessionarioCommittente.AltriDatiIdentificativi) Then
                        If Not IsNothing(f.FatturaElettronicaHeader.CessionarioCommittente.AltriDatiIdentificativi.Denominazione) Then
                            sqlCCDenominazione = "'" & f.FatturaElettronicaHeader.CessionarioCommittente.AltriDatiIdentificativi.Denominazione.Replace("'", "''") & "'"
                        End If
                        If Not IsNothing(f.FatturaElettronicaHeader.CessionarioCommittente.AltriDatiIdentificativi.Nome) Then
                            ' A Nome overrides any Denominazione set just above, giving the text
                            ' Nome, a space, then Cognome.
                            sqlCCDenominazione = "'" & (f.FatturaElettronicaHeader.CessionarioCommittente.AltriDatiIdentificativi.Nome + " " + f.FatturaElettronicaHeader.CessionarioCommittente.AltriDatiIdentificativi.Cognome).ToString.Replace("'", "''") & "'"
                        End If
                        If Not IsNothing(f.FatturaElettronicaHeader.CessionarioCommittente.IdentificativiFiscali.IdFiscaleIVA) Then
                            ' Country and code are joined with no separator, so IdPaese IT and
                            ' IdCodice 01234567890 give 'IT01234567890'.
                            sqlIDPiva = "'" & (f.FatturaElettronicaHeader.CessionarioCommittente.IdentificativiFiscali.IdFiscaleIVA.IdPaese + f.FatturaElettronicaHeader.CessionarioCommittente.IdentificativiFiscali.IdFiscaleIVA.IdCodice.Trim()).Replace("'", "''") & "'"
                        End If
                        If Not IsNothing(f.FatturaElettronicaHeader.CessionarioCommittente.IdentificativiFiscali.CodiceFiscale) Then
                            sqlCDF = "'" & f.FatturaElettronicaHeader.CessionarioCommittente.IdentificativiFiscali.CodiceFiscale.Replace("'", "''") & "'"
                        End If
                    End If

                Else
                    ' For an incoming invoice, the counterpart is the supplier, with the same
                    ' precedence of Nome over Denominazione. Here the IdCodice is used as it is,
                    ' without Trim.
                    If Not IsNothing(f.FatturaElettronicaHeader.CedentePrestatore.Denominazione) Then

                        sqlCCDenominazione = "'" & f.FatturaElettronicaHeader.CedentePrestatore.Denominazione.Replace("'", "''") & "'"
                    End If
                    If Not IsNothing(f.FatturaElettronicaHeader.CedentePrestatore.Nome) Then
                        sqlCCDenominazione = "'" & (f.FatturaElettronicaHeader.CedentePrestatore.Nome + " " + f.FatturaElettronicaHeader.CedentePrestatore.Cognome).ToString.Replace("'", "''") & "'"
                    End If
                    If Not IsNothing(f.FatturaElettronicaHeader.CedentePrestatore.IdFiscaleIVA) Then
                        sqlIDPiva = "'" & (f.FatturaElettronicaHeader.CedentePrestatore.IdFiscaleIVA.IdPaese + f.FatturaElettronicaHeader.CedentePrestatore.IdFiscaleIVA.IdCodice).Replace("'", "''") & "'"
                    End If
                    If Not IsNothing(f.FatturaElettronicaHeader.CedentePrestatore.CodiceFiscale) Then
                        sqlCDF = "'" & f.FatturaElettronicaHeader.CedentePrestatore.CodiceFiscale.Replace("'", "''") & "'"
                    End If

                End If
                Dim inseritofiledainuovo As Boolean = False

                ' Assigning Nothing to a Decimal sets it to zero, which resets the totals for each
                ' body.
                ImponibileTotaleDocumento = Nothing
                IvaTotale = Nothing
                ImportoTotaleDocumento = Nothing
                ' The net total summed here is replaced after the loop; only the VAT and gross
                ' totals carry over.
                For Each bodyitem In f.FatturaElettronicaBody(x).DatiBeniServizi
                    ImponibileTotaleDocumento += bodyitem.Importo
                    ' An explicit Imposta takes precedence over a rate. A line with neither adds
                    ' nothing to the VAT or gross total.
                    If Not IsNothing(bodyitem.DatiIVA.Imposta) Then
                        IvaTotale += bodyitem.DatiIVA.Imposta
                        ImportoTotaleDocumento += bodyitem.Importo + bodyitem.DatiIVA.Imposta
                    ElseIf Not IsNothing(bodyitem.DatiIVA.Aliquota) Then
                        ' VAT from a rate is rounded per line to cents, with halves away from
                        ' zero: an Importo of 10.05 at 10 gives 1.005, kept as 1.01, so the gross
                        ' total grows by 11.06.
                        IvaTotale = IvaTotale + Math.Round(bodyitem.Importo / 100 * bodyitem.DatiIVA.Aliquota, 2, MidpointRounding.AwayFromZero) 'round 2 decimals
                        ImportoTotaleDocumento += bodyitem.Importo + Math.Round(bodyitem.Importo / 100 * bodyitem.DatiIVA.Aliquota, 2, MidpointRounding.AwayFromZero)
                    End If
                Next
                ' Net is derived as gross minus VAT, so a line without VAT data drops out. A line
                ' of 100 at 22 and a line of 50 with no Imposta or Aliquota give gross 122, VAT 22
                ' and net 100.
                ImponibileTotaleDocumento = ImportoTotaleDocumento - IvaTotale

                ' Decimals are formatted with the current culture, with the comma changed to a dot
                ' for SQL, and direzione gets the Boolean's text. The row is matched by the
                ' original file name and nbody while file is set to nuovofilename; when execsql
                ' returns 0, the insert below creates the row.
                If execsql("update tbl_fatture set ImponibileTotaleDocumento=" & ImponibileTotaleDocumento.ToString.Replace(",", ".") & ",IvaTotale=" & IvaTotale.ToString.Replace(",", ".") & ",numero='" & If(f.FatturaElettronicaBody(x).DatiGenerali.DatiGeneraliDocumento.Numero, "").Replace("'", "''") & "',Tipo='" & If(f.FatturaElettronicaBody(x).DatiGenerali.DatiGeneraliDocumento.TipoDocumento, "").Replace("'", "''") & "',data='" & Format(f.FatturaElettronicaBody(x).DatiGenerali.DatiGeneraliDocumento.Data, "yyyy-MM-dd") & "',ImportoTotaleDocumento=" & ImportoTotaleDocumento.ToString.Replace(",", ".") & ",CCDenominazione=" & sqlCCDenominazione & ",anno=" & f.FatturaElettronicaBody(x).DatiGenerali.DatiGeneraliDocumento.Data.Year & ",mese=" & f.FatturaElettronicaBody(x).DatiGenerali.DatiGeneraliDocumento.Data.Month & ",piva= " & sqlIDPiva & ",cdf" & "=" & sqlCDF & ",file='" & If(nuovofilename, "").Replace("'", "''") & "',direzione=" & fatturaInEntrata & " where File='" & If(Path.GetFileName(filename), "").Replace("'", "''") & "' and nbody=" & x, conn) = 0 Then
                    ' A new row starts with letto=0 and records nbody, so a later run of this
                    ' method updates it instead of inserting.
                    execsql("INSERT INTO tbl_fatture (ImponibileTotaleDocumento,IvaTotale,File, numero, Tipo, data, ImportoTotaleDocumento, CCDenominazione, anno,mese, piva, cdf,direzione,nbody,letto)
                           values (" & ImponibileTotaleDocumento.ToString.Replace(",", ".") & "," & IvaTotale.ToString.Replace(",", ".") & ",'" & If(nuovofilename, "").Replace("'", "''") & "','" & If(f.FatturaElettronicaBody(x).DatiGenerali.DatiGeneraliDocumento.Numero, "").Replace("'", "''") & "','" & If(f.FatturaElettronicaBody(x).DatiGenerali.DatiGeneraliDocumento.TipoDocumento, "").Replace("'", "''") & "', '" & Format(f.FatturaElettronicaBody(x).DatiGenerali.DatiGeneraliDocumento.Data, "yyyy-MM-dd") & "', " & ImportoTotaleDocumento.ToString.Replace(",", ".") & "," & sqlCCDenominazione & "," & f.FatturaElettronicaBody(x).DatiGenerali.DatiGeneraliDocumento.Data.Year & "," & f.FatturaElettronicaBody(x).DatiGenerali.DatiGeneraliDocumento.Data.Month & ", " & sqlIDPiva & "," & sqlCDF & "," & fatturaInEntrata & "," & x & ",0)", conn)
                    ' A freshly inserted invoice cannot have stale lines, so the clean-up below is
                    ' skipped for it.
                    inseritofiledainuovo = True
                End If

                ' Looked up by the name just written by the update or insert, which also finds a
                ' renamed row.
                idfattura = getSqlValue("select id from tbl_fatture where File='" & If(nuovofilename, "").Replace("'", "''") & "' and nbody=" & x, conn)

                ' nRiga is 1-based: the first DatiBeniServizi item is stored as row 1.
                For i As Int16 = 1 To f.FatturaElettronicaBody(x).DatiBeniServizi.Count
                    Dim modello As FatturaElettronica.Semplificata.FatturaElettronicaBody.DatiBeniServizi.DatiBeniServizi = f.FatturaElettronicaBody(x).DatiBeniServizi(i - 1)
                    Dim sqlaliquotaIva As String = "NULL"
                    ' A missing rate or tax is written as SQL NULL, not zero.
                    If Not IsNothing(modello.DatiIVA.Aliquota) Then
                        sqlaliquotaIva = modello.DatiIVA.Aliquota.ToString.Replace(",", ".")
                    End If
                    Dim sqlaimpostaIVA As String = "NULL"
                    If Not IsNothing(modello.DatiIVA.Imposta) Then
                        sqlaimpostaIVA = modello.DatiIVA.Imposta.ToString.Replace(",", ".")
                    End If
                    ' The same upsert as the header, keyed on id_fattura and nRiga. An existing
                    ' line is overwritten with id_prodotto NULL and cassaPrev False, and an insert
                    ' happens only when no such line exists.
                    If execsql("update tbl_fatture_righe set id_prodotto=NULL,descrizione= '" & modello.Descrizione.Replace("'", "''") & "',prezzo=" & modello.Importo.ToString.Replace(",", ".") & ",aliquotaIva=" & sqlaliquotaIva & ",impostaIVA=" & sqlaimpostaIVA & ",cassaPrev=False where id_fattura=" & idfattura & " and nRiga=" & i, conn) = 0 Then
                        execsql("insert into tbl_fatture_righe (id_fattura,nRiga,id_prodotto,descrizione,prezzo,aliquotaIva,cassaPrev,impostaIVA) 
                                   values (" & idfattura & ",
                                                " & i & ",
                                   NULL,
                                   '" & modello.Descrizione.Replace("'", "''") & "',
                                   " & modello.Importo.ToString.Replace(",", ".") & ",
                                   " & sqlaliquotaIva & ",False," & sqlaimpostaIVA & ")", conn)
                    End If

                Next

                'per Importo e IvaTotale se c'è più di un body devo prendere solo l ultima corrispondente al body corrente
                If inseritofiledainuovo = False Then
                    ' Stored lines whose nRiga falls outside 1 to the current line count are
                    ' deleted: with 5 stored lines and 3 in the file, rows 1 to 3 were just
                    ' updated and rows 4 and 5 are removed.
                    Dim dswithrows As DataSet = getSqlDataset("select nRiga from tbl_fatture_righe where id_fattura=" & idfattura, conn)
                    For Each row In dswithrows.Tables(0).Rows
                        Dim trovato As Boolean = False
                        For i As Int16 = 1 To f.FatturaElettronicaBody(x).DatiBeniServizi.Count
                            If i = row.item("nRiga") Then
                                trovato = True
                                Exit For
                            End If
                        Next
                        If Not trovato Then
                            execsql("delete from tbl_fatture_righe where id_fattura=" & idfattura & " and nRiga=" & row.item("nriga"), conn)
                        End If
                    Next
                    dswithrows.Clear()

                End If

                'AGGIUNTO RICERCA CLIENTI
                Dim modelloCedente As FatturaElettronica.Semplificata.FatturaElettronicaHeader.CedentePrestatore.CedentePrestatore = f.FatturaElettronicaHeader.CedentePrestatore
                Dim checkClienteSQL As String = ""
                ' The counterpart is matched by VAT code without country prefix, or by CodiceFiscale
                ' when there is no VAT code: the supplier (CedentePrestatore) of an incoming invoice,
                ' the customer (CessionarioCommittente) of an outgoing one.
                Dim idFiscaleControparte As FatturaElettronica.Common.IdFiscaleIVA = If(fatturaInEntrata, modelloCedente.IdFiscaleIVA, f.FatturaElettronicaHeader.CessionarioCommittente.IdentificativiFiscali.IdFiscaleIVA)
                Dim codiceFiscaleControparte As String = If(fatturaInEntrata, modelloCedente.CodiceFiscale, f.FatturaElettronicaHeader.CessionarioCommittente.IdentificativiFiscali.CodiceFiscale)
                If Not IsNothing(idFiscaleControparte) AndAlso Not IsNothing(idFiscaleControparte.IdCodice) Then
                    checkClienteSQL = "Select id From fa_cliente where partitaiva='" & idFiscaleControparte.IdCodice.Replace("'", "''") & "'"
                Else
                    checkClienteSQL = "select id From fa_cliente where CodiceFiscale='" & codiceFiscaleControparte.Replace("'", "''") & "'"
                End If
                ' The code below takes 0 to mean that no counterpart matched.
                id_cliente = getSqlValue(checkClienteSQL, conn)

                'se fattura in entrata inserisco il fornitore
                If (fatturaInEntrata = True) Then
                    ' Each supplier field starts as the literal NULL and becomes a quoted value
                    ' only when the invoice has it. CodiceDestinatario, PECDestinatario and
                    ' emailAmministrazione never get a value here.
                    Dim clienteSQLIva As String = "NULL"
                    Dim clienteSQLPaese As String = "NULL"

                    Dim clienteSQLCdf As String = "NULL"
                    Dim clienteSQLDenominazione As String = "NULL"
                    Dim clienteSQLNome As String = "NULL"
                    Dim clienteSQLCognome As String = "NULL"
                    Dim clienteSQLIndirizzo As String = "NULL"
                    Dim clienteSQLCivico As String = "NULL"
                    Dim clienteSQLCap As String = "NULL"
                    Dim clienteSQLComune As String = "NULL"
                    Dim clienteSQLProvincia As String = "NULL"
                    Dim clienteSQLNazione As String = "NULL"
                    Dim clienteSQLCodiceDestinatario As String = "NULL"
                    Dim clienteSQLPECDestinatario As String = "NULL"
                    Dim clienteSQLEmailAmministrazione As String = "NULL"

                    ' IdPaese goes to PartitaIvaPre and IdCodice to PartitaIva, the same split the
                    ' lookup above relies on when it matches on IdCodice alone.
                    If Not IsNothing(modelloCedente.IdFiscaleIVA) AndAlso Not IsNothing(modelloCedente.IdFiscaleIVA.IdPaese) Then clienteSQLPaese = "'" & modelloCedente.IdFiscaleIVA.IdPaese.Replace("'", "''") & "'"
                    If Not IsNothing(modelloCedente.Sede.Provincia) Then clienteSQLProvincia = "'" & modelloCedente.Sede.Provincia.Replace("'", "''") & "'"
                    If Not IsNothing(modelloCedente.Sede.Nazione) Then clienteSQLNazione = "'" & modelloCedente.Sede.Nazione.Replace("'", "''") & "'"

                    If Not IsNothing(modelloCedente.IdFiscaleIVA) AndAlso Not IsNothing(modelloCedente.IdFiscaleIVA.IdCodice) Then clienteSQLIva = "'" & modelloCedente.IdFiscaleIVA.IdCodice.Replace("'", "''") & "'"
                    If Not IsNothing(modelloCedente.Denominazione) Then clienteSQLDenominazione = "'" & modelloCedente.Denominazione.Replace("'", "''") & "'"
                    If Not IsNothing(modelloCedente.CodiceFiscale) Then clienteSQLCdf = "'" & modelloCedente.CodiceFiscale.Replace("'", "''") & "'"
                    If Not IsNothing(modelloCedente.Nome) Then clienteSQLNome = "'" & modelloCedente.Nome.Replace("'", "''") & "'"
                    If Not IsNothing(modelloCedente.Cognome) Then clienteSQLCognome = "'" & modelloCedente.Cognome.Replace("'", "''") & "'"
                    If Not IsNothing(modelloCedente.Sede.Indirizzo) Then clienteSQLIndirizzo = "'" & modelloCedente.Sede.Indirizzo.Replace("'", "''") & "'"
                    If Not IsNothing(modelloCedente.Sede.NumeroCivico) Then clienteSQLCivico = "'" & modelloCedente.Sede.NumeroCivico.Replace("'", "''") & "'"
                    If Not IsNothing(modelloCedente.Sede.CAP) Then clienteSQLCap = "'" & modelloCedente.Sede.CAP.Replace("'", "''") & "'"
                    If Not IsNothing(modelloCedente.Sede.Comune) Then clienteSQLComune = "'" & modelloCedente.Sede.Comune.Replace("'", "''") & "'"

                    ' A new row is flagged fornitore true; the update branch leaves that flag as
                    ' it is.
                    If id_cliente = 0 Then
                        execsql("INSERT INTO fa_cliente (fornitore, PartitaIva, PartitaIvaPre, CodiceFiscale, Denominazione, Nome, Cognome, Indirizzo, Civico, Cap, Comune, Provincia, Nazione, CodiceDestinatario, PECDestinatario ,emailAmministrazione ) values (true," & clienteSQLIva & "," & clienteSQLPaese & "," & clienteSQLCdf & "," & clienteSQLDenominazione & "," & clienteSQLNome & "," & clienteSQLCognome & "," & clienteSQLIndirizzo & "," & clienteSQLCivico & "," & clienteSQLCap & "," & clienteSQLComune & "," & clienteSQLProvincia & "," & clienteSQLNazione & "," & clienteSQLCodiceDestinatario & "," & clienteSQLPECDestinatario & "," & clienteSQLEmailAmministrazione & ")", conn)
                    Else
                        ' The update writes every column, so any value missing from the invoice is
                        ' stored as NULL over the old one; the three contact fields, never in the
                        ' invoice, keep what is stored.
                        execsql("UPDATE fa_cliente Set PartitaIva = " & clienteSQLIva & ", PartitaIvaPre = " & clienteSQLPaese & ", CodiceFiscale = " & clienteSQLCdf & ", Denominazione = " & clienteSQLDenominazione & ", Nome = " & clienteSQLNome & ", Cognome = " & clienteSQLCognome & ", Indirizzo = " & clienteSQLIndirizzo & ", Civico = " & clienteSQLCivico & ", Cap = " & clienteSQLCap & ", Comune = " & clienteSQLComune & ", Provincia = " & clienteSQLProvincia & ", Nazione = " & clienteSQLNazione & ", CodiceDestinatario = ifnull(" & clienteSQLCodiceDestinatario & ", CodiceDestinatario), PECDestinatario = ifnull(" & clienteSQLPECDestinatario & ", PECDestinatario),emailAmministrazione=ifnull(" & clienteSQLEmailAmministrazione & ", emailAmministrazione) where id=" & id_cliente, conn)
                    End If

                End If

                ' When no supplier matched, the row with the highest id is taken as the one just
                ' inserted. An outgoing invoice whose customer is not stored is linked to none.
                If id_cliente = 0 AndAlso fatturaInEntrata Then
                    id_cliente = getSqlValue("select max(id) from fa_cliente", conn)
                End If
                ' Runs for every body. For an outgoing invoice whose customer is not stored, this
                ' writes id_cliente=0.
                execsql("update tbl_fatture set id_cliente=" & id_cliente & " where id=" & idfattura, conn)

                ' Added after every body, so the list holds one id per body in the order of
                ' f.FatturaElettronicaBody.
                lista_id_fattura.Add(idfattura)
            Next
            Finally
            ' Runs even when a statement throws, so the connection is closed before the exception
            ' reaches the caller.
            If Not IsNothing(conn) Then
                conn.Close()
            End If
            End Try
        End If
        ' The list is empty when the archive check rejected the invoice or the invoice had no
        ' bodies.
        Return lista_id_fattura
    End Function

End Class
