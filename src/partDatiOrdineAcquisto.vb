' Edits the purchase-order entries of the invoice's first body. It follows a load, edit,
' write-back cycle: carica copies the invoice entries into a BindingList shown by the grid, the
' buttons add or remove rows in that list, and salva copies the list back. The stored invoice is
' set only by carica, so carica has to be called before any other member that touches it.
Imports System.ComponentModel
Imports FatturaElettronica

Public Class partDatiOrdineAcquisto

    Dim _set As Boolean = False
    ''' <summary>
    ''' Bound to the grid. It is empty until the first carica replaces it with a copy of the invoice
    ''' entries.
    ''' </summary>
    Public datiOrdineAcquistolist As New BindingList(Of Ordinaria.FatturaElettronicaBody.DatiGenerali.DatiOrdineAcquisto)

    Private f As FatturaElettronica.Ordinaria.FatturaOrdinaria
    Public frmfatt As frmFatturaOrdinaria

    ''' <summary>
    ''' Does nothing before carica. Afterwards it empties the invoice collection, while the bound
    ''' list keeps its rows.
    ''' </summary>
    Public Sub disable()
        If IsNothing(f) = False Then
            f.FatturaElettronicaBody(0).DatiGenerali.DatiOrdineAcquisto.Clear()
            Me.Enabled = False
        End If
    End Sub

    Public Sub carica(_f As FatturaElettronica.Ordinaria.FatturaOrdinaria, bs As BindingSource, _nuova As Boolean, frm As frmFatturaOrdinaria)
        frmfatt = frm

        Me.Enabled = True

        f = _f
        ' The flag stops the list from being rebuilt, so the rows edited so far survive repeated
        ' calls.
        If _set = False Then
            datiOrdineAcquistolist = New BindingList(Of Ordinaria.FatturaElettronicaBody.DatiGenerali.DatiOrdineAcquisto)(f.FatturaElettronicaBody(0).DatiGenerali.DatiOrdineAcquisto.ToList)
            datagridOrdiniAcquisto.DataSource = datiOrdineAcquistolist
            _set = True
        End If

    End Sub

    Public Sub salva(_f As FatturaElettronica.Ordinaria.FatturaOrdinaria)
        ' Overwrites the invoice collection with a fresh List built from the grid rows.
        f.FatturaElettronicaBody(0).DatiGenerali.DatiOrdineAcquisto = datiOrdineAcquistolist.ToList
    End Sub
    Private Sub btnRemConvenzioni_Click(sender As Object, e As EventArgs) Handles btnRemConvenzioni.Click

        If IsNothing(datagridOrdiniAcquisto.CurrentCell) = False Then
            ' The current row index selects the same item in the bound list. The removal is pushed
            ' into the invoice immediately.
            datiOrdineAcquistolist.Remove(datiOrdineAcquistolist(datagridOrdiniAcquisto.CurrentCell.RowIndex))
            f.FatturaElettronicaBody(0).DatiGenerali.DatiOrdineAcquisto = datiOrdineAcquistolist.ToList
        End If
    End Sub

    Private Sub partConvenzione_Load(sender As Object, e As EventArgs) Handles Me.Load
        datagridOrdiniAcquisto.Columns.Clear()
        datagridOrdiniAcquisto.AutoGenerateColumns = False

        clsmain.datagridviewaddcolumn(datagridOrdiniAcquisto, "Numero Documento", "IdDocumento", "")
        clsmain.datagridviewaddcolumn(datagridOrdiniAcquisto, "Data", "Data", "dd/MM/yyyy")
        clsmain.datagridviewaddcolumn(datagridOrdiniAcquisto, "Codice CIG", "CodiceCIG", "")
        clsmain.datagridviewaddcolumn(datagridOrdiniAcquisto, "Codice CUP", "CodiceCUP", "")
        clsmain.datagridviewaddcolumn(datagridOrdiniAcquisto, "Codice Commessa", "CodiceCommessaConvenzione", "")
        clsmain.datagridviewaddcolumn(datagridOrdiniAcquisto, "N° Linea", "numItem", "")

        datagridOrdiniAcquisto.DataSource = datiOrdineAcquistolist

        datagridOrdiniAcquisto.Refresh()
    End Sub

    Private Sub btnaddconvenzione_Click_1(sender As Object, e As EventArgs) Handles btnaddconvenzione.Click

        Dim frm As New frmDatoOrdineAcquisto
        Dim d As New Ordinaria.FatturaElettronicaBody.DatiGenerali.DatiOrdineAcquisto()
        ' The dialog edits the new object directly, so on OK the filled-in instance is what gets
        ' added.
        frm.carica = d
        If frm.ShowDialog() = DialogResult.OK Then
            datiOrdineAcquistolist.Add(d)
        End If
        ' ShowDialog does not dispose the form, so it is released here.
        frm.Dispose()
    End Sub

    Private Sub partDatiOrdineAcquisto_Resize(sender As Object, e As EventArgs) Handles Me.Resize


    End Sub
End Class
