''' <summary>
''' Edits the DatiConvenzione entries of the invoice's first body through a BindingList bound to
''' datagridConvenzioni. Load sets up six fixed columns with auto-generation off. carica, only on
''' its first call, copies the document's entries into a new binding list. The add button appends an
''' entry only when its dialog returns OK. The remove button and salva copy the list back into the
''' document, and disable clears the document's entries and turns the control off.
''' </summary>
Public Class partConvenzione
    Dim _set As Boolean = False
    Public daticonvenzionelist As New System.ComponentModel.BindingList(Of FatturaElettronica.Ordinaria.FatturaElettronicaBody.DatiGenerali.DatiConvenzione)

    Dim f As FatturaElettronica.Ordinaria.FatturaOrdinaria


    Public frmfatt As frmFatturaOrdinaria

    Public Sub disable()
        If IsNothing(f) = False Then
            'remove loaded Convenzioni
            f.FatturaElettronicaBody(0).DatiGenerali.DatiConvenzione.Clear()
            ' If carica never ran, nothing is cleared or disabled.
            Me.Enabled = False
        End If
    End Sub

    Public Sub carica(_f As FatturaElettronica.Ordinaria.FatturaOrdinaria, bs As BindingSource, _nuova As Boolean, frm As frmFatturaOrdinaria)
        frmfatt = frm
        Enabled = True
        f = _f

        If _set = False Then
            ' The binding list is a copy, so adding or removing rows does not change the document
            ' until salva or the remove button writes it back.
            daticonvenzionelist = New System.ComponentModel.BindingList(Of FatturaElettronica.Ordinaria.FatturaElettronicaBody.DatiGenerali.DatiConvenzione)(f.FatturaElettronicaBody(0).DatiGenerali.DatiConvenzione.ToList)
            datagridConvenzioni.DataSource = daticonvenzionelist
            ' Later calls keep this first binding and only update f and frmfatt.
            _set = True
        End If
    End Sub

    Public Sub salva(_f As FatturaElettronica.Ordinaria.FatturaOrdinaria)
        f.FatturaElettronicaBody(0).DatiGenerali.DatiConvenzione = daticonvenzionelist.ToList
    End Sub

    Private Sub btnRemConvenzioni_Click(sender As Object, e As EventArgs) Handles btnRemConvenzioni.Click
        If IsNothing(datagridConvenzioni.CurrentCell) = False Then
            ' The grid is bound to this list in order, so the row index is the list position.
            daticonvenzionelist.Remove(daticonvenzionelist(datagridConvenzioni.CurrentCell.RowIndex))
            f.FatturaElettronicaBody(0).DatiGenerali.DatiConvenzione = daticonvenzionelist.ToList
        End If
    End Sub

    Private Sub partConvenzione_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Load binds whatever list the field holds at that moment, and carica rebinds when it
        ' replaces the list.
        datagridConvenzioni.Columns.Clear()  'Ensure no columns are present.

        datagridConvenzioni.AutoGenerateColumns = False  'Stops auto generation of the DataGridView.

        'Add the columns in your created order.
        clsmain.datagridviewaddcolumn(datagridConvenzioni, "Numero Documento", "IdDocumento", "")
        clsmain.datagridviewaddcolumn(datagridConvenzioni, "Data", "Data", "dd/MM/yyyy")
        clsmain.datagridviewaddcolumn(datagridConvenzioni, "Codice CIG", "CodiceCIG", "")
        clsmain.datagridviewaddcolumn(datagridConvenzioni, "Codice CUP", "CodiceCUP", "")
        clsmain.datagridviewaddcolumn(datagridConvenzioni, "Codice Commessa", "CodiceCommessaConvenzione", "")
        clsmain.datagridviewaddcolumn(datagridConvenzioni, "N° Linea", "numItem", "")

        datagridConvenzioni.DataSource = daticonvenzionelist
        datagridConvenzioni.Refresh()
    End Sub

    Private Sub btnaddconvenzione_Click_1(sender As Object, e As EventArgs) Handles btnaddconvenzione.Click
        Dim frm As New frmDatoConvenzione
        Dim c As New FatturaElettronica.Ordinaria.FatturaElettronicaBody.DatiGenerali.DatiConvenzione
        ' The dialog fills c in place, and Cancel discards it because only an OK result appends
        ' it.
        frm.carica = c

        If frm.ShowDialog = DialogResult.OK Then
            daticonvenzionelist.Add(c)
        End If
        ' ShowDialog does not dispose the form, so it is released here.
        frm.Dispose()
    End Sub

    Private Sub partConvenzione_Resize(sender As Object, e As EventArgs) Handles Me.Resize

    End Sub
End Class
