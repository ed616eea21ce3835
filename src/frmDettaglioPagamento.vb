''' <summary>
''' Edits one payment detail object that the caller assigns to _dettagliopagamento before calling
''' bind, which attaches the form's controls to it through bindingSource. Saving runs
''' DettaglioPagamentoValidator on that same object, passes the results to
''' clsmain.showErrorMessages, and closes with DialogResult.OK only when they are valid; Button1
''' closes with Cancel.
''' </summary>
Public Class frmDettaglioPagamento
    Public _frmpadre As frmFatturaOrdinaria
    Public _dettagliopagamento As FatturaElettronica.Ordinaria.FatturaElettronicaBody.DatiPagamento.DettaglioPagamento

    Private Sub frmDettaglioPagamento_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

#Region "Commands"

    Public Sub bind()
        ' The data source is set first, so the bindings below attach to the caller's object and
        ' edits go straight into it.
        bindingSource.DataSource = _dettagliopagamento

        ' The combo lists the ModalitaPagamento table, showing each entry's Nome while the bound
        ' property receives its Codice.
        ddModalitaPagamento.DataSource = New FatturaElettronica.Tabelle.ModalitaPagamento().List.ToList
        ddModalitaPagamento.DisplayMember = "Nome"
        ddModalitaPagamento.ValueMember = "Codice"

        clsmain.SetDataBindings(bindingSource, ddModalitaPagamento, "ModalitaPagamento", True)
        clsmain.SetDataBindings(bindingSource, txtDataRiferimentoTerminiPagamento, "DataRiferimentoTerminiPagamento", False)
        clsmain.SetDataBindings(bindingSource, txtGiorniTerminiPagamento, "GiorniTerminiPagamento", True)
        clsmain.SetDataBindings(bindingSource, txtImportoPagamento, "ImportoPagamento", True)
        clsmain.SetDataBindings(bindingSource, txtScontoPagamentoAnticipato, "ScontoPagamentoAnticipato", True)
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
        Me.DialogResult = DialogResult.Cancel
    End Sub

    Private Sub btnSalva_Click(sender As Object, e As EventArgs) Handles btnSalva.Click
        Dim validator As New FatturaElettronica.Validators.DettaglioPagamentoValidator
        ' The validator checks the bound object itself, so it sees the values the user typed
        ' through the bindings.
        Dim results = validator.Validate(Me._dettagliopagamento)
        clsmain.showErrorMessages(Me, results)
        ' When validation fails, the form stays open so the user can correct the fields.
        If results.IsValid Then

            Me.Close()
            Me.DialogResult = DialogResult.OK
        End If
    End Sub

#End Region
End Class
