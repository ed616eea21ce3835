' Edits the linked-invoice entries of the invoice's first body in a grid. carica binds a
' BindingList copied from the invoice, the add and remove buttons change that list, and salva
' writes it back. carica must run before salva, remove or disable, because they all go through the
' stored invoice.
Imports System.ComponentModel
Imports FatturaElettronica

Public Class partDatiFattureCollegate
    Dim _set As Boolean = False
    Public datiList As New BindingList(Of Ordinaria.FatturaElettronicaBody.DatiGenerali.DatiFattureCollegate)

    Private f As FatturaElettronica.Ordinaria.FatturaOrdinaria
    Public frmfatt As frmFatturaOrdinaria

    Public Sub disable()
        If IsNothing(f) = False Then
            f.FatturaElettronicaBody(0).DatiGenerali.DatiFattureCollegate.Clear()
            Me.Enabled = False
        End If
    End Sub

    Public Sub carica(_f As FatturaElettronica.Ordinaria.FatturaOrdinaria, bs As BindingSource, _nuova As Boolean, frm As frmFatturaOrdinaria)
        frmfatt = frm

        Me.Enabled = True

        f = _f
        ' Only the first call builds and binds the list. Later calls keep the rows already shown
        ' and do not reload them from the new invoice.
        If _set = False Then
            datiList = New BindingList(Of Ordinaria.FatturaElettronicaBody.DatiGenerali.DatiFattureCollegate)(f.FatturaElettronicaBody(0).DatiGenerali.DatiFattureCollegate.ToList)
            datagrid.DataSource = datiList
            _set = True
        End If

    End Sub

    Public Sub salva(_f As FatturaElettronica.Ordinaria.FatturaOrdinaria)
        ' Replaces the invoice collection with a new List of the current rows.
        f.FatturaElettronicaBody(0).DatiGenerali.DatiFattureCollegate = datiList.ToList
    End Sub
    Private Sub btnRemConvenzioni_Click(sender As Object, e As EventArgs) Handles btnRemConvenzioni.Click

        If IsNothing(datagrid.CurrentCell) = False Then
            ' The row index matches the list position because the grid is bound straight to this
            ' list. The change is written back to the invoice at once.
            datiList.Remove(datiList(datagrid.CurrentCell.RowIndex))
            f.FatturaElettronicaBody(0).DatiGenerali.DatiFattureCollegate = datiList.ToList
        End If
    End Sub

    Private Sub partConvenzione_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' With the columns cleared and autogeneration off, only the six columns added below
        ' appear.
        datagrid.Columns.Clear()
        datagrid.AutoGenerateColumns = False

        clsmain.datagridviewaddcolumn(datagrid, "Numero Documento", "IdDocumento", "")
        clsmain.datagridviewaddcolumn(datagrid, "Data", "Data", "dd/MM/yyyy")
        clsmain.datagridviewaddcolumn(datagrid, "Codice CIG", "CodiceCIG", "")
        clsmain.datagridviewaddcolumn(datagrid, "Codice CUP", "CodiceCUP", "")
        clsmain.datagridviewaddcolumn(datagrid, "Codice Commessa", "CodiceCommessaConvenzione", "")
        clsmain.datagridviewaddcolumn(datagrid, "N° Linea", "numItem", "")

        datagrid.DataSource = datiList

        datagrid.Refresh()
    End Sub

    Private Sub btnaddconvenzione_Click_1(sender As Object, e As EventArgs) Handles btnaddconvenzione.Click

        Dim frm As New frmDatoFattureCollegate
        Dim d As New Ordinaria.FatturaElettronicaBody.DatiGenerali.DatiFattureCollegate()
        frm.carica = d
        ' The item joins the grid only on OK. The invoice picks it up at the next salva or
        ' removal.
        If frm.ShowDialog() = DialogResult.OK Then
            datiList.Add(d)
        End If
        frm.Dispose()
    End Sub

    Private Sub partDatiOrdineAcquisto_Resize(sender As Object, e As EventArgs) Handles Me.Resize


    End Sub
End Class
