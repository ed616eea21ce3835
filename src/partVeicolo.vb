' Shows and edits the vehicle data of the first invoice body, which is the total distance and a
' date. On the first carica, both controls are bound to the binding source. After that, values
' reach the invoice through the bindings, which is why salva has an empty body. A date picker
' cannot show "no value", so an empty date is faked with a blank custom format, and the real
' format is restored when the picker gets focus.
Imports FatturaElettronica.Ordinaria

Public Class partVeicolo
    Dim f As FatturaOrdinaria
    Dim nuova As Boolean
    ''' <summary>
    ''' Keeps the bindings from being added more than once when carica is called again.
    ''' </summary>
    Dim _set As Boolean = False
    Public frmfatt As frmFatturaOrdinaria
    ''' <summary>
    ''' Clears both vehicle fields in the invoice itself; it does nothing if carica has never run.
    ''' </summary>
    Public Sub disable()
        If Not IsNothing(f) Then
            f.FatturaElettronicaBody(0).DatiVeicoli.TotalePercorso = Nothing
            f.FatturaElettronicaBody(0).DatiVeicoli.Data = Nothing
            Me.Enabled = False
        End If
    End Sub
    Public Sub carica(ByVal _f As FatturaOrdinaria, bs As BindingSource, _nuova As Boolean, frm As frmFatturaOrdinaria)
        frmfatt = frm
        Me.Enabled = True
        f = _f
        nuova = _nuova
        If Not _set Then
            _set = True
            clsmain.SetDataBindings(bs, TotalePercorso, "FatturaElettronicaBody.DatiVeicoli.TotalePercorso", False)
            clsmain.SetDataBindings(bs, txtdata, "FatturaElettronicaBody.DatiVeicoli.Data", False)
            ' The picker is switched to a visible date only when the invoice already has a date.
            If Not IsNothing(f.FatturaElettronicaBody(0).DatiVeicoli.Data) Then
                txtdata.CustomFormat = ""
                txtdata.Format = DateTimePickerFormat.Short
            End If
        End If
    End Sub
    Public Sub salva(ByVal _f As FatturaOrdinaria)
    End Sub

    Private Sub txtdata_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtdata.KeyDown
        If e.KeyCode = Keys.Delete Then
            ' Moving focus away means returning to the picker fires GotFocus again, and that
            ' handler restores the visible format.
            TotalePercorso.Select()
            ' A single-space format makes the picker look empty while it still holds a value.
            txtdata.CustomFormat = " "
            txtdata.Format = DateTimePickerFormat.Custom
            If Not IsNothing(f) Then f.FatturaElettronicaBody(0).DatiVeicoli.Data = Nothing
        End If
    End Sub

    Private Sub txtdata_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtdata.GotFocus
        txtdata.CustomFormat = ""
        txtdata.Format = DateTimePickerFormat.Short
    End Sub


    Private Sub partVeicolo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub txtdata_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtdata.ValueChanged

    End Sub
End Class
