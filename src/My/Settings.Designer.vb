Namespace My
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "17.5.0.0"),  _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase
        
        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()),MySettings)
        
#Region "My.Settings Auto-Save Functionality"
#If _MyType = "WindowsForms" Then
    Private Shared addedHandler As Boolean

    Private Shared addedHandlerLockObject As New Object

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
    Private Shared Sub AutoSaveSettings(sender As Global.System.Object, e As Global.System.EventArgs)
        If My.Application.SaveMySettingsOnExit Then
            My.Settings.Save()
        End If
    End Sub
#End If
#End Region
        
        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                
#If _MyType = "WindowsForms" Then
               If Not addedHandler Then
                    SyncLock addedHandlerLockObject
                        If Not addedHandler Then
                            AddHandler My.Application.Shutdown, AddressOf AutoSaveSettings
                            addedHandler = True
                        End If
                    End SyncLock
                End If
#End If
                Return defaultInstance
            End Get
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("IMAP")>  _
        Public Property emailtipo() As String
            Get
                Return CType(Me("emailtipo"),String)
            End Get
            Set
                Me("emailtipo") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property emailserver() As String
            Get
                Return CType(Me("emailserver"),String)
            End Get
            Set
                Me("emailserver") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property emailuser() As String
            Get
                Return CType(Me("emailuser"),String)
            End Get
            Set
                Me("emailuser") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property emailpassword() As String
            Get
                Return CType(Me("emailpassword"),String)
            End Get
            Set
                Me("emailpassword") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("993")>  _
        Public Property emailport() As String
            Get
                Return CType(Me("emailport"),String)
            End Get
            Set
                Me("emailport") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property emailSSL() As Boolean
            Get
                Return CType(Me("emailSSL"),Boolean)
            End Get
            Set
                Me("emailSSL") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("465")>  _
        Public Property emailsmtpport() As String
            Get
                Return CType(Me("emailsmtpport"),String)
            End Get
            Set
                Me("emailsmtpport") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property emailsmtpserver() As String
            Get
                Return CType(Me("emailsmtpserver"),String)
            End Get
            Set
                Me("emailsmtpserver") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property emailsmtpuser() As String
            Get
                Return CType(Me("emailsmtpuser"),String)
            End Get
            Set
                Me("emailsmtpuser") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property emailsmtppassword() As String
            Get
                Return CType(Me("emailsmtppassword"),String)
            End Get
            Set
                Me("emailsmtppassword") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property fattsorgente() As String
            Get
                Return CType(Me("fattsorgente"),String)
            End Get
            Set
                Me("fattsorgente") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property certfirma() As String
            Get
                Return CType(Me("certfirma"),String)
            End Get
            Set
                Me("certfirma") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("ACTALIS,ARUBAPEC,CEDACRI,INTESA,INTESA SANPAOLO,NAMIRIAL,POSTECOM,TELECOM ITALIA TRU"& _ 
            "ST TECHNOLOGIES,ZUCCHETTI,ACTALIS,ARUBAPEC,BANCA D’ITALIA,CEDACRI,COMANDO C4 DIF"& _ 
            "ESA- STATO MAGGIORE DELLA DIFESA,CONSIGLIO NAZIONALE DEI DOTTORI COMMERCIALISTI "& _ 
            "E DEGLI ESPERTI CONTABILI,CONSIGLIO NAZIONALE DEL NOTARIATO,LOMBARDIA INFORMATICA"& _ 
            ",INFOCERT")>  _
        Public Property NODBproviderfirma() As String
            Get
                Return CType(Me("NODBproviderfirma"),String)
            End Get
            Set
                Me("NODBproviderfirma") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("sdi01@pec.fatturapa.it")>  _
        Public Property emailDestinatario() As String
            Get
                Return CType(Me("emailDestinatario"),String)
            End Get
            Set
                Me("emailDestinatario") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property emailEliminaFattureIn() As Boolean
            Get
                Return CType(Me("emailEliminaFattureIn"),Boolean)
            End Get
            Set
                Me("emailEliminaFattureIn") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property CPPIVA() As String
            Get
                Return CType(Me("CPPIVA"),String)
            End Get
            Set
                Me("CPPIVA") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Data Source={path}\dallanix.sqlite;Version=3;datetimeformat=CurrentCulture;foreign k"& _ 
            "eys=True;")>  _
        Public Property connstr() As String
            Get
                Return CType(Me("connstr"),String)
            End Get
            Set
                Me("connstr") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property firma() As Boolean
            Get
                Return CType(Me("firma"),Boolean)
            End Get
            Set
                Me("firma") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property fattlavoro() As String
            Get
                Return CType(Me("fattlavoro"),String)
            End Get
            Set
                Me("fattlavoro") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property archanno() As Boolean
            Get
                Return CType(Me("archanno"),Boolean)
            End Get
            Set
                Me("archanno") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property archmese() As Boolean
            Get
                Return CType(Me("archmese"),Boolean)
            End Get
            Set
                Me("archmese") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property acrhinviaa() As String
            Get
                Return CType(Me("acrhinviaa"),String)
            End Get
            Set
                Me("acrhinviaa") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("22")>  _
        Public Property defaliquotaiva() As String
            Get
                Return CType(Me("defaliquotaiva"),String)
            End Get
            Set
                Me("defaliquotaiva") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("IT")>  _
        Public Property CPPREIVA() As String
            Get
                Return CType(Me("CPPREIVA"),String)
            End Get
            Set
                Me("CPPREIVA") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property CPCDF() As String
            Get
                Return CType(Me("CPCDF"),String)
            End Get
            Set
                Me("CPCDF") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property CPDenominazione() As String
            Get
                Return CType(Me("CPDenominazione"),String)
            End Get
            Set
                Me("CPDenominazione") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property CPIndirizzo() As String
            Get
                Return CType(Me("CPIndirizzo"),String)
            End Get
            Set
                Me("CPIndirizzo") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property CPComune() As String
            Get
                Return CType(Me("CPComune"),String)
            End Get
            Set
                Me("CPComune") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property CPCivico() As String
            Get
                Return CType(Me("CPCivico"),String)
            End Get
            Set
                Me("CPCivico") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property CPCap() As String
            Get
                Return CType(Me("CPCap"),String)
            End Get
            Set
                Me("CPCap") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property CPProvincia() As String
            Get
                Return CType(Me("CPProvincia"),String)
            End Get
            Set
                Me("CPProvincia") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("IT")>  _
        Public Property CPNazione() As String
            Get
                Return CType(Me("CPNazione"),String)
            End Get
            Set
                Me("CPNazione") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property CDFAmministratore() As String
            Get
                Return CType(Me("CDFAmministratore"),String)
            End Get
            Set
                Me("CDFAmministratore") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property CPregimefiscale() As String
            Get
                Return CType(Me("CPregimefiscale"),String)
            End Get
            Set
                Me("CPregimefiscale") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property emailEliminaNotifiche() As Boolean
            Get
                Return CType(Me("emailEliminaNotifiche"),Boolean)
            End Get
            Set
                Me("emailEliminaNotifiche") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property ProgressivoInvii() As String
            Get
                Return CType(Me("ProgressivoInvii"),String)
            End Get
            Set
                Me("ProgressivoInvii") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property BANCANome() As String
            Get
                Return CType(Me("BANCANome"),String)
            End Get
            Set
                Me("BANCANome") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property BANCAIban() As String
            Get
                Return CType(Me("BANCAIban"),String)
            End Get
            Set
                Me("BANCAIban") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property BANCASwift() As String
            Get
                Return CType(Me("BANCASwift"),String)
            End Get
            Set
                Me("BANCASwift") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property faCausale() As Boolean
            Get
                Return CType(Me("faCausale"),Boolean)
            End Get
            Set
                Me("faCausale") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property faRitenuta() As Boolean
            Get
                Return CType(Me("faRitenuta"),Boolean)
            End Get
            Set
                Me("faRitenuta") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property faDatiDDT() As Boolean
            Get
                Return CType(Me("faDatiDDT"),Boolean)
            End Get
            Set
                Me("faDatiDDT") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property faPrevidenza() As Boolean
            Get
                Return CType(Me("faPrevidenza"),Boolean)
            End Get
            Set
                Me("faPrevidenza") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property faRitenutaTipo() As String
            Get
                Return CType(Me("faRitenutaTipo"),String)
            End Get
            Set
                Me("faRitenutaTipo") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property faRitenutaAliquota() As Decimal
            Get
                Return CType(Me("faRitenutaAliquota"),Decimal)
            End Get
            Set
                Me("faRitenutaAliquota") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property faRitenutaCausalePagamento() As String
            Get
                Return CType(Me("faRitenutaCausalePagamento"),String)
            End Get
            Set
                Me("faRitenutaCausalePagamento") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("100")>  _
        Public Property faRitenutaPercImponibile() As Decimal
            Get
                Return CType(Me("faRitenutaPercImponibile"),Decimal)
            End Get
            Set
                Me("faRitenutaPercImponibile") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property MCtestomail1() As String
            Get
                Return CType(Me("MCtestomail1"),String)
            End Get
            Set
                Me("MCtestomail1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property MCtestomail2() As String
            Get
                Return CType(Me("MCtestomail2"),String)
            End Get
            Set
                Me("MCtestomail2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property MCggettomail() As String
            Get
                Return CType(Me("MCggettomail"),String)
            End Get
            Set
                Me("MCggettomail") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property emailUltimaLettura() As String
            Get
                Return CType(Me("emailUltimaLettura"),String)
            End Get
            Set
                Me("emailUltimaLettura") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property directorylavoro() As String
            Get
                Return CType(Me("directorylavoro"),String)
            End Get
            Set
                Me("directorylavoro") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property faBollo() As Boolean
            Get
                Return CType(Me("faBollo"),Boolean)
            End Get
            Set
                Me("faBollo") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property faVeicolo() As Boolean
            Get
                Return CType(Me("faVeicolo"),Boolean)
            End Get
            Set
                Me("faVeicolo") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property faCassaPrev() As Boolean
            Get
                Return CType(Me("faCassaPrev"),Boolean)
            End Get
            Set
                Me("faCassaPrev") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property faCPtipo1() As String
            Get
                Return CType(Me("faCPtipo1"),String)
            End Get
            Set
                Me("faCPtipo1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property faCPaliquota1() As Decimal
            Get
                Return CType(Me("faCPaliquota1"),Decimal)
            End Get
            Set
                Me("faCPaliquota1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property faCPiva1() As Decimal
            Get
                Return CType(Me("faCPiva1"),Decimal)
            End Get
            Set
                Me("faCPiva1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property faCPnatura1() As String
            Get
                Return CType(Me("faCPnatura1"),String)
            End Get
            Set
                Me("faCPnatura1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property faCPritenuta1() As String
            Get
                Return CType(Me("faCPritenuta1"),String)
            End Get
            Set
                Me("faCPritenuta1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property faCPtipo2() As String
            Get
                Return CType(Me("faCPtipo2"),String)
            End Get
            Set
                Me("faCPtipo2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property faCPaliquota2() As Decimal
            Get
                Return CType(Me("faCPaliquota2"),Decimal)
            End Get
            Set
                Me("faCPaliquota2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property faCPiva2() As Decimal
            Get
                Return CType(Me("faCPiva2"),Decimal)
            End Get
            Set
                Me("faCPiva2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property faCPnatura2() As String
            Get
                Return CType(Me("faCPnatura2"),String)
            End Get
            Set
                Me("faCPnatura2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property faCPritenuta2() As String
            Get
                Return CType(Me("faCPritenuta2"),String)
            End Get
            Set
                Me("faCPritenuta2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property faCPtipo3() As String
            Get
                Return CType(Me("faCPtipo3"),String)
            End Get
            Set
                Me("faCPtipo3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property faCPaliquota3() As Decimal
            Get
                Return CType(Me("faCPaliquota3"),Decimal)
            End Get
            Set
                Me("faCPaliquota3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property faCPiva3() As Decimal
            Get
                Return CType(Me("faCPiva3"),Decimal)
            End Get
            Set
                Me("faCPiva3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property faCPnatura3() As String
            Get
                Return CType(Me("faCPnatura3"),String)
            End Get
            Set
                Me("faCPnatura3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property faCPritenuta3() As String
            Get
                Return CType(Me("faCPritenuta3"),String)
            End Get
            Set
                Me("faCPritenuta3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property faCPsommaprec2() As Boolean
            Get
                Return CType(Me("faCPsommaprec2"),Boolean)
            End Get
            Set
                Me("faCPsommaprec2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property faCPsommaprec3() As Boolean
            Get
                Return CType(Me("faCPsommaprec3"),Boolean)
            End Get
            Set
                Me("faCPsommaprec3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property faConvenzione() As Boolean
            Get
                Return CType(Me("faConvenzione"),Boolean)
            End Get
            Set
                Me("faConvenzione") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property faEsigibilitaIVA() As String
            Get
                Return CType(Me("faEsigibilitaIVA"),String)
            End Get
            Set
                Me("faEsigibilitaIVA") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property patches() As String
            Get
                Return CType(Me("patches"),String)
            End Get
            Set
                Me("patches") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property bugfix() As String
            Get
                Return CType(Me("bugfix"),String)
            End Get
            Set
                Me("bugfix") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property faTipoPredefinito() As String
            Get
                Return CType(Me("faTipoPredefinito"),String)
            End Get
            Set
                Me("faTipoPredefinito") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NODBwindowsstate() As Global.LeaxDev.WindowStates.WindowStates
            Get
                Return CType(Me("NODBwindowsstate"),Global.LeaxDev.WindowStates.WindowStates)
            End Get
            Set
                Me("NODBwindowsstate") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property fadecimali() As String
            Get
                Return CType(Me("fadecimali"),String)
            End Get
            Set
                Me("fadecimali") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property chartIvaTrimestrale() As Boolean
            Get
                Return CType(Me("chartIvaTrimestrale"),Boolean)
            End Get
            Set
                Me("chartIvaTrimestrale") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property progressivoInvioFatture() As Long
            Get
                Return CType(Me("progressivoInvioFatture"),Long)
            End Get
            Set
                Me("progressivoInvioFatture") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property NODBpathimport() As String
            Get
                Return CType(Me("NODBpathimport"),String)
            End Get
            Set
                Me("NODBpathimport") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property faAllegaCopiaCortesia() As String
            Get
                Return CType(Me("faAllegaCopiaCortesia"),String)
            End Get
            Set
                Me("faAllegaCopiaCortesia") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property faAllegati() As Boolean
            Get
                Return CType(Me("faAllegati"),Boolean)
            End Get
            Set
                Me("faAllegati") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property faRifNorma() As String
            Get
                Return CType(Me("faRifNorma"),String)
            End Get
            Set
                Me("faRifNorma") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property faOffSetProgInvio() As Long
            Get
                Return CType(Me("faOffSetProgInvio"),Long)
            End Get
            Set
                Me("faOffSetProgInvio") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property nmailuser() As String
            Get
                Return CType(Me("nmailuser"),String)
            End Get
            Set
                Me("nmailuser") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property nmailpassword() As String
            Get
                Return CType(Me("nmailpassword"),String)
            End Get
            Set
                Me("nmailpassword") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property nmailSMTP() As String
            Get
                Return CType(Me("nmailSMTP"),String)
            End Get
            Set
                Me("nmailSMTP") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property nmailSSL() As Boolean
            Get
                Return CType(Me("nmailSSL"),Boolean)
            End Get
            Set
                Me("nmailSSL") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property nmailporta() As String
            Get
                Return CType(Me("nmailporta"),String)
            End Get
            Set
                Me("nmailporta") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property nmailattiva() As Boolean
            Get
                Return CType(Me("nmailattiva"),Boolean)
            End Get
            Set
                Me("nmailattiva") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property inviaadatasdi() As Boolean
            Get
                Return CType(Me("inviaadatasdi"),Boolean)
            End Get
            Set
                Me("inviaadatasdi") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property NODBArchivi() As String
            Get
                Return CType(Me("NODBArchivi"),String)
            End Get
            Set
                Me("NODBArchivi") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property NODBupgraderequired() As Boolean
            Get
                Return CType(Me("NODBupgraderequired"),Boolean)
            End Get
            Set
                Me("NODBupgraderequired") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property NODBlstFattureOrd() As String
            Get
                Return CType(Me("NODBlstFattureOrd"),String)
            End Get
            Set
                Me("NODBlstFattureOrd") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property emailaddress() As String
            Get
                Return CType(Me("emailaddress"),String)
            End Get
            Set
                Me("emailaddress") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property nemailaddress() As String
            Get
                Return CType(Me("nemailaddress"),String)
            End Get
            Set
                Me("nemailaddress") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property faAggiungiBolloATotale() As Boolean
            Get
                Return CType(Me("faAggiungiBolloATotale"),Boolean)
            End Get
            Set
                Me("faAggiungiBolloATotale") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property NODBCurDirectory() As String
            Get
                Return CType(Me("NODBCurDirectory"),String)
            End Get
            Set
                Me("NODBCurDirectory") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property NODBimportaIn() As String
            Get
                Return CType(Me("NODBimportaIn"),String)
            End Get
            Set
                Me("NODBimportaIn") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property NODBImportaPagate() As Boolean
            Get
                Return CType(Me("NODBImportaPagate"),Boolean)
            End Get
            Set
                Me("NODBImportaPagate") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property NODBImportaAuto() As Boolean
            Get
                Return CType(Me("NODBImportaAuto"),Boolean)
            End Get
            Set
                Me("NODBImportaAuto") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property NODBImportaSovrascrivi() As Boolean
            Get
                Return CType(Me("NODBImportaSovrascrivi"),Boolean)
            End Get
            Set
                Me("NODBImportaSovrascrivi") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property NODBImportaCancella() As Boolean
            Get
                Return CType(Me("NODBImportaCancella"),Boolean)
            End Get
            Set
                Me("NODBImportaCancella") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property CPNome() As String
            Get
                Return CType(Me("CPNome"),String)
            End Get
            Set
                Me("CPNome") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property CPCognome() As String
            Get
                Return CType(Me("CPCognome"),String)
            End Get
            Set
                Me("CPCognome") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property faOrdineAcquisto() As Boolean
            Get
                Return CType(Me("faOrdineAcquisto"),Boolean)
            End Get
            Set
                Me("faOrdineAcquisto") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("9999")>  _
        Public Property NODBannoesercizio() As Short
            Get
                Return CType(Me("NODBannoesercizio"),Short)
            End Get
            Set
                Me("NODBannoesercizio") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property NODBEspFormato() As String
            Get
                Return CType(Me("NODBEspFormato"),String)
            End Get
            Set
                Me("NODBEspFormato") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property NODBEspFattura() As Boolean
            Get
                Return CType(Me("NODBEspFattura"),Boolean)
            End Get
            Set
                Me("NODBEspFattura") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property NODBEspPath() As String
            Get
                Return CType(Me("NODBEspPath"),String)
            End Get
            Set
                Me("NODBEspPath") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property NODBEspRicevuta() As Boolean
            Get
                Return CType(Me("NODBEspRicevuta"),Boolean)
            End Get
            Set
                Me("NODBEspRicevuta") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property NODBEspAllegati() As Boolean
            Get
                Return CType(Me("NODBEspAllegati"),Boolean)
            End Get
            Set
                Me("NODBEspAllegati") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property accettazioneArchiviazione() As Boolean
            Get
                Return CType(Me("accettazioneArchiviazione"),Boolean)
            End Get
            Set
                Me("accettazioneArchiviazione") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property emailsmtpSSO() As String
            Get
                Return CType(Me("emailsmtpSSO"),String)
            End Get
            Set
                Me("emailsmtpSSO") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property emailSSO() As String
            Get
                Return CType(Me("emailSSO"),String)
            End Get
            Set
                Me("emailSSO") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property faRitenutaAliquota1() As Decimal
            Get
                Return CType(Me("faRitenutaAliquota1"),Decimal)
            End Get
            Set
                Me("faRitenutaAliquota1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property faRitenutaCausalePagamento1() As String
            Get
                Return CType(Me("faRitenutaCausalePagamento1"),String)
            End Get
            Set
                Me("faRitenutaCausalePagamento1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property faRitenutaTipo1() As String
            Get
                Return CType(Me("faRitenutaTipo1"),String)
            End Get
            Set
                Me("faRitenutaTipo1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property faRitenutaPercImponibile1() As Decimal
            Get
                Return CType(Me("faRitenutaPercImponibile1"),Decimal)
            End Get
            Set
                Me("faRitenutaPercImponibile1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property faRitenutaAliquota2() As Decimal
            Get
                Return CType(Me("faRitenutaAliquota2"),Decimal)
            End Get
            Set
                Me("faRitenutaAliquota2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property faRitenutaCausalePagamento2() As String
            Get
                Return CType(Me("faRitenutaCausalePagamento2"),String)
            End Get
            Set
                Me("faRitenutaCausalePagamento2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property faRitenutaPercImponibile2() As Decimal
            Get
                Return CType(Me("faRitenutaPercImponibile2"),Decimal)
            End Get
            Set
                Me("faRitenutaPercImponibile2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property faRitenutaTipo2() As String
            Get
                Return CType(Me("faRitenutaTipo2"),String)
            End Get
            Set
                Me("faRitenutaTipo2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property faCPaliquota() As Decimal
            Get
                Return CType(Me("faCPaliquota"),Decimal)
            End Get
            Set
                Me("faCPaliquota") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property faCPiva() As Decimal
            Get
                Return CType(Me("faCPiva"),Decimal)
            End Get
            Set
                Me("faCPiva") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property faCPnatura() As String
            Get
                Return CType(Me("faCPnatura"),String)
            End Get
            Set
                Me("faCPnatura") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property faCPritenuta() As String
            Get
                Return CType(Me("faCPritenuta"),String)
            End Get
            Set
                Me("faCPritenuta") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property faCPtipo() As String
            Get
                Return CType(Me("faCPtipo"),String)
            End Get
            Set
                Me("faCPtipo") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property faRitenutaAliquota3() As Decimal
            Get
                Return CType(Me("faRitenutaAliquota3"),Decimal)
            End Get
            Set
                Me("faRitenutaAliquota3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property faRitenutaCausalePagamento3() As String
            Get
                Return CType(Me("faRitenutaCausalePagamento3"),String)
            End Get
            Set
                Me("faRitenutaCausalePagamento3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property faRitenutaPercImponibile3() As Decimal
            Get
                Return CType(Me("faRitenutaPercImponibile3"),Decimal)
            End Get
            Set
                Me("faRitenutaPercImponibile3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property faRitenutaTipo3() As String
            Get
                Return CType(Me("faRitenutaTipo3"),String)
            End Get
            Set
                Me("faRitenutaTipo3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property licenseCode() As String
            Get
                Return CType(Me("licenseCode"),String)
            End Get
            Set
                Me("licenseCode") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property NODBImportaRinomina() As Boolean
            Get
                Return CType(Me("NODBImportaRinomina"),Boolean)
            End Get
            Set
                Me("NODBImportaRinomina") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property faSconti() As Boolean
            Get
                Return CType(Me("faSconti"),Boolean)
            End Get
            Set
                Me("faSconti") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property NODBpathimportPassive() As String
            Get
                Return CType(Me("NODBpathimportPassive"),String)
            End Get
            Set
                Me("NODBpathimportPassive") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property NODBpathimportNotifiche() As String
            Get
                Return CType(Me("NODBpathimportNotifiche"),String)
            End Get
            Set
                Me("NODBpathimportNotifiche") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property CPAlbo() As String
            Get
                Return CType(Me("CPAlbo"),String)
            End Get
            Set
                Me("CPAlbo") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property CPAlboData() As String
            Get
                Return CType(Me("CPAlboData"),String)
            End Get
            Set
                Me("CPAlboData") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property CPAlboNumero() As String
            Get
                Return CType(Me("CPAlboNumero"),String)
            End Get
            Set
                Me("CPAlboNumero") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property CPAlboProvincia() As String
            Get
                Return CType(Me("CPAlboProvincia"),String)
            End Get
            Set
                Me("CPAlboProvincia") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property CPNumeroREA() As String
            Get
                Return CType(Me("CPNumeroREA"),String)
            End Get
            Set
                Me("CPNumeroREA") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property CPCapitaleSociale() As String
            Get
                Return CType(Me("CPCapitaleSociale"),String)
            End Get
            Set
                Me("CPCapitaleSociale") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property CPSocioUnico() As String
            Get
                Return CType(Me("CPSocioUnico"),String)
            End Get
            Set
                Me("CPSocioUnico") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property CPStatoLiquidazione() As String
            Get
                Return CType(Me("CPStatoLiquidazione"),String)
            End Get
            Set
                Me("CPStatoLiquidazione") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property CPUfficio() As String
            Get
                Return CType(Me("CPUfficio"),String)
            End Get
            Set
                Me("CPUfficio") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property CPTitolo() As String
            Get
                Return CType(Me("CPTitolo"),String)
            End Get
            Set
                Me("CPTitolo") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property faFattureCollegate() As Boolean
            Get
                Return CType(Me("faFattureCollegate"),Boolean)
            End Get
            Set
                Me("faFattureCollegate") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property faCausaleVal0() As String
            Get
                Return CType(Me("faCausaleVal0"),String)
            End Get
            Set
                Me("faCausaleVal0") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property faCausaleVal1() As String
            Get
                Return CType(Me("faCausaleVal1"),String)
            End Get
            Set
                Me("faCausaleVal1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property faCausaleVal2() As String
            Get
                Return CType(Me("faCausaleVal2"),String)
            End Get
            Set
                Me("faCausaleVal2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property faCausaleVal3() As String
            Get
                Return CType(Me("faCausaleVal3"),String)
            End Get
            Set
                Me("faCausaleVal3") = value
            End Set
        End Property
    End Class
End Namespace

Namespace My
    
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()>  _
    Friend Module MySettingsProperty
        
        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")>  _
        Friend ReadOnly Property Settings() As Global.DallaNix.My.MySettings
            Get
                Return Global.DallaNix.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
