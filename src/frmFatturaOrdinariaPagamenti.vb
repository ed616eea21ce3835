' Handles the payment section of the invoice form, along with several of its other field handlers.
' When a payment method is picked, its database row drives applyPagamento, which rebuilds
' dettagliopagamentolist from the method's schedule and then refreshes through gestDettaglioPag.
' Column 5 of dgDettagliPagamenti is the paid flag. Ticking it opens frmRegPagamenti, and clearing
' it removes the matching lstpagamenti entries. The shared _load flag is set whenever code, not
' the user, writes to bound controls, so change handlers skip their work. Because Option Compare
' Text makes string comparisons case-insensitive, checks such as "True", "IT" and "XXXXXXX" ignore
' case.
Option Compare Text
Imports System.ComponentModel
Imports System.Xml.Serialization
Imports FatturaElettronica.Extensions
Imports FatturaElettronica.Ordinaria.FatturaElettronicaBody
Imports FatturaElettronica.Ordinaria.FatturaElettronicaBody.DatiGenerali.DatiGeneraliDocumento
Imports FatturaElettronica.Ordinaria.FatturaElettronicaBody.DatiPagamento
Imports DallaNix.frmmain
Imports System.Data.SqlClient
Imports System.Data.SQLite
Imports DallaNix.clsmain

