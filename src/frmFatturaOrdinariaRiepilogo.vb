' Rebuilds the VAT summary of the invoice being edited and derives its document total and net
' amount payable; it also loads, creates or links invoices in the form. calcDatiRiepilogo groups
' item lines and pension-fund contributions by Natura and AliquotaIVA, can apply document
' discounts to each taxable amount, and carries over EsigibilitaIVA and RiferimentoNormativo from
' the previous rows by Natura. It then binds the grid and hands the rows to setDatiRiepilogo.
' setDatiRiepilogo stores the rows in fbodyitem, adjusts the net for discounts, Enasarco and
' withholdings, and passes it to applyPagamento. Option Compare Text makes checks such as Tipo =
' "SC" or EsigibilitaIVA = "S" case-insensitive.
Option Compare Text

Imports System.ComponentModel
Imports System.IO
Imports System.Linq
Imports FatturaElettronica.Common
Imports FatturaElettronica.Ordinaria
Imports FatturaElettronica.Ordinaria.FatturaElettronicaBody
Imports FatturaElettronica.Ordinaria.FatturaElettronicaBody.DatiBeniServizi
Imports FatturaElettronica.Ordinaria.FatturaElettronicaBody.DatiGenerali


Partial Public Class frmFatturaOrdinaria
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Recomputes the summary from scratch on every call, so any manual edit to Imponibile or
    ''' Imposta in the grid is lost; only EsigibilitaIVA and RiferimentoNormativo survive.
    ''' </summary>
    Public Sub calcDatiRiepilogo(Optional refreshModuli As Boolean = True)
        'applicare lo sconto (anche percentuale) all'imponibile, se applicaScontoMaggiorazioneAImponibile = True (il calcolo sarà fatto su IdDettaglio? o su ogni aliquota? --> blocco)
        If Not IsNothing(fbodyitem) Then
            ' The pension-fund and withholding modules are reloaded first, so
            ' DatiCassaPrevidenziale is current before it is read below; this happens only when
            ' the first body of f has at least one line.
            If refreshModuli Then
                If moduleischeked("PartCassaPrevidenziale1") Then
                    If f.FatturaElettronicaBody.item(0).DatiBeniServizi.DettaglioLinee.Count > 0 Then
                        PartCassaPrevidenziale1.carica(f, bindingSource, _new, Me)
                    End If
                End If
                If moduleischeked("PartRitenuta1") Then
                    If f.FatturaElettronicaBody.item(0).DatiBeniServizi.DettaglioLinee.Count > 0 Then
                        PartRitenuta1.carica(f, bindingSource, _new, Me)
                    End If
                End If
            End If
            ' ToList gives a new list, so the contribution lines added below never reach
            ' benieservizilist or the item grid.
            Dim bsttmp As List(Of DettaglioLinee) = benieservizilist.ToList

            If Not IsNothing(fbodyitem.DatiGenerali.DatiGeneraliDocumento.DatiCassaPrevidenziale) Then
                'si aggiungono i valori delle casse previdenziali come un nuovo bene/servizio
                '02/06/2022: sono stati inseriti come un costo (AliquotaIVA e PrezzoTotale)
                For Each dcp As DatiCassaPrevidenziale In fbodyitem.DatiGenerali.DatiGeneraliDocumento.DatiCassaPrevidenziale
                    ' Only positive contributions become extra lines; an empty Natura is left
                    ' unset so the line groups with the taxable items of the same rate.
                    If dcp.ImportoContributoCassa > 0 Then
                        Dim detl As New DettaglioLinee
                        If dcp.Natura = "" Then
                        Else
                            detl.Natura = dcp.Natura
                        End If
                        detl.AliquotaIVA = dcp.AliquotaIVA
                        detl.PrezzoTotale = dcp.ImportoContributoCassa
                        bsttmp.Add(detl)
                    End If
                Next
            End If

            ' Anonymous-type keys with Key fields compare by value, so one row is made per
            ' distinct Natura and rate pair. Example: lines of 10.00 and 0.25 at 22 give
            ' Imponibile 10.25 and Imposta 2.255, rounded away from zero to 2.26.
            Dim datiriepilogolisttmp As List(Of DatiRiepilogo) = (From _DatiRiepilogo In bsttmp
                                        Group By keys = New With {Key _DatiRiepilogo.Natura, Key _DatiRiepilogo.AliquotaIVA} Into Group
                                        Select New DatiRiepilogo With {.Natura = keys.Natura, .AliquotaIVA = keys.AliquotaIVA,
                                            .Imposta = Math.Round(CDec(((Group.Sum(Function(x) x.PrezzoTotale)) / 100) * keys.AliquotaIVA), 2, MidpointRounding.AwayFromZero),
                                            .ImponibileImporto = Math.Round((Group.Sum(Function(x) x.PrezzoTotale)), 2, MidpointRounding.AwayFromZero)}
                        ).ToList

            ' Each document discount is applied to every summary row in turn. A percentage works
            ' on the row's already adjusted amount, so two 10% discounts on 100.00 give 90.00 and
            ' then 81.00. A fixed Importo is taken off each row in full.
            If applicaScontoMaggiorazioneAImponibile Then
                For Each drll As DatiRiepilogo In datiriepilogolisttmp
                    '2023-03-21: sconto maggiorazione a livello di beni e servizi (adesso calcolato sugli imponibili degli "aliquotaiva")
                    For Each sc As FatturaElettronica.Common.ScontoMaggiorazione In fbodyitem.DatiGenerali.DatiGeneraliDocumento.ScontoMaggiorazione
                        Dim valarr As Decimal
                        If sc.Importo Is Nothing AndAlso sc.Percentuale Is Nothing Then
                            Continue For
                        End If
                        ' Importo wins over Percentuale when both are set; Math.Abs means only
                        ' Tipo decides the sign.
                        Dim valimporto As Decimal? = If(sc.Importo Is Nothing, (drll.ImponibileImporto * (sc.Percentuale)) / 100, Math.Abs(sc.Importo.Value))
                        valarr = Math.Round(valimporto.Value, 2, MidpointRounding.AwayFromZero)

                        ' Any Tipo other than "SC" is treated as a surcharge.
                        If sc.Tipo = "SC" Then
                            drll.ImponibileImporto -= valarr
                        Else
                            drll.ImponibileImporto += valarr
                        End If
                        ' Imposta is recomputed after each step. Example: 100.00 at 22 with a 10%
                        ' SC becomes 90.00 with Imposta 19.80.
                        drll.Imposta = Math.Round(CDec((drll.ImponibileImporto / 100) * drll.AliquotaIVA), 2, MidpointRounding.AwayFromZero)

                    Next
                Next
            End If

            ' Before the old rows are replaced, the values typed by the user are saved, keyed by
            ' Natura. Only non-empty EsigibilitaIVA values are kept, while RiferimentoNormativo is
            ' kept even when empty.
            Dim EsigibilitaIVASettingsList As New List(Of System.Collections.DictionaryEntry)
            Dim RiferimentoNormativoSettingsList As New List(Of System.Collections.DictionaryEntry)
            For Each evalue As DatiRiepilogo In datiRiepilogoList
                If Not IsNothing(evalue.EsigibilitaIVA) Then
                    If evalue.EsigibilitaIVA <> "" Then
                        EsigibilitaIVASettingsList.Add(New System.Collections.DictionaryEntry(evalue.Natura, evalue.EsigibilitaIVA))
                    End If
                End If
            Next
            For Each evalue As DatiRiepilogo In datiRiepilogoList
                RiferimentoNormativoSettingsList.Add(New System.Collections.DictionaryEntry(evalue.Natura, evalue.RiferimentoNormativo))
            Next

            ' The saved settings are written before the summary list is replaced.
            My.Settings.Save()

            ' A new BindingList replaces the previous one, so the grid must be rebound below.
            datiRiepilogoList = New BindingList(Of DatiRiepilogo)(datiriepilogolisttmp)
            For Each evalue As DatiRiepilogo In datiRiepilogoList
                ' Find returns the first saved entry with the same Natura, so two rows that share
                ' a Natura but differ in rate both get that first value.
                Dim tmpEsigib As Object = EsigibilitaIVASettingsList.Find(Function(kvp) kvp.Key = evalue.Natura)
                If Not IsNothing(tmpEsigib) Then
                    evalue.EsigibilitaIVA = tmpEsigib.value
                End If
            Next
            For Each evalue As DatiRiepilogo In datiRiepilogoList
                Dim tmpRifNorm As Object = RiferimentoNormativoSettingsList.Find(Function(kvp) kvp.Key = evalue.Natura)
                If Not IsNothing(tmpRifNorm) Then
                    evalue.RiferimentoNormativo = tmpRifNorm.value
                End If
            Next

            dgtotali.DataSource = datiRiepilogoList

            ' setDatiRiepilogo copies the list into the invoice body and refreshes totals and
            ' payment.
            setDatiRiepilogo(datiRiepilogoList)
        End If
    End Sub

    ''' <summary>
    ''' Works on whatever rows it is given, so it can also be called directly after a grid edit
    ''' without regrouping.
    ''' </summary>
    Public Sub setDatiRiepilogo(lst As BindingList(Of DatiRiepilogo))
        '15/07/2024:il totale doc considera l'importo delle casse
        fbodyitem.DatiBeniServizi.DatiRiepilogo = lst.ToList

        Dim provaTotDocSenzaIva As Decimal

        Dim totdoc As Decimal
        ' The split-payment checkbox is shown only when some row has EsigibilitaIVA "S".
        For Each dr As DatiRiepilogo In lst
            If dr.EsigibilitaIVA = "S" Then
                chkSPaggiungiIva.Visible = True
            Else
                chkSPaggiungiIva.Visible = lst.Any(Function(x) x.EsigibilitaIVA = "S")
            End If

            ' Rows with "S" add only their taxable amount unless the checkbox is ticked. Example:
            ' 100+22 with "I" and 200+44 with "S", unticked, give 100+22+200 = 322.00.
            If dr.EsigibilitaIVA = "S" And chkSPaggiungiIva.Checked = False Then
                totdoc += dr.ImponibileImporto
            Else
                totdoc += (dr.ImponibileImporto + dr.Imposta)
            End If

            provaTotDocSenzaIva += dr.ImponibileImporto
        Next

        ' The net starts equal to the total and is then reduced or raised step by step.
        _nettoapagare = totdoc

        '2024-02-09: se sono stati applicati sconti/maggiorazioni non ancora applicati al totale , applicarli
        If Not applicaScontoMaggiorazioneAImponibile Then
            ' When discounts were not applied to the taxable amounts, they act here on the net
            ' only. A percentage uses the running net and is not rounded. Example: net 322.00 with
            ' a 10% SC gives 289.80.
            For Each sc As FatturaElettronica.Common.ScontoMaggiorazione In fbodyitem.DatiGenerali.DatiGeneraliDocumento.ScontoMaggiorazione
                Dim valarr As Decimal
                If sc.Importo Is Nothing AndAlso sc.Percentuale Is Nothing Then
                    Continue For
                End If
                Dim valimporto As Decimal? = If(sc.Importo Is Nothing, (_nettoapagare * (sc.Percentuale)) / 100, Math.Abs(sc.Importo.Value))
                valarr = valimporto.Value
                If sc.Tipo = "SC" Then
                    _nettoapagare -= valarr
                Else
                    _nettoapagare += valarr
                End If
            Next
        End If
        '2024-01-28: si tolgono le casse gia' pagate da terzi
        If moduleischeked("PartCassaPrevidenziale1") Then
            If Not IsNothing(fbodyitem.DatiGenerali.DatiGeneraliDocumento.DatiCassaPrevidenziale) Then
                If fbodyitem.DatiGenerali.DatiGeneraliDocumento.DatiCassaPrevidenziale.Count > 0 Then
                    For Each cp As DatiCassaPrevidenziale In fbodyitem.DatiGenerali.DatiGeneraliDocumento.DatiCassaPrevidenziale

                        ' totdoc already sits in _nettoapagare, so this subtraction lowers the
                        ' total separately. Example: a contribution of 50.00 lowers the total by
                        ' 50.00 and the net by 100.00.
                        If cp.TipoCassa = "TC07" Then 'Contributo Enasarco
                            totdoc -= cp.ImportoContributoCassa 'alla fine tutto il contributo ENASARCO sarà tolto dal totdoc
                            _nettoapagare -= (cp.ImportoContributoCassa + cp.ImportoContributoCassa) 'il contributo è addebitato uno al cliente (che lo versa al commerciante) e l'altro a carico del commerciante
                        End If
                    Next
                End If
            End If
        End If

        If moduleischeked("PartRitenuta1") Then
            If Not IsNothing(fbodyitem.DatiGenerali.DatiGeneraliDocumento.DatiRitenuta) Then
                For Each dr As DatiRitenuta In fbodyitem.DatiGenerali.DatiGeneraliDocumento.DatiRitenuta
                    ' Withholdings lower only the net payable, never ImportoTotaleDocumento.
                    _nettoapagare -= dr.ImportoRitenuta
                Next
            End If
        End If

        ' The stored document total already excludes any TC07 contribution.
        fbodyitem.DatiGenerali.DatiGeneraliDocumento.ImportoTotaleDocumento = totdoc
        lbltotaledoc.Text = "€ " & Format(totdoc, "#,##0.00")
        ' Visibility below compares the formatted texts, so differences under a cent never show
        ' the net label.
        lblnettoapagare.Text = "€ " & Format(_nettoapagare, "#,##0.00")

        'se l'importo netto da pagare e' diverso dal totale documento allora lo si mostra
        If lbltotaledoc.Text <> lblnettoapagare.Text Then
            lblnettoapagare.Visible = True
            lblNettoInfo.Visible = True
        Else
            lblnettoapagare.Visible = False
            lblNettoInfo.Visible = False
        End If

        ' Payment amounts are derived from the net, not from the document total.
        applyPagamento(_nettoapagare)
    End Sub


    ''' <summary>
    ''' _filesource is set before reading, so it holds the path even when reading fails. On failure
    ''' the form closes and False is returned.
    ''' </summary>
    Public Function caricaFattura(file As String) As Boolean
        _filesource = file
        f = clsmain.readFatturaElettronica(file, False)
        If Not IsNothing(f) Then
            ' loadfattura gets False here and True in creaFattura.
            loadfattura(False)
            Return True
        Else
            MessageBox.Show("Impossibile trovare il file " & file)
            Close()
            Return False
        End If
    End Function

    Public Sub creaFattura(tipo As FatturaElettronica.Defaults.Instance, gruppoTipoDocumento As clsmain.gruppoTipoDocumento)
        ' The new invoice replaces f entirely; _gruppoTipoDocumento must be set before loadfattura
        ' runs.
        f = FatturaOrdinaria.CreateInstance(tipo)
        _gruppoTipoDocumento = gruppoTipoDocumento
        loadfattura(True)
    End Sub

    ''' <summary>
    ''' For a new variation note: fo is listed in Dati fatture collegate and, once the form is shown
    ''' (when its controls write into the invoice), the customer of fo is looked up in fa_cliente as
    ''' the Enter key in P.IVA (or, without one, in CF) does.
    ''' </summary>
    Public Sub collegaFattura(fo As FatturaOrdinaria)
        Dim doc As DatiGeneraliDocumento = fo.FatturaElettronicaBody(0).DatiGenerali.DatiGeneraliDocumento
        ' Only Numero and Data are copied. Each call appends one more linked-invoice entry.
        fbodyitem.DatiGenerali.DatiFattureCollegate.Add(New DatiFattureCollegate With {.IdDocumento = doc.Numero, .Data = doc.Data})
        checkmodulo(True, "PartDatiFattureCollegate1")
        ' The lookup waits until Shown because the key handlers write into controls bound to the
        ' invoice.
        AddHandler Shown, Sub()
                              With fo.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici
                                  If Not IsNothing(.IdFiscaleIVA) AndAlso .IdFiscaleIVA.IdCodice <> "" Then
                                      idCodiceDatiAnagrafici.Text = .IdFiscaleIVA.IdCodice
                                      idCodiceDatiAnagrafici_KeyDown(idCodiceDatiAnagrafici, New KeyEventArgs(Keys.Enter))
                                  Else
                                      codiceFiscale.Text = .CodiceFiscale
                                      codiceFiscale_KeyDown(codiceFiscale, New KeyEventArgs(Keys.Enter))
                                  End If
                              End With
                          End Sub
    End Sub
End Class
