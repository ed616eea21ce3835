' Lists products from fa_prodotti in a grid, filtered by the search box, and reloads the grid
' through vis after each change. Add and edit open frmProdottiGest as a dialog, and an edit passes
' the row's id through _id. Delete asks for confirmation, then removes the row by that id. Window
' state is restored on load and saved on close.
Option Compare Text

Public Class frmProdottiList

    Private Sub frmClientiList_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        My.Settings.NODBwindowsstate.Restore(Me, False, True, True)
        ' The designer's width of the box, which Mono does not give the hosted TextBox.
        txtCerca.TextBox.Width = 200

        vis()
    End Sub

    Public Sub vis()
        Dim where As String
        Dim ds As DataSet

        where = ""
        If txtCerca.Text <> "" Then
            ' Single quotes are doubled so the text stays inside the SQL literal; typing l'olio
            ' gives '%l''olio%', matching codice or descrizione containing it anywhere.
            Dim s As String = "'%" & txtCerca.Text.Replace("'", "''") & "%'"
            where = " where codice like " & s & " or descrizione like " & s
        End If
        ' With no search text the where part is blank, so every product is listed by description.
        ds = clsmain.getSqlDataset("select id,codice,descrizione from fa_prodotti " & where & " order by descrizione", Nothing)
        ' When no dataset comes back, the grid keeps what it showed before.
        If Not IsNothing(ds) Then
            gdv.DataSource = ds.Tables(0)

            ' The hidden column 0 is the id read by edit and delete, so the select must keep id
            ' first.
            ' The narrowest width a column takes (Mono refuses 0, below MinimumWidth).
            gdv.Columns(0).Width = gdv.Columns(0).MinimumWidth
            gdv.Columns(0).Visible = False
            ' The code column fits its contents, while the description takes the remaining width.
            gdv.Columns(1).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
            gdv.Columns(2).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        End If
    End Sub

    Private Sub gdv_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles gdv.CellDoubleClick
        ' RowIndex -1 is the header row, which has no id to open.
        If e.RowIndex = -1 Then Exit Sub

        Dim frm As New frmProdottiGest
        frm._id = CLng(gdv.Rows(e.RowIndex).Cells(0).Value)
        ' Only an OK result reloads the list; the dialog is disposed either way, since ShowDialog
        ' does not dispose it.
        If frm.ShowDialog = DialogResult.OK Then
            vis()
        End If
        frm.Dispose()

    End Sub

    Private Sub ToolStripSplitButton2_Click(sender As Object, e As EventArgs) Handles ToolStripSplitButton2.Click
        Dim frm As New frmProdottiGest

        If frm.ShowDialog = DialogResult.OK Then
            vis()
        End If
        frm.Dispose()
    End Sub

    Private Sub ToolStripButton3_Click(sender As Object, e As EventArgs) Handles ToolStripButton3.Click
        ' Edit and delete act on the first selected row and do nothing without a selection.
        If gdv.SelectedRows.Count = 0 Then Exit Sub

        If MessageBox.Show(Me, "Eliminare definitivamente il prodotto selezionato?", "Attenzione", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = DialogResult.Yes Then
            clsmain.execsql("delete from fa_prodotti where id=" & gdv.Rows(gdv.SelectedRows(0).Index).Cells(0).Value)
            vis()
        End If
    End Sub

    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
        If gdv.SelectedRows.Count = 0 Then Exit Sub

        Dim frm As New frmProdottiGest
        frm._id = CLng(gdv.Rows(gdv.SelectedRows(0).Index).Cells(0).Value)
        If frm.ShowDialog = DialogResult.OK Then
            vis()
        End If
        frm.Dispose()
    End Sub

    Private Sub frmProdottiList_Closed(sender As Object, e As EventArgs) Handles MyBase.Closed
        My.Settings.NODBwindowsstate.Save(Me, True, True)
    End Sub

    Private Sub txtCerca_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCerca.KeyDown
        ' The search runs only on Enter, not while typing.
        If e.KeyData = Keys.Enter Then
            vis()
        End If
    End Sub
End Class
