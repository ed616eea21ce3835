' Keeps the working state of a form: bindable lists of line details, payment details and summary
' rows, plus flags and the current date. The constructor builds the controls, then routes data
' errors from the DDT grid to a handler on this form. Dispose frees the components container
' before the base form.
Imports System.Data.SQLite
Imports System.Windows.Forms.VisualStyles.VisualStyleElement

Partial Public Class frmFatturaOrdinaria
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Private _curdate As Date = Now
    Private _filesource As String = ""
    Private _load As Boolean = False
    Private _show As Boolean = False
    ''' <summary>
    ''' BindingList raises ListChanged on add, remove and reset, so controls bound to it refresh
    ''' without manual reloading.
    ''' </summary>
    Public benieservizilist As New System.ComponentModel.BindingList(Of FatturaElettronica.Ordinaria.FatturaElettronicaBody.DatiBeniServizi.DettaglioLinee)
    Public dettagliopagamentolist As New System.ComponentModel.BindingList(Of FatturaElettronica.Ordinaria.FatturaElettronicaBody.DatiPagamento.DettaglioPagamento)
    Public DettagliLineeSoggetteACassa As New List(Of Integer)
    Private _curesito As clsmain.Stati = clsmain.Stati.NotSet
    Public lstpagamenti As New List(Of pagamenti)
    Public applicaScontoMaggiorazioneAImponibile As Boolean = False '29.03.2021
    Private datiRiepilogoList As New System.ComponentModel.BindingList(Of FatturaElettronica.Ordinaria.FatturaElettronicaBody.DatiBeniServizi.DatiRiepilogo)
    Private _oldmetodo As String = ""

    Public Sub New()
        InitializeComponent()
        ' The DDT grid lives in partDatiDDT; its date errors get this form's message.
        AddHandler PartDatiDDT1.dgvDatiDDT.DataError, AddressOf dgvDatiDDT_DataError
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Placed in Finally so the base form is disposed even if releasing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
