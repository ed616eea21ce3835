' Stand-in for the FatturaElettronica invoice object model, written for DallaNix from its callers
' and the public FatturaPA specification (version 1.2.x): the ordinary and PA invoice (FPR12, FPA12).
' Properties are declared in the order of the specification's elements (base class first).
Imports FatturaElettronica.Common
Imports Header = FatturaElettronica.Ordinaria.FatturaElettronicaHeader
Imports Body = FatturaElettronica.Ordinaria.FatturaElettronicaBody

Namespace FatturaElettronica.Ordinaria

    Public Class FatturaOrdinaria
        Inherits FatturaBase

        Public Property FatturaElettronicaHeader As New Header.FatturaElettronicaHeader
        Public Property FatturaElettronicaBody As New List(Of Body.FatturaElettronicaBody)

        Public Shared Function CreateInstance(tipo As Defaults.Instance) As FatturaOrdinaria
            Dim f As New FatturaOrdinaria
            f.FatturaElettronicaHeader.DatiTrasmissione.FormatoTrasmissione = If(tipo = Defaults.Instance.PubblicaAmministrazione, "FPA12", "FPR12")
            Return f
        End Function

        Protected Overrides ReadOnly Property XmlNamespace As String = "http://ivaservizi.agenziaentrate.gov.it/docs/xsd/fatture/v1.2"

        Protected Overrides ReadOnly Property Versione As String
            Get
                Return If(FatturaElettronicaHeader.DatiTrasmissione.FormatoTrasmissione, "FPR12")
            End Get
        End Property
    End Class

End Namespace

Namespace FatturaElettronica.Ordinaria.FatturaElettronicaHeader

    Public Class FatturaElettronicaHeader
        Public Property DatiTrasmissione As New DatiTrasmissione.DatiTrasmissione
        Public Property CedentePrestatore As New CedentePrestatore.CedentePrestatore
        Public Property CessionarioCommittente As New CessionarioCommittente.CessionarioCommittente
    End Class

End Namespace

Namespace FatturaElettronica.Ordinaria.FatturaElettronicaHeader.DatiTrasmissione

    Public Class IdTrasmittente
        Inherits IdFiscaleIVA
    End Class

    Public Class DatiTrasmissione
        Public Property IdTrasmittente As New IdTrasmittente
        Public Property ProgressivoInvio As String
        Public Property FormatoTrasmissione As String
        Public Property CodiceDestinatario As String
        Public Property PECDestinatario As String
    End Class

End Namespace

Namespace FatturaElettronica.Ordinaria.FatturaElettronicaHeader.CedentePrestatore

    Public Class DatiAnagraficiCedentePrestatore
        Inherits DatiAnagrafici
        Public Property AlboProfessionale As String
        Public Property ProvinciaAlbo As String
        Public Property NumeroIscrizioneAlbo As String
        Public Property DataIscrizioneAlbo As Date?
        Public Property RegimeFiscale As String
    End Class

    Public Class SedeCedentePrestatore
        Inherits Sede
    End Class

    Public Class IscrizioneREA
        Public Property Ufficio As String
        Public Property NumeroREA As String
        Public Property CapitaleSociale As Decimal?
        Public Property SocioUnico As String
        Public Property StatoLiquidazione As String
    End Class

    Public Class Contatti
        Public Property Email As String
    End Class

    Public Class CedentePrestatore
        Public Property DatiAnagrafici As New DatiAnagraficiCedentePrestatore
        Public Property Sede As New SedeCedentePrestatore
        Public Property IscrizioneREA As New IscrizioneREA
        Public Property Contatti As New Contatti
        Public Property RiferimentoAmministrazione As String
    End Class

End Namespace

Namespace FatturaElettronica.Ordinaria.FatturaElettronicaHeader.CessionarioCommittente

    Public Class DatiAnagraficiCessionarioCommittente
        Inherits DatiAnagrafici
    End Class

    Public Class SedeCessionarioCommittente
        Inherits Sede
    End Class

    Public Class CessionarioCommittente
        Public Property DatiAnagrafici As New DatiAnagraficiCessionarioCommittente
        Public Property Sede As New SedeCessionarioCommittente
    End Class

End Namespace

Namespace FatturaElettronica.Ordinaria.FatturaElettronicaBody

    Public Class FatturaElettronicaBody
        Public Property DatiGenerali As New DatiGenerali.DatiGenerali
        Public Property DatiBeniServizi As New DatiBeniServizi.DatiBeniServizi
        Public Property DatiVeicoli As New DatiVeicoli.DatiVeicoli
        Public Property DatiPagamento As New List(Of DatiPagamento.DatiPagamento)
        Public Property Allegati As New List(Of Allegati)
    End Class

End Namespace

