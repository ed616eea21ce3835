' A Windows Forms dialog that edits one DatiCassaPrevidenziale record of an electronic invoice.
' Assigning carica fills the drop-downs, binds the record's fields to the controls through
' bindingSource and sets the Ritenuta check box and the Natura drop-down. The caller has to set
' curIndex, and parent when curIndex is above 1, before assigning carica, because the setter reads
' them. Edits go into _value through the bindings. btnSalva then maps the check box and the empty
' codes, validates, and closes with OK only if the record is valid.
Option Compare Text

Imports FatturaElettronica

Public Class frmCassaPrevidenziale
    ''' <summary>
    ''' Starts at 1. Only a value above 1 enables summing with the previous contribution, and it
    ''' keys the per-position setting "faCPsommaprec" &amp; curIndex.
    ''' </summary>
    Public curIndex As Int16 = 1
    Public _new As Boolean = True

    Public parent As partCassaPrevidenziale

    ''' <summary>
    ''' Until this setter runs, _value is Nothing, and the save and KeyUp handlers dereference it.
    ''' </summary>
    Property carica() As Ordinaria.FatturaElettronicaBody.DatiGenerali.DatiCassaPrevidenziale
        Get
            Return _value
        End Get
        Set(ByVal Value As Ordinaria.FatturaElettronicaBody.DatiGenerali.DatiCassaPrevidenziale)
            _value = Value
            ddNatura.DisplayMember = "Nome"
            ddNatura.ValueMember = "Codice"
            ' Natura and TipoCassa get an extra "..." entry with an empty code so they can be left
            ' unset. Aliquote gets no such entry.
            ddNatura.DataSource = clsmain.addEmptyVoiceToList(New Tabelle.Natura().List.ToList, New Tabelle.Natura With {.Codice = "", .Nome = "..."}, True)

            ddTipoCassa.DisplayMember = "Nome"
            ddTipoCassa.ValueMember = "Codice"
            ddTipoCassa.DataSource = clsmain.addEmptyVoiceToList(New Tabelle.TipoCassa().List.ToList, New Tabelle.TipoCassa With {.Codice = "", .Nome = "..."}, True)

            ddAliquota.DisplayMember = "Nome"
            ddAliquota.ValueMember = "Codice"
            ddAliquota.DataSource = New Tabelle.Aliquote().List.ToList


            bindingSource.DataSource = _value

            clsmain.SetDataBindings(bindingSource, ddTipoCassa, "TipoCassa", False)
            clsmain.SetDataBindings(bindingSource, txtAliquota, "AlCassa", False)
            clsmain.SetDataBindings(bindingSource, txtImporto, "ImportoContributoCassa", False)
            clsmain.SetDataBindings(bindingSource, txtImponibile, "ImponibileCassa", False)
            clsmain.SetDataBindings(bindingSource, ddAliquota, "AliquotaIVA", False)


            ' Ritenuta has no binding. The box is checked only for "SI", and Option Compare Text
            ' makes that check case-insensitive. btnSalva writes it back.
            chkRitenuta.Checked = False
            If Not IsNothing(Value.Ritenuta) Then
                If Value.Ritenuta = "SI" Then chkRitenuta.Checked = True
            End If
            clsmain.SetDataBindings(bindingSource, ddNatura, "Natura", False)

            clsmain.SetDataBindings(bindingSource, txtRifAmm, "RiferimentoAmministrazione", True)
            ' A positive VAT rate disables Natura, matching the rule in
            ' ddAliquota_SelectedIndexChanged.
            If Value.AliquotaIVA > 0 Then
                ddNatura.Enabled = False
            Else
                ddNatura.Enabled = True
            End If

            If curIndex > 1 Then
                chksommacontrprec.Enabled = True
                chksommacontrprec.Checked = My.Settings("faCPsommaprec" & curIndex)
                ' The parent's calcoloImporto gets the record, then ResetBindings(False) reloads
                ' every bound control so that values changed in _value outside the controls
                ' appear.
                parent.calcoloImporto(_value)
                bindingSource.ResetBindings(False)
            Else
                chksommacontrprec.Enabled = False
            End If


        End Set
    End Property
    Public _value As Ordinaria.FatturaElettronicaBody.DatiGenerali.DatiCassaPrevidenziale


    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        Me.Close()


    End Sub

    Private Sub btnSalva_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSalva.Click
        If chkRitenuta.Checked Then
            _value.Ritenuta = "SI"
        Else
            _value.Ritenuta = Nothing
        End If

        Dim val As New Validators.DatiCassaPrevidenzialeValidator

        ' Empty codes from the "..." entries become Nothing before validation.
        If _value.TipoCassa = "" Then _value.TipoCassa = Nothing
        If _value.Natura = "" Then _value.Natura = Nothing
        Dim risultato = val.Validate(_value)

        clsmain.showErrorMessages(Me, risultato)


        ' If validation fails, the errors are shown, the form stays open and the edits are already
        ' in _value.
        If risultato.IsValid Then
            Me.Close()
            Me.DialogResult = DialogResult.OK
        End If
    End Sub

    Private Sub ddAliquota_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ddAliquota.SelectedIndexChanged
        ' Each selection is also stored as the default VAT rate setting.
        My.Settings.defaliquotaiva = ddAliquota.SelectedValue

        ' A zero rate enables Natura. Any other rate clears its selection and disables it.
        If ddAliquota.SelectedValue = 0 Then
            ddNatura.Enabled = True
        Else
            clsmain.ddselectvalue(ddNatura, Nothing)
            ddNatura.Enabled = False
        End If
    End Sub


    Private Sub txtAliquota_KeyUp(sender As Object, e As KeyEventArgs) Handles txtAliquota.KeyUp
        If IsNumeric(txtAliquota.Text) Then
            ' Computed from the bound values, not the typed text, and rounded to two decimals with
            ' halves away from zero. For example, ImponibileCassa 1000 at AlCassa 4 gives 1000 /
            ' 100 * 4 = 40.
            txtImporto.Text = Math.Round((_value.ImponibileCassa / 100) * _value.AlCassa, 2, MidpointRounding.AwayFromZero)
        End If
    End Sub

    Private Sub frmCassaPrevidenziale_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub Label5_Click(sender As Object, e As EventArgs) Handles Label5.Click

    End Sub

    Private Sub chksommacontrprec_CheckedChanged(sender As Object, e As EventArgs) Handles chksommacontrprec.CheckedChanged
        ' The choice is saved per position right away, then the amount is recalculated and the
        ' controls are refreshed.
        My.Settings("faCPsommaprec" & curIndex) = chksommacontrprec.Checked
        My.Settings.Save()
        parent.calcoloImporto(_value)
        bindingSource.ResetBindings(False)
    End Sub
    
    Private Sub txtAliquota_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtAliquota.KeyPress

        ' Backspace always passes unchecked.
        If e.KeyChar <> vbBack Then
            If Char.IsNumber(e.KeyChar) Or e.KeyChar = "." Or e.KeyChar = "," Then
                Dim dsep As String = System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator
                If e.KeyChar = "." Or e.KeyChar = "," Then
                    ' Both "." and "," are turned into the current culture's decimal separator, so
                    ' either key works.
                    e.KeyChar = dsep
                End If
                ' Builds the text as it would look once this key replaces the current selection.
                Dim nuovo As String = sender.Text.Remove(sender.SelectionStart, sender.SelectionLength).Insert(sender.SelectionStart, e.KeyChar.ToString())
                Dim alp As Object = nuovo.IndexOf(dsep)
                If alp > -1 Then
                    ' A key is refused when the text it would make, in place of the selection, has a
                    ' second separator or more than two digits after it. For "4,505" the separator
                    ' is at 1 and the length is 5, so 5 - 1 = 4.
                    If nuovo.LastIndexOf(dsep) <> alp OrElse (nuovo.Length - alp) > 3 Then
                        e.Handled = True
                    End If
                End If
            Else
                ' Any character other than a digit or a separator is refused.
                e.Handled = True
            End If
        End If

    End Sub
End Class
