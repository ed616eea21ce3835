' Stand-in for the FatturaElettronica invoice object model, written for DallaNix from its callers
' and the public FatturaPA specification: the blocks shared by the ordinary and the simplified invoice.
' Properties are declared in the order of the specification's elements (base class first).
Namespace FatturaElettronica.Common

    Public Class IdFiscaleIVA
        Public Property IdPaese As String
        Public Property IdCodice As String
    End Class

    Public Class DenominazioneNomeCognome
        Public Property Denominazione As String
        Public Property Nome As String
        Public Property Cognome As String
    End Class

    Public Class Anagrafica
        Inherits DenominazioneNomeCognome
        Public Property Titolo As String
    End Class

    Public Class DatiAnagrafici
        Public Property IdFiscaleIVA As New IdFiscaleIVA
        Public Property CodiceFiscale As String
        Public Property Anagrafica As New Anagrafica
    End Class

    Public Class Sede
        Public Property Indirizzo As String
        Public Property NumeroCivico As String
        Public Property CAP As String
        Public Property Comune As String
        Public Property Provincia As String
        Public Property Nazione As String
    End Class

    Public Class ScontoMaggiorazione
        Public Property Tipo As String
        Public Property Percentuale As Decimal?
        Public Property Importo As Decimal?
    End Class

    ''' <summary>Reference to another document (order, agreement, linked invoice).</summary>
    Public Class DatiDocumento
        Public Property RiferimentoNumeroLinea As New List(Of Integer)
        Public Property IdDocumento As String
        Public Property Data As Date?
        Public Property NumItem As String
        Public Property CodiceCommessaConvenzione As String
        Public Property CodiceCUP As String
        Public Property CodiceCIG As String
    End Class

    Public Class Allegati
        Public Property NomeAttachment As String
        Public Property FormatoAttachment As String
        Public Property DescrizioneAttachment As String
        Public Property Attachment As Byte()
    End Class

End Namespace
