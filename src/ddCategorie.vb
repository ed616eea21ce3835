' Shows expense categories from tbl_categorie_spesa in a drop-down, with an extra row of id 0
' shown as '...' that stands for no category. The add and edit buttons open frmGestCategoria. When
' that dialog returns OK, the list is reloaded and the row whose text matches the dialog's textbox
' is selected. The delete button removes the selected row after confirmation. The value property
' gives the selected id as a string, or "NULL" for no real choice.
Option Compare Text
Imports System.Windows.Forms

Public Class ddCategorie

    Private dscat As DataSet
    Public Property value As String
        Get
            ' Kept when nothing is selected or the '...' row of id 0 is selected.
            Dim ret As String = "NULL"
            If Not IsNothing(ddCategoria.SelectedValue) AndAlso ddCategoria.SelectedValue <> 0 Then
                ret = ddCategoria.SelectedValue
            End If
            Return ret
        End Get

        Set(ByVal value As String)
            Refresh()
            Try
                ' Assigns only when rows beyond the placeholder exist. Any exception from the
                ' assignment is ignored, so the current selection stays.
                If ddCategoria.Items.Count > 1 Then
                    ddCategoria.SelectedValue = value
                End If
            Catch ex As Exception

            End Try
        End Set
    End Property

    Private Sub visCategorie_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        If Not Me.DesignMode Then
            ' Skipped in the designer so no query runs at design time.
            aggiorna()

        End If
    End Sub

    Public Sub aggiorna()
        ' The union adds the id 0 placeholder row. It is sorted by name along with the real rows.
        dscat = clsmain.getSqlDataset("select 0 as id,'...' as Categoria union select * from tbl_categorie_spesa order by categoria", Nothing)
        ddCategoria.DisplayMember = "categoria"
        ddCategoria.ValueMember = "id"
        ddCategoria.DataSource = dscat.Tables(0)

    End Sub


    Private Sub btnAdd_Click(sender As System.Object, e As System.EventArgs) Handles btnAdd.Click
        Dim frm As New frmGestCategoria
        If frm.ShowDialog = DialogResult.OK Then
            aggiorna()
            ' Finds the new row by its text, which Option Compare Text makes case-insensitive. The
            ' dialog is disposed on every exit path.
            For i As Int16 = 0 To ddCategoria.Items.Count - 1
                If ddCategoria.Items(i)("Categoria") = frm.txtcategoria.Text Then
                    ddCategoria.SelectedIndex = i
                    frm.Dispose()
                    Exit Sub

                End If
            Next
        End If
        frm.Dispose()
    End Sub

    Private Sub btnMod_Click(sender As System.Object, e As System.EventArgs) Handles btnMod.Click
        ' The empty selection and the id 0 placeholder cannot be edited.
        If Not IsNothing(ddCategoria.SelectedValue) AndAlso ddCategoria.SelectedValue > 0 Then
            Dim frm As New frmGestCategoria
            frm._id = ddCategoria.SelectedValue
            If frm.ShowDialog = DialogResult.OK Then
                aggiorna()
                For i As Int16 = 0 To ddCategoria.Items.Count - 1
                    If ddCategoria.Items(i)("Categoria") = frm.txtcategoria.Text Then
                        ddCategoria.SelectedIndex = i
                        frm.Dispose()
                        Exit Sub

                    End If
                Next

            End If
            frm.Dispose()

        End If

    End Sub

    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        If MessageBox.Show(Me, "Eliminare la categoria selezionata?", "Conferma", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
            ' The selected id goes straight into the delete statement. The list is then reloaded
            ' from the table.
            clsmain.execsql("delete from tbl_categorie_spesa where id=" & ddCategoria.SelectedValue)
            aggiorna()

        End If

    End Sub
End Class
