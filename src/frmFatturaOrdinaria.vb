' Declares the controls laid out on a designer-generated Windows form and the fields that hold its
' working state. That state centres on a FatturaOrdinaria object and one FatturaElettronicaBody
' item, with numeric identifiers and a clsmain.gruppoTipoDocumento value, and its Public fields
' can be reached from other classes.
Imports FatturaElettronica.Ordinaria
Imports FatturaElettronica.Ordinaria.FatturaElettronicaBody.DatiBeniServizi

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmFatturaOrdinaria
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend WithEvents lets Handles clauses in this class bind to each control's events, and
    ''' assigning another control to such a field moves those bindings to it.
    ''' </summary>
    Friend WithEvents Label40 As Label
    Friend WithEvents cpidPaeseDatiAnagrafici As customcombobox
    Friend WithEvents Label41 As Label
    Friend WithEvents Panel24 As Panel
    Friend WithEvents cpcodiceFiscale As AutoCompleteTextBoxSample.AutoCompleteTextbox
    Friend WithEvents Label42 As Label
    Friend WithEvents Panel25 As Panel
    Friend WithEvents Label43 As Label
    Friend WithEvents cpnumeroCivicoSede As TextBox
    Friend WithEvents Label44 As Label
    Friend WithEvents cpindirizzoSede As TextBox
    Friend WithEvents Panel26 As Panel
    Friend WithEvents cptxtdenominazione As AutoCompleteTextBoxSample.AutoCompleteTextbox
    Friend WithEvents Label45 As Label
    Friend WithEvents cpprovinciaSede As customcombobox
    Friend WithEvents Label36 As Label
    Friend WithEvents cpddregimefiscale As customcombobox
    Friend WithEvents Label30 As Label
    Friend WithEvents Panel14 As Panel
    Friend WithEvents Panel17 As Panel
    Friend WithEvents Panel18 As Panel
    Friend WithEvents PartDatiFattureCollegate1 As partDatiFattureCollegate
    Friend WithEvents cpriferimentoAmministrazione As TextBox
    Friend WithEvents Label37 As Label
    Friend WithEvents cpPECDestinatario As TextBox
    Friend WithEvents Label35 As Label
    Friend WithEvents cpcodiceDestinatario As TextBox
    Friend WithEvents Label34 As Label
    Friend WithEvents PartAllegati1 As partAllegati
    Friend WithEvents txtBeneficiario As TextBox
    Friend WithEvents Label46 As Label

    ''' <summary>
    ''' Dim at class level makes these fields Private, so only this class reads or sets them; the
    ''' Boolean starts as False.
    ''' </summary>
    Dim _new As Boolean
    Public f As FatturaElettronica.Ordinaria.FatturaOrdinaria
    Dim _selectedtab As Short

    Dim _curcodpag As String
    ''' <summary>
    ''' These Public Long identifiers start at 0 until assigned, so other code can set them before
    ''' the form uses them.
    ''' </summary>
    Public _curfatturaid As Long
    Public id_fattura_sorgente As Long

    Public fbodyitem As FatturaElettronica.Ordinaria.FatturaElettronicaBody.FatturaElettronicaBody

    Dim _nettoapagare As Decimal

    Public _gruppoTipoDocumento As clsmain.gruppoTipoDocumento
End Class
