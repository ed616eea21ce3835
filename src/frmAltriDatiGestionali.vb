Imports FatturaElettronica

Public Class frmAltriDatiGestionali
    Public _frmpadre As frmRigaFatturaOrdinaria
    ''' <summary>
    ''' Starts as an empty record; the fields are bound to it, it is validated, and it is appended
    ''' to the parent form's list only when valid.
    ''' </summary>
    Private _value As New Ordinaria.FatturaElettronicaBody.DatiBeniServizi.AltriDatiGestionali
    ''' <summary>
    ''' True once the date picker holds a real date. The first focus on the picker sets it, and
    ''' Delete clears it.
    ''' </summary>
    Dim dataset As Boolean = False


    Private Sub frmAltriDatiGestionali_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        BindingSource1.DataSource = _value

        setDataBindings(BindingSource1, txtrifnumero, "RiferimentoNumero", True)
        setDataBindings(BindingSource1, txtriftesto, "RiferimentoTesto", False)
        setDataBindings(BindingSource1, txtrifdato, "TipoDato", False)
        setDataBindings(BindingSource1, txtridata, "RiferimentoData", True)


        ' The record is always new here, so this branch only runs if a date was assigned before
        ' Load.
        If Not (IsNothing(_value.RiferimentoData)) Then
            txtridata.CustomFormat = ""  'Facendo in questo modo ...
            txtridata.Format = DateTimePickerFormat.Short    ' e' possibile impostare la data a valore nullo.
        End If
    End Sub

    ''' <summary>
    ''' Closes without adding anything, so the values typed in are discarded.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub btnAvanti_Click(sender As Object, e As EventArgs) Handles btnAvanti.Click


        Dim _v = New Validators.AltriDatiGestionaliValidator

        Dim _r = _v.Validate(_value)


        ' Messages are shown whether or not validation passes. Only a valid record is added.
        showErrorMessages(Me, _r)

        If _r.IsValid Then
            _frmpadre.altridatigestionalilist.Add(_value)
            ' The row receives a new list holding every entry added so far, not only this one.
            _frmpadre._riga.AltriDatiGestionali = _frmpadre.altridatigestionalilist.ToList()
            Me.Close()
        End If

    End Sub


    Private Sub txtdata_KeyDown(sender As Object, e As KeyEventArgs) Handles txtridata.KeyDown

        If (e.KeyCode = Keys.Delete) Then
            ' Focus leaves the picker, so returning to it raises GotFocus again, which refills
            ' today's date.
            Me.txtrifdato.Select()
            _value.RiferimentoData = Nothing
            dataset = False
            ' A single-space custom format makes the picker show nothing for the cleared date.
            Me.txtridata.CustomFormat = " "
            Me.txtridata.Format = DateTimePickerFormat.Custom

        End If

    End Sub

    Private Sub txtdata_GotFocus(sender As Object, e As EventArgs) Handles txtridata.GotFocus
        Me.txtridata.CustomFormat = ""                '<--Facendo in questo modo ...
        Me.txtridata.Format = DateTimePickerFormat.Short  ' e' possibile impostare i DateTimePicker su NULL

        ' For example, after Delete the next focus sets today's date once. Later focus changes
        ' keep whatever date was picked.
        If dataset = False Then
            Me.txtridata.Value = Now.Date
            ' The same date raises no ValueChanged, so the binding would not write it back.
            _value.RiferimentoData = Me.txtridata.Value
            dataset = True
        End If
    End Sub

    Private Sub txtridata_ValueChanged(sender As Object, e As EventArgs) Handles txtridata.ValueChanged

    End Sub
End Class
