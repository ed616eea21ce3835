' Stand-in for the FatturaElettronica invoice object model, written for DallaNix from its callers
' and the public FatturaPA specification (code lists of version 1.2.2): the tables of codes.
' Each table keeps its data as one string of "code|name" pairs separated by ";".
Namespace FatturaElettronica.Tabelle

    Public Class Tabella
        Private ReadOnly _dati As String

        ''' <summary>Text, but a Decimal for the VAT rates, so it matches AliquotaIVA in a binding.</summary>
        Public Property Codice As Object
        Public Property Nome As String
        Public Property Descrizione As String

        Public Sub New()
            Me.New("")
        End Sub

        Protected Sub New(dati As String)
            _dati = dati
        End Sub

        ''' <summary>A fresh copy of the table's entries at every call.</summary>
        Public ReadOnly Property List As Tabella()
            Get
                Return (From voce In _dati.Split(";"c) Where voce <> ""
                        Let parti = voce.Split("|"c)
                        Select Crea(parti(0), parti(1))).ToArray()
            End Get
        End Property

        Private Function Crea(codice As String, nome As String) As Tabella
            Dim t = CType(Activator.CreateInstance(Me.GetType), Tabella)
            t.Codice = If(TypeOf t Is Aliquote, CObj(Decimal.Parse(codice, Globalization.CultureInfo.InvariantCulture)), codice)
            t.Nome = nome
            t.Descrizione = nome
            Return t
        End Function

        Friend Function Contiene(codice As String) As Boolean
            Return List.Any(Function(t) t.Codice = codice)
        End Function
    End Class

    Public Class TipoDocumento
        Inherits Tabella
        Public Sub New()
            MyBase.New("TD01|Fattura;TD02|Acconto/anticipo su fattura;TD03|Acconto/anticipo su parcella;TD04|Nota di credito;TD05|Nota di debito;TD06|Parcella;" &
                       "TD07|Fattura semplificata;TD08|Nota di credito semplificata;TD09|Nota di debito semplificata;" &
                       "TD16|Integrazione fattura reverse charge interno;TD17|Integrazione/autofattura per acquisto servizi dall'estero;" &
                       "TD18|Integrazione per acquisto di beni intracomunitari;TD19|Integrazione/autofattura per acquisto di beni ex art.17 c.2 DPR 633/72;" &
                       "TD20|Autofattura per regolarizzazione e integrazione delle fatture (ex art.6 c.8 e 9-bis d.lgs. 471/97 o art.46 c.5 D.L. 331/93);" &
                       "TD21|Autofattura per splafonamento;TD22|Estrazione beni da Deposito IVA;TD23|Estrazione beni da Deposito IVA con versamento dell'IVA;" &
                       "TD24|Fattura differita di cui all'art.21 comma 4 lett. a);TD25|Fattura differita di cui all'art.21 comma 4 terzo periodo lett. b);" &
                       "TD26|Cessione di beni ammortizzabili e per passaggi interni (ex art.36 DPR 633/72);TD27|Fattura per autoconsumo o per cessioni gratuite senza rivalsa;" &
                       "TD28|Acquisti da San Marino con IVA (fattura cartacea)")
        End Sub
    End Class

    Public Class Natura
        Inherits Tabella
        Public Sub New()
            MyBase.New("N1|Escluse ex art.15 del DPR 633/72;N2.1|Non soggette ad IVA ai sensi degli artt. da 7 a 7-septies del DPR 633/72;N2.2|Non soggette - altri casi;" &
                       "N3.1|Non imponibili - esportazioni;N3.2|Non imponibili - cessioni intracomunitarie;N3.3|Non imponibili - cessioni verso San Marino;" &
                       "N3.4|Non imponibili - operazioni assimilate alle cessioni all'esportazione;N3.5|Non imponibili - a seguito di dichiarazioni d'intento;" &
                       "N3.6|Non imponibili - altre operazioni che non concorrono alla formazione del plafond;N4|Esenti;N5|Regime del margine / IVA non esposta in fattura;" &
                       "N6.1|Inversione contabile - cessione di rottami e altri materiali di recupero;N6.2|Inversione contabile - cessione di oro e argento;" &
                       "N6.3|Inversione contabile - subappalto nel settore edile;N6.4|Inversione contabile - cessione di fabbricati;N6.5|Inversione contabile - cessione di telefoni cellulari;" &
                       "N6.6|Inversione contabile - cessione di prodotti elettronici;N6.7|Inversione contabile - prestazioni comparto edile e settori connessi;" &
                       "N6.8|Inversione contabile - operazioni settore energetico;N6.9|Inversione contabile - altri casi;" &
                       "N7|IVA assolta in altro stato UE (vendite a distanza, servizi di telecomunicazione, teleradiodiffusione ed elettronici)")
        End Sub
    End Class

    Public Class NaturaSemplificata
        Inherits Tabella
        Public Sub New()
            MyBase.New("N1|Escluse ex art.15 del DPR 633/72;N2.1|Non soggette ad IVA ai sensi degli artt. da 7 a 7-septies del DPR 633/72;N2.2|Non soggette - altri casi;" &
                       "N3.1|Non imponibili - esportazioni;N3.2|Non imponibili - cessioni intracomunitarie;N3.3|Non imponibili - cessioni verso San Marino;" &
                       "N3.4|Non imponibili - operazioni assimilate alle cessioni all'esportazione;N3.5|Non imponibili - a seguito di dichiarazioni d'intento;" &
                       "N3.6|Non imponibili - altre operazioni che non concorrono alla formazione del plafond;N4|Esenti;N5|Regime del margine / IVA non esposta in fattura")
        End Sub
    End Class

    Public Class RegimeFiscale
        Inherits Tabella
        Public Sub New()
            MyBase.New("RF01|Ordinario;RF02|Contribuenti minimi (art.1 c.96-117 L. 244/07);RF04|Agricoltura e attività connesse e pesca (artt.34 e 34-bis DPR 633/72);" &
                       "RF05|Vendita sali e tabacchi (art.74 c.1 DPR 633/72);RF06|Commercio fiammiferi (art.74 c.1 DPR 633/72);RF07|Editoria (art.74 c.1 DPR 633/72);" &
                       "RF08|Gestione servizi telefonia pubblica (art.74 c.1 DPR 633/72);RF09|Rivendita documenti di trasporto pubblico e di sosta (art.74 c.1 DPR 633/72);" &
                       "RF10|Intrattenimenti, giochi e altre attività di cui alla tariffa allegata al DPR 640/72 (art.74 c.6 DPR 633/72);RF11|Agenzie viaggi e turismo (art.74-ter DPR 633/72);" &
                       "RF12|Agriturismo (art.5 c.2 L. 413/91);RF13|Vendite a domicilio (art.25-bis c.6 DPR 600/73);" &
                       "RF14|Rivendita beni usati, oggetti d'arte, d'antiquariato o da collezione (art.36 DL 41/95);" &
                       "RF15|Agenzie di vendite all'asta di oggetti d'arte, antiquariato o da collezione (art.40-bis DL 41/95);RF16|IVA per cassa P.A. (art.6 c.5 DPR 633/72);" &
                       "RF17|IVA per cassa (art.32-bis DL 83/2012);RF18|Altro;RF19|Regime forfettario (art.1 c.54-89 L. 190/2014)")
        End Sub
    End Class

    Public Class ModalitaPagamento
        Inherits Tabella
        Public Sub New()
            MyBase.New("MP01|Contanti;MP02|Assegno;MP03|Assegno circolare;MP04|Contanti presso Tesoreria;MP05|Bonifico;MP06|Vaglia cambiario;MP07|Bollettino bancario;" &
                       "MP08|Carta di pagamento;MP09|RID;MP10|RID utenze;MP11|RID veloce;MP12|RIBA;MP13|MAV;MP14|Quietanza erario;" &
                       "MP15|Giroconto su conti di contabilità speciale;MP16|Domiciliazione bancaria;MP17|Domiciliazione postale;MP18|Bollettino di c/c postale;" &
                       "MP19|SEPA Direct Debit;MP20|SEPA Direct Debit CORE;MP21|SEPA Direct Debit B2B;MP22|Trattenuta su somme già riscosse;MP23|PagoPA")
        End Sub
    End Class

    Public Class CondizioniPagamento
        Inherits Tabella
        Public Sub New()
            MyBase.New("TP01|Pagamento a rate;TP02|Pagamento completo;TP03|Anticipo")
        End Sub
    End Class

    Public Class EsigibilitaIVA
        Inherits Tabella
        Public Sub New()
            MyBase.New("I|IVA ad esigibilità immediata;D|IVA ad esigibilità differita;S|Scissione dei pagamenti")
        End Sub
    End Class

    Public Class TipoCassa
        Inherits Tabella
        Public Sub New()
            MyBase.New("TC01|Cassa nazionale previdenza e assistenza avvocati e procuratori legali;TC02|Cassa previdenza dottori commercialisti;" &
                       "TC03|Cassa previdenza e assistenza geometri;TC04|Cassa nazionale previdenza e assistenza ingegneri e architetti liberi professionisti;" &
                       "TC05|Cassa nazionale del notariato;TC06|Cassa nazionale previdenza e assistenza ragionieri e periti commerciali;" &
                       "TC07|Ente nazionale assistenza agenti e rappresentanti di commercio (ENASARCO);TC08|Ente nazionale previdenza e assistenza consulenti del lavoro (ENPACL);" &
                       "TC09|Ente nazionale previdenza e assistenza medici (ENPAM);TC10|Ente nazionale previdenza e assistenza farmacisti (ENPAF);" &
                       "TC11|Ente nazionale previdenza e assistenza veterinari (ENPAV);TC12|Ente nazionale previdenza e assistenza impiegati dell'agricoltura (ENPAIA);" &
                       "TC13|Fondo previdenza impiegati imprese di spedizione e agenzie marittime;TC14|Istituto nazionale previdenza giornalisti italiani (INPGI);" &
                       "TC15|Opera nazionale assistenza orfani sanitari italiani (ONAOSI);TC16|Cassa autonoma assistenza integrativa giornalisti italiani (CASAGIT);" &
                       "TC17|Ente previdenza periti industriali e periti industriali laureati (EPPI);TC18|Ente previdenza e assistenza pluricategoriale (EPAP);" &
                       "TC19|Ente nazionale previdenza e assistenza biologi (ENPAB);TC20|Ente nazionale previdenza e assistenza professione infermieristica (ENPAPI);" &
                       "TC21|Ente nazionale previdenza e assistenza psicologi (ENPAP);TC22|INPS")
        End Sub
    End Class

    Public Class TipoRitenuta
        Inherits Tabella
        Public Sub New()
            MyBase.New("RT01|Ritenuta persone fisiche;RT02|Ritenuta persone giuridiche;RT03|Contributo INPS;RT04|Contributo ENASARCO;RT05|Contributo ENPAM;RT06|Altro contributo previdenziale")
        End Sub
    End Class

    Public Class CausalePagamento
        Inherits Tabella
        Public Sub New()
            MyBase.New("A|Prestazioni di lavoro autonomo rientranti nell'esercizio di arte o professione abituale;" &
                       "B|Utilizzazione economica, da parte dell'autore o dell'inventore, di opere dell'ingegno, di brevetti industriali e di processi, formule o informazioni;" &
                       "C|Utili derivanti da contratti di associazione in partecipazione e da contratti di cointeressenza, quando l'apporto è costituito esclusivamente dalla prestazione di lavoro;" &
                       "D|Utili spettanti ai soci promotori e ai soci fondatori delle società di capitali;E|Levata di protesti cambiari da parte dei segretari comunali;" &
                       "G|Indennità corrisposte per la cessazione di attività sportiva professionale;H|Indennità corrisposte per la cessazione dei rapporti di agenzia;" &
                       "I|Indennità corrisposte per la cessazione da funzioni notarili;" &
                       "L|Utilizzazione economica, da parte di soggetto diverso dall'autore o dall'inventore, di opere dell'ingegno, di brevetti industriali e di processi, formule e informazioni;" &
                       "L1|Redditi derivanti dall'utilizzazione economica di opere dell'ingegno, brevetti, processi, formule e informazioni, percepiti da chi ne ha acquistato i diritti a titolo oneroso;" &
                       "M|Prestazioni di lavoro autonomo non esercitate abitualmente;M1|Redditi derivanti dall'assunzione di obblighi di fare, di non fare o permettere;" &
                       "M2|Prestazioni di lavoro autonomo non esercitate abitualmente per le quali sussiste l'obbligo di iscrizione alla Gestione Separata ENPAPI;" &
                       "N|Indennità di trasferta, rimborso forfetario di spese, premi e compensi erogati nell'esercizio di attività sportive dilettantistiche;" &
                       "O|Prestazioni di lavoro autonomo non esercitate abitualmente, per le quali non sussiste l'obbligo di iscrizione alla gestione separata;" &
                       "O1|Redditi derivanti dall'assunzione di obblighi di fare, di non fare o permettere, per le quali non sussiste l'obbligo di iscrizione alla gestione separata;" &
                       "P|Compensi a soggetti non residenti privi di stabile organizzazione per l'uso o la concessione in uso di attrezzature industriali, commerciali o scientifiche;" &
                       "Q|Provvigioni corrisposte ad agente o rappresentante di commercio monomandatario;R|Provvigioni corrisposte ad agente o rappresentante di commercio plurimandatario;" &
                       "S|Provvigioni corrisposte a commissionario;T|Provvigioni corrisposte a mediatore;U|Provvigioni corrisposte a procacciatore di affari;" &
                       "V|Provvigioni corrisposte a incaricato per le vendite a domicilio e per la vendita porta a porta e ambulante di giornali quotidiani e periodici;" &
                       "V1|Redditi derivanti da attività commerciali non esercitate abitualmente;V2|Redditi derivanti dalle prestazioni non esercitate abitualmente rese dagli incaricati alla vendita diretta a domicilio;" &
                       "W|Corrispettivi per prestazioni relative a contratti d'appalto cui si sono resi applicabili le disposizioni dell'art.25-ter DPR 600/73;" &
                       "X|Canoni corrisposti nel 2004 da società o enti residenti o da stabili organizzazioni di società estere (art.26-quater c.1 lett. a e b DPR 600/73);" &
                       "Y|Canoni corrisposti dal 1.01.2005 al 26.07.2005 da società o enti residenti o da stabili organizzazioni di società estere;ZO|Titolo diverso dai precedenti")
        End Sub
    End Class

    Public Class ScontoMaggiorazione
        Inherits Tabella
        Public Sub New()
            MyBase.New("SC|Sconto;MG|Maggiorazione")
        End Sub
    End Class

    Public Class SocioUnico
        Inherits Tabella
        Public Sub New()
            MyBase.New("SU|Socio unico;SM|Più soci")
        End Sub
    End Class

    Public Class StatoLiquidazione
        Inherits Tabella
        Public Sub New()
            MyBase.New("LS|In liquidazione;LN|Non in liquidazione")
        End Sub
    End Class

    ''' <summary>VAT rates; the code is the rate in percent.</summary>
    Public Class Aliquote
        Inherits Tabella
        Public Sub New()
            MyBase.New("22|22%;10|10%;5|5%;4|4%;0|0%")
        End Sub
    End Class

    ''' <summary>Values of the line's Ritenuta element: none, or "SI".</summary>
    Public Class RitenutaBene
        Inherits Tabella
        Public Sub New()
            MyBase.New("|Non soggetto a ritenuta;SI|Soggetto a ritenuta")
        End Sub
    End Class

    Public Class Divisa
        Inherits Tabella
        Public Sub New()
            MyBase.New("EUR|Euro;USD|Dollaro USA;GBP|Sterlina britannica;CHF|Franco svizzero;JPY|Yen giapponese;CNY|Renminbi cinese;CAD|Dollaro canadese;" &
                       "AUD|Dollaro australiano;NZD|Dollaro neozelandese;SEK|Corona svedese;NOK|Corona norvegese;DKK|Corona danese;ISK|Corona islandese;" &
                       "PLN|Zloty polacco;CZK|Corona ceca;HUF|Fiorino ungherese;RON|Leu romeno;BGN|Lev bulgaro;RSD|Dinaro serbo;ALL|Lek albanese;TRY|Lira turca;" &
                       "RUB|Rublo russo;UAH|Grivnia ucraina;INR|Rupia indiana;BRL|Real brasiliano;ARS|Peso argentino;CLP|Peso cileno;MXN|Peso messicano;ZAR|Rand sudafricano;" &
                       "HKD|Dollaro di Hong Kong;SGD|Dollaro di Singapore;KRW|Won sudcoreano;THB|Baht thailandese;IDR|Rupia indonesiana;MYR|Ringgit malese;PHP|Peso filippino;" &
                       "AED|Dirham degli Emirati Arabi Uniti;SAR|Riyal saudita;ILS|Nuovo siclo israeliano;MAD|Dirham marocchino;EGP|Sterlina egiziana;TND|Dinaro tunisino;" &
                       "AFN|Afghani afghano;AMD|Dram armeno;AOA|Kwanza angolano;AWG|Fiorino arubano;AZN|Manat azero;BAM|Marco convertibile della Bosnia-Erzegovina;" &
                       "BBD|Dollaro di Barbados;BDT|Taka bengalese;BHD|Dinaro del Bahrein;BIF|Franco del Burundi;BMD|Dollaro delle Bermuda;BND|Dollaro del Brunei;" &
                       "BOB|Boliviano;BOV|Mvdol boliviano;BSD|Dollaro delle Bahamas;BTN|Ngultrum del Bhutan;BWP|Pula del Botswana;BYN|Rublo bielorusso;BZD|Dollaro del Belize;" &
                       "CDF|Franco congolese;CHE|Euro WIR;CHW|Franco WIR;CLF|Unidad de Fomento cilena;COP|Peso colombiano;COU|Unidad de Valor Real colombiana;" &
                       "CRC|Colón costaricano;CUP|Peso cubano;CVE|Escudo capoverdiano;DJF|Franco gibutiano;DOP|Peso dominicano;DZD|Dinaro algerino;ERN|Nakfa eritreo;" &
                       "ETB|Birr etiope;FJD|Dollaro delle Figi;FKP|Sterlina delle Falkland;GEL|Lari georgiano;GHS|Cedi ghanese;GIP|Sterlina di Gibilterra;GMD|Dalasi gambiano;" &
                       "GNF|Franco guineano;GTQ|Quetzal guatemalteco;GYD|Dollaro della Guyana;HNL|Lempira honduregna;HTG|Gourde haitiano;IQD|Dinaro iracheno;" &
                       "IRR|Rial iraniano;JMD|Dollaro giamaicano;JOD|Dinaro giordano;KES|Scellino keniota;KGS|Som kirghiso;KHR|Riel cambogiano;KMF|Franco delle Comore;" &
                       "KPW|Won nordcoreano;KWD|Dinaro kuwaitiano;KYD|Dollaro delle Isole Cayman;KZT|Tenge kazako;LAK|Kip laotiano;LBP|Lira libanese;LKR|Rupia singalese;" &
                       "LRD|Dollaro liberiano;LSL|Loti del Lesotho;LYD|Dinaro libico;MDL|Leu moldavo;MGA|Ariary malgascio;MKD|Denar macedone;MMK|Kyat birmano;" &
                       "MNT|Tugrik mongolo;MOP|Pataca di Macao;MRU|Ouguiya mauritana;MUR|Rupia mauriziana;MVR|Rufiyaa delle Maldive;MWK|Kwacha malawiano;" &
                       "MXV|Unidad de Inversión messicana;MZN|Metical mozambicano;NAD|Dollaro namibiano;NGN|Naira nigeriana;NIO|Córdoba nicaraguense;NPR|Rupia nepalese;" &
                       "OMR|Rial dell'Oman;PAB|Balboa panamense;PEN|Sol peruviano;PGK|Kina della Papua Nuova Guinea;PKR|Rupia pakistana;PYG|Guaraní paraguaiano;" &
                       "QAR|Riyal del Qatar;RWF|Franco ruandese;SBD|Dollaro delle Isole Salomone;SCR|Rupia delle Seychelles;SDG|Sterlina sudanese;SHP|Sterlina di Sant'Elena;" &
                       "SLE|Leone della Sierra Leone;SOS|Scellino somalo;SRD|Dollaro surinamese;SSP|Sterlina sudsudanese;STN|Dobra di São Tomé e Príncipe;" &
                       "SVC|Colón salvadoregno;SYP|Lira siriana;SZL|Lilangeni dello eSwatini;TJS|Somoni tagiko;TMT|Manat turkmeno;TOP|Pa'anga tongano;" &
                       "TTD|Dollaro di Trinidad e Tobago;TWD|Nuovo dollaro taiwanese;TZS|Scellino tanzaniano;UGX|Scellino ugandese;USN|Dollaro USA (giorno successivo);" &
                       "UYI|Peso uruguaiano in unità indicizzate;UYU|Peso uruguaiano;UYW|Unidad previsional uruguaiana;UZS|Som uzbeko;VED|Bolívar digitale venezuelano;" &
                       "VES|Bolívar sovrano venezuelano;VND|Dong vietnamita;VUV|Vatu di Vanuatu;WST|Tala samoano;XAF|Franco CFA BEAC;XAG|Argento;XAU|Oro;" &
                       "XBA|Unità composita europea (EURCO);XBB|Unità monetaria europea (UME-6);XBC|Unità di conto europea 9 (UCE-9);XBD|Unità di conto europea 17 (UCE-17);" &
                       "XCD|Dollaro dei Caraibi orientali;XCG|Fiorino dei Caraibi;XDR|Diritti speciali di prelievo;XOF|Franco CFA BCEAO;XPD|Palladio;XPF|Franco CFP;" &
                       "XPT|Platino;XSU|Sucre;XTS|Codice riservato alle prove;XUA|Unità di conto della Banca africana di sviluppo;XXX|Nessuna valuta;YER|Rial yemenita;" &
                       "ZMW|Kwacha zambiano;ZWG|Oro dello Zimbabwe (ZiG)")
        End Sub
    End Class

    Public Class Provincia
        Inherits Tabella
        Public Sub New()
            MyBase.New("AG|Agrigento;AL|Alessandria;AN|Ancona;AO|Aosta;AP|Ascoli Piceno;AQ|L'Aquila;AR|Arezzo;AT|Asti;AV|Avellino;BA|Bari;BG|Bergamo;BI|Biella;" &
                       "BL|Belluno;BN|Benevento;BO|Bologna;BR|Brindisi;BS|Brescia;BT|Barletta-Andria-Trani;BZ|Bolzano;CA|Cagliari;CB|Campobasso;CE|Caserta;CH|Chieti;" &
                       "CL|Caltanissetta;CN|Cuneo;CO|Como;CR|Cremona;CS|Cosenza;CT|Catania;CZ|Catanzaro;EN|Enna;FC|Forlì-Cesena;FE|Ferrara;FG|Foggia;FI|Firenze;" &
                       "FM|Fermo;FR|Frosinone;GE|Genova;GO|Gorizia;GR|Grosseto;IM|Imperia;IS|Isernia;KR|Crotone;LC|Lecco;LE|Lecce;LI|Livorno;LO|Lodi;LT|Latina;" &
                       "LU|Lucca;MB|Monza e Brianza;MC|Macerata;ME|Messina;MI|Milano;MN|Mantova;MO|Modena;MS|Massa-Carrara;MT|Matera;NA|Napoli;NO|Novara;NU|Nuoro;" &
                       "OR|Oristano;PA|Palermo;PC|Piacenza;PD|Padova;PE|Pescara;PG|Perugia;PI|Pisa;PN|Pordenone;PO|Prato;PR|Parma;PT|Pistoia;PU|Pesaro e Urbino;" &
                       "PV|Pavia;PZ|Potenza;RA|Ravenna;RC|Reggio Calabria;RE|Reggio Emilia;RG|Ragusa;RI|Rieti;RM|Roma;RN|Rimini;RO|Rovigo;SA|Salerno;SI|Siena;" &
                       "SO|Sondrio;SP|La Spezia;SR|Siracusa;SS|Sassari;SU|Sud Sardegna;SV|Savona;TA|Taranto;TE|Teramo;TN|Trento;TO|Torino;TP|Trapani;TR|Terni;" &
                       "TS|Trieste;TV|Treviso;UD|Udine;VA|Varese;VB|Verbano-Cusio-Ossola;VC|Vercelli;VE|Venezia;VI|Vicenza;VR|Verona;VT|Viterbo;VV|Vibo Valentia")
        End Sub
    End Class

    ''' <summary>Countries (ISO 3166-1 alpha-2).</summary>
    Public Class IdPaese
        Inherits Tabella
        Public Sub New()
            MyBase.New("AD|Andorra;AE|Emirati Arabi Uniti;AF|Afghanistan;AG|Antigua e Barbuda;AI|Anguilla;AL|Albania;AM|Armenia;AO|Angola;AQ|Antartide;AR|Argentina;" &
                       "AS|Samoa Americane;AT|Austria;AU|Australia;AW|Aruba;AX|Isole Åland;AZ|Azerbaigian;BA|Bosnia ed Erzegovina;BB|Barbados;BD|Bangladesh;BE|Belgio;" &
                       "BF|Burkina Faso;BG|Bulgaria;BH|Bahrein;BI|Burundi;BJ|Benin;BL|Saint-Barthélemy;BM|Bermuda;BN|Brunei;BO|Bolivia;BQ|Bonaire, Sint Eustatius e Saba;" &
                       "BR|Brasile;BS|Bahamas;BT|Bhutan;BV|Isola Bouvet;BW|Botswana;BY|Bielorussia;BZ|Belize;CA|Canada;CC|Isole Cocos;CD|Repubblica Democratica del Congo;" &
                       "CF|Repubblica Centrafricana;CG|Repubblica del Congo;CH|Svizzera;CI|Costa d'Avorio;CK|Isole Cook;CL|Cile;CM|Camerun;CN|Cina;CO|Colombia;CR|Costa Rica;" &
                       "CU|Cuba;CV|Capo Verde;CW|Curaçao;CX|Isola di Natale;CY|Cipro;CZ|Repubblica Ceca;DE|Germania;DJ|Gibuti;DK|Danimarca;DM|Dominica;" &
                       "DO|Repubblica Dominicana;DZ|Algeria;EC|Ecuador;EE|Estonia;EG|Egitto;EH|Sahara Occidentale;ER|Eritrea;ES|Spagna;ET|Etiopia;FI|Finlandia;FJ|Figi;" &
                       "FK|Isole Falkland;FM|Micronesia;FO|Isole Fær Øer;FR|Francia;GA|Gabon;GB|Regno Unito;GD|Grenada;GE|Georgia;GF|Guyana francese;GG|Guernsey;GH|Ghana;" &
                       "GI|Gibilterra;GL|Groenlandia;GM|Gambia;GN|Guinea;GP|Guadalupa;GQ|Guinea Equatoriale;GR|Grecia;GS|Georgia del Sud e isole Sandwich australi;" &
                       "GT|Guatemala;GU|Guam;GW|Guinea-Bissau;GY|Guyana;HK|Hong Kong;HM|Isole Heard e McDonald;HN|Honduras;HR|Croazia;HT|Haiti;HU|Ungheria;ID|Indonesia;" &
                       "IE|Irlanda;IL|Israele;IM|Isola di Man;IN|India;IO|Territorio britannico dell'oceano Indiano;IQ|Iraq;IR|Iran;IS|Islanda;IT|Italia;JE|Jersey;" &
                       "JM|Giamaica;JO|Giordania;JP|Giappone;KE|Kenya;KG|Kirghizistan;KH|Cambogia;KI|Kiribati;KM|Comore;KN|Saint Kitts e Nevis;KP|Corea del Nord;" &
                       "KR|Corea del Sud;KW|Kuwait;KY|Isole Cayman;KZ|Kazakistan;LA|Laos;LB|Libano;LC|Santa Lucia;LI|Liechtenstein;LK|Sri Lanka;LR|Liberia;LS|Lesotho;" &
                       "LT|Lituania;LU|Lussemburgo;LV|Lettonia;LY|Libia;MA|Marocco;MC|Monaco;MD|Moldavia;ME|Montenegro;MF|Saint-Martin;MG|Madagascar;MH|Isole Marshall;" &
                       "MK|Macedonia del Nord;ML|Mali;MM|Myanmar;MN|Mongolia;MO|Macao;MP|Isole Marianne Settentrionali;MQ|Martinica;MR|Mauritania;MS|Montserrat;MT|Malta;" &
                       "MU|Mauritius;MV|Maldive;MW|Malawi;MX|Messico;MY|Malaysia;MZ|Mozambico;NA|Namibia;NC|Nuova Caledonia;NE|Niger;NF|Isola Norfolk;NG|Nigeria;" &
                       "NI|Nicaragua;NL|Paesi Bassi;NO|Norvegia;NP|Nepal;NR|Nauru;NU|Niue;NZ|Nuova Zelanda;OM|Oman;PA|Panama;PE|Perù;PF|Polinesia francese;" &
                       "PG|Papua Nuova Guinea;PH|Filippine;PK|Pakistan;PL|Polonia;PM|Saint-Pierre e Miquelon;PN|Isole Pitcairn;PR|Porto Rico;PS|Palestina;PT|Portogallo;" &
                       "PW|Palau;PY|Paraguay;QA|Qatar;RE|Riunione;RO|Romania;RS|Serbia;RU|Russia;RW|Ruanda;SA|Arabia Saudita;SB|Isole Salomone;SC|Seychelles;SD|Sudan;" &
                       "SE|Svezia;SG|Singapore;SH|Sant'Elena, Ascensione e Tristan da Cunha;SI|Slovenia;SJ|Svalbard e Jan Mayen;SK|Slovacchia;SL|Sierra Leone;SM|San Marino;" &
                       "SN|Senegal;SO|Somalia;SR|Suriname;SS|Sudan del Sud;ST|São Tomé e Príncipe;SV|El Salvador;SX|Sint Maarten;SY|Siria;SZ|Eswatini;" &
                       "TC|Isole Turks e Caicos;TD|Ciad;TF|Terre australi e antartiche francesi;TG|Togo;TH|Thailandia;TJ|Tagikistan;TK|Tokelau;TL|Timor Est;" &
                       "TM|Turkmenistan;TN|Tunisia;TO|Tonga;TR|Turchia;TT|Trinidad e Tobago;TV|Tuvalu;TW|Taiwan;TZ|Tanzania;UA|Ucraina;UG|Uganda;" &
                       "UM|Isole minori esterne degli Stati Uniti;US|Stati Uniti;UY|Uruguay;UZ|Uzbekistan;VA|Città del Vaticano;VC|Saint Vincent e Grenadine;VE|Venezuela;" &
                       "VG|Isole Vergini britanniche;VI|Isole Vergini americane;VN|Vietnam;VU|Vanuatu;WF|Wallis e Futuna;WS|Samoa;YE|Yemen;YT|Mayotte;ZA|Sudafrica;" &
                       "ZM|Zambia;ZW|Zimbabwe")
        End Sub
    End Class

End Namespace
