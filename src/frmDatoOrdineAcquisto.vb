' Edits one purchase-order reference in a dialog. The carica setter binds the object's fields to
' the controls. The date picker's focus and Delete handlers set or clear the date, and Salva
' validates before closing with OK.
Imports FatturaElettronica.Common
Imports FatturaElettronica.Ordinaria.FatturaElettronicaBody.DatiGenerali
Imports FatturaElettronica.Validators
Imports FluentValidation
Imports Microsoft
Imports Microsoft.VisualBasic

Public Class frmDatoOrdineAcquisto

	Public _value As DatiOrdineAcquisto
	Public Property carica() As DatiOrdineAcquisto
		Get
			Return _value
		End Get
		Set(value As DatiOrdineAcquisto)
			_value = value
			' The flag is true only when the loaded object already has a date, so the first focus
			' on the picker fills in today's date only when the date is empty.
			dataset = _value IsNot Nothing AndAlso _value.Data.HasValue

			bindingSource.DataSource = _value

			clsmain.SetDataBindings(bindingSource, txtNumeroDocumento, "IdDocumento", False)
			clsmain.SetDataBindings(bindingSource, dataDocumento, "Data", True)
			clsmain.SetDataBindings(bindingSource, txtNumeroLinea, "NumItem", True)
			clsmain.SetDataBindings(bindingSource, txtCommessa, "CodiceCommessaConvenzione", True)
			clsmain.SetDataBindings(bindingSource, txtCodiceCUP, "CodiceCUP", True)
			clsmain.SetDataBindings(bindingSource, txtCodiceCIG, "CodiceCIG", True)

		End Set
	End Property

	Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
		Me.Close()
	End Sub

	Private Sub btnSalva_Click(sender As Object, e As EventArgs) Handles btnSalva.Click
		Dim validator As AbstractValidator(Of DatiDocumento) = New DatiOrdineAcquistoValidator()
		Dim result As Results.ValidationResult = validator.Validate(_value)

		' Messages are shown whether or not validation passes, and the dialog closes only on a
		' valid result.
		clsmain.showErrorMessages(Me, result)
		' show messages to the user		
		If result.IsValid Then
			Me.Close()
			Me.DialogResult = Windows.Forms.DialogResult.OK
		End If
	End Sub

	Private Sub dataDocumento_GotFocus(sender As Object, e As EventArgs) Handles dataDocumento.GotFocus
		' This restores the visible short format after Delete has blanked the display.
		dataDocumento.CustomFormat = ""
		dataDocumento.Format = DateTimePickerFormat.Short
		If dataset = False Then
			dataDocumento.Value = Now().Date
			' The same date raises no ValueChanged, so the binding would not write it back.
			_value.Data = dataDocumento.Value
			dataset = True
		End If
	End Sub

	Private Sub dataDocumento_KeyDown(sender As Object, e As KeyEventArgs) Handles dataDocumento.KeyDown
		If e.KeyCode = Keys.Delete Then
			' Focus moves away first, so focusing the picker again runs GotFocus and refills the
			' date.
			txtNumeroDocumento.Select()
			' A single-space custom format makes the picker look empty, since it always holds some
			' value.
			dataDocumento.CustomFormat = " "
			dataDocumento.Format = DateTimePickerFormat.Custom
			_value.Data = Nothing
			dataset = False
		End If
	End Sub

	Private dataset As Boolean = False
	Private Sub frmDatoOrdineAcquisto_Load(sender As Object, e As EventArgs) Handles Me.Load

	End Sub
End Class
