' A user control that edits the pension-fund contribution rows of the first body of an ordinary
' electronic invoice, in a grid bound to a BindingList. carica binds the invoice and builds the
' grid once, and may seed up to three rows from saved settings. calcoloImporto recomputes each
' row's base and contribution from the invoice lines the host form marks as subject to the fund.
' salva copies the list back into the invoice and raises changed. The add, remove and double-click
' handlers open a dialog and keep settings slots 1 to 3 matched to row positions.
Option Compare Text
Imports System.ComponentModel

Public Class partCassaPrevidenziale
    ''' <summary>
    ''' Guards the one-time setup in carica; disable resets it so the next carica rebinds the grid.
    ''' </summary>
    Private _set As Boolean = False
    Public cassaprevlist As BindingList(Of FatturaElettronica.Ordinaria.FatturaElettronicaBody.DatiGenerali.DatiCassaPrevidenziale)
    Private f As FatturaElettronica.Ordinaria.FatturaOrdinaria
    ''' <summary>
    ''' Base amount found by the last calcoloImporto call, used as the starting ImponibileCassa for
    ''' new rows.
    ''' </summary>
    Private _imponibile As Decimal
    Public frmfatt As frmFatturaOrdinaria
    Public Event changed()
    Public Sub disable()
        If Not IsNothing(f) Then
            _set = False
            Me.Enabled = False
            ' Only the invoice's list is emptied; cassaprevlist keeps its rows, so a later carica
            ' sets _save and writes them back.
            f.FatturaElettronicaBody(0).DatiGenerali.DatiGeneraliDocumento.DatiCassaPrevidenziale.Clear()
            RaiseEvent changed()
        End If
    End Sub
    Public Sub carica(_f As FatturaElettronica.Ordinaria.FatturaOrdinaria, bs As BindingSource, _nuova As Boolean, frm As frmFatturaOrdinaria)
        frmfatt = frm
        Dim _save As Boolean = False
        Me.Enabled = True
        ' Columns, binding and seeding run only on the first call after creation or disable;
        ' recalculation below runs every time.
        If Not _set Then
            f = _f
            dgvDatiCassa.Columns.Clear()
            dgvDatiCassa.AutoGenerateColumns = False
            clsmain.datagridviewaddcolumn(dgvDatiCassa, "Tipo", "TipoCassa", "")
            clsmain.datagridviewaddcolumn(dgvDatiCassa, "Imponibile", "ImponibileCassa", "C2")
            clsmain.datagridviewaddcolumn(dgvDatiCassa, "Aliquota", "AlCassa", "0.#\%")
            clsmain.datagridviewaddcolumn(dgvDatiCassa, "Contributo", "ImportoContributoCassa", "C2")
            clsmain.datagridviewaddcolumn(dgvDatiCassa, "Rif. Amm", "RiferimentoAmministrazione", "")
            If IsNothing(cassaprevlist) Then
                ' ToList gives a separate list, so rows added to or removed from cassaprevlist
                ' reach the invoice only through salva.
                cassaprevlist = New BindingList(Of FatturaElettronica.Ordinaria.FatturaElettronicaBody.DatiGenerali.DatiCassaPrevidenziale)(f.FatturaElettronicaBody(0).DatiGenerali.DatiGeneraliDocumento.DatiCassaPrevidenziale.ToList)
            Else
                _save = True
            End If
            dgvDatiCassa.DataSource = cassaprevlist
            _set = True
            ' Seeding happens only for a new invoice with the setting on, and only when the list
            ' was just built from the invoice.
            If _nuova And My.Settings.faCassaPrev And Not _save Then
                ' Slots whose type setting is missing or empty are skipped, so fewer than three
                ' rows may be added.
                For i As Short = 1 To 3
                    If Not IsNothing(My.Settings("faCPtipo" & i)) Then
                        If My.Settings("faCPtipo" & i) <> "" Then
                            Dim CPNew As New FatturaElettronica.Ordinaria.FatturaElettronicaBody.DatiGenerali.DatiCassaPrevidenziale()
                            CPNew.TipoCassa = My.Settings("faCPtipo" & i)
                            CPNew.AlCassa = My.Settings("faCPaliquota" & i)
                            CPNew.AliquotaIVA = My.Settings("faCPiva" & i)
                            If My.Settings("faCPnatura" & i) <> "" Then
                                CPNew.Natura = My.Settings("faCPnatura" & i)
                            End If
                            CPNew.Ritenuta = My.Settings("faCPritenuta" & i)
                            CPNew.ImponibileCassa = _imponibile
                            cassaprevlist.Add(CPNew)
                        End If
                    End If
                Next
                salva(f)
            End If
        End If
        Dim tmp As FatturaElettronica.Ordinaria.FatturaElettronicaBody.DatiGenerali.DatiCassaPrevidenziale = Nothing
        calcoloImporto(tmp)
        If _save Then
            salva(f)
        End If
    End Sub
    Public Sub salva(_f As FatturaElettronica.Ordinaria.FatturaOrdinaria)
        ' Replaces the invoice's list with a fresh copy of the grid rows.
        f.FatturaElettronicaBody(0).DatiGenerali.DatiGeneraliDocumento.DatiCassaPrevidenziale = cassaprevlist.ToList
        RaiseEvent changed()
    End Sub

    Private Sub btnRem_Click(sender As Object, e As EventArgs) Handles btnRem.Click
        If Not IsNothing(dgvDatiCassa.CurrentCell) Then
            ' Row positions are zero-based and settings slots are one-based, so the first grid row
            ' uses slot 1; rows past the third have no slot.
            Dim curIndex As Short = dgvDatiCassa.CurrentCell.RowIndex + 1
            If curIndex <= 3 Then
                My.Settings("faCPtipo" & curIndex) = Nothing
                My.Settings("faCPaliquota" & curIndex) = Nothing
                My.Settings("faCPiva" & curIndex) = Nothing
                My.Settings("faCPnatura" & curIndex) = Nothing
                My.Settings("faCPritenuta" & curIndex) = Nothing
                My.Settings.Save()
            End If
            cassaprevlist.Remove(cassaprevlist.Item(dgvDatiCassa.CurrentCell.RowIndex))
            salva(f)
            RaiseEvent changed()
        End If
    End Sub
    Private Sub partConvenzione_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        dgvDatiCassa.DataSource = cassaprevlist
    End Sub
    ''' <summary>
    ''' Sums PrezzoTotale over the invoice lines whose NumeroLinea is in the host form's list. Then
    ''' each row, plus the optional extra element at the end, gets that sum as its base and a
    ''' contribution of base/100*AlCassa, rounded to cents away from zero.
    ''' </summary>
    Public Function calcoloImporto(Optional ByRef elem As FatturaElettronica.Ordinaria.FatturaElettronicaBody.DatiGenerali.DatiCassaPrevidenziale = Nothing)
        Dim imponibile As Decimal = 0
        If f.FatturaElettronicaBody.Count > 0 Then
            For Each DatiBeniServizi As FatturaElettronica.Ordinaria.FatturaElettronicaBody.DatiBeniServizi.DettaglioLinee In f.FatturaElettronicaBody(0).DatiBeniServizi.DettaglioLinee
                ' The host form is reached three Parent levels up, so this control must sit at
                ' exactly that depth inside frmFatturaOrdinaria.
                For Each d As Short In CType(Me.Parent.Parent.Parent, frmFatturaOrdinaria).DettagliLineeSoggetteACassa
                    If d = DatiBeniServizi.NumeroLinea Then
                        imponibile = imponibile + DatiBeniServizi.PrezzoTotale
                    End If
                Next
            Next
        End If
        _imponibile = imponibile

        Dim list As List(Of FatturaElettronica.Ordinaria.FatturaElettronicaBody.DatiGenerali.DatiCassaPrevidenziale) = cassaprevlist.ToList
        If Not IsNothing(elem) Then
            list.Add(elem)
        End If
        Dim i As Short = 0
        For Each e In list
            e.ImponibileCassa = _imponibile
            If i > 0 Then
                ' For the row at position i+1, this setting adds the previous row's contribution
                ' to its base. Example: base 150 with rates 4 and 22 gives 6.00, then 156 and
                ' 34.32.
                If My.Settings("faCPsommaprec" & i + 1) Then
                    e.ImponibileCassa += cassaprevlist.ToList.Item(i - 1).ImportoContributoCassa
                End If
            End If
            e.ImportoContributoCassa = Math.Round(e.ImponibileCassa / 100 * e.AlCassa, 2, MidpointRounding.AwayFromZero)
            i += 1
        Next
    End Function
    Private Sub btnadd_Click_1(sender As Object, e As EventArgs) Handles btnadd.Click
        Dim frm As New frmCassaPrevidenziale
        Dim n As New FatturaElettronica.Ordinaria.FatturaElettronicaBody.DatiGenerali.DatiCassaPrevidenziale
        ' The dialog starts from the current base, and the row is appended only if the dialog
        ' returns OK.
        n.ImponibileCassa = _imponibile
        frm.parent = Me
        frm.curIndex = dgvDatiCassa.Rows.Count + 1
        frm._new = True
        frm.carica = n
        If frm.ShowDialog() = DialogResult.OK Then
            cassaprevlist.Add(n)
            salva(f)
            If My.Settings.faCassaPrev Then
                ' With the setting on, the new row's values are stored in the slot matching its
                ' position, from 1 to 3, so carica can seed them on the next new invoice.
                If cassaprevlist.Count > 0 And cassaprevlist.Count <= 3 Then
                    Dim curIndex As Short = cassaprevlist.Count
                    My.Settings("faCPtipo" & curIndex) = n.TipoCassa
                    My.Settings("faCPaliquota" & curIndex) = n.AlCassa
                    My.Settings("faCPiva" & curIndex) = n.AliquotaIVA
                    My.Settings("faCPnatura" & curIndex) = n.Natura
                    My.Settings("faCPritenuta" & curIndex) = n.Ritenuta
                    My.Settings.Save()
                End If
            End If
        End If
        frm.Dispose()
    End Sub

    Private Sub dgvDatiCassa_CellMouseDoubleClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles dgvDatiCassa.CellMouseDoubleClick
        ' RowIndex -1 is the header row.
        If e.RowIndex > -1 Then
            If f.FatturaElettronicaBody.Count > 0 Then
                Dim frm As New frmCassaPrevidenziale
                frm.parent = Me
                frm.curIndex = e.RowIndex + 1
                frm._new = False
                ' The dialog gets the existing row object itself; no salva runs here, and only
                ' changed is raised on OK.
                frm.carica = cassaprevlist.Item(e.RowIndex)
                If frm.ShowDialog() = DialogResult.OK Then
                    RaiseEvent changed()
                End If
                frm.Dispose()
            End If
        End If
    End Sub

    Private Sub dgvDatiCassa_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvDatiCassa.CellContentClick
    End Sub

    Private Sub partCassaPrevidenziale_Resize(sender As Object, e As EventArgs) Handles MyBase.Resize
    End Sub
End Class
