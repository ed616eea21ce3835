' Dialog for creating a category or renaming one in tbl_categorie_spesa. The caller sets _id
' before ShowDialog: 0 means a new category, and a positive id loads that row's name into the
' textbox. Saving doubles single quotes, checks for a duplicate name, then inserts or updates. The
' caller reads txtcategoria after OK to find and select the row.
Option Compare Text
Imports System.Windows.Forms
Imports System.Data.SQLite

Public Class frmGestCategoria
    ''' <summary>
    ''' Set by the caller before showing the form; 0 means insert mode.
    ''' </summary>
    Public _id As Long
    Private Sub frmGestCategoria_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        If _id > 0 Then
            Dim categ As Object = clsmain.getSqlValue("select Categoria from tbl_categorie_spesa where id=" & _id, Nothing)
            If Not IsNothing(categ) Then
                txtcategoria.Text = categ

            End If

        End If

    End Sub
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()

    End Sub
    Private Sub btnSalva_Click(sender As System.Object, e As System.EventArgs) Handles btnSalva.Click
        ' With empty text nothing is saved and the dialog stays open.
        If txtcategoria.Text <> "" Then
            If _id = 0 Then 'nuova categoria
                ' Quotes are doubled, so l'auto becomes l''auto. An existing row with the same
                ' name blocks the insert.
                If IsNothing(clsmain.getSqlValue("select id from tbl_categorie_spesa where categoria='" & txtcategoria.Text.Replace("'", "''") & "'", Nothing)) Then
                    clsmain.execsql("insert into tbl_categorie_spesa (categoria) values ('" & txtcategoria.Text.Replace("'", "''") & "')", CType(Nothing, SQLiteConnection))

                Else
                    MessageBox.Show(Me, "Categoria già presente", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If

            Else 'modifica categoria
                ' The category's own id is excluded, so saving its unchanged name is not flagged
                ' as a duplicate.
                If IsNothing(clsmain.getSqlValue("select id from tbl_categorie_spesa where categoria='" & txtcategoria.Text.Replace("'", "''") & "' and id<>" & _id, Nothing)) Then
                    clsmain.execsql("update tbl_categorie_spesa set categoria='" & txtcategoria.Text.Replace("'", "''") & "' where id=" & _id, CType(Nothing, SQLiteConnection))

                Else
                    MessageBox.Show(Me, "Categoria già presente", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End If

            ' Runs even after the duplicate message, so the caller still gets OK and selects the
            ' row that already has that name.
            Me.Close()
            Me.DialogResult = DialogResult.OK

        End If

    End Sub
End Class
