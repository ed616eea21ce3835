' Switches the form's document-type dropdown to the types listed for a chosen group.
Imports FatturaElettronica
Imports DallaNix.clsmain
Imports DallaNix.frmMain

Partial Public Class frmFatturaOrdinaria
    Inherits System.Windows.Forms.Form

    Public Sub cambiaGruppoTipoDocumento(ByVal g As gruppoTipoDocumento)
        ' Set first, because the lookup below reads this field rather than the argument.
        _gruppoTipoDocumento = g
        Dim t As List(Of FatturaElettronica.Tabelle.Tabella) = TipiDocumentoList(_gruppoTipoDocumento)
        ddTipoDocumento.DataSource = t
    End Sub

End Class
