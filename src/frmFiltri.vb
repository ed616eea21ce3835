' Collects invoice search criteria, joins them into one condition string and hands it to the main
' form's visualizzaFatture. The frmmain field must be set before the Avanti button is clicked,
' because that handler reads the main form's tree selection and updates its filter button image.
Option Compare Text

Public Class frmFiltri

    Public frmmain As frmMain

    Private Sub frmFiltri_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        clsmain.setAutocomplete(idCodiceDatiAnagrafici, codiceFiscale, denominazione, "piva", "cdf", "CCDenominazione", "tbl_fatture")
    End Sub

    Private Sub btnAvanti_Click(sender As Object, e As EventArgs) Handles btnAvanti.Click

        Dim sFiltri As String = ""

        ' Each clause ends with " and ", and single quotes are doubled so that typed apostrophes
        ' stay inside the quoted literal.
        If idCodiceDatiAnagrafici.Text <> "" Then sFiltri &= _
            "piva=" & Chr(39) & Me.idCodiceDatiAnagrafici.Text.Replace("'", "''") & Chr(39) & " and "

        If Me.codiceFiscale.Text <> "" Then sFiltri &= _
            "cdf=" & Chr(39) & Me.codiceFiscale.Text.Replace("'", "''") & Chr(39) & " COLLATE NOCASE and "

        If Me.denominazione.Text <> "" Then sFiltri &= _
            "ccdenominazione=" & Chr(39) & Me.denominazione.Text.Replace("'", "''") & Chr(39) & " COLLATE NOCASE and "

        If Me.txtNumeroFattura.Text <> "" Then sFiltri &= "numero=" & Chr(39) & Me.txtNumeroFattura.Text.Replace("'", "''") & Chr(39) & " and "

        If rdbCorrente.Checked = True Then

            If Not IsNothing(frmmain.tw.SelectedNode) Then
                If Not IsNothing(frmmain.tw.SelectedNode.Tag) Then
                    ' The node's Tag is appended as an already-built condition, without quote
                    ' escaping.
                    sFiltri += frmmain.tw.SelectedNode.Tag & " and "
                End If
            End If

        End If

        If Not sFiltri = "" Then

            ' Cutting four characters drops the final "and ", so "piva='1' and " (13 characters)
            ' becomes "piva='1' ".
            frmmain.visualizzaFatture(Microsoft.VisualBasic.Left(sFiltri, Len(sFiltri) - 4))
            frmmain.tsFilter.Image = My.Resources.filter_delete_16x16
            Me.Close()
            Me.DialogResult = Windows.Forms.DialogResult.OK

        Else
            MessageBox.Show(Me, "Indicare almeno un criterio di ricerca", "Atenzione", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub
End Class
