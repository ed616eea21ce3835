Imports MailKit.Net.Imap
Imports MimeKit

''' <summary>
''' The local mail servers of stubs/mail for the PEC tests: started once for the test class in a
''' temporary run folder, emptied before each test, stopped at the end. Also what the tests need
''' to play the SDI: putting its messages into the PEC mailbox and reading what was sent.
''' </summary>
Public Class ServerPosta
    Implements IDisposable

    ''' <summary>
    ''' Radice is the nearest folder above the test binaries that holds a .ci folder; the start and
    ''' stop scripts are found from there.
    ''' </summary>
    Public ReadOnly Radice As String
    ''' <summary>
    ''' A new GUID per fixture gives every run its own folder for the servers' configuration and
    ''' mail, so parallel or earlier runs do not clash.
    ''' </summary>
    Public ReadOnly Cartella As String = Path.Combine(Path.GetTempPath(), "dallanix-mail-" & Guid.NewGuid().ToString("N"))
    ''' <summary>
    ''' Maps each setting name to its value as Prepara found it, for Ripristina to restore.
    ''' </summary>
    Private ReadOnly _impostazioni As New Dictionary(Of String, Object)

    Public Sub New()
        Radice = AppDomain.CurrentDomain.BaseDirectory
        ' Walks up one directory per pass. TrimEnd removes a trailing separator so
        ' GetDirectoryName moves to the parent instead of returning the same folder.
        Do Until Directory.Exists(Path.Combine(Radice, ".ci"))
            Radice = Path.GetDirectoryName(Radice.TrimEnd(Path.DirectorySeparatorChar))
        Loop
        ' The start script receives the run folder, where the dovecot.conf used by Prepara and the
        ' Maildir folders read by Messaggi are expected.
        Esegui("bash", Path.Combine(Radice, "stubs", "mail", "start.sh") & " " & Cartella)
    End Sub

    ''' <summary>Output is not redirected: the servers started would keep the pipes open.</summary>
    Public Shared Sub Esegui(programma As String, argomenti As String)
        Dim p = Process.Start(New ProcessStartInfo(programma, argomenti) With {.UseShellExecute = False})
        p.WaitForExit()
        ' A non-zero exit code becomes an exception naming the command line and the code, so a
        ' failed setup step stops the test at once.
        If p.ExitCode <> 0 Then Throw New Exception(programma & " " & argomenti & ": " & p.ExitCode)
    End Sub

    ''' <summary>
    ''' Empties every mailbox and points the program's PEC settings at the servers, after noting the
    ''' settings as they were (the archive of the test already open), which Ripristina puts back.
    ''' </summary>
    Public Sub Prepara()
        ' Every setting is recorded, not only the mail ones set below. Tests may change others
        ' too, such as firma, certfirma or the nmail settings, and all come back the same way.
        For Each p As Configuration.SettingsProperty In DallaNix.My.Settings.Properties
            _impostazioni(p.Name) = DallaNix.My.Settings(p.Name)
        Next
        For Each u In {"pec", "mail", "sdi"}
            ' Deletes all messages in every folder of the three test users through the run's own
            ' dovecot configuration. Each test therefore starts with empty mailboxes.
            Esegui("doveadm", "-c " & Cartella & "/dovecot.conf expunge -u " & u & "@test.local mailbox * all")
        Next
        With DallaNix.My.Settings
            ' IMAP on port 10143 without TLS and SMTP on port 10587 with the SSL setting on. These
            ' are the ports Deposita and Cartelle connect to directly.
            .emailserver = "127.0.0.1"
            .emailport = "10143"
            .emailSSO = "0"
            .emailuser = "pec@test.local"
            ' The password is stored through clsmain.encode, the same form the program keeps it
            ' in, while the tests log in with the plain text.
            .emailpassword = DallaNix.clsmain.encode("secret")
            .emailaddress = "pec@test.local"
            .emailsmtpserver = "127.0.0.1"
            .emailsmtpport = "10587"
            .emailsmtpSSO = "1"
            .emailDestinatario = "sdi01@pec.fatturapa.it"
            ' An empty last-reading value and the second mail account turned off are the baseline.
            ' Individual tests then set their own values.
            .emailUltimaLettura = ""
            .nmailattiva = False
        End With
    End Sub

    ''' <summary>
    ''' A message of the SDI as the PEC delivers it: the envelope from the PEC provider with
    ''' daticert.xml and the original message (postacert.eml) holding the SDI's files.
    ''' </summary>
    Public Sub Deposita(data As Date, oggetto As String, ParamArray files() As Tuple(Of String, String))
        ' The inner message is what the SDI sent. Its attachments carry the given file names and
        ' texts.
        Dim originale As New MimeMessage
        originale.From.Add(MailboxAddress.Parse("sdi01@pec.fatturapa.it"))
        originale.To.Add(MailboxAddress.Parse("pec@test.local"))
        originale.Subject = oggetto
        Dim corpo As New Multipart("mixed") From {New TextPart("plain") With {.Text = oggetto}}
        For Each f In files
            corpo.Add(Allegato(f.Item1, f.Item2))
        Next
        originale.Body = corpo

        Dim busta As New MimeMessage
        busta.From.Add(New MailboxAddress("Per conto di: sdi01@pec.fatturapa.it", "posta-certificata@pec.test.local"))
        busta.To.Add(MailboxAddress.Parse("pec@test.local"))
        busta.Subject = "POSTA CERTIFICATA: " & oggetto
        ' Only the envelope gets the given date. LeggiDaDataRileggeIMessaggiPrecedenti relies on
        ' this to place a message outside the normal reading window.
        busta.Date = data
        busta.Body = New Multipart("mixed") From {
            New TextPart("plain") With {.Text = "Messaggio di posta certificata"},
            Allegato("daticert.xml", "<postacert tipo=""posta-certificata""/>"),
            New MessagePart("rfc822") With {.Message = originale, .ContentDisposition = New ContentDisposition(ContentDisposition.Attachment) With {.FileName = "postacert.eml"}}}
        Using client As New ImapClient()
            client.Connect("127.0.0.1", 10143, MailKit.Security.SecureSocketOptions.None)
            client.Authenticate("pec@test.local", "secret")
            ' The message is appended straight into the PEC inbox over IMAP, skipping SMTP, so it
            ' appears as received mail.
            client.Inbox.Append(New MailKit.AppendRequest(busta))
        End Using
    End Sub

    Private Shared Function Allegato(nome As String, testo As String) As MimePart
        ' Every attachment is sent as application/xml with Base64 transfer encoding, whatever the
        ' name. For the .p7m case the text given is itself Base64.
        Return New MimePart("application", "xml") With {
            .Content = New MimeContent(New MemoryStream(System.Text.Encoding.UTF8.GetBytes(testo))),
            .ContentDisposition = New ContentDisposition(ContentDisposition.Attachment),
            .ContentTransferEncoding = ContentEncoding.Base64, .FileName = nome}
    End Function

    ''' <summary>The messages in a Maildir folder: "sdi@test.local" has all that reached the SMTP server.</summary>
    Public Function Messaggi(utente As String, Optional cartellaImap As String = "") As List(Of MimeMessage)
        ' cartellaImap names a Maildir subfolder such as ".Sent". When it is empty, the path is
        ' the inbox root.
        Dim box = Path.Combine(Cartella, "mail", utente, "Maildir", cartellaImap)
        ' Reads files from both new and cur, since a message moves from one to the other once a
        ' client has seen it. A missing folder is skipped rather than failing.
        Return {"new", "cur"}.Where(Function(c) Directory.Exists(Path.Combine(box, c))).SelectMany(Function(c) Directory.GetFiles(Path.Combine(box, c))).Select(Function(f) MimeMessage.Load(f)).ToList()
    End Function

    ''' <summary>The folders of the PEC mailbox.</summary>
    Public Function Cartelle() As List(Of String)
        Using client As New ImapClient()
            client.Connect("127.0.0.1", 10143, MailKit.Security.SecureSocketOptions.None)
            client.Authenticate("pec@test.local", "secret")
            ' Lists every folder under the first personal namespace by full name, for checks on
            ' folders the program creates.
            Return client.GetFolders(client.PersonalNamespaces(0)).Select(Function(f) f.FullName).ToList()
        End Using
    End Function

    ''' <summary>Puts back the settings noted by Prepara.</summary>
    Public Sub Ripristina()
        For Each kv In _impostazioni
            DallaNix.My.Settings(kv.Key) = kv.Value
        Next
        ' The snapshot is cleared, so a second call without a new Prepara changes nothing.
        _impostazioni.Clear()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The stop script shuts the servers down before their folder, mail included, is deleted.
        Esegui("bash", Path.Combine(Radice, "stubs", "mail", "stop.sh") & " " & Cartella)
        Directory.Delete(Cartella, True)
    End Sub
