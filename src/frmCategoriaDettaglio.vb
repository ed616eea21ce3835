''' <summary>
''' Assigns one category to every invoice row with a given description, across all invoices of one
''' customer. The caller must set _descrizione and _id_cf before showing the form. Load reads the
''' category those rows already have and preselects it. Salva writes the chosen category to every
''' matching row and returns OK, while Button1 returns Cancel.
''' </summary>
Public Class frmCategoriaDettaglio
    Public _descrizione As String
    Public _id_cf As Long
    Private _idcategoria As Long
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub btnSalva_Click(sender As Object, e As EventArgs) Handles btnSalva.Click
        ' Quotes in the description are doubled so the text literal stays intact.
        execsql("update tbl_fatture_righe set id_categoria=" + DdCategorie1.value + " where descrizione='" + _descrizione.Replace("'", "''") + "' and id_fattura in (select id from tbl_fatture where id_cliente=" + CStr(_id_cf) + ")", Nothing)
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub frmCategoriaDettaglio_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim idcat = getSqlValue("select id_categoria from tbl_fatture_righe  where descrizione='" + _descrizione.Replace("'", "''") + "' and id_fattura in (select id from tbl_fatture where id_cliente=" + CStr(_id_cf) + ")", Nothing)

        ' With no matching row or a null category, _idcategoria stays 0 and Shown selects nothing.
        If Not (IsNothing(idcat)) AndAlso Not IsDBNull(idcat) Then

            DdCategorie1.value = CStr(idcat)
            _idcategoria = idcat
        End If
    End Sub

    Private Sub frmCategoriaDettaglio_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Set once the form is shown, since under Mono the category control fills its list only
        ' after this form's Load (as in frmClientigest).
        If _idcategoria <> 0 Then DdCategorie1.ddCategoria.SelectedValue = _idcategoria
    End Sub
End Class
