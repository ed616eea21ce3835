' Manages the withholding entries (DatiRitenuta) of the first body of an electronic invoice
' through a grid bound to a BindingList. carica binds the grid and fills the list from the
' invoice. For a new invoice it also adds up to four default entries from settings. salva copies
' the list back into the invoice, recalculates the amounts and raises changed. calcoloImporto
' derives the taxable base and each entry's amount, matching settings slots to entries by
' position, and Text comparison makes the "SI" checks case-insensitive.
Option Compare Text
Imports FatturaElettronica.Ordinaria
Imports FatturaElettronica.Ordinaria.FatturaElettronicaBody
Imports FatturaElettronica.Ordinaria.FatturaElettronicaBody.DatiGenerali
Imports FatturaElettronica.Ordinaria.FatturaElettronicaBody.DatiBeniServizi
Public Class partRitenutas
    ''' <summary>
    ''' True once carica has bound the grid and taken the invoice; while it is True, later carica
    ''' calls only recalculate and keep the earlier invoice.
    ''' </summary>
    Dim _set As Boolean = False
    Public Event changed()
    Public ritenutelist As BindingList(Of DatiRitenuta)
    Dim f As FatturaOrdinaria
    Dim _imponibile As Decimal
    Public frmfatt As frmFatturaOrdinaria
    ''' <summary>
    ''' Clears the invoice's entries but keeps ritenutelist, so the next carica finds the list
    ''' already set, rebinds it and writes it back through salva, restoring the entries.
    ''' </summary>
    Sub disable()
        If Not IsNothing(f) Then
            _set = False
            Me.Enabled = False
            f.FatturaElettronicaBody(0).DatiGenerali.DatiGeneraliDocumento.DatiRitenuta.Clear()
            RaiseEvent changed()
        End If
    End Sub
    Sub carica(ByVal _f As FatturaOrdinaria, ByVal bs As BindingSource, ByVal _nuova As Boolean, ByVal frm As frmFatturaOrdinaria)
        frmfatt = frm
        Dim ricaricato As Boolean = False
        Me.Enabled = True
        If Not _set Then
            f = _f
            dgvDatiCassa.Columns.Clear()
            dgvDatiCassa.AutoGenerateColumns = False
            datagridviewaddcolumn(dgvDatiCassa, "Tipo", "TipoRitenuta", "")
            datagridviewaddcolumn(dgvDatiCassa, "Causale", "CausalePagamento", "")
            datagridviewaddcolumn(dgvDatiCassa, "Aliquota", "AliquotaRitenuta", "0.#\%")
            datagridviewaddcolumn(dgvDatiCassa, "Contributo", "ImportoRitenuta", "C2")
            ' A list that survives from an earlier load (for example after disable) marks this as
            ' a reload, which skips the defaults below.
            If IsNothing(ritenutelist) Then
                ritenutelist = New BindingList(Of DatiRitenuta)(f.FatturaElettronicaBody(0).DatiGenerali.DatiGeneraliDocumento.DatiRitenuta.ToList)
            Else
                ricaricato = True
            End If
            dgvDatiCassa.DataSource = ritenutelist
            _set = True
            If _nuova And Not ricaricato Then
                If My.Settings.faRitenuta Then
                    ' Settings slots use the suffixes "", "1", "2" and "3"; a slot becomes an
                    ' entry only when its Tipo setting is non-empty.
                    For i As Int16 = 0 To 3
                        Dim idx As String = ""
                        If i > 0 Then idx = i
                        If Not IsNothing(My.Settings("faRitenutaTipo" & idx)) AndAlso My.Settings("faRitenutaTipo" & idx) <> "" Then
                            Dim ritenuta As New DatiRitenuta
                            ritenuta.AliquotaRitenuta = My.Settings("faRitenutaAliquota" & idx)
                            ritenuta.CausalePagamento = My.Settings("faRitenutaCausalePagamento" & idx)
                            ritenuta.TipoRitenuta = My.Settings("faRitenutaTipo" & idx)
                            ritenutelist.Add(ritenuta)
                        End If
                    Next
                    salva(f)
                End If

            End If
        End If

        ' Runs on every call, including when _set was already True and nothing was rebound.
        calcoloImporto()

        If ricaricato Then salva(f)
    End Sub
    ''' <summary>
    ''' The base is the sum of PrezzoTotale for lines flagged Ritenuta "SI" plus the cassa
    ''' contributions flagged "SI"; nothing is computed when the invoice has no body.
    ''' </summary>
    Private Sub calcoloImporto()
        Dim imponibile As Decimal = 0
        If f.FatturaElettronicaBody.Count > 0 Then
            For Each r As DettaglioLinee In f.FatturaElettronicaBody(0).DatiBeniServizi.DettaglioLinee
                If Not IsNothing(r.Ritenuta) AndAlso r.Ritenuta = "SI" Then
                    imponibile += r.PrezzoTotale
                End If
            Next

            'se sono presenti dei contributi cassa li sommo
            If Not IsNothing(f.FatturaElettronicaBody(0).DatiGenerali.DatiGeneraliDocumento.DatiCassaPrevidenziale) Then
                For Each cassa As DatiCassaPrevidenziale In f.FatturaElettronicaBody(0).DatiGenerali.DatiGeneraliDocumento.DatiCassaPrevidenziale
                    If Not IsNothing(cassa.Ritenuta) AndAlso cassa.Ritenuta = "SI" Then
                        imponibile += cassa.ImportoContributoCassa
                    End If
                Next
            End If
            _imponibile = imponibile

            lblImp.Text = "€ " & Format(imponibile, "#,##0.00")
            'imposto gli importi delle ritenute
            If Not IsNothing(f.FatturaElettronicaBody(0).DatiGenerali.DatiGeneraliDocumento.DatiRitenuta) Then
                Dim perc As Decimal = 0
                Dim i As Int16 = 0
                For Each rit As DatiRitenuta In f.FatturaElettronicaBody(0).DatiGenerali.DatiGeneraliDocumento.DatiRitenuta
                    ' An entry without an aliquota reuses the previous entry's rate, or 0 for the
                    ' first entry.
                    If Not IsNothing(rit.AliquotaRitenuta) Then perc = rit.AliquotaRitenuta
                    Dim idx As String = ""
                    If i > 0 Then idx = i
                    ' Takes the slot's percentage of the base, then applies the rate. For example,
                    ' base 1000, slot 100 and rate 20 give 1000/100*100 = 1000, then 1000/100*20 =
                    ' 200.00. Entry i reads the setting with suffix i, and the first entry reads
                    ' the one with no suffix.
                    Dim imp As Decimal = (imponibile / 100 * My.Settings("faRitenutaPercImponibile" & idx)) / 100 * perc
                    rit.ImportoRitenuta = Math.Round(imp, 2, MidpointRounding.AwayFromZero)
                    i += 1
                Next
            End If
        End If
    End Sub
    Sub salva(ByVal _f As FatturaOrdinaria)
        ' Replaces the invoice's entries with a new list of the current items, so additions and
        ' removals in the grid reach the invoice only here.
        f.FatturaElettronicaBody(0).DatiGenerali.DatiGeneraliDocumento.DatiRitenuta = ritenutelist.ToList

        calcoloImporto()
        RaiseEvent changed()
    End Sub
    Private Sub btnadd_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnadd.Click
        Dim f As New frmRitenuta
        Dim ritenuta As New DatiRitenuta
        f.parent = Me
        ' curIndex is the position the new entry will take at the end of the list.
        If dgvDatiCassa.Rows.Count > 0 Then f.curIndex = dgvDatiCassa.Rows.Count
        f._new = True
        f.carica = ritenuta
        If f.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' Only an accepted dialog adds the entry; on cancel it is discarded.
            ritenutelist.Add(ritenuta)
            salva(Me.f)
        End If
        f.Dispose()
    End Sub

    Private Sub btnRem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnRem.Click
        If Not IsNothing(dgvDatiCassa.CurrentCell) Then
            ' The cleared default slot is the one of the selected row.
            Dim i As Int16 = dgvDatiCassa.CurrentCell.RowIndex
            Dim idx As String = ""
            If i > 0 Then idx = i

            ' Because slots follow row numbers, removing the second row clears the slot with
            ' suffix "1", so later new invoices no longer get that default.
            My.Settings("faRitenutaAliquota" & idx) = Nothing
            My.Settings("faRitenutaCausalePagamento" & idx) = Nothing
            My.Settings("faRitenutaTipo" & idx) = Nothing
            My.Settings.Save()

            ' Grid rows follow the bound list's order, so the row index is also the list index.
            ritenutelist.Remove(ritenutelist(dgvDatiCassa.CurrentCell.RowIndex))
            salva(f)
            RaiseEvent changed()
        End If
    End Sub
    Private Sub dgvDatiCassa_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvDatiCassa.CellContentClick

    End Sub

    Private Sub dgvDatiCassa_CellMouseDoubleClick(ByVal sender As Object, ByVal e As DataGridViewCellMouseEventArgs) Handles dgvDatiCassa.CellMouseDoubleClick
        If e.RowIndex > -1 AndAlso f.FatturaElettronicaBody.Count > 0 Then
            ' The dialog receives the list item itself; on OK only changed is raised, with no
            ' salva or recalculation here.
            Dim f As New frmRitenuta With {.parent = Me, .curIndex = e.RowIndex, ._new = False, .carica = ritenutelist(e.RowIndex)}
            If f.ShowDialog = Windows.Forms.DialogResult.OK Then RaiseEvent changed()
            f.Dispose()
        End If
    End Sub
End Class
