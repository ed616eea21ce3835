' Edits the discount and surcharge entries of the first invoice body through a grid bound to a
' local list. carica must run first, because it stores the invoice and parent form that the other
' members use. After every add, edit or removal, the whole list is copied back into the invoice
' and changed is raised. disable empties the invoice's entries but keeps the local list, so a
' later carica writes the old entries back.
Imports FatturaElettronica.Common
Imports System.ComponentModel
Imports FatturaElettronica.Ordinaria

Public Class partSconto
    Public Event changed()
    ''' <summary>
    ''' Becomes True once the grid columns and data source are set up; disable resets it so the next
    ''' carica sets them up again.
    ''' </summary>
    Dim _set As Boolean = False
    ''' <summary>
    ''' Survives disable, which is why a second setup reuses it instead of rereading the invoice.
    ''' </summary>
    Public scontilist As BindingList(Of ScontoMaggiorazione)
    Dim f As FatturaOrdinaria
    Dim _imponibile As Decimal
    Public frmfatt As frmFatturaOrdinaria

    Public Sub disable()
        If Not IsNothing(f) Then
            _set = False
            Me.Enabled = False
            f.FatturaElettronicaBody(0).DatiGenerali.DatiGeneraliDocumento.ScontoMaggiorazione.Clear()
            RaiseEvent changed()
        End If
    End Sub
    ''' <summary>
    ''' The checkbox is synced on every call, but the grid is rebuilt only when _set is False. For
    ''' example, carica followed by disable and then carica again finds scontilist already filled,
    ''' so it sets aggiorna and restores those entries into the invoice.
    ''' </summary>
    Public Sub carica(ByVal _f As FatturaOrdinaria, bs As BindingSource, _nuova As Boolean, frm As frmFatturaOrdinaria)
        frmfatt = frm
        chkApplicaSconto.Checked = frmfatt.applicaScontoMaggiorazioneAImponibile
        Dim aggiorna As Boolean = False
        Me.Enabled = True
        If Not _set Then
            f = _f
            dgvDatiSconti.Columns.Clear()
            dgvDatiSconti.AutoGenerateColumns = False
            clsmain.datagridviewaddcolumn(dgvDatiSconti, "Tipo", "Tipo", "")
            clsmain.datagridviewaddcolumn(dgvDatiSconti, "Percentuale", "Percentuale", "0.#\%")
            clsmain.datagridviewaddcolumn(dgvDatiSconti, "Importo", "Importo", "C2")
            If IsNothing(scontilist) Then
                scontilist = New BindingList(Of ScontoMaggiorazione)(f.FatturaElettronicaBody(0).DatiGenerali.DatiGeneraliDocumento.ScontoMaggiorazione.ToList)
            Else
                aggiorna = True
            End If

            dgvDatiSconti.DataSource = scontilist
            _set = True
        End If

        ' Runs only after a re-setup with an existing list; on the first load the list already
        ' matches the invoice.
        If aggiorna Then
            salva(f)
        End If
    End Sub
    ''' <summary>
    ''' The parameter is not used; the list is written to the invoice stored by carica.
    ''' </summary>
    Public Sub salva(ByVal _f As FatturaOrdinaria)
        f.FatturaElettronicaBody(0).DatiGenerali.DatiGeneraliDocumento.ScontoMaggiorazione = scontilist.ToList
        RaiseEvent changed()
    End Sub

    ''' <summary>
    ''' The choice goes to the invoice form, which then applies the discounts to each VAT rate's
    ''' taxable amount instead of to the net to pay.
    ''' </summary>
    Private Sub chkApplicaSconto_CheckedChanged(sender As Object, e As EventArgs) Handles chkApplicaSconto.CheckedChanged
        If Not IsNothing(frmfatt) Then
            frmfatt.applicaScontoMaggiorazioneAImponibile = chkApplicaSconto.Checked
            RaiseEvent changed()
        End If
    End Sub

    Private Sub btnadd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnadd.Click
        Dim fed As New frmScontiMaggiorazioni
        fed._frmpadre = Me
        ' The invoice is updated only when the dialog closes with OK; the dialog reaches this
        ' control through _frmpadre.
        If fed.ShowDialog = DialogResult.OK Then
            f.FatturaElettronicaBody(0).DatiGenerali.DatiGeneraliDocumento.ScontoMaggiorazione = scontilist.ToList
            RaiseEvent changed()
        End If
        fed.Dispose()

    End Sub

    Private Sub btnRem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRem.Click
        If Not IsNothing(dgvDatiSconti.CurrentCell) Then
            ' The grid is bound to scontilist, so the current row index is also the list index.
            scontilist.Remove(scontilist(dgvDatiSconti.CurrentCell.RowIndex))
            f.FatturaElettronicaBody(0).DatiGenerali.DatiGeneraliDocumento.ScontoMaggiorazione = scontilist.ToList
            RaiseEvent changed()
        End If
    End Sub

    Private Sub dgvDatiSconti_CellMouseDoubleClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles dgvDatiSconti.CellMouseDoubleClick
        ' A RowIndex of -1 is the header row, which has no entry to edit.
        If e.RowIndex > -1 Then
            If f.FatturaElettronicaBody.Count > 0 Then
                Dim fed As New frmScontiMaggiorazioni
                fed._frmpadre = Me
                ' The dialog gets the selected entry and its index, narrowed to Short.
                fed.carica(scontilist(e.RowIndex), CShort(e.RowIndex))
                If fed.ShowDialog = DialogResult.OK Then
                    f.FatturaElettronicaBody(0).DatiGenerali.DatiGeneraliDocumento.ScontoMaggiorazione = scontilist.ToList
                    RaiseEvent changed()
                End If
                fed.Dispose()
            End If
        End If
    End Sub

End Class
