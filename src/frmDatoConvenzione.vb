' Edits one DatiConvenzione object in a dialog. Setting carica binds six controls to it through
' bindingSource, so edits go straight into the object. The dataset flag records whether the object
' holds a date; the date picker's focus and Delete handlers read and change it. Saving validates
' the object, shows any errors, and closes with OK only when it is valid.
Imports FatturaElettronica.Common
Imports FatturaElettronica.Ordinaria
Imports FatturaElettronica.Ordinaria.FatturaElettronicaBody.DatiGenerali
Imports FatturaElettronica.Validators

Public Class frmDatoConvenzione

    Public _value As DatiConvenzione
    ''' <summary>
    ''' True once the object has a date, so focusing the picker never overwrites an existing one.
    ''' </summary>
    Private dataset As Boolean = False

    Public Property carica() As DatiConvenzione
        Get
            Return Me._value
        End Get

        Set(ByVal value As DatiConvenzione)

            Me._value = value
            ' Nothing, or a missing date, leaves the flag False, so the first focus fills in
            ' today.
            dataset = value IsNot Nothing AndAlso value.Data.HasValue
            bindingSource.DataSource = Me._value

            SetDataBindings(bindingSource, txtNumeroDocumento, "IdDocumento", False)
            SetDataBindings(bindingSource, dataDocumento, "Data", True)
            SetDataBindings(bindingSource, txtNumeroLinea, "NumItem", True)
            SetDataBindings(bindingSource, txtCommessa, "CodiceCommessaConvenzione", True)
            SetDataBindings(bindingSource, txtCodiceCUP, "CodiceCUP", True)
            SetDataBindings(bindingSource, txtCodiceCIG, "CodiceCIG", True)
        End Set
    End Property

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub btnSalva_Click(sender As Object, e As EventArgs) Handles btnSalva.Click
        Dim validationResults As FluentValidation.Results.ValidationResult = New DatiConvenzioneValidator().Validate(TryCast(Me._value, DatiDocumento))

        showErrorMessages(Me, validationResults)

        ' Invalid input keeps the form open with the messages shown.
        If validationResults.IsValid Then
            Me.Close()
            DialogResult = DialogResult.OK
        End If

    End Sub

    Private Sub dataDocumento_GotFocus(sender As Object, e As EventArgs) Handles dataDocumento.GotFocus
        ' Undoes the one-space blank format set on Delete.
        dataDocumento.CustomFormat = ""
        dataDocumento.Format = DateTimePickerFormat.[Short]

        If Not dataset Then
            ' For example, an object with no date gets today's date on its first focus.
            dataDocumento.Value = Now().Date
            ' The same date raises no ValueChanged, so the binding would not write it back.
            _value.Data = dataDocumento.Value
            dataset = True
        End If
    End Sub

    Private Sub dataDocumento_KeyDown(sender As Object, e As KeyEventArgs) Handles dataDocumento.KeyDown
        If e.KeyCode = Keys.Delete Then
            ' Focus leaves first, so the next entry raises GotFocus and restores the format. The
            ' display is blanked and the date removed.
            txtNumeroDocumento.Select()
            dataDocumento.CustomFormat = " "
            dataDocumento.Format = DateTimePickerFormat.Custom
            _value.Data = Nothing
            dataset = False
        End If
    End Sub

    ''' <summary>
    ''' Load does nothing; carica must be set before the date handlers run, since they write to
    ''' _value.
    ''' </summary>
    Private Sub frmDatoConvenzione_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

End Class