End Class

''' <summary>
''' The PEC jobs against the local mail servers, from the program's controls.
''' </summary>
<Collection("archivio")>
Public Class PecTest
    Implements IClassFixture(Of ServerPosta), IDisposable

    ''' <summary>
    ''' xUnit passes in the single ServerPosta shared by every test of this class, so the servers
    ''' start once, not per test.
    ''' </summary>
    Private ReadOnly posta As ServerPosta

    Public Sub New(s As ServerPosta)
        posta = s
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Runs after each test, since xUnit makes a new instance per test. Settings a test changed
        ' are undone even when it fails.
        posta.Ripristina()
    End Sub

    ''' <summary>A FatturaPA invoice (TD01, one line of 100 + 22% VAT) dated today, with what the program reads of it.</summary>
    Private Shared Function Fattura(pivaCedente As String, cedente As String, pivaCessionario As String, cessionario As String, numero As String) As String
        ' The fragment opens DatiAnagrafici but does not close it. The seller's caller adds
        ' RegimeFiscale before closing it, while the buyer's closes it at once.
        Dim anagrafica = Function(piva As String, nome As String) "<DatiAnagrafici><IdFiscaleIVA><IdPaese>IT</IdPaese><IdCodice>" & piva & "</IdCodice></IdFiscaleIVA><Anagrafica><Denominazione>" & nome & "</Denominazione></Anagrafica>"
        ' Seller and buyer share the same address.
        Dim sede = "<Sede><Indirizzo>VIA ROMA 1</Indirizzo><CAP>00100</CAP><Comune>ROMA</Comune><Provincia>RM</Provincia><Nazione>IT</Nazione></Sede>"
        Return "<?xml version=""1.0"" encoding=""UTF-8""?><p:FatturaElettronica versione=""FPR12"" xmlns:p=""http://ivaservizi.agenziaentrate.gov.it/docs/xsd/fatture/v1.2""><FatturaElettronicaHeader>" &
            "<CedentePrestatore>" & anagrafica(pivaCedente, cedente) & "<RegimeFiscale>RF01</RegimeFiscale></DatiAnagrafici>" & sede & "</CedentePrestatore>" &
            "<CessionarioCommittente>" & anagrafica(pivaCessionario, cessionario) & "</DatiAnagrafici>" & sede & "</CessionarioCommittente></FatturaElettronicaHeader>" &
            "<FatturaElettronicaBody><DatiGenerali><DatiGeneraliDocumento><TipoDocumento>TD01</TipoDocumento><Divisa>EUR</Divisa><Data>" & Today.ToString("yyyy-MM-dd") & "</Data><Numero>" & numero & "</Numero><ImportoTotaleDocumento>122.00</ImportoTotaleDocumento></DatiGeneraliDocumento></DatiGenerali>" &
            "<DatiBeniServizi><DettaglioLinee><NumeroLinea>1</NumeroLinea><Descrizione>Consulenza</Descrizione><PrezzoUnitario>100.00</PrezzoUnitario><PrezzoTotale>100.00</PrezzoTotale><AliquotaIVA>22.00</AliquotaIVA></DettaglioLinee>" &
            "<DatiRiepilogo><AliquotaIVA>22.00</AliquotaIVA><ImponibileImporto>100.00</ImponibileImporto><Imposta>22.00</Imposta></DatiRiepilogo></DatiBeniServizi></FatturaElettronicaBody></p:FatturaElettronica>"
    End Function

    ''' <summary>A notice of the SDI (RC, NS, MC, NE) about the file nomeFile.</summary>
    Private Shared Function Notifica(sigla As String, nomeFile As String, Optional interno As String = "") As Tuple(Of String, String)
        ' Maps the two-letter code to the root element of the notice. A code outside the four
        ' throws from the dictionary lookup.
        Dim tipo = New Dictionary(Of String, String) From {{"RC", "RicevutaConsegna"}, {"NS", "NotificaScarto"}, {"MC", "NotificaMancataConsegna"}, {"NE", "NotificaEsito"}}(sigla)
        ' The attachment name is the file name without extension, then the code and _001:
        ' Notifica("RC", "IT01234567890_00001.xml") is named IT01234567890_00001_RC_001.xml.
        Return Tuple.Create(Path.GetFileNameWithoutExtension(nomeFile) & "_" & sigla & "_001.xml",
            "<?xml version=""1.0"" encoding=""UTF-8""?><ns3:" & tipo & " xmlns:ns3=""http://ivaservizi.agenziaentrate.gov.it/docs/xsd/fatture/v1.0"" versione=""1.0""><IdentificativoSdI>111</IdentificativoSdI><NomeFile>" & nomeFile &
            "</NomeFile><DataOraRicezione>" & Today.ToString("yyyy-MM-dd") & "T10:00:00.000+01:00</DataOraRicezione>" & interno & "<MessageId>222</MessageId></ns3:" & tipo & ">")
    End Function

    ''' <summary>Issued invoices IT01234567890_0000n.xml to send, stored as the program stores a saved one.</summary>
    Private Shared Sub DaInviare(a As Archivio, ParamArray numeri() As Integer)
        For Each n In numeri
            ' The number is appended after four zeros, so n = 1 gives the progressive 00001. The
            ' same name pattern is used by Inviata and by the assertions.
            Dim percorso = a.Percorso("da inviare") & "IT01234567890_0000" & n & ".xml"
            File.WriteAllText(percorso, Fattura("01234567890", "NOI SRL", "09876543210", "CLIENTE SPA", CStr(n)))
            ' Each file is read back and stored in the database the way the program stores a saved
            ' invoice. The rows start in the to-send state that Inviata later moves from -1.
            DallaNix.clsmain.fatturestoredata(DallaNix.clsmain.readFatturaElettronica(percorso, False), percorso, False, Nothing)
        Next
        ' The tree is refreshed so the node counts reflect the new rows.
        a.Main.refeshthree()
    End Sub

    ''' <summary>Issued invoices already sent (In attesa esito).</summary>
    Private Shared Sub Inviata(a As Archivio, ParamArray numeri() As Integer)
        DaInviare(a, numeri)
        ' This moves every to-send row, not only these numbers, to awaiting outcome. The files
        ' then go to the sent folder to match.
        DallaNix.clsmain.execsql("update tbl_fatture set esito=0 where esito=-1", Nothing)
        For Each n In numeri
            File.Move(a.Percorso("da inviare") & "IT01234567890_0000" & n & ".xml", a.Percorso("inviate") & "IT01234567890_0000" & n & ".xml")
        Next
    End Sub

    ''' <summary>
    ''' Invia Fatture a SDI, with every invoice of the list ticked. The form fills its list in Load,
    ''' letting events run between the rows: Invia is clicked, from a timer of its own, once all n
    ''' rows are there.
    ''' </summary>
    Private Shared Sub InviaASdi(a As Archivio, d As Dialoghi, n As Integer)
        ' The action is registered before the button is clicked, so it runs when the send form
        ' opens.
        d.Gestisci(Of DallaNix.frminviaASDI)(
            Sub(f)
                Dim attesa As New System.Windows.Forms.Timer With {.Interval = 50}
                AddHandler attesa.Tick, Sub()
                                            ' The timer keeps waiting until the list holds n rows.
                                            ' Clicking earlier would send only the rows loaded so
                                            ' far.
                                            If f.lstfatture.Items.Count < n Then Return
                                            ' Disposing the timer stops it, so the click happens
                                            ' exactly once.
                                            attesa.Dispose()
                                            f.btnAvanti.PerformClick()
                                        End Sub
                attesa.Start()
            End Sub)
        a.Main.tbtnDIInvia.PerformClick()
    End Sub

    ''' <summary>Leggi PEC (or another way to start the reading), then waits until the reading on its own thread has ended with the outcome expected.</summary>
    Private Shared Sub LeggiPec(a As Archivio, Optional avvio As Action = Nothing, Optional esito As String = "Lettura PEC completata")
        ' The reading reports to the main window through BeginInvoke, which needs its handle
        ' (in the program the window is on screen).
        Dim finestra = a.Main.Handle
        ' As at start, a node is selected: the refresh after the reading lists it again.
        If a.Main.tw.SelectedNode Is Nothing Then a.Main.tw.SelectedNode = Nodo(a, "ndRicevute")
        ' Clearing the label first means a status left by an earlier reading cannot end the wait
        ' below.
        a.Main.tslabel.Text = ""
        ' The default start is the refresh button. Tests pass another action, such as the
        ' read-from-date menu item.
        If avvio Is Nothing Then a.Main.tbtnDIaggiorna.PerformClick() Else avvio()
        Dim inizio = Now
        ' Pumps the message loop every 20 ms so the BeginInvoke calls from the reading thread can
        ' run. It stops once the status mentions PEC and gives up after 60 seconds.
        Do Until a.Main.tslabel.Text.Contains("PEC")
            Application.DoEvents()
            Threading.Thread.Sleep(20)
            If (Now - inizio).TotalSeconds > 60 Then Throw New TimeoutException()
        Loop
        ' Any status containing PEC ends the wait. The full text is then compared, so an error
        ' status fails the test here.
        Assert.Equal(esito, a.Main.tslabel.Text)
    End Sub

    Private Shared Function Contenuto(allegato As MimePart) As MemoryStream
        Dim m As New MemoryStream
        ' DecodeTo undoes the Base64 transfer encoding. The position is reset so readers start at
        ' the first byte.
        allegato.Content.DecodeTo(m)
        m.Position = 0
        Return m
    End Function

    Private Shared Function Nodo(a As Archivio, nome As String) As TreeNode
        ' Searches the whole tree by node name. First throws when no node has that name.
        Return a.Main.tw.Nodes.Find(nome, True).First
    End Function

    ''' <summary>Storico Invii: a double-click on the first batch listed under the node.</summary>
    Private Shared Sub DoppioClicSulLotto(a As Archivio, nome As String)
        a.Main.tw.SelectedNode = Nodo(a, nome)
        ' A virtual list keeps a selection only once it has its window, as on screen.
        Dim lista = a.Main.lstinvii.Handle
        a.Main.lstinvii.SelectedIndices.Add(0)
        ' The private double-click handler is called through reflection with no event arguments,
        ' so it must not depend on them.
        GetType(DallaNix.frmMain).GetMethod("lstinvii_MouseDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(a.Main, {a.Main.lstinvii, Nothing})
    End Sub

    <Fact>
    Public Sub LeggiPecScaricaFatturaRicevutaERicevutaDiConsegna()
        Using a As New Archivio(), d As New Dialoghi()
            posta.Prepara()
            Inviata(a, 1)
            ' The supplier's invoice gets a fiscal code inserted before its Anagrafica. A metadata
            ' file travels with it, as the SDI sends.
            posta.Deposita(Now, "Invio File 1234", Tuple.Create("IT09876543210_0000A.xml", Fattura("09876543210", "FORNITORE SPA", "01234567890", "NOI SRL", "F17").Replace("<Anagrafica><Denominazione>FORNITORE", "<CodiceFiscale>09876543210</CodiceFiscale><Anagrafica><Denominazione>FORNITORE")),
                           Tuple.Create("IT09876543210_0000A_MT_001.xml", "<FileMetadati/>"))
            posta.Deposita(Now, "Ricevuta di consegna 1233", Notifica("RC", "IT01234567890_00001.xml"))

            LeggiPec(a)

            Assert.True(File.Exists(a.Percorso("ricevute") & "IT09876543210_0000A.xml"))
            Assert.True(File.Exists(a.Percorso("notifiche") & "IT01234567890_00001_RC_001.xml"))
            Assert.Contains("IT09876543210_0000A.xml", a.Main.finestraAggiorna.txtLog.Text)
            ' direzione=1 marks the received invoice, and its outcome is still empty.
            Assert.Equal("FORNITORE SPA", a.Valore("select CCDenominazione from tbl_fatture where direzione=1 and esito is null"))
            Assert.Equal("FORNITORE SPA", a.Valore("select Denominazione from fa_cliente where fornitore=1 and PartitaIva='09876543210'"))
            ' The supplier with a fiscal code too is the counterpart already stored under its VAT code.
            Assert.Equal(1L, CLng(a.Valore("select count(*) from fa_cliente where PartitaIva=@p0", "09876543210")))
            Assert.Equal(a.Valore("select id from fa_cliente where PartitaIva=@p0", "09876543210"), a.Valore("select id_cliente from tbl_fatture where direzione=1"))
            ' The delivery receipt sets the sent invoice to esito 2 and records the receipt's file
            ' name.
            Assert.Equal("IT01234567890_00001_RC_001.xml", a.Valore("select esitomsg from tbl_fatture where esito=2"))
            Assert.Equal("Ricevute (1)", Nodo(a, "ndRicevute").Text)
            Assert.Equal("Accettate (1)", Nodo(a, "ndAccettate").Text)

            ' Read again: the messages already read are skipped.
            LeggiPec(a)
            Assert.Equal(1L, CLng(a.Valore("select count(*) from tbl_fatture where direzione=1")))
            ' tbl_uids holds one row per message already read, two here, which is how the second
            ' reading skips both.
            Assert.Equal(2L, CLng(a.Valore("select count(*) from tbl_uids")))
        End Using
    End Sub

    ''' <summary>A signed invoice is read and stored; its signature, not checked, is named at the end.</summary>
    <Fact>
    Public Sub LeggiPecNominaLaFatturaFirmataNonVerificata()
        Using a As New Archivio(), d As New Dialoghi()
            posta.Prepara()
            Dim c = Function(nome As String) Path.Combine(a.Cartella, nome)
            ' The same XML, signed by openssl below as a binary DER CMS with the content embedded.
            File.WriteAllText(c("f.xml"), Fattura("09876543210", "FORNITORE SPA", "01234567890", "NOI SRL", "F18"))
            ServerPosta.Esegui("openssl", "req -x509 -newkey rsa:2048 -nodes -days 2 -subj /CN=Prova -keyout " & c("k.pem") & " -out " & c("c.pem"))
            ServerPosta.Esegui("openssl", "cms -sign -nodetach -binary -outform DER -in " & c("f.xml") & " -signer " & c("c.pem") & " -inkey " & c("k.pem") & " -out " & c("f.p7m"))
            ' The attachment is the Base64 text of the .p7m, which Allegato then Base64-encodes
            ' again for transport.
            posta.Deposita(Now, "Invio File 1236", Tuple.Create("IT09876543210_0000B.xml.p7m", Convert.ToBase64String(File.ReadAllBytes(c("f.p7m")))))

            LeggiPec(a, esito:="Lettura PEC completata - firma non verificata: IT09876543210_0000B.xml.p7m")

            ' The invoice number from inside the signed content shows the envelope was opened and
            ' stored.
            Assert.Equal("F18", a.Valore("select numero from tbl_fatture where direzione=1"))
        End Using
    End Sub

    <Fact>
    Public Sub MancataConsegnaEdEsitiDelCommittenteSpostanoLeFatture()
        Using a As New Archivio(), d As New Dialoghi()
            posta.Prepara()
            Inviata(a, 1, 2, 3)
            posta.Deposita(Now, "Notifica di mancata consegna 1", Notifica("MC", "IT01234567890_00001.xml"))
            ' The first character is the invoice number and the rest is the Esito code. "2EC01"
            ' gives invoice 2 the outcome EC01.
            For Each esito In {"2EC01", "3EC02"}
                posta.Deposita(Now, "Notifica di esito " & esito, Notifica("NE", "IT01234567890_0000" & esito(0) & ".xml", "<EsitoCommittente><IdentificativoSdI>111</IdentificativoSdI><Esito>" & esito.Substring(1) & "</Esito></EsitoCommittente>"))
            Next

            LeggiPec(a)

            ' Each notice puts one invoice in its own node: the non-delivery moves invoice 1, EC01
            ' moves 2 to accepted, and EC02 moves 3 to errors.
            Assert.Equal("Mancato recapito (1)", Nodo(a, "ndMancataConsegna").Text)
            Assert.Equal("Accettate (1)", Nodo(a, "ndAccettate").Text)
            Assert.Equal("Errori (1)", Nodo(a, "ndErrori").Text)
            ' The rejected invoice has esito 1 and keeps the file name of the outcome notice.
            Assert.Equal("IT01234567890_00003_NE_001.xml", a.Valore("select NotificaEsito from tbl_fatture where esito=1"))
        End Using
    End Sub

    <Fact>
    Public Sub LeggiDaDataRileggeIMessaggiPrecedenti()
        Using a As New Archivio(), d As New Dialoghi()
            posta.Prepara()
            Inviata(a, 1)
            ' The reading goes back one month from the last one; this receipt is older.
            posta.Deposita(Now.AddMonths(-3), "Ricevuta di consegna 1233", Notifica("RC", "IT01234567890_00001.xml"))
            ' With the last reading set to now, the normal reading does not reach back three
            ' months. The receipt is skipped and the invoice stays awaiting.
            DallaNix.My.Settings.emailUltimaLettura = CStr(Now)
            LeggiPec(a)
            Assert.Equal("In attesa esito (1)", Nodo(a, "ndAttesa").Text)

            d.Gestisci(Of DallaNix.frmCambiaDataLeggiMail)(
                Sub(f)
                    ' Choosing a date three months back widens the reading window to include the
                    ' old receipt.
                    f.dtUltimaLettura.Value = Today.AddMonths(-3)
                    f.btnAvanti.PerformClick()
                End Sub)
            LeggiPec(a, Sub() a.Main.LeggiDaDataToolStripMenuItem.PerformClick())
            Assert.Equal("Accettate (1)", Nodo(a, "ndAccettate").Text)
        End Using
    End Sub

    <Fact>
    Public Sub InviaFattureASdiSpedisceUnoZipERegistraLInvio()
        Using a As New Archivio(), d As New Dialoghi()
            posta.Prepara()
            DaInviare(a, 1, 2)

            ' The 2 is how many rows the send form must list before Invia is clicked.
            InviaASdi(a, d, 2)

            Dim messaggio = Assert.Single(posta.Messaggi("sdi@test.local"))
            Assert.Equal("sdi01@pec.fatturapa.it", messaggio.To.Mailboxes.Single.Address)
            Dim zip = Assert.Single(messaggio.Attachments.OfType(Of MimePart))
            ' The subject embeds the zip attachment's name.
            Assert.Equal("invio fatture [DALLANIX_" & zip.FileName & "]", messaggio.Subject)
            Using z = Ionic.Zip.ZipFile.Read(Contenuto(zip))
                Assert.Equal({"IT01234567890_00001.xml", "IT01234567890_00002.xml"}, z.EntryFileNames.OrderBy(Function(x) x))
            End Using
            Assert.Equal(zip.FileName, a.Valore("select File from tbl_invii"))
            ' Both invoices are awaiting outcome and tied to the single batch row.
            Assert.Equal(2L, CLng(a.Valore("select count(*) from tbl_fatture where esito=0 and id_invio=(select id from tbl_invii)")))
            Assert.True(File.Exists(a.Percorso("inviate") & "IT01234567890_00002.xml"))
            Assert.False(File.Exists(a.Percorso("da inviare") & "IT01234567890_00002.xml"))
            Assert.Equal("In attesa esito (2)", Nodo(a, "ndAttesa").Text)
            ' The counters are kept in the mailbox.
            Assert.Contains("Dallanix/Non eliminare - [" & DallaNix.My.Settings.progressivoInvioFatture & ";" & DallaNix.My.Settings.ProgressivoInvii & "]", posta.Cartelle())
        End Using
    End Sub

    <Fact>
    Public Sub StoricoInviiApreLeFattureDelLotto()
        Using a As New Archivio(), d As New Dialoghi()
            posta.Prepara()
            DaInviare(a, 1, 2)
            InviaASdi(a, d, 2)

            DoppioClicSulLotto(a, "storicoInviiInviati")

            ' Opening a batch clears the tree selection. The list then shows that batch's invoices
            ' instead of a node.
            Assert.Null(a.Main.tw.SelectedNode)
            Dim l = a.Main.lstfatture
            ' The list is virtual, so rows are read by index up to VirtualListSize and sorted
            ' before comparing.
            Assert.Equal({"IT01234567890_00001.xml", "IT01234567890_00002.xml"}, Enumerable.Range(0, l.VirtualListSize).Select(Function(i) l.Items(i).Text).OrderBy(Function(x) x))
        End Using
    End Sub

    <Fact>
    Public Sub NotificaDiScartoRimetteLeFattureDaInviare()
        ' Every question asked is answered Yes, including the offer to put the invoices back to
        ' send.
        Using a As New Archivio(), d As New Dialoghi(DialogResult.Yes)
            posta.Prepara()
            DaInviare(a, 1, 2)
            InviaASdi(a, d, 2)
            Dim zip As String = a.Valore("select File from tbl_invii")
            ' The scrap notice names the zip file, so it applies to the whole batch.
            posta.Deposita(Now, "Notifica di scarto 1235", Notifica("NS", zip, "<ListaErrori><Errore><Codice>00200</Codice><Descrizione>File non conforme al formato</Descrizione></Errore></ListaErrori>"))
            LeggiPec(a)
            Assert.Equal("Errori (1)", Nodo(a, "storicoInviiErrori").Text)

            DoppioClicSulLotto(a, "storicoInviiErrori")

            ' The notice's error description is shown, prefixed with a dash, before the question.
            Assert.Contains("-File non conforme al formato" & vbCrLf & vbCrLf & "Vuoi rimettere le fatture in stato 'Da Inviare'?", d.Messaggi)
            Assert.Equal(2L, CLng(a.Valore("select count(*) from tbl_fatture where esito=-1")))
            Assert.True(File.Exists(a.Percorso("da inviare") & "IT01234567890_00001.xml"))
            ' Putting the invoices back removes the batch record and returns their files and rows
            ' to the to-send state.
            Assert.Equal(0L, CLng(a.Valore("select count(*) from tbl_invii")))
            Assert.Equal("Da Inviare (2)", Nodo(a, "ndDaInviare").Text)
        End Using
    End Sub

    <Fact>
    Public Sub InvioFirmatoProduceUnP7mVerificabile()
        Using a As New Archivio(), d As New Dialoghi()
            posta.Prepara()
            ' A signing certificate with its key in the user's store, as a smart card's would be
            ' (hosts.md section 6); the store is in this test run's settings folder (Archivio).
            Dim c = Function(nome As String) Path.Combine(a.Cartella, nome)
            ServerPosta.Esegui("openssl", "req -x509 -newkey rsa:2048 -nodes -days 2 -subj ""/CN=Firma Prova/O=ArubaPEC Test CA"" -keyout " & c("k.pem") & " -out " & c("c.pem"))
            ServerPosta.Esegui("openssl", "pkcs12 -export -in " & c("c.pem") & " -inkey " & c("k.pem") & " -out " & c("c.pfx") & " -passout pass:x -certpbe PBE-SHA1-3DES -keypbe PBE-SHA1-3DES -macalg sha1")
            Dim certificato As New Security.Cryptography.X509Certificates.X509Certificate2(c("c.pfx"), "x")
            File.WriteAllBytes(c("c.cer"), certificato.RawData)
            ' certmgr imports the PFX with its private key into the current user's My store, then
            ' adds the certificate alone.
            ServerPosta.Esegui("certmgr", "-importKey -c -p x My " & c("c.pfx"))
            ServerPosta.Esegui("certmgr", "-add -c My " & c("c.cer"))
            DallaNix.My.Settings.firma = True
            ' The signing certificate is chosen by serial number, with signing turned on.
            DallaNix.My.Settings.certfirma = certificato.SerialNumber
            DaInviare(a, 1)

            InviaASdi(a, d, 1)

            ' No message at all means signing raised no prompt or error.
            Assert.Empty(d.Messaggi)
            Dim zip = Assert.Single(Assert.Single(posta.Messaggi("sdi@test.local")).Attachments.OfType(Of MimePart))
            Using z = Ionic.Zip.ZipFile.Read(Contenuto(zip))
                Assert.Equal("IT01234567890_00001.xml.p7m", z.EntryFileNames.Single)
                z(0).Extract(a.Cartella)
            End Using
            ' openssl verifies the signature against the certificate as its own CA. It writes the
            ' signed content, which must match the saved XML byte for byte as text.
            ServerPosta.Esegui("openssl", "cms -verify -inform DER -in " & c("IT01234567890_00001.xml.p7m") & " -CAfile " & c("c.pem") & " -out " & c("firmato.xml"))
            Assert.Equal(File.ReadAllText(a.Percorso("da inviare") & "IT01234567890_00001.xml"), File.ReadAllText(c("firmato.xml")))
            ' The stored file name gains .p7m once signed.
            Assert.Equal("IT01234567890_00001.xml.p7m", a.Valore("select file from tbl_fatture where esito=0"))
        End Using
    End Sub

    <Fact>
    Public Sub InviaViaEmailSpedisceIlPdfDellaFattura()
        Using a As New Archivio(), d As New Dialoghi()
            posta.Prepara()
            With DallaNix.My.Settings
                .nmailattiva = True
                .nmailSMTP = "127.0.0.1"
                .nmailporta = "10587"
                .nmailuser = "mail@test.local"
                .nmailpassword = DallaNix.clsmain.encode("secret")
                .nemailaddress = "mail@test.local"
            End With
            Inviata(a, 1)
            ' The viewer opens on the first invoice of the awaiting node.
            a.Main.tw.SelectedNode = Nodo(a, "ndAttesa")
            ' Reading Handle creates the list's window so the selection on the virtual list
            ' sticks.
            Dim lista = a.Main.lstfatture.Handle
            a.Main.lstfatture.SelectedIndices.Add(0)
            d.Gestisci(Of DallaNix.frmViewer)(
                Sub(v) v.BeginInvoke(Sub()
                                         v.tbInviaViaEmail.PerformClick()
                                         v.Close()
                                     End Sub))
            d.Gestisci(Of DallaNix.frmInviaViaEmail)(
                Sub(f) f.BeginInvoke(Sub()
                                         f.txtIndirizzoEmail.Text = "cliente@test.local"
                                         f.txtOggetto.Text = "Fattura 1"
                                         f.txtMessaggio.Text = "In allegato la fattura."
                                         f.btnAvanti.PerformClick()
                                     End Sub))
            a.Main.tbtnVisualizza.PerformClick()

            Assert.Contains("Messaggio inviato correttamente", d.Messaggi)
            ' The second account sends through the same SMTP server, so the mail lands in the
            ' catch-all mailbox with the sending address.
            Dim messaggio = Assert.Single(posta.Messaggi("sdi@test.local"))
            Assert.Equal("mail@test.local", messaggio.From.Mailboxes.Single.Address)
            Assert.Equal("cliente@test.local", messaggio.To.Mailboxes.Single.Address)
            Dim pdf = Assert.Single(messaggio.Attachments.OfType(Of MimePart))
            Assert.StartsWith("Fattura n 1", pdf.FileName)
            ' The attachment's first four bytes must be the PDF file signature.
            Assert.Equal("%PDF", System.Text.Encoding.ASCII.GetString(Contenuto(pdf).ToArray(), 0, 4))
            ' The copy in the Sent folder of the PEC mailbox.
            Assert.Equal("Fattura 1", Assert.Single(posta.Messaggi("pec@test.local", ".Sent")).Subject)
        End Using
    End Sub
End Class
