' Lets the user enter one payment and passes it back to the form that opened it. Before showing
' the dialog, the caller sets the public fields for invoice id, detail row, reference date and
' nbody, plus one or both target form references. Saving copies those fields and the entered
' values into a new pagamenti object. It then hands that object to each target form that is set.
Option Compare Text
Imports System.Data.SQLite
Public Class frmRegPagamenti


    Public id_fattura As Long

    Public _numeroRiga As Short

    Public _dataRiferimento As Date

    Public _frmFatturaOrdinaria As frmFatturaOrdinaria

    Public _frmGestionePagamenti As frmGestionePagamenti

    Public _nbody As Short
    Private Sub btnAnnulla_Click(sender As Object, e As EventArgs) Handles btnAnnulla.Click
        Me.Close()

        Me.DialogResult = DialogResult.Cancel

    End Sub

    Private Sub btnSalva_Click(sender As Object, e As EventArgs) Handles btnSalva.Click
        ' If the amount is not numeric, nothing is saved and the dialog stays open.
        If IsNumeric(Me.txtImporto.Text) = True Then

            Dim _pagamento As pagamenti = New pagamenti

            _pagamento.DataEsecuzione = Me.dataEsecuzione.Value

            _pagamento.DataRiferimento = _dataRiferimento

            _pagamento.numerorigadettaglio = _numeroRiga

            _pagamento.id_fattura = id_fattura

            _pagamento.Importo = CDec(Me.txtImporto.Text)

            ' An empty reference is stored as Nothing, not as an empty string.
            If Me.txtRiferimentoPagamento.Text <> String.Empty Then

                _pagamento.Riferimento = Me.txtRiferimentoPagamento.Text

            Else

                _pagamento.Riferimento = Nothing

            End If

            _pagamento.nbody = _nbody

            ' When both target forms are set, the same object goes to both of them.
            If Not (IsNothing(_frmFatturaOrdinaria)) Then

                Me._frmFatturaOrdinaria.lstpagamenti.Add(_pagamento)

            End If

            If Not (IsNothing(_frmGestionePagamenti)) Then

                Me._frmGestionePagamenti.addPagamento(_pagamento)

            End If

            Me.Close()

            DialogResult = DialogResult.OK

        End If
    End Sub
End Class