Namespace FatturaElettronica.Ordinaria.FatturaElettronicaBody.DatiGenerali

    Public Class DatiRitenuta
        Public Property TipoRitenuta As String
        Public Property ImportoRitenuta As Decimal
        Public Property AliquotaRitenuta As Decimal
        Public Property CausalePagamento As String
    End Class

    Public Class DatiBollo
        Public Property BolloVirtuale As String
        Public Property ImportoBollo As Decimal?
    End Class

    Public Class DatiCassaPrevidenziale
        Public Property TipoCassa As String
        Public Property AlCassa As Decimal
        Public Property ImportoContributoCassa As Decimal
        Public Property ImponibileCassa As Decimal
        Public Property AliquotaIVA As Decimal
        Public Property Ritenuta As String
        Public Property Natura As String
        Public Property RiferimentoAmministrazione As String
    End Class

    Public Class DatiGeneraliDocumento
        Public Property TipoDocumento As String
        Public Property Divisa As String
        Public Property Data As Date
        Public Property Numero As String
        Public Property DatiRitenuta As New List(Of DatiRitenuta)
        Public Property DatiBollo As New DatiBollo
        Public Property DatiCassaPrevidenziale As New List(Of DatiCassaPrevidenziale)
        Public Property ScontoMaggiorazione As New List(Of ScontoMaggiorazione)
        Public Property ImportoTotaleDocumento As Decimal?
        Public Property Causale As New List(Of String)
    End Class

    Public Class DatiOrdineAcquisto
        Inherits DatiDocumento
    End Class

    Public Class DatiConvenzione
        Inherits DatiDocumento
    End Class

    Public Class DatiFattureCollegate
        Inherits DatiDocumento
    End Class

    Public Class DatiDDT
        Public Property NumeroDDT As String
        Public Property DataDDT As Date
        Public Property RiferimentoNumeroLinea As New List(Of Integer)
    End Class

    Public Class DatiGenerali
        Public Property DatiGeneraliDocumento As New DatiGeneraliDocumento
        Public Property DatiOrdineAcquisto As New List(Of DatiOrdineAcquisto)
        Public Property DatiConvenzione As New List(Of DatiConvenzione)
        Public Property DatiFattureCollegate As New List(Of DatiFattureCollegate)
        Public Property DatiDDT As New List(Of DatiDDT)
    End Class

End Namespace

Namespace FatturaElettronica.Ordinaria.FatturaElettronicaBody.DatiBeniServizi

    Public Class CodiceArticolo
        Public Property CodiceTipo As String
        Public Property CodiceValore As String
    End Class

    Public Class AltriDatiGestionali
        Public Property TipoDato As String
        Public Property RiferimentoTesto As String
        Public Property RiferimentoNumero As Decimal?
        Public Property RiferimentoData As Date?
    End Class

    ''' <summary>
    ''' One invoice line. prezzocalc is raised whenever a value the line total depends on
    ''' (unit price, quantity, discounts) is assigned.
    ''' </summary>
    Public Class DettaglioLinee
        ''' <summary>
        ''' The library's DettaglioLinee declares no such event. Here only the setters of Quantita,
        ''' PrezzoUnitario and ScontoMaggiorazione raise it, and assigning a new list is what raises
        ''' it for discounts: adding to or removing from the list returned by ScontoMaggiorazione
        ''' raises nothing. PrezzoTotale is a plain property that this class never recomputes, so a
        ''' handler of this event must set it.
        ''' </summary>
        Public Event prezzocalc As EventHandler

        Private _quantita As Decimal?
        Private _prezzoUnitario As Decimal
        Private _sconti As New List(Of ScontoMaggiorazione)

        Public Property NumeroLinea As Integer
        Public Property CodiceArticolo As New List(Of CodiceArticolo)
        Public Property Descrizione As String
        Public Property Quantita As Decimal?
            Get
                Return _quantita
            End Get
            Set(value As Decimal?)
                _quantita = value
                RaiseEvent prezzocalc(Me, EventArgs.Empty)
            End Set
        End Property
        Public Property UnitaMisura As String
        Public Property PrezzoUnitario As Decimal
            Get
                Return _prezzoUnitario
            End Get
            Set(value As Decimal)
                _prezzoUnitario = value
                RaiseEvent prezzocalc(Me, EventArgs.Empty)
            End Set
        End Property
        Public Property ScontoMaggiorazione As List(Of ScontoMaggiorazione)
            Get
                Return _sconti
            End Get
            Set(value As List(Of ScontoMaggiorazione))
                _sconti = value
                RaiseEvent prezzocalc(Me, EventArgs.Empty)
            End Set
        End Property
        Public Property PrezzoTotale As Decimal
        Public Property AliquotaIVA As Decimal
        Public Property Ritenuta As String
        Public Property Natura As String
        Public Property AltriDatiGestionali As New List(Of AltriDatiGestionali)
    End Class

    Public Class DatiRiepilogo
        Public Property AliquotaIVA As Decimal
        Public Property Natura As String
        Public Property ImponibileImporto As Decimal
        Public Property Imposta As Decimal
        Public Property EsigibilitaIVA As String
        Public Property RiferimentoNormativo As String
    End Class

    Public Class DatiBeniServizi
        Public Property DettaglioLinee As New List(Of DettaglioLinee)
        Public Property DatiRiepilogo As New List(Of DatiRiepilogo)
    End Class

End Namespace

Namespace FatturaElettronica.Ordinaria.FatturaElettronicaBody.DatiVeicoli

    Public Class DatiVeicoli
        Public Property Data As Date?
        Public Property TotalePercorso As String
    End Class

End Namespace

Namespace FatturaElettronica.Ordinaria.FatturaElettronicaBody.DatiPagamento

    Public Class DettaglioPagamento
        Public Property Beneficiario As String
        Public Property ModalitaPagamento As String
        Public Property DataRiferimentoTerminiPagamento As Date?
        Public Property GiorniTerminiPagamento As Integer?
        Public Property DataScadenzaPagamento As Date?
        Public Property ImportoPagamento As Decimal
        Public Property IstitutoFinanziario As String
        Public Property IBAN As String
        Public Property BIC As String
        Public Property ScontoPagamentoAnticipato As Decimal?
    End Class

    Public Class DatiPagamento
        Public Property CondizioniPagamento As String
        Public Property DettaglioPagamento As New List(Of DettaglioPagamento)
    End Class

End Namespace
