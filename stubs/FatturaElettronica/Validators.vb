' Stand-in for the FatturaElettronica invoice object model, written for DallaNix from its callers
' and the public FatturaPA specification: FluentValidation validators with the specification's rules.
' Property names in the results follow the property paths (e.g. "FatturaElettronicaBody[0].DatiGenerali...").
Imports System.Globalization
Imports System.Runtime.CompilerServices
Imports FatturaElettronica.Common
Imports FatturaElettronica.Tabelle
Imports OH = FatturaElettronica.Ordinaria.FatturaElettronicaHeader
Imports OB = FatturaElettronica.Ordinaria.FatturaElettronicaBody
Imports S = FatturaElettronica.Semplificata

Namespace FatturaElettronica.Validators

    Friend Module Regole
        <Extension>
        Function Codice(Of T)(rb As IRuleBuilder(Of T, String), tab As Tabella) As IRuleBuilderOptions(Of T, String)
            Return rb.Must(Function(c) String.IsNullOrEmpty(c) OrElse tab.Contiene(c)).WithMessage("{PropertyName}: codice '{PropertyValue}' non previsto")
        End Function

        Function Valorizzato(id As IdFiscaleIVA) As Boolean
            Return id IsNot Nothing AndAlso Not String.IsNullOrEmpty(id.IdCodice)
        End Function

        Function Pieno(s As String) As Boolean
            Return Not String.IsNullOrEmpty(s)
        End Function

        Friend Const NonVuoto As String = "non presente a fronte di AliquotaIVA pari a zero"
        Friend Const Vuoto As String = "presente a fronte di AliquotaIVA diversa da zero"
        Friend Const MancaIdentificativo As String = "IdFiscaleIVA e CodiceFiscale non valorizzati (almeno uno dei due deve essere valorizzato)"
        Friend Const MancaNome As String = "Denominazione oppure Nome e Cognome devono essere valorizzati"
    End Module

    ''' <summary>Base of the validators here: the default messages are the Italian ones.</summary>
    Public MustInherit Class ValidatorBase(Of T)
        Inherits AbstractValidator(Of T)
        Shared Sub New()
            ValidatorOptions.Global.LanguageManager.Culture = New CultureInfo("it")
        End Sub
    End Class

    ''' <summary>Only the type is used (as a designer data source).</summary>
    Public Class TerzoIntermediarioOSoggettoEmittenteValidator
    End Class

    Public Class IdFiscaleIVAValidator
        Inherits ValidatorBase(Of IdFiscaleIVA)
        Public Sub New()
            RuleFor(Function(x) x.IdPaese).NotEmpty().Codice(New IdPaese)
            RuleFor(Function(x) x.IdCodice).NotEmpty().MaximumLength(28)
        End Sub
    End Class

    Public Class NomeValidator(Of T As DenominazioneNomeCognome)
        Inherits ValidatorBase(Of T)
        Public Sub New()
            RuleFor(Function(x) x.Denominazione).NotEmpty().When(Function(x) Not Pieno(x.Nome) AndAlso Not Pieno(x.Cognome)).WithMessage(MancaNome)
            RuleFor(Function(x) x.Denominazione).Empty().When(Function(x) Pieno(x.Nome) OrElse Pieno(x.Cognome)).WithMessage("Denominazione non ammessa insieme a Nome e Cognome")
            RuleFor(Function(x) x.Denominazione).MaximumLength(80)
            RuleFor(Function(x) x.Nome).NotEmpty().When(Function(x) Not Pieno(x.Denominazione)).WithMessage(MancaNome).MaximumLength(60)
            RuleFor(Function(x) x.Cognome).NotEmpty().When(Function(x) Not Pieno(x.Denominazione)).WithMessage(MancaNome).MaximumLength(60)
        End Sub
    End Class

    Public Class SedeValidator(Of T As Sede)
        Inherits ValidatorBase(Of T)
        Public Sub New()
            RuleFor(Function(x) x.Indirizzo).NotEmpty().MaximumLength(60)
            RuleFor(Function(x) x.NumeroCivico).MaximumLength(8)
            RuleFor(Function(x) x.CAP).NotEmpty().Matches("^[0-9]{5}$")
            RuleFor(Function(x) x.Comune).NotEmpty().MaximumLength(60)
            RuleFor(Function(x) x.Provincia).Matches("^[A-Z]{2}$")
            RuleFor(Function(x) x.Nazione).NotEmpty().Codice(New IdPaese)
        End Sub
    End Class

    Public Class DatiAnagraficiValidator(Of T As DatiAnagrafici)
        Inherits ValidatorBase(Of T)
        Public Sub New()
            RuleFor(Function(x) x.IdFiscaleIVA).SetValidator(New IdFiscaleIVAValidator).When(Function(x) Valorizzato(x.IdFiscaleIVA))
            RuleFor(Function(x) x.CodiceFiscale).Matches("^[A-Z0-9]{11,16}$")
            RuleFor(Function(x) x.Anagrafica).SetValidator(New NomeValidator(Of Anagrafica))
            RuleFor(Function(x) x.Anagrafica.Titolo).MaximumLength(10)
        End Sub
    End Class

    Public Class DatiTrasmissioneValidator
        Inherits ValidatorBase(Of OH.DatiTrasmissione.DatiTrasmissione)
        Public Sub New()
            RuleFor(Function(x) x.IdTrasmittente.IdPaese).NotEmpty().Codice(New IdPaese)
            RuleFor(Function(x) x.IdTrasmittente.IdCodice).NotEmpty().MaximumLength(28)
            RuleFor(Function(x) x.ProgressivoInvio).NotEmpty().Matches("^[A-Za-z0-9]{1,10}$")
            RuleFor(Function(x) x.FormatoTrasmissione).Must(Function(v) {"FPA12", "FPR12", "FSM10"}.Contains(v)).WithMessage("FormatoTrasmissione non valido")
            RuleFor(Function(x) x.CodiceDestinatario).NotEmpty()
            RuleFor(Function(x) x.CodiceDestinatario).Length(6).When(Function(x) x.FormatoTrasmissione = "FPA12")
            RuleFor(Function(x) x.CodiceDestinatario).Length(7).When(Function(x) x.FormatoTrasmissione <> "FPA12")
            RuleFor(Function(x) x.PECDestinatario).Length(7, 256)
        End Sub
    End Class

    Public Class CedentePrestatoreValidator
        Inherits ValidatorBase(Of OH.CedentePrestatore.CedentePrestatore)
        Public Sub New()
            RuleFor(Function(x) x.DatiAnagrafici).SetValidator(New DatiAnagraficiValidator(Of OH.CedentePrestatore.DatiAnagraficiCedentePrestatore))
            RuleFor(Function(x) x.DatiAnagrafici.IdFiscaleIVA).Must(AddressOf Valorizzato).WithMessage("IdFiscaleIVA del cedente/prestatore non valorizzato")
            RuleFor(Function(x) x.DatiAnagrafici.RegimeFiscale).NotEmpty().Codice(New RegimeFiscale)
            RuleFor(Function(x) x.DatiAnagrafici.ProvinciaAlbo).Matches("^[A-Z]{2}$")
            RuleFor(Function(x) x.Sede).SetValidator(New SedeValidator(Of OH.CedentePrestatore.SedeCedentePrestatore))
            Me.When(Function(x) XmlMap.HaContenuto(x.IscrizioneREA),
                 Sub()
                     RuleFor(Function(x) x.IscrizioneREA.Ufficio).NotEmpty().Matches("^[A-Z]{2}$")
                     RuleFor(Function(x) x.IscrizioneREA.NumeroREA).NotEmpty().MaximumLength(20)
                     RuleFor(Function(x) x.IscrizioneREA.SocioUnico).Codice(New SocioUnico)
                     RuleFor(Function(x) x.IscrizioneREA.StatoLiquidazione).NotEmpty().Codice(New StatoLiquidazione)
                 End Sub)
            RuleFor(Function(x) x.RiferimentoAmministrazione).MaximumLength(20)
        End Sub
    End Class

    Public Class CessionarioCommittenteValidator
        Inherits ValidatorBase(Of OH.CessionarioCommittente.CessionarioCommittente)
        Public Sub New()
            RuleFor(Function(x) x.DatiAnagrafici).SetValidator(New DatiAnagraficiValidator(Of OH.CessionarioCommittente.DatiAnagraficiCessionarioCommittente))
            ' This rule sets no error code, so a failure carries FluentValidation's default code
            ' (the name of the rule's validator) instead of the numeric SDI error code that the
            ' library attaches to this IdFiscaleIVA/CodiceFiscale check; the same holds for every
            ' rule in this stub.
            RuleFor(Function(x) x.DatiAnagrafici.IdFiscaleIVA).Must(Function(x, v) Valorizzato(v) OrElse Pieno(x.DatiAnagrafici.CodiceFiscale)).WithMessage(MancaIdentificativo)
            RuleFor(Function(x) x.Sede).SetValidator(New SedeValidator(Of OH.CessionarioCommittente.SedeCessionarioCommittente))
        End Sub
    End Class

    Public Class ScontoMaggiorazioneValidator
        Inherits ValidatorBase(Of Common.ScontoMaggiorazione)
        Public Sub New()
            RuleFor(Function(x) x.Tipo).NotEmpty().Codice(New Tabelle.ScontoMaggiorazione)
            RuleFor(Function(x) x.Percentuale).NotNull().When(Function(x) Pieno(x.Tipo) AndAlso x.Importo Is Nothing).WithMessage("Percentuale e Importo non presenti a fronte di Tipo valorizzato")
        End Sub
    End Class

    Public Class DatiRitenutaValidator
        Inherits ValidatorBase(Of OB.DatiGenerali.DatiRitenuta)
        Public Sub New()
            RuleFor(Function(x) x.TipoRitenuta).NotEmpty().Codice(New TipoRitenuta)
            RuleFor(Function(x) x.AliquotaRitenuta).InclusiveBetween(0D, 100D)
            RuleFor(Function(x) x.CausalePagamento).NotEmpty().Codice(New CausalePagamento)
        End Sub
    End Class

    Public Class DatiCassaPrevidenzialeValidator
        Inherits ValidatorBase(Of OB.DatiGenerali.DatiCassaPrevidenziale)
        Public Sub New()
            RuleFor(Function(x) x.TipoCassa).NotEmpty().Codice(New TipoCassa)
            RuleFor(Function(x) x.AlCassa).InclusiveBetween(0D, 100D)
            RuleFor(Function(x) x.Natura).NotEmpty().When(Function(x) x.AliquotaIVA = 0).WithMessage("Natura " & NonVuoto)
            RuleFor(Function(x) x.Natura).Empty().When(Function(x) x.AliquotaIVA <> 0).WithMessage("Natura " & Vuoto)
            RuleFor(Function(x) x.Natura).Codice(New Natura)
            RuleFor(Function(x) x.Ritenuta).Equal("SI").When(Function(x) Pieno(x.Ritenuta))
            RuleFor(Function(x) x.RiferimentoAmministrazione).MaximumLength(20)
        End Sub
    End Class

    Public Class DatiDocumentoValidator
        Inherits ValidatorBase(Of DatiDocumento)
        Public Sub New()
            RuleFor(Function(x) x.IdDocumento).NotEmpty().MaximumLength(20)
            RuleFor(Function(x) x.NumItem).MaximumLength(20)
            RuleFor(Function(x) x.CodiceCommessaConvenzione).MaximumLength(100)
            RuleFor(Function(x) x.CodiceCUP).MaximumLength(15)
            RuleFor(Function(x) x.CodiceCIG).MaximumLength(15)
        End Sub
    End Class

    Public Class DatiOrdineAcquistoValidator
        Inherits DatiDocumentoValidator
    End Class

    Public Class DatiConvenzioneValidator
        Inherits DatiDocumentoValidator
    End Class

    Public Class DatiFattureCollegateValidator
        Inherits DatiDocumentoValidator
    End Class

    Public Class AltriDatiGestionaliValidator
        Inherits ValidatorBase(Of OB.DatiBeniServizi.AltriDatiGestionali)
        Public Sub New()
            RuleFor(Function(x) x.TipoDato).NotEmpty().MaximumLength(10)
            RuleFor(Function(x) x.RiferimentoTesto).MaximumLength(60)
        End Sub
    End Class

    Public Class DettaglioLineeValidator
        Inherits ValidatorBase(Of OB.DatiBeniServizi.DettaglioLinee)
        Public Sub New()
            RuleForEach(Function(x) x.CodiceArticolo).ChildRules(Sub(c)
                                                                     c.RuleFor(Function(y) y.CodiceTipo).NotEmpty().MaximumLength(35)
                                                                     c.RuleFor(Function(y) y.CodiceValore).NotEmpty().MaximumLength(35)
                                                                 End Sub)
            RuleFor(Function(x) x.Descrizione).NotEmpty().MaximumLength(1000)
            RuleFor(Function(x) x.UnitaMisura).MaximumLength(10)
            RuleForEach(Function(x) x.ScontoMaggiorazione).SetValidator(New ScontoMaggiorazioneValidator)
            RuleFor(Function(x) x.Ritenuta).Equal("SI").When(Function(x) Pieno(x.Ritenuta))
            RuleFor(Function(x) x.Natura).NotEmpty().When(Function(x) x.AliquotaIVA = 0).WithMessage("Natura " & NonVuoto)
            RuleFor(Function(x) x.Natura).Empty().When(Function(x) x.AliquotaIVA <> 0).WithMessage("Natura " & Vuoto)
            RuleFor(Function(x) x.Natura).Codice(New Natura)
            RuleForEach(Function(x) x.AltriDatiGestionali).SetValidator(New AltriDatiGestionaliValidator)
        End Sub
    End Class

    Public Class DatiRiepilogoValidator
        Inherits ValidatorBase(Of OB.DatiBeniServizi.DatiRiepilogo)
        Public Sub New()
            RuleFor(Function(x) x.Natura).NotEmpty().When(Function(x) x.AliquotaIVA = 0).WithMessage("Natura " & NonVuoto)
            RuleFor(Function(x) x.Natura).Empty().When(Function(x) x.AliquotaIVA <> 0).WithMessage("Natura " & Vuoto)
            RuleFor(Function(x) x.Natura).Codice(New Natura)
            RuleFor(Function(x) x.EsigibilitaIVA).Codice(New EsigibilitaIVA)
            RuleFor(Function(x) x.RiferimentoNormativo).MaximumLength(100)
        End Sub
    End Class

    Public Class DettaglioPagamentoValidator
        Inherits ValidatorBase(Of OB.DatiPagamento.DettaglioPagamento)
        Public Sub New()
            RuleFor(Function(x) x.Beneficiario).MaximumLength(200)
            RuleFor(Function(x) x.ModalitaPagamento).NotEmpty().Codice(New ModalitaPagamento)
            RuleFor(Function(x) x.IstitutoFinanziario).MaximumLength(80)
            RuleFor(Function(x) x.IBAN).Length(15, 34)
            RuleFor(Function(x) x.BIC).Length(8, 11)
        End Sub
    End Class

    Public Class DatiGeneraliDocumentoValidator
        Inherits ValidatorBase(Of OB.DatiGenerali.DatiGeneraliDocumento)
        Public Sub New()
            RuleFor(Function(x) x.TipoDocumento).NotEmpty().Codice(New TipoDocumento)
            RuleFor(Function(x) x.TipoDocumento).Must(Function(v) Not {"TD07", "TD08", "TD09"}.Contains(v)).WithMessage("TipoDocumento riservato alla fattura semplificata")
            RuleFor(Function(x) x.Divisa).NotEmpty().Matches("^[A-Z]{3}$")
            RuleFor(Function(x) x.Data).NotEmpty()
            RuleFor(Function(x) x.Numero).NotEmpty().MaximumLength(20).Matches("[0-9]").WithMessage("Numero deve contenere almeno un carattere numerico")
            RuleForEach(Function(x) x.DatiRitenuta).SetValidator(New DatiRitenutaValidator)
            RuleFor(Function(x) x.DatiBollo.BolloVirtuale).Equal("SI").When(Function(x) Pieno(x.DatiBollo.BolloVirtuale))
            RuleForEach(Function(x) x.DatiCassaPrevidenziale).SetValidator(New DatiCassaPrevidenzialeValidator)
            RuleForEach(Function(x) x.ScontoMaggiorazione).SetValidator(New ScontoMaggiorazioneValidator)
            RuleForEach(Function(x) x.Causale).MaximumLength(200)
        End Sub
    End Class

    Public Class FatturaElettronicaBodyValidator
        Inherits ValidatorBase(Of OB.FatturaElettronicaBody)
        Public Sub New()
            RuleFor(Function(x) x.DatiGenerali.DatiGeneraliDocumento).SetValidator(New DatiGeneraliDocumentoValidator)
            RuleForEach(Function(x) x.DatiGenerali.DatiOrdineAcquisto).SetValidator(New DatiOrdineAcquistoValidator)
            RuleForEach(Function(x) x.DatiGenerali.DatiConvenzione).SetValidator(New DatiConvenzioneValidator)
            RuleForEach(Function(x) x.DatiGenerali.DatiFattureCollegate).SetValidator(New DatiDocumentoValidator)
            RuleForEach(Function(x) x.DatiGenerali.DatiDDT).ChildRules(Sub(d) d.RuleFor(Function(y) y.NumeroDDT).NotEmpty().MaximumLength(20))
            RuleFor(Function(x) x.DatiBeniServizi.DettaglioLinee).NotEmpty()
            RuleForEach(Function(x) x.DatiBeniServizi.DettaglioLinee).SetValidator(New DettaglioLineeValidator)
            RuleFor(Function(x) x.DatiBeniServizi.DatiRiepilogo).NotEmpty()
            RuleForEach(Function(x) x.DatiBeniServizi.DatiRiepilogo).SetValidator(New DatiRiepilogoValidator)
            RuleFor(Function(x) x.DatiVeicoli.Data).NotNull().When(Function(x) XmlMap.HaContenuto(x.DatiVeicoli))
            RuleForEach(Function(x) x.DatiPagamento).ChildRules(Sub(p)
                                                                    p.RuleFor(Function(y) y.DettaglioPagamento).NotEmpty()
                                                                    p.RuleForEach(Function(y) y.DettaglioPagamento).SetValidator(New DettaglioPagamentoValidator)
                                                                End Sub)
            RuleForEach(Function(x) x.Allegati).ChildRules(Sub(a)
                                                               a.RuleFor(Function(y) y.NomeAttachment).NotEmpty().MaximumLength(60)
                                                               a.RuleFor(Function(y) y.Attachment).NotEmpty()
                                                           End Sub)
        End Sub
    End Class

    Public Class FatturaOrdinariaValidator
        Inherits ValidatorBase(Of Ordinaria.FatturaOrdinaria)
        Public Sub New()
            RuleFor(Function(x) x.FatturaElettronicaHeader.DatiTrasmissione).SetValidator(New DatiTrasmissioneValidator)
            RuleFor(Function(x) x.FatturaElettronicaHeader.CedentePrestatore).SetValidator(New CedentePrestatoreValidator)
            RuleFor(Function(x) x.FatturaElettronicaHeader.CessionarioCommittente).SetValidator(New CessionarioCommittenteValidator)
            RuleFor(Function(x) x.FatturaElettronicaBody).NotEmpty()
            RuleForEach(Function(x) x.FatturaElettronicaBody).SetValidator(New FatturaElettronicaBodyValidator)
        End Sub
    End Class

    Public Class DatiBeniServiziSemplificataValidator
        Inherits ValidatorBase(Of S.FatturaElettronicaBody.DatiBeniServizi.DatiBeniServizi)
        Public Sub New()
            RuleFor(Function(x) x.Descrizione).NotEmpty().MaximumLength(1000)
            RuleFor(Function(x) x.Natura).NotEmpty().When(Function(x) x.DatiIVA.Imposta Is Nothing AndAlso x.DatiIVA.Aliquota = 0).WithMessage("Natura " & NonVuoto)
            RuleFor(Function(x) x.Natura).Empty().When(Function(x) x.DatiIVA.Aliquota <> 0).WithMessage("Natura " & Vuoto)
            RuleFor(Function(x) x.Natura).Codice(New NaturaSemplificata)
            RuleFor(Function(x) x.RiferimentoNormativo).MaximumLength(100)
        End Sub
    End Class

    Public Class FatturaSemplificataValidator
        Inherits ValidatorBase(Of S.FatturaSemplificata)
        Public Sub New()
            RuleFor(Function(x) x.FatturaElettronicaHeader.DatiTrasmissione).SetValidator(New DatiTrasmissioneValidator)
            RuleFor(Function(x) x.FatturaElettronicaHeader.CedentePrestatore.IdFiscaleIVA).Must(AddressOf Valorizzato).WithMessage("IdFiscaleIVA del cedente/prestatore non valorizzato")
            RuleFor(Function(x) x.FatturaElettronicaHeader.CedentePrestatore.IdFiscaleIVA).SetValidator(New IdFiscaleIVAValidator).When(Function(x) Valorizzato(x.FatturaElettronicaHeader.CedentePrestatore.IdFiscaleIVA))
            RuleFor(Function(x) x.FatturaElettronicaHeader.CedentePrestatore.Denominazione).NotEmpty().When(Function(x) Not Pieno(x.FatturaElettronicaHeader.CedentePrestatore.Cognome)).WithMessage(MancaNome)
            RuleFor(Function(x) x.FatturaElettronicaHeader.CedentePrestatore.Sede).SetValidator(New SedeValidator(Of S.FatturaElettronicaHeader.CedentePrestatore.SedeCedentePrestatore))
            RuleFor(Function(x) x.FatturaElettronicaHeader.CedentePrestatore.RegimeFiscale).NotEmpty().Codice(New RegimeFiscale)
            RuleFor(Function(x) x.FatturaElettronicaHeader.CessionarioCommittente.IdentificativiFiscali.IdFiscaleIVA).Must(Function(x, v) Valorizzato(v) OrElse Pieno(x.FatturaElettronicaHeader.CessionarioCommittente.IdentificativiFiscali.CodiceFiscale)).WithMessage(MancaIdentificativo)
            RuleFor(Function(x) x.FatturaElettronicaHeader.CessionarioCommittente.IdentificativiFiscali.IdFiscaleIVA).SetValidator(New IdFiscaleIVAValidator).When(Function(x) Valorizzato(x.FatturaElettronicaHeader.CessionarioCommittente.IdentificativiFiscali.IdFiscaleIVA))
            RuleFor(Function(x) x.FatturaElettronicaBody).NotEmpty()
            RuleForEach(Function(x) x.FatturaElettronicaBody).ChildRules(
                Sub(b)
                    b.RuleFor(Function(y) y.DatiGenerali.DatiGeneraliDocumento.TipoDocumento).Must(Function(v) {"TD07", "TD08", "TD09"}.Contains(v)).WithMessage("TipoDocumento non previsto per la fattura semplificata")
                    b.RuleFor(Function(y) y.DatiGenerali.DatiGeneraliDocumento.Divisa).NotEmpty().Matches("^[A-Z]{3}$")
                    b.RuleFor(Function(y) y.DatiGenerali.DatiGeneraliDocumento.Data).NotEmpty()
                    b.RuleFor(Function(y) y.DatiGenerali.DatiGeneraliDocumento.Numero).NotEmpty().MaximumLength(20)
                    b.RuleFor(Function(y) y.DatiBeniServizi).NotEmpty()
                    b.RuleForEach(Function(y) y.DatiBeniServizi).SetValidator(New DatiBeniServiziSemplificataValidator)
                End Sub)
        End Sub
    End Class

End Namespace

Namespace FatturaElettronica.Extensions

    Public Module FatturaElettronicaExtensions
        <Extension>
        Public Function Validate(f As Ordinaria.FatturaOrdinaria) As Results.ValidationResult
            Return New Validators.FatturaOrdinariaValidator().Validate(f)
        End Function

        <Extension>
        Public Function Validate(f As Semplificata.FatturaSemplificata) As Results.ValidationResult
            Return New Validators.FatturaSemplificataValidator().Validate(f)
        End Function

        <Extension>
        Public Function Validate(riga As Ordinaria.FatturaElettronicaBody.DatiBeniServizi.DettaglioLinee) As Results.ValidationResult
            Return New Validators.DettaglioLineeValidator().Validate(riga)
        End Function

        <Extension>
        Public Function Validate(riga As Semplificata.FatturaElettronicaBody.DatiBeniServizi.DatiBeniServizi) As Results.ValidationResult
            Return New Validators.DatiBeniServiziSemplificataValidator().Validate(riga)
        End Function
    End Module

End Namespace
