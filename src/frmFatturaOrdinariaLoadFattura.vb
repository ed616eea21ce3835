' Fills the invoice form from the invoice object `f`, either starting a new document from the
' saved settings or reading back an existing one together with its database record. For a new
' document it takes the next send number, fills the transmitter and the company's own data, and
' adds one body with a single empty summary row. For an existing document it takes the first body,
' works out the document group and restores stored state such as the outcome, bank, payment method
' and lines subject to the pension fund. Both paths then fill the lookup combos, bind the party
' controls chosen by the group, build the lines, payments and totals grids, and hide the panel of
' the party not edited. Option Compare Text makes every string comparison here case-insensitive,
' so "fpr12" matches "FPR12" and "td04" matches "TD04".
Option Compare Text
Imports FatturaElettronica.Ordinaria
Imports FatturaElettronica.Ordinaria.FatturaElettronicaBody.DatiBeniServizi
Imports FatturaElettronica.Tabelle
Imports System.ComponentModel
Imports CondizioniPagamento = FatturaElettronica.Tabelle.CondizioniPagamento


Partial Public Class frmFatturaOrdinaria
    Inherits System.Windows.Forms.Form

    Private Sub loadfattura(ByVal _nuova As Boolean)

        ' These flags are set before any control is filled; _load turns False only after every
        ' combo, binding and grid is set up, so code that reads it can tell setup from user edits.
        _load = True
        _show = False
        _new = _nuova

        Dim rowsource As DataRow
        Dim tipidocumento As List(Of Tabella)

        ' Both the customer controls and the cp-prefixed controls get autocomplete from the
        ' fa_cliente table, keyed on VAT number, fiscal code and name.
        clsmain.setAutocomplete(idCodiceDatiAnagrafici, codiceFiscale, denominazione, "PartitaIva", "CodiceFiscale", "Denominazione", "fa_cliente")
        clsmain.setAutocomplete(cpidCodiceDatiAnagrafici, cpcodiceFiscale, cptxtdenominazione, "PartitaIva", "CodiceFiscale", "Denominazione", "fa_cliente")
        ' Only the FPR12 format counts as an invoice to a private party and shows the PEC field;
        ' any other format value, not just FPA12, takes the public-administration caption.
        If f.FatturaElettronicaHeader.DatiTrasmissione.FormatoTrasmissione = "FPR12" Then
            Me.Text = "Fattura a Privato"
            PECDestinatario.Visible = True
            Label12.Visible = True
        Else
            PECDestinatario.Visible = False
            Label12.Visible = False
            Me.Text = "Fattura a Pubblica Amministrazione"
        End If

        ' SQLite's || joins bank name and IBAN with a space, so the combo shows both for each
        ' tbl_banche row.
        clsmain.fillcombo(ddConto, "select id, Banca || ' ' || Iban as nome from tbl_banche", True)

        If _nuova Then
            ' Every new load uses up a number: the counter is raised, saved in the user settings,
            ' copied into tbl_settings and put on the header. For example, a stored 41 becomes 42
            ' in all three places.
            My.Settings.progressivoInvioFatture += 1
            My.Settings.Save()
            clsmain.execsql("update tbl_settings set value='" & My.Settings.progressivoInvioFatture & "' where key='progressivoInvioFatture'", Nothing)
            f.FatturaElettronicaHeader.DatiTrasmissione.ProgressivoInvio = My.Settings.progressivoInvioFatture
            f.FatturaElettronicaHeader.DatiTrasmissione.IdTrasmittente.IdCodice = My.Settings.CDFAmministratore
            ' The transmitter country defaults to "IT" when the CPPREIVA setting is empty.
            If My.Settings.CPPREIVA <> "" Then
                f.FatturaElettronicaHeader.DatiTrasmissione.IdTrasmittente.IdPaese = My.Settings.CPPREIVA
            Else
                f.FatturaElettronicaHeader.DatiTrasmissione.IdTrasmittente.IdPaese = "IT"
            End If

            ' These buyer defaults hold for ordinary invoices; in the self-invoice branch below
            ' they are overwritten by the company's own settings.
            f.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.IdFiscaleIVA.IdPaese = "IT"
            f.FatturaElettronicaHeader.CessionarioCommittente.Sede.Nazione = "IT"
            ' In a self-invoice the company is the buyer, so its own data fill
            ' CessionarioCommittente and the supplier is left for the user; otherwise the company
            ' fills CedentePrestatore.
            If _gruppoTipoDocumento <> clsmain.gruppoTipoDocumento.Autofattura Then
                With f.FatturaElettronicaHeader.CedentePrestatore
                    .DatiAnagrafici.IdFiscaleIVA.IdPaese = "IT"
                    .Sede.Nazione = "IT"
                    If My.Settings.CPCDF <> "" Then
                        .DatiAnagrafici.CodiceFiscale = My.Settings.CPCDF
                    End If
                    If My.Settings.CPPIVA <> "" Then
                        .DatiAnagrafici.IdFiscaleIVA.IdCodice = My.Settings.CPPIVA
                        ' The country here is CPPREIVA when set, otherwise the "IT" set above,
                        ' as for the transmitter.
                        If My.Settings.CPPREIVA <> "" Then .DatiAnagrafici.IdFiscaleIVA.IdPaese = My.Settings.CPPREIVA
                    Else
                        ' With no VAT number in settings the whole IdFiscaleIVA node is dropped,
                        ' leaving only the fiscal code to identify the party.
                        .DatiAnagrafici.IdFiscaleIVA = Nothing
                    End If
                    ' Name parts are copied only when non-empty, so blank settings leave those
                    ' fields as the library created them.
                    If Not IsNothing(My.Settings.CPDenominazione) AndAlso My.Settings.CPDenominazione <> "" Then
                        .DatiAnagrafici.Anagrafica.Denominazione = My.Settings.CPDenominazione
                    End If
                    If Not IsNothing(My.Settings.CPCognome) AndAlso My.Settings.CPCognome <> "" Then
                        .DatiAnagrafici.Anagrafica.Cognome = My.Settings.CPCognome
                    End If
                    If Not IsNothing(My.Settings.CPNome) AndAlso My.Settings.CPNome <> "" Then
                        .DatiAnagrafici.Anagrafica.Nome = My.Settings.CPNome
                    End If
                    If Not IsNothing(My.Settings.CPTitolo) AndAlso My.Settings.CPTitolo <> "" Then
                        .DatiAnagrafici.Anagrafica.Titolo = My.Settings.CPTitolo
                    End If
                    ' Address fields are copied even when empty, and CPNazione replaces the "IT"
                    ' set just above, even if the setting is blank.
                    .Sede.Indirizzo = My.Settings.CPIndirizzo
                    .Sede.NumeroCivico = My.Settings.CPCivico
                    .Sede.CAP = My.Settings.CPCap
                    .Sede.Comune = My.Settings.CPComune
                    .Sede.Provincia = My.Settings.CPProvincia
                    .Sede.Nazione = My.Settings.CPNazione
                    .DatiAnagrafici.RegimeFiscale = My.Settings.CPregimefiscale
                    If My.Settings.CPAlbo <> "" Then .DatiAnagrafici.AlboProfessionale = My.Settings.CPAlbo
                    ' CDate and CDec convert the setting text, so a value that does not parse as a
                    ' date or a number throws here.
                    If My.Settings.CPAlboData <> "" Then .DatiAnagrafici.DataIscrizioneAlbo = CDate(My.Settings.CPAlboData)
                    If My.Settings.CPAlboNumero <> "" Then .DatiAnagrafici.NumeroIscrizioneAlbo = My.Settings.CPAlboNumero
                    If My.Settings.CPAlboProvincia <> "" Then .DatiAnagrafici.ProvinciaAlbo = My.Settings.CPAlboProvincia

                    If My.Settings.CPNumeroREA <> "" Then .IscrizioneREA.NumeroREA = My.Settings.CPNumeroREA
                    If My.Settings.CPUfficio <> "" Then .IscrizioneREA.Ufficio = My.Settings.CPUfficio
                    If My.Settings.CPCapitaleSociale <> "" Then .IscrizioneREA.CapitaleSociale = CDec(My.Settings.CPCapitaleSociale)
                    If My.Settings.CPSocioUnico <> "" Then .IscrizioneREA.SocioUnico = My.Settings.CPSocioUnico
                    If My.Settings.CPStatoLiquidazione <> "" Then .IscrizioneREA.StatoLiquidazione = My.Settings.CPStatoLiquidazione

                End With
            Else
                ' This branch copies the same identity and address settings into the buyer, but it
                ' has no fiscal regime, register or REA data, since those fields belong only to
                ' CedentePrestatore.
                With f.FatturaElettronicaHeader.CessionarioCommittente
                    .DatiAnagrafici.IdFiscaleIVA.IdPaese = "IT"
                    .Sede.Nazione = "IT"
                    If My.Settings.CPCDF <> "" Then
                        .DatiAnagrafici.CodiceFiscale = My.Settings.CPCDF
                    End If
                    If My.Settings.CPPIVA <> "" Then
                        .DatiAnagrafici.IdFiscaleIVA.IdCodice = My.Settings.CPPIVA
                        If My.Settings.CPPREIVA <> "" Then .DatiAnagrafici.IdFiscaleIVA.IdPaese = My.Settings.CPPREIVA
                    Else
                        .DatiAnagrafici.IdFiscaleIVA = Nothing
                    End If
                    If Not IsNothing(My.Settings.CPDenominazione) AndAlso My.Settings.CPDenominazione <> "" Then
                        .DatiAnagrafici.Anagrafica.Denominazione = My.Settings.CPDenominazione
                    End If
                    If Not IsNothing(My.Settings.CPCognome) AndAlso My.Settings.CPCognome <> "" Then
                        .DatiAnagrafici.Anagrafica.Cognome = My.Settings.CPCognome
                    End If
                    If Not IsNothing(My.Settings.CPNome) AndAlso My.Settings.CPNome <> "" Then
                        .DatiAnagrafici.Anagrafica.Nome = My.Settings.CPNome
                    End If
                    If Not IsNothing(My.Settings.CPTitolo) AndAlso My.Settings.CPTitolo <> "" Then
                        .DatiAnagrafici.Anagrafica.Titolo = My.Settings.CPTitolo
                    End If
                    .Sede.Indirizzo = My.Settings.CPIndirizzo
                    .Sede.NumeroCivico = My.Settings.CPCivico
                    .Sede.CAP = My.Settings.CPCap
                    .Sede.Comune = My.Settings.CPComune
                    .Sede.Provincia = My.Settings.CPProvincia
                    .Sede.Nazione = My.Settings.CPNazione
                End With
            End If

            ' The new body starts with one empty summary row, so the totals grid has a row to
            ' edit. It is added to `f` before the currency is set, which works because the same
            ' object is referenced.
            fbodyitem = New FatturaElettronicaBody.FatturaElettronicaBody()
            Dim rt As New DatiRiepilogo
            fbodyitem.DatiBeniServizi.DatiRiepilogo.Add(rt)
            fbodyitem.DatiGenerali.DatiGeneraliDocumento.Data = Now
            f.FatturaElettronicaBody.Add(fbodyitem)
            fbodyitem.DatiGenerali.DatiGeneraliDocumento.Divisa = "EUR"
        Else
            ' Only the first body is edited. If there is none, a fresh body is used, but it is not
            ' added to `f`.
            If f.FatturaElettronicaBody.Count > 0 Then
                fbodyitem = f.FatturaElettronicaBody(0)
            Else
                fbodyitem = New FatturaElettronicaBody.FatturaElettronicaBody()
            End If
            If Not IsNothing(fbodyitem.DatiBeniServizi.DettaglioLinee) Then
                ' ToList copies the lines, so the grid edits the copy; the payment and summary
                ' lists below are wrapped directly, so their edits reach the body's own lists.
                benieservizilist = New BindingList(Of FatturaElettronicaBody.DatiBeniServizi.DettaglioLinee)(fbodyitem.DatiBeniServizi.DettaglioLinee.ToList())
            End If

            If Not IsNothing(fbodyitem.DatiPagamento) AndAlso fbodyitem.DatiPagamento.Count > 0 Then
                dettagliopagamentolist = New BindingList(Of FatturaElettronicaBody.DatiPagamento.DettaglioPagamento)(fbodyitem.DatiPagamento(0).DettaglioPagamento)
            End If

            ' An existing document counts as a self-invoice when the buyer's VAT number and fiscal
            ' code both equal the company's own settings. This check comes first, so it wins even
            ' over a TD04 or TD05 type.
            If f.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.IdFiscaleIVA.IdCodice = My.Settings.CPPIVA AndAlso f.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.CodiceFiscale = My.Settings.CPCDF Then
                _gruppoTipoDocumento = clsmain.gruppoTipoDocumento.Autofattura
            Else
                ' Types TD04 and TD05 form the change-note group; every other type is an ordinary
                ' invoice.
                If fbodyitem.DatiGenerali.DatiGeneraliDocumento.TipoDocumento = "TD05" Or fbodyitem.DatiGenerali.DatiGeneraliDocumento.TipoDocumento = "TD04" Then
                    _gruppoTipoDocumento = clsmain.gruppoTipoDocumento.NotaVariazione
                Else
                    _gruppoTipoDocumento = clsmain.gruppoTipoDocumento.Fattura
                End If
            End If

            Dim cn As SQLite.SQLiteConnection = clsmain.openConn
            ' The record is found by file name only, with the folder part removed and single
            ' quotes doubled so the name stays inside the SQL literal.
            rowsource = clsmain.getSqlRow("select tbl_fatture.id,tbl_fatture.esito,tbl_fatture.esitomsg,tbl_fatture.NotificaEsito,tbl_fatture.id_metodo_pagamento,tbl_fatture.id_banca,tbl_fatture.spAddIva,fa_cliente.emailAmministrazione,tbl_fatture.ApplicaScontoAImponibile from tbl_fatture left join fa_cliente on tbl_fatture.id_cliente=fa_cliente.id where file='" & System.IO.Path.GetFileName(_filesource).Replace("'", "''") & "'", cn)
            If Not IsNothing(rowsource) Then
                _curfatturaid = rowsource("id")
                ' Only an outcome of 1 shows the errors button. A notification selects tab 3,
                ' otherwise a message selects tab 2, and with neither the button is hidden. Any
                ' other outcome leaves the button as it was.
                If Not IsDBNull(rowsource("esito")) AndAlso rowsource("esito") = 1 Then
                    If Not IsDBNull(rowsource("NotificaEsito")) Then
                        _selectedtab = 3
                        btnerrori.Visible = True
                    ElseIf Not IsDBNull(rowsource("esitomsg")) Then
                        _selectedtab = 2
                        btnerrori.Visible = True
                    Else
                        btnerrori.Visible = False
                    End If
                End If
                ' Each stored column is copied only when it is not NULL, so NULL columns keep the
                ' form's current values.
                If Not IsDBNull(rowsource("ApplicaScontoAImponibile")) Then applicaScontoMaggiorazioneAImponibile = rowsource("ApplicaScontoAImponibile")
                If Not IsDBNull(rowsource("emailAmministrazione")) Then txtemailamm.Text = rowsource("emailAmministrazione")
                If Not IsDBNull(rowsource("id_metodo_pagamento")) Then _oldmetodo = rowsource("id_metodo_pagamento")
                If Not IsDBNull(rowsource("esito")) Then _curesito = rowsource("esito")
                If Not IsDBNull(rowsource("id_banca")) Then clsmain.ddselectvaluerow(ddConto, rowsource("id_banca"))
                If Not IsDBNull(rowsource("spAddIva")) Then
                    If rowsource("spAddIva") Then
                        chkSPaggiungiIva.Checked = True
                    Else
                        chkSPaggiungiIva.Checked = False
                    End If
                End If
            End If

            ' Collects the line numbers flagged cassaPrev for this invoice; each non-NULL nRiga is
            ' added to DettagliLineeSoggetteACassa.
            Dim recordset As DataSet = clsmain.getSqlDataset("select nRiga from tbl_fatture_righe where id_fattura=" & _curfatturaid & " and cassaPrev=true", cn)
            For Each riga As DataRow In recordset.Tables(0).Rows
                If Not IsDBNull(riga("nRiga")) Then DettagliLineeSoggetteACassa.Add(riga("nriga"))
            Next
            If Not IsNothing(cn) Then cn.Close()
            ' A positive id_fattura_sorgente makes the renewal part load from that source invoice
            ' instead of the current one.
            If id_fattura_sorgente > 0 Then
                PartRinnovoAutomatico1.Carica(id_fattura_sorgente)
            Else
                PartRinnovoAutomatico1.Carica(_curfatturaid)
            End If
            ' The summary list is rebuilt only when the body has summary rows; with none it keeps
            ' its previous value.
            If fbodyitem.DatiBeniServizi.DatiRiepilogo.Count > 0 Then
                datiRiepilogoList = New BindingList(Of FatturaElettronicaBody.DatiBeniServizi.DatiRiepilogo)(fbodyitem.DatiBeniServizi.DatiRiepilogo)
            End If
        End If

        ' All the bindings below use paths from the root of `f`, so the data source is set before
        ' any SetDataBindings call.
        bindingSource.DataSource = f

        ddcondpag.DisplayMember = "Nome"
        ddcondpag.ValueMember = "Codice"
        ddcondpag.DataSource = New CondizioniPagamento().List.ToList

        With idPaeseDatiAnagrafici
            .DisplayMember = "Nome"
            .ValueMember = "Codice"
            ' The country combo gets an extra "..." entry with an empty code, so a party without a
            ' VAT country can be shown.
            .DataSource = clsmain.addEmptyVoiceToList(New IdPaese().List.ToList, New IdPaese With {.Codice = "", .Nome = "..."}, False)
        End With
        provinciaSede.DisplayMember = "Nome"
        provinciaSede.ValueMember = "Codice"
        provinciaSede.DataSource = New Provincia().List.ToList
        nazioneSede.DisplayMember = "Nome"
        nazioneSede.ValueMember = "Codice"
        nazioneSede.DataSource = New IdPaese().List.ToList

        With cpidPaeseDatiAnagrafici
            .DisplayMember = "Nome"
            .ValueMember = "Codice"
            .DataSource = clsmain.addEmptyVoiceToList(New IdPaese().List.ToList, New IdPaese With {.Codice = "", .Nome = "..."}, False)
        End With
        cpprovinciaSede.DisplayMember = "Nome"
        cpprovinciaSede.ValueMember = "Codice"
        cpprovinciaSede.DataSource = New Provincia().List.ToList
        cpnazioneSede.DisplayMember = "Nome"
        cpnazioneSede.ValueMember = "Codice"
        cpnazioneSede.DataSource = New IdPaese().List.ToList

        cpddregimefiscale.DisplayMember = "Nome"
        cpddregimefiscale.ValueMember = "Codice"
        cpddregimefiscale.DataSource = New RegimeFiscale().List.ToList

        ddtipodocumento.DisplayMember = "Nome"
        ddtipodocumento.ValueMember = "Codice"
        ' The document types offered depend on _gruppoTipoDocumento, so the group must already be
        ' decided on both paths above.
        tipidocumento = clsmain.TipiDocumentoList(_gruppoTipoDocumento)
        ddtipodocumento.DataSource = tipidocumento

        dddivisa.DisplayMember = "Codice"
        dddivisa.ValueMember = "Codice"
        dddivisa.DataSource = New Divisa().List.ToList

        ' Ordinary invoices and change notes bind the customer controls to the buyer.
        ' Self-invoices bind the cp controls to the supplier instead, plus its fiscal regime.
        If _gruppoTipoDocumento <> clsmain.gruppoTipoDocumento.Autofattura Then
            clsmain.SetDataBindings(bindingSource, codiceDestinatario, "FatturaElettronicaHeader.DatiTrasmissione.CodiceDestinatario", False)
            clsmain.SetDataBindings(bindingSource, PECDestinatario, "FatturaElettronicaHeader.DatiTrasmissione.PECDestinatario", False)
            clsmain.SetDataBindings(bindingSource, riferimentoAmministrazione, "FatturaElettronicaHeader.CedentePrestatore.RiferimentoAmministrazione", False)
            clsmain.SetDataBindings(bindingSource, codiceFiscale, "FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.CodiceFiscale", False)
            clsmain.SetDataBindings(bindingSource, idPaeseDatiAnagrafici, "FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.IdFiscaleIVA.IdPaese", False)
            clsmain.SetDataBindings(bindingSource, idCodiceDatiAnagrafici, "FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.IdFiscaleIVA.IdCodice", False)
            clsmain.SetDataBindings(bindingSource, denominazione, "FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.Anagrafica.Denominazione", False)
            clsmain.SetDataBindings(bindingSource, nome, "FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.Anagrafica.Nome", False)
            clsmain.SetDataBindings(bindingSource, cognome, "FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.Anagrafica.Cognome", False)
            clsmain.SetDataBindings(bindingSource, indirizzoSede, "FatturaElettronicaHeader.CessionarioCommittente.Sede.Indirizzo", False)
            clsmain.SetDataBindings(bindingSource, numeroCivicoSede, "FatturaElettronicaHeader.CessionarioCommittente.Sede.NumeroCivico", False)
            clsmain.SetDataBindings(bindingSource, capSede, "FatturaElettronicaHeader.CessionarioCommittente.Sede.CAP", False)
            clsmain.SetDataBindings(bindingSource, comuneSede, "FatturaElettronicaHeader.CessionarioCommittente.Sede.Comune", False)
            clsmain.SetDataBindings(bindingSource, provinciaSede, "FatturaElettronicaHeader.CessionarioCommittente.Sede.Provincia", False)
            clsmain.SetDataBindings(bindingSource, nazioneSede, "FatturaElettronicaHeader.CessionarioCommittente.Sede.Nazione", False)
        Else
            clsmain.SetDataBindings(bindingSource, cpcodiceDestinatario, "FatturaElettronicaHeader.DatiTrasmissione.CodiceDestinatario", False)
            clsmain.SetDataBindings(bindingSource, cpPECDestinatario, "FatturaElettronicaHeader.DatiTrasmissione.PECDestinatario", False)
            clsmain.SetDataBindings(bindingSource, cpriferimentoAmministrazione, "FatturaElettronicaHeader.CedentePrestatore.RiferimentoAmministrazione", False)
            clsmain.SetDataBindings(bindingSource, cpcodiceFiscale, "FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.CodiceFiscale", False)
            clsmain.SetDataBindings(bindingSource, cpidPaeseDatiAnagrafici, "FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.IdFiscaleIVA.IdPaese", False)
            clsmain.SetDataBindings(bindingSource, cpidCodiceDatiAnagrafici, "FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.IdFiscaleIVA.IdCodice", False)
            clsmain.SetDataBindings(bindingSource, cptxtdenominazione, "FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.Anagrafica.Denominazione", False)
            clsmain.SetDataBindings(bindingSource, cptxtnome, "FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.Anagrafica.Nome", False)
            clsmain.SetDataBindings(bindingSource, cptxtcognome, "FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.Anagrafica.Cognome", False)
            clsmain.SetDataBindings(bindingSource, cpindirizzoSede, "FatturaElettronicaHeader.CedentePrestatore.Sede.Indirizzo", False)
            clsmain.SetDataBindings(bindingSource, cpnumeroCivicoSede, "FatturaElettronicaHeader.CedentePrestatore.Sede.NumeroCivico", False)
            clsmain.SetDataBindings(bindingSource, cpcapSede, "FatturaElettronicaHeader.CedentePrestatore.Sede.CAP", False)
            clsmain.SetDataBindings(bindingSource, cpcomuneSede, "FatturaElettronicaHeader.CedentePrestatore.Sede.Comune", False)
            clsmain.SetDataBindings(bindingSource, cpprovinciaSede, "FatturaElettronicaHeader.CedentePrestatore.Sede.Provincia", False)
            clsmain.SetDataBindings(bindingSource, cpnazioneSede, "FatturaElettronicaHeader.CedentePrestatore.Sede.Nazione", False)
            clsmain.SetDataBindings(bindingSource, cpddregimefiscale, "FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.RegimeFiscale", False)
        End If

        clsmain.SetDataBindings(bindingSource, ddtipodocumento, "FatturaElettronicaBody.DatiGenerali.DatiGeneraliDocumento.TipoDocumento", False)
        clsmain.SetDataBindings(bindingSource, dddivisa, "FatturaElettronicaBody.DatiGenerali.DatiGeneraliDocumento.Divisa", False)
        clsmain.SetDataBindings(bindingSource, numeroDocumento, "FatturaElettronicaBody.DatiGenerali.DatiGeneraliDocumento.Numero", False)
        clsmain.SetDataBindings(bindingSource, dataDocumento, "FatturaElettronicaBody.DatiGenerali.DatiGeneraliDocumento.Data", False)
        ' Columns are cleared and auto-generation is turned off, so a repeated load does not
        ' duplicate columns and only the listed properties appear.
        DataGridView1.Columns.Clear()
        DataGridView1.AutoGenerateColumns = False

        clsmain.datagridviewaddcolumn(DataGridView1, "Descrizione", "Descrizione", "")
        clsmain.datagridviewaddcolumn(DataGridView1, "u.m.", "UnitaMisura", "")
        clsmain.datagridviewaddcolumn(DataGridView1, "Quantita", "Quantita", "")
        ' The escaped \% prints a literal percent sign without multiplying by 100, so 22 shows as
        ' "22%" and 5.5 as "5.5%" (or "5,5%" under an Italian culture).
        clsmain.datagridviewaddcolumn(DataGridView1, "IVA", "AliquotaIVA", "0.#\%")
        clsmain.datagridviewaddcolumn(DataGridView1, "Prezzo", "PrezzoTotale", "c")

        DataGridView1.DataSource = benieservizilist

        dgDettagliPagamenti.Columns.Clear()
        dgDettagliPagamenti.AutoGenerateColumns = False
        ' The payment-mode column stores the table code in the row and shows its name.
        Dim mpagamento As New DataGridViewComboBoxColumn
        mpagamento.DataPropertyName = "ModalitaPagamento"
        mpagamento.Name = "Mod.Pag."
        mpagamento.DataSource = New ModalitaPagamento().List.ToList
        mpagamento.DisplayMember = "Nome"
        mpagamento.ValueMember = "Codice"
        dgDettagliPagamenti.Columns.Add(mpagamento)

        Dim datariferimento As New DataGridViewTextBoxColumn
        datariferimento.DataPropertyName = "DataRiferimentoTerminiPagamento"
        datariferimento.Name = "Data Rif."
        dgDettagliPagamenti.Columns.Add(datariferimento)

        Dim tempiPagamento As New DataGridViewTextBoxColumn
        tempiPagamento.DataPropertyName = "GiorniTerminiPagamento"
        tempiPagamento.Name = "GG Termini Pag."
        dgDettagliPagamenti.Columns.Add(tempiPagamento)

        Dim datascadenza As New DataGridViewTextBoxColumn
        datascadenza.DataPropertyName = "DataScadenzaPagamento"
        datascadenza.Name = "Data Scadenza"
        dgDettagliPagamenti.Columns.Add(datascadenza)

        Dim importo As New DataGridViewTextBoxColumn
        importo.DataPropertyName = "ImportoPagamento"
        importo.Name = "Importo"
        importo.DefaultCellStyle.Format = "C2"
        dgDettagliPagamenti.Columns.Add(importo)

        ' The paid column has no DataPropertyName, so it is not bound to any payment property.
        Dim saldata As New DataGridViewCheckBoxColumn
        saldata.Name = "Saldata"
        dgDettagliPagamenti.Columns.Add(saldata)

        dgDettagliPagamenti.DataSource = dettagliopagamentolist

        ' The payment condition is selected only after the combo's DataSource is set, so the code
        ' can be matched to an item.
        If Not IsNothing(fbodyitem.DatiPagamento) AndAlso fbodyitem.DatiPagamento.Count > 0 Then
            ddcondpag.SelectedValue = fbodyitem.DatiPagamento(0).CondizioniPagamento
        End If


        dgtotali.Columns.Clear()
        dgtotali.AutoGenerateColumns = False
        Dim tIva As New DataGridViewTextBoxColumn
        tIva.DataPropertyName = "AliquotaIVA"
        tIva.Name = "Aliquota IVA"
        tIva.DefaultCellStyle.Format = "0.#\%"
        dgtotali.Columns.Add(tIva)

        Dim tImposta As New DataGridViewTextBoxColumn
        tImposta.DataPropertyName = "Imposta"
        tImposta.Name = "Imposta"
        tImposta.DefaultCellStyle.Format = "C2"
        dgtotali.Columns.Add(tImposta)

        Dim tImponibile As New DataGridViewTextBoxColumn
        tImponibile.DataPropertyName = "ImponibileImporto"
        tImponibile.Name = "Imponibile"
        tImponibile.DefaultCellStyle.Format = "C2"
        dgtotali.Columns.Add(tImponibile)

        ' The VAT-inclusive total column has no DataPropertyName, so it is not bound to any
        ' summary property.
        Dim tTotale As New DataGridViewTextBoxColumn
        tTotale.Name = "Totale IVA Inclusa"
        tTotale.DefaultCellStyle.Format = "C2"
        dgtotali.Columns.Add(tTotale)

        Dim tEsigibilita As New DataGridViewComboBoxColumn
        ' The VAT-chargeability column gets an empty "..." entry with code "", so a summary row
        ' without EsigibilitaIVA still has a matching item.
        tEsigibilita.DataSource = clsmain.addEmptyVoiceToList(New EsigibilitaIVA().List.ToList, New EsigibilitaIVA With {.Codice = "", .Nome = "..."}, True).ToList
        tEsigibilita.DataPropertyName = "EsigibilitaIVA"
        tEsigibilita.Name = "Esigibilità IVA"
        tEsigibilita.DisplayMember = "Nome"
        tEsigibilita.ValueMember = "Codice"
        dgtotali.Columns.Add(tEsigibilita)

        Dim tRiferimento As New DataGridViewTextBoxColumn
        tRiferimento.Name = "Riferimento Normativo"
        tRiferimento.DataPropertyName = "RiferimentoNormativo"
        tRiferimento.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        dgtotali.Columns.Add(tRiferimento)


        Dim tNatura As New DataGridViewTextBoxColumn
        tNatura.DataPropertyName = "Natura"
        tNatura.Name = "Natura"
        tNatura.Width = 50
        dgtotali.Columns.Add(tNatura)
        dgtotali.DataSource = datiRiepilogoList

        ' Payment methods are sorted by predefinito ascending and then by name.
        clsmain.fillcombo(ddmetodopag, "Select id, nome_pagamento As nome, fa_modalita_pagamento from tbl_metodi_pagamento order by predefinito asc, nome_pagamento", True)
        ' A failure to select the stored payment method is ignored, leaving the combo as fillcombo
        ' set it.
        If Not IsNothing(_oldmetodo) Then
            Try
                clsmain.ddselectvaluerow(ddmetodopag, _oldmetodo)
            Catch ex As Exception
            End Try
        End If

        ' BeginUpdate and EndUpdate wrap every module change, so the list redraws once at the end.
        lstmoduli.BeginUpdate()
        checkmodulo(My.Settings.faConvenzione, "PartConvenzione1")
        checkmodulo(My.Settings.faFattureCollegate, "partDatiFattureCollegate1")
        checkmodulo(My.Settings.faOrdineAcquisto, "PartDatiOrdineAcquisto1")
        checkmodulo(My.Settings.faRitenuta, "PartRitenuta1")
        checkmodulo(My.Settings.faCausale, "PartCausale1")
        checkmodulo(My.Settings.faDatiDDT, "PartDatiDDT1")
        checkmodulo(My.Settings.faBollo, "PartBollo1")
        checkmodulo(My.Settings.faVeicolo, "PartVeicolo1")
        checkmodulo(My.Settings.faCassaPrev, "PartCassaPrevidenziale1")
        checkmodulo(My.Settings.faAllegati, "PartAllegati1")
        checkmodulo(My.Settings.faSconti, "PartSconto1")
        ' The panel for the party the user does not edit is removed: the supplier panel for
        ' invoices and change notes, and the customer panel for self-invoices.
        Select Case _gruppoTipoDocumento
            Case clsmain.gruppoTipoDocumento.Fattura, clsmain.gruppoTipoDocumento.NotaVariazione
                remModulo("pnlCedentePrestatore")
            Case clsmain.gruppoTipoDocumento.Autofattura
                remModulo("pnlCliente")
        End Select

        lstmoduli.EndUpdate()

        ' The document date is captured only after the bindings have set dataDocumento, and _load
        ' is cleared only after that.
        _curdate = dataDocumento.Value
        _load = False

        If _new Then
            If _gruppoTipoDocumento = clsmain.gruppoTipoDocumento.Autofattura Then
                ' A new self-invoice has no recipient code and is addressed by PEC to the
                ' company's own email setting.
                f.FatturaElettronicaHeader.DatiTrasmissione.CodiceDestinatario = Nothing
                f.FatturaElettronicaHeader.DatiTrasmissione.PECDestinatario = My.Settings.emailaddress
            End If
            If Not IsNothing(My.Settings.faTipoPredefinito) AndAlso My.Settings.faTipoPredefinito <> "" Then
                fbodyitem.DatiGenerali.DatiGeneraliDocumento.TipoDocumento = My.Settings.faTipoPredefinito
                ' Setting the value in code does not raise SelectionChangeCommitted, which fires
                ' only on user changes, so the handler is called by hand.
                ' Under Mono the combo does not show the type set above yet: it is selected first.
                ddtipodocumento.SelectedValue = My.Settings.faTipoPredefinito
                ddtipodocumento_SelectionChangeCommitted(ddtipodocumento, Nothing)
            End If
        Else
            ' An existing document recomputes its summary from the loaded summary list; new
            ' documents skip this step.
            setDatiRiepilogo(datiRiepilogoList)
        End If
    End Sub

End Class
