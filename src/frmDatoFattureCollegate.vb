' Edits one DatiFattureCollegate object in a dialog by binding its text boxes and date picker to
' the object through bindingSource. Setting carica assigns the object and binds each field, while
' the dataset flag records whether the date holds a value. Saving validates the object and closes
' with OK only when it passes.
Imports FatturaElettronica
Imports FatturaElettronica.Ordinaria.FatturaElettronicaBody.DatiGenerali

Public Class frmDatoFattureCollegate

    Public Property carica As DatiFattureCollegate
        Get
            Return _value
        End Get
        Set
            _value = Value

            bindingSource.DataSource = _value
            ' True only when an object is set and its Data has a value, so the first focus on the
            ' picker fills in today's date otherwise.
            dataset = _value IsNot Nothing AndAlso _value.Data.HasValue

            SetDataBindings(bindingSource, txtNumeroDocumento, "IdDocumento", False)
            SetDataBindings(bindingSource, dataDocumento, "Data", True)
            SetDataBindings(bindingSource, txtNumeroLinea, "NumItem", True)
            SetDataBindings(bindingSource, txtCommessa, "CodiceCommessaConvenzione", True)
            SetDataBindings(bindingSource, txtCodiceCUP, "CodiceCUP", True)
            SetDataBindings(bindingSource, txtCodiceCIG, "CodiceCIG", True)
        End Set
    End Property

    Public _value As FatturaElettronica.Ordinaria.FatturaElettronicaBody.DatiGenerali.DatiFattureCollegate
    Dim dataset As Boolean = False

    ''' <summary>
    ''' Closes without validating and without setting DialogResult to OK.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub btnSalva_Click(sender As Object, e As EventArgs) Handles btnSalva.Click
        Dim validator = New Validators.DatiFattureCollegateValidator
        Dim risultato As FluentValidation.Results.ValidationResult = validator.Validate(_value)
        ' The result goes to showErrorMessages whether valid or not.
        showErrorMessages(Me, risultato)

        ' An invalid result keeps the form open for correction.
        If risultato.IsValid Then
            Me.Close()
            Me.DialogResult = DialogResult.OK
        End If
    End Sub

    Private Sub dataDocumento_GotFocus(sender As Object, e As EventArgs) Handles dataDocumento.GotFocus
        dataDocumento.CustomFormat = ""
        dataDocumento.Format = DateTimePickerFormat.Short
        ' An unset date becomes today's date on first focus.
        If dataset = False Then
            dataDocumento.Value = Now.Date
            ' The same date raises no ValueChanged, so the binding would not write it back.
            _value.Data = dataDocumento.Value
            dataset = True
        End If
    End Sub

    Private Sub dataDocumento_KeyDown(sender As Object, e As KeyEventArgs) Handles dataDocumento.KeyDown
        ' Delete clears the date: focus moves away, a one-space custom format blanks the picker,
        ' Data becomes Nothing and dataset resets so the next focus refills it.
        If e.KeyCode = Keys.Delete Then
            txtNumeroDocumento.Select()
            dataDocumento.CustomFormat = " "
            dataDocumento.Format = DateTimePickerFormat.Custom
            _value.Data = Nothing
            dataset = False
        End If
    End Sub

    Private Sub frmDatoFattureCollegate_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub
End Class
