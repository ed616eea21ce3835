' Saves the invoice being edited when the user presses the forward button on the last checked
' module. Otherwise it moves the list selection to the next checked module. On the save path it
' tidies header fields of the shared invoice object f. Each checked module control then writes
' into f through salva, and f is validated. Only a valid invoice goes on: the counterpart is
' stored in fa_cliente, the XML file is written and indexed, and the invoice, row and payment
' records are updated before the form closes. Option Compare Text makes every "=" and "<>" string
' test below case-insensitive, including control names, "IT", "MP05" and the attachment
' description.
Option Compare Text
Imports System.Data.SQLite
Imports System.IO
Imports FatturaElettronica.Common
Imports FatturaElettronica.Extensions
Imports FatturaElettronica.Ordinaria
Imports OpenHtmlToPdf

Partial Public Class frmFatturaOrdinaria
    Inherits Form

    ''' <summary>
    ''' Two paths share this handler, chosen by islastchecked. The wait cursor set next is restored
    ''' only at the final line of the handler.
    ''' </summary>
    Public Sub btnAvanti_Click(sender As Object, e As EventArgs) Handles btnAvanti.Click

        Me.Cursor = Cursors.WaitCursor

        If islastchecked() Then
            ' Module controls in Panel2 are matched to list items by Name equal to Tag, skipping
            ' container panels whose names start with "pnl". Disable is called late-bound, so
            ' every matched control must expose that method or the call fails at run time.
            For Each item As ListViewItem In lstmoduli.Items
                For Each c As Control In SplitContainer1.Panel2.Controls
                    If c.Name = item.Tag AndAlso Not c.Name.ToString.StartsWith("pnl") Then
                        If Not item.Checked Then
                            CObj(c).Disable()
                        End If
                    End If
                Next
            Next

            ' Keeps the buyer's VAT id either complete or without either part. A Nothing code
            ' clears only the country, and an empty code clears both.
            If IsNothing(f.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.IdFiscaleIVA.IdCodice) Then
                f.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.IdFiscaleIVA.IdPaese = Nothing
            ElseIf f.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.IdFiscaleIVA.IdCodice = "" Then
                f.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.IdFiscaleIVA.IdCodice = Nothing
                f.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.IdFiscaleIVA.IdPaese = Nothing
            End If

            ' In VB a Nothing string equals "", so a RiferimentoAmministrazione that is already
            ' Nothing also passes this test.
            If riferimentoAmministrazione.Text = "" AndAlso f.FatturaElettronicaHeader.CedentePrestatore.RiferimentoAmministrazione = "" Then
                f.FatturaElettronicaHeader.CedentePrestatore.RiferimentoAmministrazione = Nothing
            End If

            ' Any nation other than IT, including Nothing, loses its province value.
            If f.FatturaElettronicaHeader.CessionarioCommittente.Sede.Nazione <> "IT" Then f.FatturaElettronicaHeader.CessionarioCommittente.Sede.Provincia = Nothing
            ' A company name that is non-blank after Trim wins over a personal name, so Nome and
            ' Cognome are dropped. Blank or whitespace-only names leave them untouched.
            If Not IsNothing(f.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.Anagrafica.Denominazione) AndAlso f.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.Anagrafica.Denominazione.Trim <> String.Empty Then
                f.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.Anagrafica.Nome = Nothing
                f.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.Anagrafica.Cognome = Nothing
            End If

            ' A seller VAT id object that has no code is removed as a whole rather than left
            ' half-filled.
            If Not IsNothing(f.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.IdFiscaleIVA) AndAlso IsNothing(f.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.IdFiscaleIVA.IdCodice) Then
                f.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.IdFiscaleIVA = Nothing
            End If

            ' Checked modules with a non-empty Tag write their fields into f here. This runs after
            ' the normalisation above, so that cleanup acts on f as it stood before these saves.
            For Each item As ListViewItem In lstmoduli.Items
                If item.Tag <> "" And item.Checked Then
                    For Each c As Control In SplitContainer1.Panel2.Controls
                        If Not c.Name.StartsWith("pnl") Then
                            If c.Name = item.Tag Then
                                CObj(c).salva(f)
                            End If
                        End If
                    Next
                End If
            Next

            ' Only body 0 is pruned. A withholding row with amount 0 and rate 0 is removed, while
            ' a row with amount 0 and rate 20 stays.
            If Not IsNothing(f.FatturaElettronicaBody(0).DatiGenerali.DatiGeneraliDocumento.DatiRitenuta) Then f.FatturaElettronicaBody(0).DatiGenerali.DatiGeneraliDocumento.DatiRitenuta.RemoveAll(Function(p) p.ImportoRitenuta = 0 AndAlso p.AliquotaRitenuta = 0)
            ' A pension fund row is removed only when all of these hold: its contribution is 0,
            ' AlCassa and AliquotaIVA are absent or 0, and ImponibileCassa is absent.
            If Not IsNothing(f.FatturaElettronicaBody(0).DatiGenerali.DatiGeneraliDocumento.DatiCassaPrevidenziale) Then f.FatturaElettronicaBody(0).DatiGenerali.DatiGeneraliDocumento.DatiCassaPrevidenziale.RemoveAll(Function(p) p.ImportoContributoCassa = 0 AndAlso ((IsNothing(p.AlCassa) OrElse p.AlCassa = 0) AndAlso (IsNothing(p.AliquotaIVA) OrElse p.AliquotaIVA = 0) AndAlso (IsNothing(p.ImponibileCassa))))
            ' Errors shown here do not stop the handler. Only val.IsValid gates saving, so an
            ' invalid invoice leaves the form open.
            Dim val = f.Validate()
            Dim ctlerr As Control = showErrorMessages(Me, val)
            If Not IsNothing(ctlerr) Then
                controlselectmodule(ctlerr)
            End If

            If val.IsValid Then
                ' Only the first payment entry receives the selected condition. It is assigned
                ' after Validate has run.
                If Not IsNothing(fbodyitem.DatiPagamento) AndAlso fbodyitem.DatiPagamento.Count > 0 Then
                    fbodyitem.DatiPagamento(0).CondizioniPagamento = ddcondpag.SelectedValue
                End If
                ' The connection is closed near the end of the save path, before Me.Close.
                Dim cn As SQLiteConnection = openConn()
                Dim FileDest As String
                ' Ordinary documents store the buyer from the main fields. Autofattura stores the
                ' cp* fields instead and marks the row fornitore=true with its regimefiscale.
                If _gruppoTipoDocumento <> gruppoTipoDocumento.Autofattura Then
                    ' The match is on exact PartitaIva and CodiceFiscale, using "Is NULL" for an
                    ' empty value. For example, VAT code 123 with an empty tax code gives
                    ' "partitaiva ='123' and codiceFiscale Is NULL". The VAT code counts only when
                    ' a country is also selected.
                    Dim strId As String = "Is NULL"
                    Dim strCF As String = "Is NULL"
                    If Not IsNothing(idPaeseDatiAnagrafici.SelectedValue) And idCodiceDatiAnagrafici.Text <> "" Then strId = "='" & idCodiceDatiAnagrafici.Text.Replace("'", "''") & "'"
                    If codiceFiscale.Text <> "" Then strCF = "='" & codiceFiscale.Text.Replace("'", "''") & "'"
                    Dim idcliente As Long = getSqlValue("Select id From fa_cliente where  partitaiva " & strId & " and codiceFiscale " & strCF, cn)
                    ' Each value starts as the SQL literal NULL and becomes quoted text when its
                    ' field is non-empty. Single quotes are doubled, so O'Neil is written as
                    ' 'O''Neil'.
                    Dim IdPartitaIva As String = "NULL"
                    Dim PreixsIdPartitaIva As String = "NULL"
                    Dim valCodiceFiscale As String = "NULL"
                    Dim valDenominazione As String = "NULL"
                    Dim valNome As String = "NULL"
                    Dim valCognome As String = "NULL"
                    Dim Indirizzo As String = "NULL"
                    Dim Civico As String = "NULL"
                    Dim Cap As String = "NULL"
                    Dim Comune As String = "NULL"
                    Dim Provincia As String = "NULL"
                    Dim Nazione As String = "NULL"
                    Dim valCodiceDestinatario As String = "NULL"
                    Dim valPECDestinatario As String = "NULL"
                    Dim emailamm As String = "NULL"
                    Dim riferimentoamm As String = "NULL"

                    ' The administration email is stored lowercased.
                    If txtemailamm.Text <> "" Then
                        emailamm = "'" & txtemailamm.Text.ToLower.Replace("'", "''") & "'"
                    End If

                    If riferimentoAmministrazione.Text <> "" Then
                        ' The reference is cut to its first 20 characters before lowercasing and
                        ' quoting.
                        riferimentoamm = "'" & Strings.Left(riferimentoAmministrazione.Text, 20).ToLower.Replace("'", "''") & "'"
                    End If
                    If Not IsNothing(idPaeseDatiAnagrafici.SelectedValue) AndAlso idPaeseDatiAnagrafici.SelectedValue <> "" Then PreixsIdPartitaIva = "'" & idPaeseDatiAnagrafici.SelectedValue.Replace("'", "''") & "'"
                    If Not IsNothing(provinciaSede.SelectedValue) AndAlso provinciaSede.SelectedValue <> "" Then Provincia = "'" & provinciaSede.SelectedValue.Replace("'", "''") & "'"
                    If Not IsNothing(nazioneSede.SelectedValue) AndAlso nazioneSede.SelectedValue <> "" Then Nazione = "'" & nazioneSede.SelectedValue.Replace("'", "''") & "'"

                    If idCodiceDatiAnagrafici.Text <> "" Then IdPartitaIva = "'" & idCodiceDatiAnagrafici.Text.Replace("'", "''") & "'"
                    If codiceFiscale.Text <> "" Then valCodiceFiscale = "'" & codiceFiscale.Text.Replace("'", "''") & "'"
                    If denominazione.Text <> "" Then valDenominazione = "'" & denominazione.Text.Replace("'", "''") & "'"
                    If nome.Text <> "" Then valNome = "'" & nome.Text.Replace("'", "''") & "'"
                    If cognome.Text <> "" Then valCognome = "'" & cognome.Text.Replace("'", "''") & "'"
                    If indirizzoSede.Text <> "" Then Indirizzo = "'" & indirizzoSede.Text.Replace("'", "''") & "'"
                    If numeroCivicoSede.Text <> "" Then Civico = "'" & numeroCivicoSede.Text.Replace("'", "''") & "'"
                    If capSede.Text <> "" Then Cap = "'" & capSede.Text.Replace("'", "''") & "'"
                    If comuneSede.Text <> "" Then Comune = "'" & comuneSede.Text.Replace("'", "''") & "'"
                    If _gruppoTipoDocumento <> gruppoTipoDocumento.Autofattura Then
                        If codiceDestinatario.Text <> "" Then valCodiceDestinatario = "'" & codiceDestinatario.Text.Replace("'", "''") & "'"
                        If PECDestinatario.Text <> "" Then valPECDestinatario = "'" & PECDestinatario.Text.Replace("'", "''") & "'"
                    End If
                    ' An idcliente of 0 is taken as no match. The UPDATE rewrites every column, so
                    ' a field emptied on the form becomes NULL in the stored row.
                    If idcliente = 0 Then
                        execsql("INSERT INTO fa_cliente ( PartitaIva, PartitaIvaPre, CodiceFiscale, Denominazione, Nome, Cognome, Indirizzo, Civico, Cap, Comune, Provincia, Nazione, CodiceDestinatario, PECDestinatario ,emailAmministrazione,rifAmm ) values (" & IdPartitaIva & "," & PreixsIdPartitaIva & "," & valCodiceFiscale & "," & valDenominazione & "," & valNome & "," & valCognome & "," & Indirizzo & "," & Civico & "," & Cap & "," & Comune & "," & Provincia & "," & Nazione & "," & valCodiceDestinatario & "," & valPECDestinatario & "," & emailamm & "," & riferimentoamm & ")", cn)
                    Else
                        execsql("UPDATE fa_cliente Set PartitaIva = " & IdPartitaIva & ", PartitaIvaPre = " & PreixsIdPartitaIva & ", CodiceFiscale = " & valCodiceFiscale & ", Denominazione = " & valDenominazione & ", Nome = " & valNome & ", Cognome = " & valCognome & ", Indirizzo = " & Indirizzo & ", Civico = " & Civico & ", Cap = " & Cap & ", Comune = " & Comune & ", Provincia = " & Provincia & ", Nazione = " & Nazione & ", CodiceDestinatario = " & valCodiceDestinatario & ", PECDestinatario = " & valPECDestinatario & ",emailAmministrazione=" & emailamm & ",rifAmm=" & riferimentoamm & " where id=" & idcliente, cn)
                    End If
                Else
                    Dim strId As String = "Is NULL"
                    Dim strCF As String = "Is NULL"
                    If Not IsNothing(cpidPaeseDatiAnagrafici.SelectedValue) And cpidCodiceDatiAnagrafici.Text <> "" Then strId = "='" & cpidCodiceDatiAnagrafici.Text.Replace("'", "''") & "'"
                    If cpcodiceFiscale.Text <> "" Then strCF = "='" & cpcodiceFiscale.Text.Replace("'", "''") & "'"
                    ' Same lookup as the buyer branch, built from the cp* controls.
                    Dim idcliente As Long = getSqlValue("Select id From fa_cliente where  partitaiva " & strId & " and codiceFiscale " & strCF, cn)
                    Dim IdPartitaIva As String = "NULL"
                    Dim PreixsIdPartitaIva As String = "NULL"
                    Dim valCodiceFiscale As String = "NULL"
                    Dim valDenominazione As String = "NULL"
                    Dim valNome As String = "NULL"
                    Dim valCognome As String = "NULL"
                    Dim Indirizzo As String = "NULL"
                    Dim Civico As String = "NULL"
                    Dim Cap As String = "NULL"
                    Dim Comune As String = "NULL"
                    Dim Provincia As String = "NULL"
                    Dim Nazione As String = "NULL"
                    Dim valCodiceDestinatario As String = "NULL"
                    Dim valPECDestinatario As String = "NULL"
                    Dim emailamm As String = "NULL"
                    Dim riferimentoamm As String = "NULL"
                    Dim RegimeFiscale As String = "null"
                    If cpriferimentoAmministrazione.Text <> "" Then
                        riferimentoamm = "'" & Strings.Left(cpriferimentoAmministrazione.Text, 20).ToLower.Replace("'", "''") & "'"
                    End If
                    If Not IsNothing(cpidPaeseDatiAnagrafici.SelectedValue) AndAlso cpidPaeseDatiAnagrafici.SelectedValue <> "" Then PreixsIdPartitaIva = "'" & cpidPaeseDatiAnagrafici.SelectedValue.Replace("'", "''") & "'"
                    If Not IsNothing(cpprovinciaSede.SelectedValue) AndAlso cpprovinciaSede.SelectedValue <> "" Then Provincia = "'" & cpprovinciaSede.SelectedValue.Replace("'", "''") & "'"
                    If Not IsNothing(cpnazioneSede.SelectedValue) AndAlso cpnazioneSede.SelectedValue <> "" Then Nazione = "'" & cpnazioneSede.SelectedValue.Replace("'", "''") & "'"
                    If Not IsNothing(cpddregimefiscale.SelectedValue) AndAlso cpddregimefiscale.SelectedValue <> "" Then RegimeFiscale = "'" & cpddregimefiscale.SelectedValue.Replace("'", "''") & "'"
                    If cpidCodiceDatiAnagrafici.Text <> "" Then IdPartitaIva = "'" & cpidCodiceDatiAnagrafici.Text.Replace("'", "''") & "'"
                    If cpcodiceFiscale.Text <> "" Then valCodiceFiscale = "'" & cpcodiceFiscale.Text.Replace("'", "''") & "'"
                    If cptxtdenominazione.Text <> "" Then valDenominazione = "'" & cptxtdenominazione.Text.Replace("'", "''") & "'"
                    If cptxtnome.Text <> "" Then valNome = "'" & cptxtnome.Text.Replace("'", "''") & "'"
                    If cptxtcognome.Text <> "" Then valCognome = "'" & cptxtcognome.Text.Replace("'", "''") & "'"
                    If cpindirizzoSede.Text <> "" Then Indirizzo = "'" & cpindirizzoSede.Text.Replace("'", "''") & "'"
                    If cpnumeroCivicoSede.Text <> "" Then Civico = "'" & cpnumeroCivicoSede.Text.Replace("'", "''") & "'"
                    If cpcapSede.Text <> "" Then Cap = "'" & cpcapSede.Text.Replace("'", "''") & "'"
                    If cpcomuneSede.Text <> "" Then Comune = "'" & cpcomuneSede.Text.Replace("'", "''") & "'"
                    If _gruppoTipoDocumento <> gruppoTipoDocumento.Autofattura Then
                        If cpcodiceDestinatario.Text <> "" Then valCodiceDestinatario = "'" & cpcodiceDestinatario.Text.Replace("'", "''") & "'"
                        If cpPECDestinatario.Text <> "" Then valPECDestinatario = "'" & cpPECDestinatario.Text.Replace("'", "''") & "'"
                    End If
                    If idcliente = 0 Then
                        ' The row is inserted with fornitore=true, so the counterpart of a
                        ' self-invoice is flagged in fa_cliente.
                        execsql("INSERT INTO fa_cliente (PartitaIva, PartitaIvaPre, CodiceFiscale, Denominazione, Nome, Cognome, Indirizzo, Civico, Cap, Comune, Provincia, Nazione, CodiceDestinatario, PECDestinatario ,emailAmministrazione,rifAmm,regimefiscale,fornitore ) values (" & IdPartitaIva & "," & PreixsIdPartitaIva & "," & valCodiceFiscale & "," & valDenominazione & "," & valNome & "," & valCognome & "," & Indirizzo & "," & Civico & "," & Cap & "," & Comune & "," & Provincia & "," & Nazione & "," & valCodiceDestinatario & "," & valPECDestinatario & "," & emailamm & "," & riferimentoamm & "," & RegimeFiscale & ",true)", cn)
                    Else
                        execsql("UPDATE fa_cliente Set PartitaIva = " & IdPartitaIva & ", PartitaIvaPre = " & PreixsIdPartitaIva & ", CodiceFiscale = " & valCodiceFiscale & ", Denominazione = " & valDenominazione & ", Nome = " & valNome & ", Cognome = " & valCognome & ", Indirizzo = " & Indirizzo & ", Civico = " & Civico & ", Cap = " & Cap & ", Comune = " & Comune & ", Provincia = " & Provincia & ", Nazione = " & Nazione & ", CodiceDestinatario = " & valCodiceDestinatario & ", PECDestinatario = " & valPECDestinatario & ",emailAmministrazione=" & emailamm & ",rifAmm=" & riferimentoamm & ",regimefiscale=" & RegimeFiscale & ",fornitore=true where id=" & idcliente, cn)
                    End If
                End If
                ' The destination folder is derived from the current esito state.
                Dim flddestinazione As String = getFolderFromEsito(_curesito)
                Dim FileName As String
                Dim idfattura As Long
                ' A new invoice is named from its ProgressivoInvio and written to disk before
                ' fatturestoredata indexes it. The first returned element is used as the invoice
                ' id, and _filesource then points at the new file for the steps below.
                If _new Then
                    Dim dirdestinazione As String = getUserPath(flddestinazione)
                    FileName = getXmlFileName(f.FatturaElettronicaHeader.DatiTrasmissione.ProgressivoInvio)
                    FileDest = dirdestinazione & FileName
                    writefile(FileDest, f)
                    idfattura = fatturestoredata(f, FileDest, False, DettagliLineeSoggetteACassa)(0)
                    _filesource = FileDest
                Else
                    ' An existing invoice keeps its file name, and its row is found by that name
                    ' to read the previous state.
                    FileName = Path.GetFileName(_filesource)
                    Dim r_fatture As DataRow = getSqlRow("select esito,NotificaEsito from tbl_fatture where file='" & FileName.Replace("'", "''") & "'", cn)
                    Dim esitoprecedente As Short = r_fatture("esito")
                    Dim nextpg As Long
                    ' A new progressive number is drawn only for an undelivered invoice that
                    ' already has a NotificaEsito.
                    If esitoprecedente = clsmain.Stati.NonRecapitata AndAlso Not IsDBNull(r_fatture("NotificaEsito")) Then
                        nextpg = getNextInvioFatture(cn)
                    End If
                    ' For a signed file, the XML beside it, named without ".p7m", is rewritten,
                    ' and the stripped name is also passed to fatturestoredata. For example,
                    ' x.xml.p7m leads to x.xml being written.
                    If Path.GetExtension(_filesource).ToLower = ".p7m" Then
                        idfattura = fatturestoredata(f, FileName, False, DettagliLineeSoggetteACassa, Replace(FileName, ".p7m", ""))(0)
                        writefile(Replace(_filesource, ".p7m", ""), f)
                    Else
                        idfattura = fatturestoredata(f, FileName, False, DettagliLineeSoggetteACassa)(0)
                        writefile(_filesource, f)
                    End If

                    ' Re-editing an undelivered invoice resets its row to esito -1 and moves the
                    ' plain XML into the NotSet folder. With a notification present, both the row
                    ' and the moved file take the name built from the new progressive number.
                    If esitoprecedente = clsmain.Stati.NonRecapitata Then
                        Dim curFileName As String = Replace(FileName, ".p7m", "")
                        Dim newFile As String
                        If Not IsDBNull(r_fatture("NotificaEsito")) Then
                            Dim newname As String = getXmlFileName(nextpg)
                            execsql("update tbl_fatture set esito=-1,file='" & newname.Replace("'", "''") & "' where file='" & curFileName.Replace("'", "''") & "'", cn)
                            curFileName = newname
                        Else
                            execsql("update tbl_fatture set esito=-1 where file='" & curFileName.Replace("'", "''") & "'", cn)
                        End If

                        ' The move starts from the path without ".p7m", which is the XML written
                        ' just above. _filesource then follows the file to its new place.
                        newFile = getUserPath(getFolderFromEsito(clsmain.Stati.NotSet)) & curFileName
                        clsmain.filemove(Replace(_filesource, ".p7m", ""), newFile)
                        _filesource = newFile
                    End If

                End If
                ' A bank id is stored only for payment method MP05 with a selected account. Every
                ' other case writes NULL.
                Dim lstid_banca As String = "NULL"


                If Not IsNothing(ddmetodopag.SelectedItem) AndAlso Not IsDBNull(ddmetodopag.SelectedItem("fa_modalita_pagamento")) AndAlso ddmetodopag.SelectedItem("fa_modalita_pagamento") = "MP05" Then
                    If Not IsDBNull(ddConto.SelectedValue) Then lstid_banca = ddConto.SelectedValue
                End If
                ' Both flags are concatenated as the text True or False. editedWeditor is reset to
                ' False on every save from this form.
                Dim tmpaddIVA = "True"

                If chkSPaggiungiIva.Checked = False Then tmpaddIVA = "False"
                execsql("update tbl_fatture set spAddIva=" & tmpaddIVA & ",ApplicaScontoAImponibile=" & applicaScontoMaggiorazioneAImponibile & ",editedWeditor=False where id=" & idfattura, cn)
                ' With no payment method selected, neither the method nor the bank is updated.
                If Not IsDBNull(ddmetodopag.SelectedValue) Then execsql("update tbl_fatture set id_metodo_pagamento=" & ddmetodopag.SelectedValue & ",id_banca=" & lstid_banca & " where id=" & idfattura, cn)

                ' All rows are cleared first and then flagged one by one. This order ensures lines
                ' no longer listed in DettagliLineeSoggetteACassa lose the flag.
                execsql("update tbl_fatture_righe set cassaPrev=False where id_fattura=" & idfattura, cn)
                For Each nrComp In DettagliLineeSoggetteACassa
                    execsql("update tbl_fatture_righe Set cassaPrev=True  where id_fattura=" & idfattura & " And nRiga=" & nrComp, cn)
                Next
                ' The source invoice of a renewal has its schedule cleared, so its renewal
                ' settings are emptied after this save.
                If id_fattura_sorgente > 0 Then

                    execsql("update tbl_fatture Set RinnovaOgni=null, RinnovoFineMese = null, RinnovaIl = null where id=" & id_fattura_sorgente, cn)
                End If

                ' Payments are rebuilt from lstpagamenti after deletion. Entries without an
                ' invoice id take the id just saved, so a new invoice's payments attach to it, and
                ' each matching detail line is marked paid.
                delPagamento(idfattura)

                For Each pagamento As pagamenti In lstpagamenti
                    If pagamento.id_fattura = 0 Then pagamento.id_fattura = idfattura
                    addPagamento(pagamento.id_fattura, pagamento.Importo, pagamento.DataRiferimento, pagamento.DataEsecuzione, pagamento.nbody, pagamento.numerorigadettaglio, pagamento.Riferimento)
                    execsql("update fa_dettaglio_pagamenti set pagata=1 where id_fattura=" & pagamento.id_fattura & " And numeroRiga=" & pagamento.numerorigadettaglio, cn)
                Next

                ' The invoice counts as settled only when cell 5 is true in every grid row. An
                ' empty grid leaves saldata True.
                Dim saldata As Boolean = True
                For Each lista In dgDettagliPagamenti.Rows
                    If Not lista.Cells(5).Value Then
                        saldata = False
                        Exit For
                    End If
                Next

                execsql("update tbl_fatture set saldata=" & saldata & " where id=" & idfattura, cn)

                ' The connection is closed before Close. The renewal part then saves with the
                ' final idfattura, and the dialog result is set to OK.
                If Not IsNothing(cn) Then cn.Close()
                Me.Close()
                PartRinnovoAutomatico1.Salva(idfattura)
                DialogResult = DialogResult.OK

                ' With the courtesy-copy setting on, the first attachment described as "copia di
                ' cortesia" gets PDF content. The PDF is rendered from the frmViewer HTML as A4
                ' portrait with 1.25 cm margins and compression.
                If My.Settings.faAllegaCopiaCortesia Then
                    For Each att As Allegati In fbodyitem.Allegati.ToList()
                        If Not IsNothing(att.DescrizioneAttachment) AndAlso att.DescrizioneAttachment = "copia di cortesia" Then

                            Dim curview As New frmViewer
                            curview.f = f
                            curview._file = _filesource
                            curview.carica()
                            att.Attachment = FluentSettings.OfSize(Pdf.From(curview.htmlDallanix), PaperSize.A4 _
                                                            ).WithTitle("Title").WithoutOutline().WithMargins(LengthConversion.Centimeters(1.25)).Portrait().Comressed().Content()

                            ' Only the first matching attachment is regenerated.
                            Exit For
                        End If
                    Next
                    ' The file is rewritten whenever the setting is on, matched attachment or not,
                    ' so the XML on disk carries the new PDF. A signed file again has its plain
                    ' XML written next to it.
                    If Path.GetExtension(_filesource).ToLower = ".p7m" Then
                        writefile(Replace(_filesource, ".p7m", ""), f)
                    Else
                        writefile(_filesource, f)
                    End If
                End If
            End If

        Else
            ' The flag is raised on the item whose Tag matches the current selection, and the
            ' first checked item after it becomes selected. For items A (checked, selected), B
            ' (unchecked) and C (checked), A raises the flag, B is skipped and C is selected. With
            ' nothing selected, no item changes.
            Dim lastmoduleitem As Boolean = False
            For Each item As ListViewItem In lstmoduli.Items
                If lastmoduleitem And item.Checked Then
                    lstmoduli.SelectedItems.Clear()
                    item.Selected = True

                    Exit For
                End If
                If lstmoduli.SelectedItems.Count > 0 AndAlso item.Tag = lstmoduli.SelectedItems(0).Tag Then lastmoduleitem = True
            Next
        End If
        ' Reached on both paths, including after a save that closed the form.
        Me.Cursor = Cursors.Default
    End Sub

End Class
