''' <summary>
''' Shows the rows of tbl_banche, sorted by banca, in the grid gdv, and lets the user add, edit or
''' delete them. Adding and editing both open frmConticorrentiGest as a modal dialog; the edit paths
''' pass the first cell of the chosen row as _id, while the new-record path leaves it unset.
''' Whenever the dialog returns OK, or after a delete, vis runs the query again and rebinds the grid
''' so it shows the current table.
''' </summary>
Public Class frmConticorrentiList
    Private Sub frmClientiList_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        vis()
    End Sub

    Public Sub vis()

        Dim ds As DataSet = getSqlDataset("select * from tbl_banche order by banca", Nothing)

        If Not IsNothing(ds) Then

            gdv.DataSource = ds.Tables(0)


            ' This assumes the query returns at least four columns; with fewer, indexing
            ' Columns(3) throws.
            gdv.Columns(0).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
            gdv.Columns(1).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
            gdv.Columns(2).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
            gdv.Columns(3).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells

        End If


    End Sub

    Private Sub gdv_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles gdv.CellContentClick

    End Sub

    Private Sub gdv_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles gdv.CellDoubleClick

        ' A RowIndex of -1 means the header row was double-clicked, so no record is opened.
        If e.RowIndex <> -1 Then
            Dim _frm As New frmConticorrentiGest
            _frm._id = gdv.Rows(e.RowIndex).Cells(0).Value
            If _frm.ShowDialog = DialogResult.OK Then
                vis()
            End If
            ' A form shown with ShowDialog is not disposed when it closes, so it is disposed here.
            _frm.Dispose()
        End If

    End Sub

    Private Sub ToolStripSplitButton2_Click(sender As Object, e As EventArgs) Handles ToolStripSplitButton2.Click
        Dim _frm As New frmConticorrentiGest
        If _frm.ShowDialog = DialogResult.OK Then
            vis()
        End If
        _frm.Dispose()
    End Sub

    Private Sub ToolStripButton3_Click(sender As Object, e As EventArgs) Handles ToolStripButton3.Click
        If gdv.SelectedRows.Count = 0 Then
            Exit Sub
        End If
        If MessageBox.Show(Me, "Eliminare definitivamente il conto corrente selezionato?", "Attenzione", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = DialogResult.Yes Then
            ' Only the first selected row is deleted. CLng throws if that cell's value is not
            ' numeric.
            execsql("delete from tbl_banche where id=" & CLng(gdv.Rows(gdv.SelectedRows(0).Index).Cells(0).Value))
            vis()
        End If
    End Sub

    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
        If gdv.SelectedRows.Count = 0 Then
            Exit Sub
        End If

        Dim _frm As New frmConticorrentiGest
        _frm._id = gdv.Rows(gdv.SelectedRows(0).Index).Cells(0).Value
        If _frm.ShowDialog = DialogResult.OK Then
            vis()
        End If
        _frm.Dispose()

    End Sub

    Private Sub ToolStrip1_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles ToolStrip1.ItemClicked

    End Sub
End Class
