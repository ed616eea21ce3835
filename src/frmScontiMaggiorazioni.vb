' Lets the user create or edit one discount or surcharge entry and hands it back to the form that
' opened it. When the form loads, the entry is bound to a type combo and to percentage and amount
' boxes, so carica must run before Load for an existing entry to show. On confirm the entry is
' validated. Only a valid entry is appended to the opener's list, or written at the stored index.
' That list belongs to either a frmRigaFatturaOrdinaria or a partSconto. The key handlers keep
' percentage and amount mutually exclusive and limit each to a number with at most two decimals.
Option Compare Text

Imports FluentValidation
Imports FluentValidation.Results
Imports FatturaElettronica.Validators
Imports FatturaElettronica.Common
Imports FatturaElettronica.Tabelle

Public Class frmScontiMaggiorazioni
    ''' <summary>
    ''' Must be set before confirming, because its runtime type name decides which list receives the
    ''' entry; with Option Compare Text that name comparison ignores case.
    ''' </summary>
    Public _frmpadre As Object
    Dim _scontimag As New FatturaElettronica.Common.ScontoMaggiorazione
    Dim _curindex As Int16
    ''' <summary>
    ''' Stays True unless carica is called, and chooses between appending and replacing at
    ''' _curindex.
    ''' </summary>
    Dim _new As Boolean = True


    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close
    End Sub
    Public Sub carica(scontimag As FatturaElettronica.Common.ScontoMaggiorazione, curindex As Int16)
        _new = False
        _curindex = curindex
        _scontimag = scontimag
    End Sub
    Private Sub btnAvanti_Click(sender As Object, e As EventArgs) Handles btnAvanti.Click
        Dim validator As New ScontoMaggiorazioneValidator()
        Dim res As ValidationResult = validator.Validate(_scontimag)
        ' showErrorMessages is called on every attempt, valid or not, and the form stays open
        ' while the result is invalid.
        showErrorMessages(Me, res)
        If res.IsValid Then
            If _new Then
                If _frmpadre.GetType().ToString = "DallaNix.frmRigaFatturaOrdinaria" Then
                    CType(_frmpadre, frmRigaFatturaOrdinaria).scontimaggiorazionelist.Add(_scontimag)
                    ' The row's ScontoMaggiorazione is given a new list built from the form's
                    ' list, so the row reflects the addition.
                    CType(_frmpadre, frmRigaFatturaOrdinaria)._riga.ScontoMaggiorazione = CType(_frmpadre, frmRigaFatturaOrdinaria).scontimaggiorazionelist.ToList
                Else
                    CType(_frmpadre, partSconto).scontilist.Add(_scontimag)
                End If
               
            Else

                If _frmpadre.GetType().ToString = "DallaNix.frmRigaFatturaOrdinaria" Then
                    ' In edit mode _curindex must point at an existing item of the opener's list;
                    ' the item there is replaced, not inserted.
                    CType(_frmpadre, frmRigaFatturaOrdinaria).scontimaggiorazionelist(_curindex) = _scontimag
                    CType(_frmpadre, frmRigaFatturaOrdinaria)._riga.ScontoMaggiorazione = CType(_frmpadre, frmRigaFatturaOrdinaria).scontimaggiorazionelist.ToList
                Else
                    CType(_frmpadre, partSconto).scontilist(_curindex) = _scontimag
                End If
            End If
            Me.DialogResult = DialogResult.OK
            Me.Close()
        End If

    End Sub

    Private Sub frmScontiMaggiorazioni_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Binds whichever instance is held at load time, which is a new one unless carica ran
        ' first.
        BindingSource1.DataSource() = _scontimag

        ddtipo.DisplayMember = "Nome"
        ddtipo.ValueMember = "Codice"
        ' The combo shows each table entry's Nome and stores its Codice into Tipo.
        ddtipo.DataSource = New FatturaElettronica.Tabelle.ScontoMaggiorazione().List.ToList
        SetDataBindings(BindingSource1, ddtipo, "Tipo", False)


        SetDataBindings(BindingSource1, txtperc, "Percentuale", True)
        SetDataBindings(BindingSource1, txtImp, "Importo", True)
    End Sub

    Private Sub txtperc_KeyUp(sender As Object, e As KeyEventArgs) Handles txtperc.KeyUp
        ' Runs on every key release, so any key pressed in a non-empty percentage box empties the
        ' amount box; the amount handler below does the reverse.
        If (txtperc.Text <> "") Then
            txtImp.Text = ""
        End If
    End Sub

    Private Sub txtImp_KeyUp(sender As Object, e As KeyEventArgs) Handles txtImp.KeyUp
        If (txtImp.Text <> "") Then
            txtperc.Text = ""
        End If
    End Sub

    Private Sub txtperc_TextChanged(sender As Object, e As EventArgs) Handles txtperc.TextChanged

    End Sub

    Private Sub txtperc_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtperc.KeyPress
        If e.KeyChar <> vbBack Then
            If Char.IsNumber(e.KeyChar) Or e.KeyChar = "." Or e.KeyChar = "," Then
                'Getting the dec sep char
                Dim dc As String = Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator
                'The dec sep chars must be replaced by the local one
                If e.KeyChar = "." Or e.KeyChar = "," Then
                    ' Mapping both '.' and ',' to the culture separator lets the single IndexOf
                    ' check below catch either key.
                    e.KeyChar = dc
                End If
                Dim tb As TextBox = DirectCast(sender, TextBox)
                Dim nuovo As String = tb.Text.Remove(tb.SelectionStart, tb.SelectionLength).Insert(tb.SelectionStart, e.KeyChar.ToString())
                Dim t As Integer = nuovo.IndexOf(dc)
                ' A key is refused when the text it would make, in place of the selection, has a
                ' second separator or more than two characters after it. Example: "12,345" has the
                ' separator at 2 and length 6, and 6 - 2 = 4, so the key is blocked.
                If t > -1 AndAlso (nuovo.LastIndexOf(dc) <> t OrElse nuovo.Length - t > 3) Then
                    e.Handled = True
                    Return
                End If
            Else
                ' Letters and other symbols are dropped; backspace skips all checks, so deleting
                ' always works.
                e.Handled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Uses the same filter as the percentage box: with "." as separator, "1.5" followed by "0"
    ''' gives 4 - 1 = 3 and passes, while one more digit at the end would be refused.
    ''' </summary>
    Private Sub txtImp_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtImp.KeyPress
        If e.KeyChar <> vbBack Then
            If Char.IsNumber(e.KeyChar) Or e.KeyChar = "." Or e.KeyChar = "," Then
                'Getting the dec sep char
                Dim dc As String = Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator
                'The dec sep chars must be replaced by the local one
                If e.KeyChar = "." Or e.KeyChar = "," Then
                    e.KeyChar = dc
                End If
                Dim tb As TextBox = DirectCast(sender, TextBox)
                Dim nuovo As String = tb.Text.Remove(tb.SelectionStart, tb.SelectionLength).Insert(tb.SelectionStart, e.KeyChar.ToString())
                Dim t As Integer = nuovo.IndexOf(dc)
                If t > -1 AndAlso (nuovo.LastIndexOf(dc) <> t OrElse nuovo.Length - t > 3) Then
                    e.Handled = True
                    Return
                End If
            Else
                e.Handled = True
            End If
        End If
    End Sub
End Class
