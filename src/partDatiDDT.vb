' Links each line of the first invoice body to a transport document number and date, edited in two
' grid cells beside read-only line details. carica must run first: it stores the invoice in f,
' builds the columns and fills the two cells from the existing DatiDDT entries. Afterwards, the
' CellValueChanged handler writes each cell change back to DatiDDT, and the two menu handlers also
' go through it to copy one row's pair up or down. The edit flag, shared by all of them, keeps
' cell writes made in code from being saved.
Option Compare Text
Imports FatturaElettronica.Ordinaria
Imports FatturaElettronica.Ordinaria.FatturaElettronicaBody.DatiGenerali

Public Class partDatiDDT
    Dim f As FatturaOrdinaria
    Public frmfatt As frmFatturaOrdinaria
    ''' <summary>
    ''' While False, the CellValueChanged handler ignores cell changes.
    ''' </summary>
    Dim edit As Boolean = True
    ''' <summary>
    ''' Before carica there is no invoice and nothing happens; afterwards the control greys out and
    ''' every DDT entry is dropped.
    ''' </summary>
    Sub disable()
        If Not IsNothing(f) Then
            Me.Enabled = False
            f.FatturaElettronicaBody(0).DatiGenerali.DatiDDT = Nothing
        End If
    End Sub
    Public Sub carica(_f As FatturaOrdinaria, bs As BindingSource, _nuova As Boolean, frm As frmFatturaOrdinaria)
        f = _f
        dgvDatiDDT.Columns.Clear()
        dgvDatiDDT.AutoGenerateColumns = False
        Dim desc = clsmain.datagridviewaddcolumn(dgvDatiDDT, "Descrizione", "Descrizione", "")
        desc.ReadOnly = True
        desc.DefaultCellStyle.BackColor = Color.Gainsboro
        Dim UM = clsmain.datagridviewaddcolumn(dgvDatiDDT, "u.m.", "UnitaMisura", "")
        UM.ReadOnly = True
        UM.DefaultCellStyle.BackColor = Color.Gainsboro
        Dim QTA = clsmain.datagridviewaddcolumn(dgvDatiDDT, "Quantita", "Quantita", "")
        QTA.ReadOnly = True
        QTA.DefaultCellStyle.BackColor = Color.Gainsboro
        ' The escaped percent sign prints literally instead of scaling, so 22 shows as 22%.
        Dim IVA = clsmain.datagridviewaddcolumn(dgvDatiDDT, "IVA", "AliquotaIVA", "0.#\%")
        IVA.ReadOnly = True
        IVA.DefaultCellStyle.BackColor = Color.Gainsboro
        Dim PRZ = clsmain.datagridviewaddcolumn(dgvDatiDDT, "Prezzo", "PrezzoTotale", "c")
        PRZ.ReadOnly = True
        PRZ.DefaultCellStyle.BackColor = Color.Gainsboro
        ' The loop and handlers below reach these two columns as cells 5 and 6.
        Dim ndoc = clsmain.datagridviewaddcolumn(dgvDatiDDT, "Numero DDT", "", "")
        Dim ddoc = clsmain.datagridviewaddcolumn(dgvDatiDDT, "Data DDT", "", "dd/MM/yyyy")
        dgvDatiDDT.DataSource = _f.FatturaElettronicaBody(0).DatiBeniServizi.DettaglioLinee
        dgvDatiDDT.Refresh()
        edit = False
        ' Line numbers are 1-based, hence x + 1. An entry without any line numbers covers every
        ' row, and the last matching entry wins: with A empty and B holding {2, 3}, row 0 shows A,
        ' and rows 1 and 2 show B.
        For x As Short = 0 To _f.FatturaElettronicaBody(0).DatiBeniServizi.DettaglioLinee.Count - 1
            If Not IsNothing(_f.FatturaElettronicaBody(0).DatiGenerali.DatiDDT) Then
                For y As Short = 0 To _f.FatturaElettronicaBody(0).DatiGenerali.DatiDDT.Count - 1
                    If _f.FatturaElettronicaBody(0).DatiGenerali.DatiDDT(y).RiferimentoNumeroLinea.Count > 0 Then
                        If _f.FatturaElettronicaBody(0).DatiGenerali.DatiDDT(y).RiferimentoNumeroLinea.Contains(x + 1) Then
                            dgvDatiDDT.Rows(x).Cells(5).Value = _f.FatturaElettronicaBody(0).DatiGenerali.DatiDDT(y).NumeroDDT
                            dgvDatiDDT.Rows(x).Cells(6).Value = _f.FatturaElettronicaBody(0).DatiGenerali.DatiDDT(y).DataDDT
                        End If
                    Else
                        dgvDatiDDT.Rows(x).Cells(5).Value = _f.FatturaElettronicaBody(0).DatiGenerali.DatiDDT(y).NumeroDDT
                        dgvDatiDDT.Rows(x).Cells(6).Value = _f.FatturaElettronicaBody(0).DatiGenerali.DatiDDT(y).DataDDT
                    End If
                Next
            End If
        Next
        Me.Enabled = True
        edit = True
    End Sub
    Private Sub dgvDatiDDT_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles dgvDatiDDT.CellValueChanged
        If edit Then
            Dim edited As Boolean = False
            If IsNothing(f.FatturaElettronicaBody(0).DatiGenerali.DatiDDT) Then f.FatturaElettronicaBody(0).DatiGenerali.DatiDDT = New List(Of FatturaElettronicaBody.DatiGenerali.DatiDDT)
            ' Runs backwards since entries are removed inside the loop. An entry with no line
            ' numbers is claimed by the edited row, so it stops covering the others.
            For y As Short = f.FatturaElettronicaBody(0).DatiGenerali.DatiDDT.Count - 1 To 0 Step -1
                If f.FatturaElettronicaBody(0).DatiGenerali.DatiDDT(y).RiferimentoNumeroLinea.Count = 0 Then f.FatturaElettronicaBody(0).DatiGenerali.DatiDDT(y).RiferimentoNumeroLinea.Add(e.RowIndex + 1)
                ' An entry shared with other lines lets the edited row go; the row gets its own entry below.
                If f.FatturaElettronicaBody(0).DatiGenerali.DatiDDT(y).RiferimentoNumeroLinea.Count > 1 Then f.FatturaElettronicaBody(0).DatiGenerali.DatiDDT(y).RiferimentoNumeroLinea.Remove(e.RowIndex + 1)
                ' By now every entry has at least one line number, so index 0 exists.
                If f.FatturaElettronicaBody(0).DatiGenerali.DatiDDT(y).RiferimentoNumeroLinea(0) = e.RowIndex + 1 Then
                    If dgvDatiDDT.Rows(e.RowIndex).Cells(5).Value <> "" Then
                        If IsDate(dgvDatiDDT.Rows(e.RowIndex).Cells(6).Value) Then
                            f.FatturaElettronicaBody(0).DatiGenerali.DatiDDT(y).NumeroDDT = dgvDatiDDT.Rows(e.RowIndex).Cells(5).Value
                            f.FatturaElettronicaBody(0).DatiGenerali.DatiDDT(y).DataDDT = dgvDatiDDT.Rows(e.RowIndex).Cells(6).Value
                            edited = True
                        Else
                            ' Blanking the number raises this handler again with edit still True;
                            ' that pass adds nothing since the number is empty.
                            f.FatturaElettronicaBody(0).DatiGenerali.DatiDDT.Remove(f.FatturaElettronicaBody(0).DatiGenerali.DatiDDT(y))
                            dgvDatiDDT.Rows(e.RowIndex).Cells(5).Value = ""
                        End If
                    Else
                        f.FatturaElettronicaBody(0).DatiGenerali.DatiDDT.Remove(f.FatturaElettronicaBody(0).DatiGenerali.DatiDDT(y))
                        dgvDatiDDT.Rows(e.RowIndex).Cells(6).Value = ""
                    End If
                End If
            Next
            ' Reached when no entry belonged to this row.
            If Not edited Then
                If dgvDatiDDT.Rows(e.RowIndex).Cells(5).Value <> "" AndAlso IsDate(dgvDatiDDT.Rows(e.RowIndex).Cells(6).Value) Then
                    Dim RD = New FatturaElettronicaBody.DatiGenerali.DatiDDT
                    RD.NumeroDDT = dgvDatiDDT.Rows(e.RowIndex).Cells(5).Value
                    RD.DataDDT = dgvDatiDDT.Rows(e.RowIndex).Cells(6).Value
                    RD.RiferimentoNumeroLinea.Add(e.RowIndex + 1)
                    f.FatturaElettronicaBody(0).DatiGenerali.DatiDDT.Add(RD)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Copies the current row's pair to every row above when its number is filled and its date
    ''' valid. The date is written with edit off, then the number with edit on, so the handler runs
    ''' once per row, sees both new values and gives that row its own entry.
    ''' </summary>
    Private Sub ApplicaATutteLeRigheSopraToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ApplicaATutteLeRigheSopraToolStripMenuItem.Click
        If Not IsNothing(dgvDatiDDT.CurrentRow) AndAlso dgvDatiDDT.CurrentRow.Index > 0 Then
            For x As Short = dgvDatiDDT.CurrentRow.Index - 1 To 0 Step -1
                If dgvDatiDDT.Rows(dgvDatiDDT.CurrentRow.Index).Cells(5).Value <> "" AndAlso IsDate(dgvDatiDDT.Rows(dgvDatiDDT.CurrentRow.Index).Cells(6).Value) Then
                    edit = False
                    dgvDatiDDT.Rows(x).Cells(6).Value = dgvDatiDDT.Rows(dgvDatiDDT.CurrentRow.Index).Cells(6).Value
                    edit = True
                    dgvDatiDDT.Rows(x).Cells(5).Value = dgvDatiDDT.Rows(dgvDatiDDT.CurrentRow.Index).Cells(5).Value
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Same for the rows below; nothing happens on the last row.
    ''' </summary>
    Private Sub ApplicaATutteLeRightSottoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ApplicaATutteLeRightSottoToolStripMenuItem.Click
        If Not IsNothing(dgvDatiDDT.CurrentRow) AndAlso dgvDatiDDT.CurrentRow.Index <> dgvDatiDDT.Rows.Count - 1 Then
            For x As Short = dgvDatiDDT.CurrentRow.Index + 1 To dgvDatiDDT.Rows.Count - 1
                If dgvDatiDDT.Rows(dgvDatiDDT.CurrentRow.Index).Cells(5).Value <> "" AndAlso IsDate(dgvDatiDDT.Rows(dgvDatiDDT.CurrentRow.Index).Cells(6).Value) Then
                    edit = False
                    dgvDatiDDT.Rows(x).Cells(6).Value = dgvDatiDDT.Rows(dgvDatiDDT.CurrentRow.Index).Cells(6).Value
                    edit = True
                    dgvDatiDDT.Rows(x).Cells(5).Value = dgvDatiDDT.Rows(dgvDatiDDT.CurrentRow.Index).Cells(5).Value
                End If
            Next
        End If
    End Sub
    Public Sub salva(_f As FatturaOrdinaria)

    End Sub
End Class
