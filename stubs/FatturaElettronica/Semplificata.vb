' Stand-in for the FatturaElettronica invoice object model, written for DallaNix from its callers
' and the public FatturaPA specification (simplified invoice, version 1.0, FSM10).
' Properties are declared in the order of the specification's elements (base class first).
Imports FatturaElettronica.Common
Imports Header = FatturaElettronica.Semplificata.FatturaElettronicaHeader
Imports Body = FatturaElettronica.Semplificata.FatturaElettronicaBody

Namespace FatturaElettronica.Semplificata

    Public Class FatturaSemplificata
        Inherits FatturaBase

        Public Property FatturaElettronicaHeader As New Header.FatturaElettronicaHeader
        Public Property FatturaElettronicaBody As New List(Of Body.FatturaElettronicaBody)

        ''' <summary>Always a simplified invoice (FSM10), whatever the instance asked for.</summary>
        Public Shared Function CreateInstance(tipo As Defaults.Instance) As FatturaSemplificata
            Dim f As New FatturaSemplificata
            f.FatturaElettronicaHeader.DatiTrasmissione.FormatoTrasmissione = "FSM10"
            Return f
        End Function

        Protected Overrides ReadOnly Property XmlNamespace As String = "http://ivaservizi.agenziaentrate.gov.it/docs/xsd/fatture/v1.0"
        Protected Overrides ReadOnly Property Versione As String = "FSM10"
    End Class

End Namespace

Namespace FatturaElettronica.Semplificata.FatturaElettronicaHeader

    Public Class FatturaElettronicaHeader
        Public Property DatiTrasmissione As New Ordinaria.FatturaElettronicaHeader.DatiTrasmissione.DatiTrasmissione
        Public Property CedentePrestatore As New CedentePrestatore.CedentePrestatore
        Public Property CessionarioCommittente As New CessionarioCommittente.CessionarioCommittente
    End Class

End Namespace

Namespace FatturaElettronica.Semplificata.FatturaElettronicaHeader.CedentePrestatore

    Public Class SedeCedentePrestatore
        Inherits Sede
    End Class

    Public Class CedentePrestatore
        Public Property IdFiscaleIVA As New IdFiscaleIVA
        Public Property CodiceFiscale As String
        Public Property Denominazione As String
        Public Property Nome As String
        Public Property Cognome As String
        Public Property Sede As New SedeCedentePrestatore
        Public Property RegimeFiscale As String
    End Class

End Namespace

Namespace FatturaElettronica.Semplificata.FatturaElettronicaHeader.CessionarioCommittente

    Public Class IdentificativiFiscali
        Public Property IdFiscaleIVA As New IdFiscaleIVA
        Public Property CodiceFiscale As String
    End Class

    Public Class AltriDatiIdentificativi
        Inherits DenominazioneNomeCognome
        Public Property Sede As New Sede
    End Class

    Public Class CessionarioCommittente
        Public Property IdentificativiFiscali As New IdentificativiFiscali
        Public Property AltriDatiIdentificativi As New AltriDatiIdentificativi
    End Class

End Namespace

Namespace FatturaElettronica.Semplificata.FatturaElettronicaBody

    Public Class FatturaElettronicaBody
        Public Property DatiGenerali As New DatiGenerali.DatiGenerali
        Public Property DatiBeniServizi As New List(Of DatiBeniServizi.DatiBeniServizi)
        Public Property Allegati As New List(Of Allegati)
    End Class

End Namespace

Namespace FatturaElettronica.Semplificata.FatturaElettronicaBody.DatiGenerali

    Public Class DatiGeneraliDocumento
        Public Property TipoDocumento As String
        Public Property Divisa As String
        Public Property Data As Date
        Public Property Numero As String
    End Class

    Public Class DatiGenerali
        Public Property DatiGeneraliDocumento As New DatiGeneraliDocumento
    End Class

End Namespace

Namespace FatturaElettronica.Semplificata.FatturaElettronicaBody.DatiBeniServizi

    ''' <summary>Imposta or Aliquota: the file carries Imposta when it is set, Aliquota otherwise.</summary>
    Public Class DatiIVA
        Implements ISaltaElementi
        Public Property Imposta As Decimal?
        Public Property Aliquota As Decimal

        Private Function Salta(nome As String) As Boolean Implements ISaltaElementi.Salta
            Return nome = "Aliquota" AndAlso Imposta.HasValue
        End Function
    End Class

    Public Class DatiBeniServizi
        Public Property Descrizione As String
        Public Property Importo As Decimal
        Public Property DatiIVA As New DatiIVA
        Public Property Natura As String
        Public Property RiferimentoNormativo As String
    End Class

End Namespace
