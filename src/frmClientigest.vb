Option Compare Text

Public Class frmClientigest
    ''' <summary>
    ''' Zero means a new customer or supplier and Salva inserts it; any other value is the id of
    ''' the fa_cliente row to load and update.
    ''' </summary>
    Public _id As Long
    Private _idcategoria As Long

    ''' <summary>
    ''' The fa_cliente columns edited in a text box; each box is named "txt" plus the column.
    ''' </summary>
    Private ReadOnly campi As String() = {"Denominazione", "Nome", "Cognome", "PartitaIvaPre", "PartitaIva", "CodiceFiscale", "Indirizzo", "Civico", "Cap", "Comune", "Provincia", "Nazione", "CodiceDestinatario", "PECDestinatario", "emailAmministrazione", "rifAmm"}

    Private Function casella(campo As String) As TextBox
        Return Me.Controls("txt" & campo)
    End Function

    Private Sub frmClientigest_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ddRegimeFiscale.DisplayMember = "Nome"
        ddRegimeFiscale.ValueMember = "Codice"
        ddRegimeFiscale.DataSource = clsmain.addEmptyVoiceToList(New FatturaElettronica.Tabelle.RegimeFiscale().List.ToList, New FatturaElettronica.Tabelle.RegimeFiscale With {.Codice = "", .Nome = "..."}, True)

        If _id <> 0 Then
            Dim rw As DataRow = getSqlRowParam("select * from fa_cliente where id=@p0", Nothing, _id)
            If Not IsNothing(rw) Then
                For Each campo As String In campi
                    If Not IsDBNull(rw(campo)) Then casella(campo).Text = rw(campo)
                Next
                If Not IsDBNull(rw("regimefiscale")) Then ddRegimeFiscale.SelectedValue = rw("regimefiscale")
                If Not IsDBNull(rw("fornitore")) Then chkFornitore.Checked = rw("fornitore")
                If Not IsDBNull(rw("id_cat_spesa")) Then _idcategoria = rw("id_cat_spesa")
            End If
        End If
    End Sub

    Private Sub frmClientigest_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Set once the form is shown, since under Mono the category control fills its list only
        ' after this form's Load; and set as a number on the inner combo, since Mono's ComboBox does
        ' not match the text that ddCategorie.value passes against the numeric ids.
        If _idcategoria <> 0 Then DdCategorie1.ddCategoria.SelectedValue = _idcategoria
    End Sub

    Private Sub btnSalva_Click(sender As Object, e As EventArgs) Handles btnSalva.Click
        ' Empty fields are stored as NULL, as the invoice forms do.
        Dim valori As New List(Of Object)(campi.Select(Function(c) If(casella(c).Text = "", Nothing, casella(c).Text)))
        valori.Add(If(IsNothing(ddRegimeFiscale.SelectedValue) OrElse ddRegimeFiscale.SelectedValue = "", Nothing, ddRegimeFiscale.SelectedValue))
        valori.Add(chkFornitore.Checked)
        ' ddCategorie gives the text "NULL" when no category is chosen.
        valori.Add(If(DdCategorie1.value = "NULL", Nothing, CObj(CLng(DdCategorie1.value))))
        scriviCliente(campi.Concat({"regimefiscale", "fornitore", "id_cat_spesa"}).ToArray, valori.ToArray, _id)

        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
End Class