Partial Public Class frmFatturaOrdinaria
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The grid row index selects a detail from the first DatiPagamento block, and that object is
    ''' then removed from dettagliopagamentolist. This only works while the grid rows follow that
    ''' block's order.
    ''' </summary>
    Private Sub btnDettPagDel_Click(sender As Object, e As EventArgs) Handles btnDettPagDel.Click
        If Not IsNothing(dgDettagliPagamenti.CurrentCell) Then
            dettagliopagamentolist.Remove(fbodyitem.DatiPagamento(0).DettaglioPagamento(dgDettagliPagamenti.CurrentCell.RowIndex))
            gestDettaglioPag()
        End If

    End Sub

    ''' <summary>
    ''' RowIndex is -1 for the header row, so double-clicking a header does nothing. The dialog
    ''' edits the detail object in place; the grid is refreshed only on OK, and the dialog is
    ''' disposed either way.
    ''' </summary>
    Private Sub dgDettagliPagamenti_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgDettagliPagamenti.CellDoubleClick
        If e.RowIndex > -1 Then
            Dim f As frmDettaglioPagamento
            f = New frmDettaglioPagamento()
            f._frmpadre = Me
            f._dettagliopagamento = fbodyitem.DatiPagamento(0).DettaglioPagamento(e.RowIndex)
            f.bind()
            If f.ShowDialog() = DialogResult.OK Then
                gestDettaglioPag()
            End If
            f.Dispose()
        End If
    End Sub
    ''' <summary>
    ''' _load is true while applyPagamento or DataBindingComplete writes the paid flags, which keeps
    ''' this handler from opening the registration dialog for values set by code.
    ''' </summary>
    Private Sub dgDettagliPagamenti_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles dgDettagliPagamenti.CellValueChanged
        If Not _load Then
            If e.ColumnIndex = 5 Then
                ' The checkbox value is converted to Boolean implicitly; True means the row was
                ' just marked as paid.
                If dgDettagliPagamenti.Rows(e.RowIndex).Cells(e.ColumnIndex).Value Then
                    Dim f As New frmRegPagamenti
                    f._frmFatturaOrdinaria = Me
                    f.id_fattura = _curfatturaid
                    ' Rows are stored 1-based, so grid row 0 becomes detail 1, matching
                    ' numerorigadettaglio and the numeroriga read back in DataBindingComplete.
                    f._numeroRiga = e.RowIndex + 1
                    f._dataRiferimento = fbodyitem.DatiGenerali.DatiGeneraliDocumento.Data
                    f.txtImporto.Text = dgDettagliPagamenti.Rows(e.RowIndex).Cells(4).Value
                    If f.ShowDialog() <> DialogResult.OK Then
                        ' Resetting the box raises this handler again with False, which takes the
                        ' Else branch and removes any lstpagamenti entries for that row.
                        dgDettagliPagamenti.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = False
                    End If
                    f.Dispose()
                Else
                    ' The loop runs backwards so that RemoveAt does not shift later items past the
                    ' index. All entries for the row are removed, not just the first.
                    For i As Integer = lstpagamenti.Count - 1 To 0 Step -1
                        If lstpagamenti(i).numerorigadettaglio = e.RowIndex + 1 Then
                            lstpagamenti.RemoveAt(i)
                        End If
                    Next
                End If
            Else
                gestDettaglioPag()
            End If

        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the payment details from the selected method's scadenza text. "I;0" and "I;1" each
    ''' give one detail for the whole total, and "I;1" also registers it as paid. Any other value is
    ''' a "~"-separated list of rates in the form days;percent;end-of-month. A DBNull selection
    ''' clears the details, and a Nothing selection leaves them untouched.
    ''' </summary>
    Private Sub applyPagamento(totaleFattura As Decimal)
        Dim svuotalista As Boolean = True
        If Not IsNothing(ddmetodopag.SelectedValue) Then
            If Not IsDBNull(ddmetodopag.SelectedValue) Then
                svuotalista = False
                Dim drow As DataRow
                ' The id is concatenated into the query text. If no row comes back, svuotalista is
                ' already False, so the lists are left as they were.
                drow = getSqlRow("select * from tbl_metodi_pagamento where id=" & ddmetodopag.SelectedValue, Nothing)
                If Not IsNothing(drow) Then
                    dettagliopagamentolist.Clear()
                    If Not IsDBNull(drow("fa_modalita_pagamento")) Then
                        ddcondpag.SelectedValue = drow("fa_modalita_pagamento")
                    End If
                    If Not IsDBNull(drow("scadenza")) Then
                        Select Case drow("scadenza")
                            Case "I;0" 'bonifico immediato
                                Dim dettaglio As New DettaglioPagamento
                                dettaglio.DataRiferimentoTerminiPagamento = fbodyitem.DatiGenerali.DatiGeneraliDocumento.Data
                                dettaglio.ImportoPagamento = totaleFattura
                                ddcondpag.SelectedValue = "TP02"

                                If Not IsDBNull(drow("fa_modalita_pagamento")) Then
                                    dettaglio.ModalitaPagamento = drow("fa_modalita_pagamento")
                                End If

                                If txtBeneficiario.Text <> String.Empty Then
                                    dettaglio.Beneficiario = txtBeneficiario.Text
                                End If
                                dettagliopagamentolist.Add(dettaglio)
                            ' Like "I;0", but it also records a payment for detail 1 and ticks its
                            ' paid box. _load is held true around this so CellValueChanged does
                            ' not open frmRegPagamenti. This assumes the grid already shows the
                            ' new detail as row 0.
                            Case "I;1" 'riba immediato
                                Dim dettaglio As New DettaglioPagamento
                                dettaglio.DataRiferimentoTerminiPagamento = fbodyitem.DatiGenerali.DatiGeneraliDocumento.Data
                                dettaglio.ImportoPagamento = totaleFattura
                                ddcondpag.SelectedValue = "TP02"
                                If Not IsDBNull(drow("fa_modalita_pagamento")) Then
                                    dettaglio.ModalitaPagamento = drow("fa_modalita_pagamento")
                                End If

                                If txtBeneficiario.Text <> String.Empty Then
                                    dettaglio.Beneficiario = txtBeneficiario.Text
                                End If

                                dettagliopagamentolist.Add(dettaglio)
                                _load = True
                                Dim p As New pagamenti
                                p.DataEsecuzione = Now
                                p.DataRiferimento = fbodyitem.DatiGenerali.DatiGeneraliDocumento.Data
                                p.numerorigadettaglio = 1
                                p.id_fattura = 0
                                p.Importo = totaleFattura
                                p.nbody = 0
                                lstpagamenti.Add(p)
                                dgDettagliPagamenti.Rows(0).Cells(5).Value = True
                                _load = False
                            ' Example: "30;50;False~60;50;False" gives two details due 30 and 60
                            ' days after the document date, each carrying half the total, with
                            ' condition TP01. A single rate gets TP02.
                            Case Else
                                Dim rate() As String
                                rate = drow("scadenza").Split("~")
                                If rate.Count > 1 Then
                                    ddcondpag.SelectedValue = "TP01"
                                Else
                                    ddcondpag.SelectedValue = "TP02"
                                End If
                                Dim totrate As Decimal = 0
                                For rnum As Int16 = 0 To rate.Count - 1
                                    Dim rata() As String
                                    rata = rate(rnum).Split(";")
                                    Dim rnew As New DettaglioPagamento
                                    rnew.DataRiferimentoTerminiPagamento = fbodyitem.DatiGenerali.DatiGeneraliDocumento.Data
                                    ' rata(2) marks end-of-month terms. Either branch counts days
                                    ' from the document date up to the last day of the target
                                    ' month.
                                    If rata(2) = "True" Then
                                        Select Case rata(0)
                                            'controllo finemese, porta alla fine del mese successivo
                                            Case 30, 60, 90, 120, 150, 180, 210, 240, 270, 300
                                                Dim nd As Date
                                                nd = DateAdd(DateInterval.Month, CDbl(rata(0) / 30), fbodyitem.DatiGenerali.DatiGeneraliDocumento.Data)
                                                Dim n As Integer
                                                n = DateTime.DaysInMonth(nd.Year, nd.Month)
                                                Dim finemese As Date = New Date(nd.Year, nd.Month, n)
                                                ' At the invoice's time of day, so that whole days are counted.
                                                finemese = finemese.Add(nd.TimeOfDay)
                                                rnew.GiorniTerminiPagamento = DateDiff(DateInterval.Day, fbodyitem.DatiGenerali.DatiGeneraliDocumento.Data, finemese)
                                            ' Other day counts are added as days first, then moved
                                            ' to the month end. Example: 45 days from 15 January
                                            ' lands on 1 March, which moves to 31 March, giving 75
                                            ' days.
                                            Case Else
                                                Dim nd As Date
                                                nd = DateAdd(DateInterval.Day, CDbl(rata(0)), fbodyitem.DatiGenerali.DatiGeneraliDocumento.Data)
                                                Dim n As Integer
                                                n = DateTime.DaysInMonth(nd.Year, nd.Month)
                                                Dim finemese As Date = New Date(nd.Year, nd.Month, n)
                                                ' At the invoice's time of day, so that whole days are counted.
                                                finemese = finemese.Add(nd.TimeOfDay)
                                                rnew.GiorniTerminiPagamento = DateDiff(DateInterval.Day, fbodyitem.DatiGenerali.DatiGeneraliDocumento.Data, finemese)
                                        End Select
                                    Else
                                        ' Without end of month, the stored day count is used as it
                                        ' stands.
                                        rnew.GiorniTerminiPagamento = rata(0)
                                    End If
                                    ' With zero days, DataScadenzaPagamento is left unset and only
                                    ' the reference date and day count are filled.
                                    If rnew.GiorniTerminiPagamento > 0 Then
                                        rnew.DataScadenzaPagamento = DateAdd(DateInterval.Day, CDbl(rnew.GiorniTerminiPagamento), fbodyitem.DatiGenerali.DatiGeneraliDocumento.Data)
                                    End If
                                    ' Each rate is its percentage of the total, rounded to cents.
                                    rnew.ImportoPagamento = Math.Round(totaleFattura / 100 * rata(1), 2, MidpointRounding.AwayFromZero)
                                    totrate = totrate + rnew.ImportoPagamento
                                    ' Any remainder goes to the last rate, so the rates add up to
                                    ' the total even after rounding or when the percentages do not
                                    ' sum to 100. Example: total 0.10 with 33/33/34 gives 0.03,
                                    ' 0.03 and 0.03; totrate is then 0.09, so the last becomes
                                    ' 0.04.
                                    If rnum = rate.Count - 1 Then
                                        rnew.ImportoPagamento = rnew.ImportoPagamento + Math.Round(totaleFattura - totrate, 2, MidpointRounding.AwayFromZero)
                                    End If
                                    If Not IsDBNull(drow("fa_modalita_pagamento")) Then
                                        rnew.ModalitaPagamento = drow("fa_modalita_pagamento")
                                    End If

                                    If txtBeneficiario.Text <> String.Empty Then
                                        rnew.Beneficiario = txtBeneficiario.Text
                                    End If

                                    dettagliopagamentolist.Add(rnew)
                                Next
                        End Select
                    End If
                    ' Exit Sub keeps a successful rebuild from reaching the clearing step below.
                    gestDettaglioPag()
                    Exit Sub
                End If
            End If
            ' svuotalista is still True here only when the selection is DBNull. Both the bound
            ' list and the invoice body's DatiPagamento are then emptied.
            If svuotalista Then
                dettagliopagamentolist.Clear()
                fbodyitem.DatiPagamento.Clear()
            End If
        End If
    End Sub

    ''' <summary>
    ''' For a saved invoice, a different method triggers a confirmation prompt; for a new invoice,
    ''' the method is applied without asking once the document total is positive. In every case, the
    ''' method's row then sets _curcodpag and the beneficiary, and shows the bank-account controls
    ''' only for MP05.
    ''' </summary>
    Private Sub ddmetodopag_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ddmetodopag.SelectedIndexChanged
        Dim drow As DataRow = Nothing
        If Not _new Then
            If Not _load Then
                If ddmetodopag.SelectedValue.ToString <> _oldmetodo Then
                    If MessageBox.Show(Me, "Questa azione cambierà i dattagli dei pagamenti e eventuali pagamenti già registrati, continuare?", "Attenzion", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = DialogResult.No Then
                        ' Reverting the selection raises this event again. Because the value then
                        ' equals _oldmetodo (DBNull.ToString gives "" for the empty entry), the
                        ' prompt is not repeated.
                        If _oldmetodo = "" Then
                            ddmetodopag.SelectedIndex = 0
                        Else
                            ddselectvaluerow(ddmetodopag, _oldmetodo)
                        End If
                    Else
                        If Not IsDBNull(ddmetodopag.SelectedValue) Then
                            _oldmetodo = ddmetodopag.SelectedValue
                        Else
                            _oldmetodo = ""
                        End If
                        ' Confirming rebuilds the details from the current net amount, replacing
                        ' any manual edits.
                        applyPagamento(_nettoapagare)
                    End If
                End If
            End If
        Else
            If fbodyitem.DatiGenerali.DatiGeneraliDocumento.ImportoTotaleDocumento > 0 Then
                If Not IsDBNull(ddmetodopag.SelectedValue) Then
                    _oldmetodo = ddmetodopag.SelectedValue
                Else
                    _oldmetodo = ""
                End If
                applyPagamento(_nettoapagare)
            End If
        End If
        If Not IsNothing(ddmetodopag.SelectedValue) Then
            If Not IsDBNull(ddmetodopag.SelectedValue) Then
                drow = getSqlRow("select fa_modalita_pagamento,id_banca,beneficiario from tbl_metodi_pagamento where id=" & ddmetodopag.SelectedValue, Nothing)
            End If

        End If
        If Not IsNothing(drow) Then
            _curcodpag = drow("fa_modalita_pagamento").ToString
            If Not IsDBNull(drow("beneficiario")) Then
                txtBeneficiario.Text = drow("beneficiario")
            Else
                txtBeneficiario.Text = ""
            End If

            If drow("fa_modalita_pagamento").ToString = "MP05" Then
                lblconto.Visible = True
                ddConto.Visible = True
                btnaddconto.Visible = True
                ' The method's bank is preselected only when no account is chosen yet, so an
                ' account the user picked is kept.
                If ddConto.SelectedIndex = 0 Then
                    If Not IsDBNull(drow("id_banca")) Then
                        ddselectvaluerow(ddConto, drow("id_banca"))
                    End If
                End If
            Else
                lblconto.Visible = False
                ddConto.Visible = False
                btnaddconto.Visible = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' A DataGridView checkbox normally commits only when the cell is left. Ending the edit on
    ''' mouse-up makes CellValueChanged fire as soon as the box is clicked.
    ''' </summary>
    Private Sub dgDettagliPagamenti_CellMouseUp(sender As Object, e As DataGridViewCellMouseEventArgs) Handles dgDettagliPagamenti.CellMouseUp
        If e.ColumnIndex = 5 Then
            dgDettagliPagamenti.EndEdit()
        End If
    End Sub

    ''' <summary>
    ''' Restores the saved paid flags after each rebind. mod_load records whether this handler set
    ''' _load, so that a _load=True held by a caller is not cleared when this handler finishes.
    ''' </summary>
    Private Sub dgDettagliPagamenti_DataBindingComplete(sender As Object, e As DataGridViewBindingCompleteEventArgs) Handles dgDettagliPagamenti.DataBindingComplete
        Dim mod_load As Boolean = False

        If Not _load Then
            _load = True
            mod_load = True
        End If
        If Not _new Then
            Dim ds As DataSet
            ds = getSqlDataset("select numeroriga,pagata from fa_dettaglio_pagamenti where id_fattura=" & _curfatturaid, Nothing)
            If Not IsNothing(ds) Then
                For Each drow As DataRow In ds.Tables(0).Rows
                    Try
                        ' numeroriga is 1-based, so 1 is subtracted to get the grid row. Any error
                        ' from a stored row with no matching grid row is ignored, and the loop
                        ' moves on.
                        dgDettagliPagamenti.Rows(drow("numeroriga") - 1).Cells(5).Value = drow("pagata")
                    Catch ex As Exception

                    End Try

                Next

            End If
        End If
        If mod_load Then
            'modificato perche sembra che gestionefront può intervenire durante il databinding e essendo 
            'all interno dello stesso ciclo non si accorge della variazione _load  =true
            _load = False
        End If
    End Sub

    Private Sub dgvDatiDDT_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs)
        ' Only column 1, the date column, shows a message; errors in other columns are not
        ' reported here.
        If e.ColumnIndex = 1 Then
            MessageBox.Show("la data inserita non è nel formato corretto gg/mm/yyyy")
        End If
    End Sub

    Private Sub frmFatturaOrdinaria_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'selezioniamo il primo modulo 
        lstmoduli.Items(0).Selected = True
    End Sub


    Private Sub frmFatturaOrdinaria_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        'perchè se lo metto nel load non funzia il refresh
        _show = True

    End Sub

    Private Sub PartCassaPrevidenziale1_changed() Handles PartCassaPrevidenziale1.changed
        calcDatiRiepilogo(True)
    End Sub

    Private Sub PartRitenuta1_changed() Handles PartRitenuta1.changed
        calcDatiRiepilogo(True)
    End Sub

    ''' <summary>
    ''' The net amount is compared before and after the recalculation, so the payment details are
    ''' rebuilt, replacing manual edits, only when the stamp duty actually changes what is due.
    ''' </summary>
    Private Sub PartBollo1_changed() Handles PartBollo1.changed
        Dim c As Decimal = _nettoapagare
        calcDatiRiepilogo(True)
        If c <> _nettoapagare Then
            applyPagamento(_nettoapagare)
        End If
    End Sub

    ''' <summary>
    ''' A person's name and a company name are kept mutually exclusive: typing into either side
    ''' clears the other.
    ''' </summary>
    Private Sub nome_KeyUp(sender As Object, e As KeyEventArgs) Handles nome.KeyUp
        If nome.Text <> "" Then
            denominazione.Text = ""
        End If
    End Sub

    Private Sub cognome_KeyUp(sender As Object, e As KeyEventArgs) Handles cognome.KeyUp
        If cognome.Text <> "" Then
            denominazione.Text = ""
        End If
    End Sub

    Private Sub denominazione_KeyUp(sender As Object, e As KeyEventArgs) Handles denominazione.KeyUp
        If denominazione.Text <> "" Then
            nome.Text = ""
            cognome.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Needs at least 9 characters of VAT number before calling the VIES service. checkVat returns
    ''' validity, name and address through ByRef arguments.
    ''' </summary>
    Private Sub btnVies_Click(sender As Object, e As EventArgs) Handles btnVies.Click
        Dim vc As viescheck.checkVatPortTypeClient = Nothing
        Try
            If idCodiceDatiAnagrafici.Text.Length >= 9 Then
                Me.Cursor = Cursors.WaitCursor
                vc = New viescheck.checkVatPortTypeClient
                Dim check As Boolean = True
                Dim nomeVies As String = ""
                Dim address As String = ""
                vc.checkVat(idPaeseDatiAnagrafici.SelectedValue, idCodiceDatiAnagrafici.Text, check, nomeVies, address)
                If check Then
                    ' The registry data is copied into the form only for a new invoice. For a
                    ' saved one, it is just shown in the message box.
                    If _new Then
                        denominazione.Text = nomeVies
                        ' The first address line is taken as the street. The second is split on
                        ' spaces: the first token is the CAP, the last is the province code, and
                        ' everything in between is the town. Example: "00100 ROMA RM" gives CAP
                        ' 00100, town ROMA, province RM. With a single token, the town stays empty
                        ' and that token fills both CAP and province.
                        Dim arrindirizzo() As String = address.Split(vbLf)
                        If arrindirizzo.Length > 0 Then
                            indirizzoSede.Text = Trim(arrindirizzo(0))
                        End If
                        If arrindirizzo.Length > 1 Then
                            Dim arrcittaprv() As String = arrindirizzo(1).Split(" ")
                            capSede.Text = Trim(arrcittaprv(0))
                            Dim citta As String = ""
                            For nstr As Int16 = 1 To arrcittaprv.Length - 2

                                citta = citta & arrcittaprv(nstr) & " "
                            Next
                            comuneSede.Text = Trim(citta)
                            ddselectvalue(provinciaSede, arrcittaprv(arrcittaprv.Length - 1))
                        End If
                    End If
                    MessageBox.Show(Me, "Partita iva presente nel registro comunitario vies con i seguenti dati " & vbCrLf & vbCrLf &
                                    nomeVies & vbCrLf &
                                    address, "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Information)

                Else
                    MessageBox.Show(Me, "La partita iva non risulta nel registro comunitario vies", "Conferma Registrazione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End If
                ' Close ends the client normally on success. The Catch calls Abort instead and
                ' resets the cursor, which the success path does here.
                vc.Close()
                Me.Cursor = Cursors.Default
            End If

        Catch ex As Exception
            If Not IsNothing(vc) Then
                vc.Abort()
            End If
            Me.Cursor = Cursors.Default
            MessageBox.Show(Me, ex.Message, "Errore comunicazione vies", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub frmFatturaOrdinaria_Closed(sender As Object, e As EventArgs) Handles Me.Closed
        ' Saves the window's size and position in the application settings each time the form
        ' closes.
        My.Settings.NODBwindowsstate.Save(Me, True, True)
    End Sub

    Private Sub codiceFiscale_KeyUp(sender As Object, e As KeyEventArgs) Handles codiceFiscale.KeyUp
        ' When no VAT code is entered, the VAT country resets to the first entry.
        If idCodiceDatiAnagrafici.Text = "" And idPaeseDatiAnagrafici.SelectedIndex <> 0 Then
            idPaeseDatiAnagrafici.SelectedIndex = 0
        End If

    End Sub

    Private Sub cpcodiceFiscale_KeyUp(sender As Object, e As KeyEventArgs) Handles cpcodiceFiscale.KeyUp
        If cpidCodiceDatiAnagrafici.Text = "" And cpidPaeseDatiAnagrafici.SelectedIndex <> 0 Then
            cpidPaeseDatiAnagrafici.SelectedIndex = 0
        End If
    End Sub

    Private Sub cpnazioneSede_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cpnazioneSede.SelectedIndexChanged
        ' For a foreign country, the province is disabled, and "XXXXXXX" is filled in as the
        ' recipient code only if both the code and the PEC are empty. Choosing Italy again clears
        ' the code only if it still holds exactly that placeholder.
        If cpnazioneSede.SelectedValue <> "IT" AndAlso Not IsNothing(cpnazioneSede.SelectedValue) Then
            cpprovinciaSede.Enabled = False
            If cpcodiceDestinatario.Text = "" And cpPECDestinatario.Text = "" Then cpcodiceDestinatario.Text = "XXXXXXX"
        Else
            cpprovinciaSede.Enabled = True
            If cpcodiceDestinatario.Text = "XXXXXXX" Then
                cpcodiceDestinatario.Text = ""
            End If
        End If
    End Sub

    Private Sub nazioneSede_SelectedIndexChanged(sender As Object, e As EventArgs) Handles nazioneSede.SelectedIndexChanged
        ' Same rule as the cp fields above, applied to the main recipient's address.
        If nazioneSede.SelectedValue <> "IT" Then
            provinciaSede.Enabled = False
            If codiceDestinatario.Text = "" And PECDestinatario.Text = "" Then codiceDestinatario.Text = "XXXXXXX"
        Else
            provinciaSede.Enabled = True
            If codiceDestinatario.Text = "XXXXXXX" Then
                codiceDestinatario.Text = ""
            End If
        End If
    End Sub

    Private Sub dataDocumento_ValueChanged(sender As Object, e As EventArgs) Handles dataDocumento.ValueChanged
        ' Only new invoices react to date changes. _curdate stops the document-type handler from
        ' running again for a date it has already handled.
        If _new Then
            If _curdate <> dataDocumento.Value Then
                ddtipodocumento_SelectionChangeCommitted(Nothing, Nothing)
                _curdate = dataDocumento.Value
            End If

        End If
    End Sub

    Private Sub ddConto_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ddConto.SelectedIndexChanged
        ' The account is skipped while loading, so programmatic selections do not trigger a
        ' refresh.
        If Not _load Then
            gestDettaglioPag()
        End If
    End Sub

    Private Sub dgtotali_CurrentCellDirtyStateChanged(sender As Object, e As EventArgs) Handles dgtotali.CurrentCellDirtyStateChanged
        ' CurrentCellDirtyStateChanged fires on the first edit of a cell. Committing at once
        ' pushes the value to the bound data, and for column 4 the totals are also recalculated
        ' right away instead of waiting for the cell to be left.
        If dgtotali.CurrentCell.ColumnIndex = 4 Then
            If dgtotali.IsCurrentCellDirty Then
                dgtotali.CommitEdit(DataGridViewDataErrorContexts.Commit)
                calcDatiRiepilogo(True)
            End If
        Else
            dgtotali.CommitEdit(DataGridViewDataErrorContexts.Commit)
        End If
    End Sub

    Private Sub btnaddconto_Click(sender As Object, e As EventArgs) Handles btnaddconto.Click
        Dim frm As New frmConticorrentiList
        frm.ShowDialog()
        frm.Dispose()
        ' The account list is refilled after the dialog so accounts added there appear in ddConto.
        ' The label is built with the SQLite "||" concatenation operator.
        fillcombo(ddConto, "select id, Banca || ' ' || Iban as nome from tbl_banche", True)
    End Sub

    Private Sub bindingSource_BindingComplete(sender As Object, e As BindingCompleteEventArgs) Handles bindingSource.BindingComplete
        ' Clears the loading flag after each binding operation, so the change handlers that test
        ' _load respond to user edits again.
        _load = False
    End Sub
End Class
