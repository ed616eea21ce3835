' Edits one withholding-tax record (DatiRitenuta) in a dialog. Assigning carica fills both
' dropdowns from code tables plus an empty "..." entry and binds the controls to the record
' through bindingSource. For a new record it also pre-fills rate, causale and type from user
' settings keyed by _curIndex, so curIndex and _new must be set before carica. Saving validates
' the record and, only if it is valid, writes the values back under the same keys and closes with
' OK. Option Compare Text makes the string comparisons here case-insensitive.
Option Compare Text
Imports System.Windows.Forms
Imports FatturaElettronica.Validators
Public Class frmRitenuta

    Public _curIndex As String = ""
    Public _new As Boolean = True
    Public WriteOnly Property curIndex As String
        Set(value As String)
            ' A value of "0" is ignored, so _curIndex keeps its current value, "" at first. With
            ' "" the keys carry no suffix ("faRitenutaAliquota"), while "2" gives
            ' "faRitenutaAliquota2".
            If Not (value = "0") Then
                _curIndex = value
            End If
        End Set
    End Property

    Public parent As partRitenutas
    Public _value As FatturaElettronica.Ordinaria.FatturaElettronicaBody.DatiGenerali.DatiRitenuta

    Public Property carica() As FatturaElettronica.Ordinaria.FatturaElettronicaBody.DatiGenerali.DatiRitenuta
        Get
            Return _value
        End Get

        Set(value As FatturaElettronica.Ordinaria.FatturaElettronicaBody.DatiGenerali.DatiRitenuta)
            _value = value

            ddRitanutaCausale.DisplayMember = "Nome"
            ddRitanutaCausale.ValueMember = "Codice"
            ' The empty entry has Codice "", so choosing "..." binds an empty code, which btnSalva
            ' later turns into Nothing.
            ddRitanutaCausale.DataSource = clsmain.addEmptyVoiceToList(New FatturaElettronica.Tabelle.CausalePagamento().List.ToList, New FatturaElettronica.Tabelle.CausalePagamento With {.Codice = "", .Nome = "..."}, True)

            ddRitenutaTipo.DisplayMember = "Nome"
            ddRitenutaTipo.ValueMember = "Codice"
            ddRitenutaTipo.DataSource = clsmain.addEmptyVoiceToList(New FatturaElettronica.Tabelle.TipoRitenuta().List.ToList, New FatturaElettronica.Tabelle.TipoRitenuta With {.Codice = "", .Nome = "..."}, True)


            ' The dropdown lists are filled before the bindings are made, so a bound code can be
            ' matched to a Codice in the list.
            bindingSource.DataSource = _value

            clsmain.SetDataBindings(bindingSource, ddRitenutaTipo, "TipoRitenuta", False)

            clsmain.SetDataBindings(bindingSource, ddRitanutaCausale, "CausalePagamento", False)

            clsmain.SetDataBindings(bindingSource, txtRitenutaImporto, "ImportoRitenuta", True)
            clsmain.SetDataBindings(bindingSource, txtRitenutaAliquota, "AliquotaRitenuta", True)

            ' Only a new record gets the stored defaults. A zero rate or an empty code in settings
            ' leaves the record's own value in place.
            If _new Then
                If My.Settings("faRitenutaAliquota" & _curIndex) > 0 Then
                    _value.AliquotaRitenuta = My.Settings("faRitenutaAliquota" & _curIndex)
                End If
                If My.Settings("faRitenutaCausalePagamento" & _curIndex) <> "" Then
                    _value.CausalePagamento = My.Settings("faRitenutaCausalePagamento" & _curIndex)
                End If
                If My.Settings("faRitenutaTipo" & _curIndex) <> "" Then
                    _value.TipoRitenuta = My.Settings("faRitenutaTipo" & _curIndex)
                End If
            End If

            ' The taxable percentage is not a field of the record. It lives only in settings and
            ' this textbox, so it is restored for new and existing records alike.
            If My.Settings("faRitenutaPercImponibile" & _curIndex) > 0 Then
                txtPercImponibile.Text = My.Settings("faRitenutaPercImponibile" & _curIndex)
            End If
        End Set
    End Property

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub btnSalva_Click(sender As Object, e As EventArgs) Handles btnSalva.Click
        Dim validator As DatiRitenutaValidator = New DatiRitenutaValidator()
        ' Empty codes become Nothing, so the validator sees a missing value instead of an empty
        ' code string.
        If _value.CausalePagamento = "" Then
            _value.CausalePagamento = Nothing
        End If

        If _value.TipoRitenuta = "" Then
            _value.TipoRitenuta = Nothing
        End If
        Dim res As FluentValidation.Results.ValidationResult = validator.Validate(_value)

        ' Errors are shown before the check, and nothing is saved unless the result is valid.
        clsmain.showErrorMessages(Me, res)

        If res.IsValid Then
            ' Non-numeric text leaves the previously stored percentage unchanged.
            If IsNumeric(txtPercImponibile.Text) Then
                My.Settings("faRitenutaPercImponibile" & _curIndex) = CDec(txtPercImponibile.Text)
            End If
            My.Settings("faRitenutaAliquota" & _curIndex) = _value.AliquotaRitenuta
            My.Settings("faRitenutaCausalePagamento" & _curIndex) = _value.CausalePagamento
            My.Settings("faRitenutaTipo" & _curIndex) = _value.TipoRitenuta

            My.Settings.Save()
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()
        End If
    End Sub

    Private Sub txtRitenutaAliquota_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtRitenutaAliquota.KeyPress
        ' Backspace always passes. Either "." or "," becomes the culture's separator. Input stops
        ' at two decimals: a key is blocked when the text it would produce, in place of the
        ' selection, has a second separator or more than two digits after the separator.
        If e.KeyChar <> ChrW(Keys.Back) Then
            If Char.IsNumber(e.KeyChar) Or e.KeyChar = "." Or e.KeyChar = "," Then
                Dim sep As String = Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator
                If (e.KeyChar = ".") Or (e.KeyChar = ",") Then
                    e.KeyChar = sep
                End If
                Dim newText As String = sender.Text.Remove(sender.SelectionStart, sender.SelectionLength).Insert(sender.SelectionStart, e.KeyChar.ToString())
                Dim separatorPos = newText.IndexOf(sep)
                ' With sep ",", typing "0" after "12,5" gives "12,50": separatorPos 2, length 5,
                ' difference 3, so the key is allowed. A further digit gives "12,505", a
                ' difference of 4, so it is blocked. ",5" typed into "3,2" adds a second separator
                ' and is blocked too.
                If separatorPos > -1 AndAlso (newText.LastIndexOf(sep) <> separatorPos OrElse newText.Length - separatorPos > 3) Then
                    e.Handled = True
                End If
            Else
                e.Handled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Uses the same filter as txtRitenutaAliquota, limiting the percentage to digits, one
    ''' separator and two decimals.
    ''' </summary>
    Private Sub txtPercImponibile_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtPercImponibile.KeyPress
        If e.KeyChar <> ChrW(Keys.Back) Then
            If Char.IsNumber(e.KeyChar) Or e.KeyChar = "." Or e.KeyChar = "," Then
                Dim sep As String = Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator
                If (e.KeyChar = ".") Or (e.KeyChar = ",") Then
                    e.KeyChar = sep
                End If
                Dim newText As String = sender.Text.Remove(sender.SelectionStart, sender.SelectionLength).Insert(sender.SelectionStart, e.KeyChar.ToString())
                Dim separatorPos = newText.IndexOf(sep)
                If separatorPos > -1 AndAlso (newText.LastIndexOf(sep) <> separatorPos OrElse newText.Length - separatorPos > 3) Then
                    e.Handled = True
                End If
            Else
                e.Handled = True
            End If
        End If
    End Sub
End Class
