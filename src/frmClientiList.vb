Option Compare Text
Imports System.Data.SQLite

Public Class frmClientiList

    Private Sub frmClientiList_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The designer's width of the box, which Mono does not give the hosted TextBox.
        txtCerca.TextBox.Width = 200
        vis()
    End Sub

    Public Sub vis()
        ' An empty search lists every row; otherwise the text is matched anywhere in the name, the
        ' VAT number or the tax code.
        gdv.DataSource = getSqlDatasetParam("select id, Denominazione, Nome, Cognome, PartitaIva as 'Partita IVA', CodiceFiscale as 'Codice Fiscale', Comune, " &
                                            "case when fornitore then 'Fornitore' else 'Cliente' end as Tipo from fa_cliente " &
                                            "where @p0 = '' or Denominazione like @p1 or Nome like @p1 or Cognome like @p1 or PartitaIva like @p1 or CodiceFiscale like @p1 " &
                                            "order by coalesce(Denominazione, Cognome || ' ' || Nome)", Nothing, txtCerca.Text, "%" & txtCerca.Text & "%").Tables(0)
        ' The hidden column 0 is the id read by edit and delete.
        gdv.Columns(0).Visible = False
        gdv.Columns(1).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        For i As Integer = 2 To gdv.Columns.Count - 1
            gdv.Columns(i).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
        Next
    End Sub

    Private Sub modifica(id As Long)
        Dim frm As New frmClientigest
        frm._id = id
        ' Reloads only on OK, so cancelling keeps the current list.
        If frm.ShowDialog = DialogResult.OK Then
            vis()
        End If
        frm.Dispose()
    End Sub

    Private Sub gdv_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles gdv.CellDoubleClick
        ' A header double-click gives RowIndex -1 and has no row.
        If e.RowIndex = -1 Then Exit Sub
        modifica(CLng(gdv.Rows(e.RowIndex).Cells(0).Value))
    End Sub

    Private Sub ToolStripSplitButton2_Click(sender As Object, e As EventArgs) Handles ToolStripSplitButton2.Click
        modifica(0)
    End Sub

    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
        If gdv.SelectedRows.Count = 0 Then Exit Sub
        modifica(CLng(gdv.SelectedRows(0).Cells(0).Value))
    End Sub

    Private Sub ToolStripButton3_Click(sender As Object, e As EventArgs) Handles ToolStripButton3.Click
        If gdv.SelectedRows.Count = 0 Then Exit Sub

        If MessageBox.Show(Me, "Eliminare definitivamente il cliente/fornitore selezionato?", "Attenzione", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = DialogResult.Yes Then
            ' Invoices of the deleted row keep their data; their id_cliente is set to NULL by the
            ' table's foreign key.
            execsqlParam("delete from fa_cliente where id=@p0", Nothing, CLng(gdv.SelectedRows(0).Cells(0).Value))
            vis()
        End If
    End Sub

    Private Sub txtCerca_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCerca.KeyDown
        ' Searches only on Enter; an empty box lists every row.
        If e.KeyData = Keys.Enter Then
            vis()
        End If
    End Sub
End Class
