Option Compare Text
Imports System.IO
Imports FatturaElettronica
Imports System.Net.Mail
Imports System.Net.Mime
Imports OpenHtmlToPdf
Imports System.Net.Http
Imports System.Text
Imports Newtonsoft.Json
Imports FatturaElettronica.Common
Imports System.Xml.Serialization
Imports DallaNix.Ricevute
Imports System.Web
Imports System.Net.Security
Imports System.Security.Cryptography.X509Certificates
Imports System.Security.Cryptography
Imports System.Security.Authentication
Imports MailKit
Imports MimeKit
Imports System.Xml
Imports System.Runtime.InteropServices
Imports MailKit.Net.Imap
Imports MailKit.Net.Smtp
Imports MailKit.Security
Imports MailKit.Search
Imports AutoUpdaterDotNET

Partial Public Class clsmain
    ''' <summary>
    ''' Builds a RicevutaScarto by walking only the direct children of the root element. Names are
    ''' matched against the qualified XmlNode.Name, so a child written with a namespace prefix is
    ''' not recognised; Option Compare Text makes the Select Case comparison ignore case. Unknown
    ''' elements are skipped, and fields with no element stay Nothing.
    ''' </summary>
    Public Shared Function DeserializeScarti(xml As String) As RicevutaScarto
        Dim doc As New System.Xml.XmlDocument
        doc.LoadXml(xml)
        Dim rootnode As System.Xml.XmlNode = doc.DocumentElement
        Dim resp As New RicevutaScarto
        For Each node As System.Xml.XmlNode In rootnode.ChildNodes
            Select Case node.Name
                Case "IdentificativoSdI" : resp.IdentificativoSdI = node.InnerText
                Case "NomeFile" : resp.NomeFile = node.InnerText
                Case "DataOraRicezione" : resp.DataOraRicezione = node.InnerText
                ' Each Errore child becomes one Errore object. Its Codice, Descrizione and
                ' Suggerimento come from the matching grandchildren, and any other child is
                ' ignored.
                Case "ListaErrori"
                    Dim error_list As New List(Of Errore)
                    For Each listanode As System.Xml.XmlNode In node.ChildNodes
                        If listanode.Name = "Errore" Then
                            Dim error_item As New Errore
                            For Each error_node As System.Xml.XmlNode In listanode.ChildNodes
                                Select Case error_node.Name
                                    Case "Codice" : error_item.Codice = error_node.InnerText
                                    Case "Descrizione" : error_item.Descrizione = error_node.InnerText
                                    Case "Suggerimento" : error_item.Suggerimento = error_node.InnerText
                                End Select
                            Next
                            error_list.Add(error_item)
                        End If
                    Next
                    ' ListaErrori stays Nothing rather than an empty list when no Errore was
                    ' found. If several ListaErrori elements appear, the last non-empty one wins.
                    If error_list.Count > 0 Then resp.ListaErrori = error_list
            End Select
        Next
        Return resp
    End Function

    ''' <summary>
    ''' Checks the incoming mailbox settings by connecting, authenticating and opening the Inbox
    ''' read-only, which also proves the account can read mail. Failures are not thrown: the
    ''' exception goes into _ex, which is left untouched on success, so the caller must pass Nothing
    ''' and test it afterwards.
    ''' </summary>
    Public Shared Sub testEmailConn(Optional ByRef _ex As Exception = Nothing)
        Try
            ' The whole IMAP dialogue is logged to standard output, which helps diagnose a failed
            ' test.
            Dim logger = New ProtocolLogger(Console.OpenStandardOutput())
            Using client As New ImapClient(logger)
                ' The setting emailSSO holds the numeric value of a SecureSocketOptions member, so
                ' the user's choice of TLS mode is passed through as is.
                client.Connect(My.Settings.emailserver, CInt(My.Settings.emailport), CType(My.Settings.emailSSO, MailKit.Security.SecureSocketOptions))
                ' For this one server the DIGEST-MD5 mechanism is dropped before authenticating,
                ' so MailKit falls back to another mechanism; sendEmail repeats the same step.
                If My.Settings.emailserver.ToLower = "mail.postacert.it.net" Then
                    client.AuthenticationMechanisms.Remove("DIGEST-MD5")
                End If
                ' The stored password is kept encoded and is turned back into text with decode. If
                ' decoding fails, decode gives Nothing.
                client.Authenticate(My.Settings.emailuser, clsmain.decode(My.Settings.emailpassword))
                client.Inbox.Open(MailKit.FolderAccess.ReadOnly)
                client.Inbox.Close()
            End Using
        Catch ex As Exception
            _ex = ex
        End Try
    End Sub
    ''' <summary>
    ''' Tests the outgoing SMTP account without sending anything, and reports errors through _ex
    ''' like testEmailConn. With usepec True it uses the PEC server and its configured socket
    ''' options; otherwise it uses the ordinary mail settings with Auto.
    ''' </summary>
    Public Shared Sub testEmailConnUscita(ByRef _ex As Exception, Optional usepec As Boolean = True)
        Try
            Dim logger = New ProtocolLogger(Console.OpenStandardOutput())
            Using client As New MailKit.Net.Smtp.SmtpClient(logger)
                If usepec = True Then
                    client.Connect(My.Settings.emailsmtpserver, CInt(My.Settings.emailsmtpport), CType(My.Settings.emailsmtpSSO, MailKit.Security.SecureSocketOptions))
                    client.Authenticate(My.Settings.emailuser, clsmain.decode(My.Settings.emailpassword))
                Else
                    ' SslProtocols.None leaves the choice of TLS version to the operating system
                    ' for the ordinary mail server.
                    client.SslProtocols = SslProtocols.None
                    client.Connect(My.Settings.nmailSMTP, CInt(My.Settings.nmailporta), MailKit.Security.SecureSocketOptions.Auto)
                    client.Authenticate(My.Settings.nmailuser, clsmain.decode(My.Settings.nmailpassword))
                End If

                client.Disconnect(True)
            End Using
        Catch ex As Exception
            _ex = ex
        End Try
    End Sub
    ''' <summary>
    ''' Sends one message whose attachments are the files in _file, separated by semicolons, with
    ''' messaggio as the text part. It then stores a copy in the PEC account's sent folder. The SMTP
    ''' account follows usepec exactly as in testEmailConnUscita, except that the PEC branch always
    ''' uses Auto and ignores emailsmtpSSO.
    ''' </summary>
    Public Shared Sub sendEmail(_file As String, _subject As String, destinatario As String, usepec As Boolean, Optional messaggio As String = "")
        Using client As New MailKit.Net.Smtp.SmtpClient
            Dim from_address As String = My.Settings.emailaddress
            If usepec = True Then
                client.Connect(My.Settings.emailsmtpserver, CInt(My.Settings.emailsmtpport), MailKit.Security.SecureSocketOptions.Auto)
                client.Authenticate(My.Settings.emailuser, clsmain.decode(My.Settings.emailpassword))
            Else
                from_address = My.Settings.nemailaddress
                client.SslProtocols = SslProtocols.None
                client.Connect(My.Settings.nmailSMTP, CInt(My.Settings.nmailporta), MailKit.Security.SecureSocketOptions.Auto)
                client.Authenticate(My.Settings.nmailuser, clsmain.decode(My.Settings.nmailpassword))
            End If

            Dim message As New MimeMessage
            message.From.Add(New MailboxAddress(Nothing, from_address))
            message.To.Add(New MailboxAddress(Nothing, destinatario))
            message.Subject = _subject
            message.MessageId = MimeKit.Utils.MimeUtils.GenerateMessageId()
            ' Each path must name an existing readable file; File.OpenRead throws otherwise, and
            ' the message is not sent.
            Dim _files = _file.Split(";")
            Dim multipart As New Multipart("mixed")
            Dim text_part As TextPart
            For x As Short = 0 To _files.Length - 1
                Dim attachment = New MimePart() With {
                    .Content = New MimeContent(File.OpenRead(_files(x)), ContentEncoding.[Default]),
                    .ContentDisposition = New MimeKit.ContentDisposition(MimeKit.ContentDisposition.Attachment),
                    .ContentTransferEncoding = ContentEncoding.Base64,
                    .FileName = Path.GetFileName(_files(x))
                }
                multipart.Add(attachment)
            Next
            ' The text part is added after the attachments, so it comes last in the
            ' multipart/mixed body.
            text_part = New TextPart()
            text_part.Text = messaggio
            multipart.Add(text_part)
            message.Body = multipart

            client.Send(message)
            client.Disconnect(True)
            ' The copy to the sent folder always goes through the PEC IMAP account (emailserver),
            ' even when the message left through the ordinary server. Any error here is swallowed,
            ' so a message that was sent is never reported as failed.
            Try
                Using imap_client As New ImapClient()

                    imap_client.Connect(My.Settings.emailserver, CInt(My.Settings.emailport), MailKit.Security.SecureSocketOptions.Auto)
                    If My.Settings.emailserver.ToLower = "mail.postacert.it.net" Then
                        imap_client.AuthenticationMechanisms.Remove("DIGEST-MD5")
                    End If
                    imap_client.Authenticate(My.Settings.emailuser, clsmain.decode(My.Settings.emailpassword))
                    ' Only the first personal namespace is searched. The first folder whose name
                    ' contains "sent", then one containing "inviata" (case-insensitive through
                    ' ToLower), is used; with neither, no copy is kept.
                    Dim folders = imap_client.GetFolders(imap_client.PersonalNamespaces(0))
                    Dim sent_folder = folders.FirstOrDefault(Function(r) r.Name.ToLower.Contains("sent"))
                    If IsNothing(sent_folder) Then
                        sent_folder = folders.FirstOrDefault(Function(r) r.Name.ToLower.Contains("inviata"))
                    End If
                    If sent_folder IsNot Nothing Then
                        sent_folder.Open(MailKit.FolderAccess.ReadWrite)
                        sent_folder.Append(message, MessageFlags.None)
                        sent_folder.Close()
                    End If
                    imap_client.Disconnect(True)
                End Using
            Catch : End Try

        End Using

    End Sub
    ''' <summary>
    ''' Stands in for signing: each file is only renamed with a .p7m suffix and its nome updated,
    ''' with no signature added. It always returns True.
    ''' </summary>
    Public Shared Function firmaFileFake(ByRef _file As List(Of filesperfirma), Optional mainform As frmMain = Nothing) As Boolean
        For i = 0 To _file.Count - 1
            ' RenameFile takes just the new file name, not a path, hence GetFileName; the file
            ' stays in its folder.
            My.Computer.FileSystem.RenameFile(_file(i).nome, Path.GetFileName(_file(i).nome) & ".p7m")
            _file(i).nome = _file(i).nome & ".p7m"
        Next
        Return True
    End Function
    ''' <summary>
    ''' Signs each file of the list with the certificate whose serial number is stored in certfirma.
    ''' Each signed copy is written as nome.p7m, and the item's nome and contenuto are switched to
    ''' that copy. It returns True when at least one file was signed. Any error stops the loop and
    ''' shows a message, and files already signed stay signed.
    ''' </summary>
    Public Shared Function firmaFile(ByRef _file As List(Of filesperfirma), Optional mainform As frmMain = Nothing) As Boolean
        Dim ret As Boolean = False
        If Not IsNothing(mainform) Then
            mainform.tsprogressbar.Minimum = 0
            mainform.tsprogressbar.Value = 0
            mainform.tsprogressbar.Maximum = _file.Count
        End If
        Try
            Dim store As New X509Store(StoreName.My)
            store.Open(OpenFlags.ReadOnly)
            Dim collection = store.Certificates

            Dim certfirma As X509Certificate2 = Nothing
            ' Option Compare Text makes the serial-number comparison ignore case; if several
            ' certificates match, the last one found is used.
            For Each certificate As X509Certificate2 In store.Certificates
                If certificate.SerialNumber = My.Settings.certfirma Then
                    certfirma = certificate
                End If
            Next
            store.Close()
            If Not certfirma Is Nothing Then
                For i = 0 To _file.Count - 1
                    If Not IsNothing(mainform) Then
                        mainform.tslabel.Text = "Firma fattura " & i & " di " & _file.Count
                    End If
                    Dim outerror = ""
                    ' FirmaFileBouncy reports failure through outerror rather than an exception. A
                    ' non-empty outerror is rethrown so the Catch below shows it, while a Nothing
                    ' result with no error just leaves that file unsigned.
                    Dim fatturafirmata As Byte() = clsmain.FirmaFileBouncy(_file(i), certfirma, outerror)
                    If String.IsNullOrEmpty(outerror) Then
                        If Not IsNothing(fatturafirmata) Then
                            Dim ms As New System.IO.MemoryStream(fatturafirmata)
                            writefile(_file(i).nome & ".p7m", ms)
                            _file(i).nome = _file(i).nome & ".p7m"
                            _file(i).contenuto = ms
                            ret = True
                        End If
                    Else
                        Throw New Exception(outerror)
                    End If
                    If Not IsNothing(mainform) Then
                        mainform.tsprogressbar.Value = i
                    End If
                    ' DoEvents lets the label and progress bar repaint between files, since the
                    ' loop runs on the UI thread.
                    Application.DoEvents()
                Next
            Else
                MessageBox.Show("Certificato per la firma non trovato, verificare che la chiavetta sia inserita correttamente")
                Return False
            End If
        Catch ex As Exception
            ' The message is chosen from the exception text: one containing " DLL " points to an
            ' unsupported signing software version, "keyset" to the signature drivers, and
            ' anything else is shown as it is.
            If ex.Message.Contains(" DLL ") = True Then
                MessageBox.Show("Impossibile leggere il certificato, se usi Dike 6 versione gratuita, ti ricordiamo che al momento non è supportato", "Errore di crittografia", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Else
                If ex.Message.ToLower.Contains("keyset") Then
                    MessageBox.Show("Impossibile firmare il file, provare a reinstallare i drivers della firma digitale", "Errore Firma", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Else
                    MessageBox.Show(ex.Message, "Errore di crittografia", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End If
            End If
            ret = False
        End Try
        Return ret
    End Function
    ''' <summary>
    ''' Same signing steps as the list overload, but for plain paths. The signed copy is written
    ''' beside each file as path.p7m, and the array passed in is not changed.
    ''' </summary>
    Public Shared Function firmaFile(_file As String(), Optional mainform As frmMain = Nothing) As Boolean
        Dim ret As Boolean = False
        If Not IsNothing(mainform) Then
            mainform.tsprogressbar.Minimum = 0
            mainform.tsprogressbar.Value = 0
            mainform.tsprogressbar.Maximum = _file.Length
        End If
        Try
            Dim store As New X509Store(StoreName.My)
            store.Open(OpenFlags.ReadOnly)
            Dim collection = store.Certificates

            Dim certfirma As X509Certificate2 = Nothing
            For Each certificate As X509Certificate2 In store.Certificates
                If certificate.SerialNumber = My.Settings.certfirma Then
                    certfirma = certificate
                End If
            Next
            store.Close()
            If Not certfirma Is Nothing Then
                For i = 0 To _file.Length - 1
                    If Not IsNothing(mainform) Then
                        mainform.tslabel.Text = "Firma fattura " & i & " di " & _file.Length
                    End If
                    Dim outerror = ""
                    Dim fatturafirmata As Byte() = clsmain.FirmaFileBouncy(_file(i), certfirma, outerror)
                    If String.IsNullOrEmpty(outerror) Then
                        If Not IsNothing(fatturafirmata) Then
                            File.WriteAllBytes(_file(i) & ".p7m", fatturafirmata)
                            ret = True
                        End If
                    Else
                        Throw New Exception(outerror)
                    End If
                    If Not IsNothing(mainform) Then
                        mainform.tsprogressbar.Value = i
                    End If
                    Application.DoEvents()
                Next
            Else
                MessageBox.Show("Certificato per la firma non trovato, verificare che la chiavetta sia inserita correttamente")
                Return False
            End If
        Catch ex As Exception
            If ex.Message.Contains(" DLL ") = True Then
                MessageBox.Show("Impossibile leggere il certificato, se usi Dike 6 versione gratuita, ti ricordiamo che al momento non è supportato", "Errore di crittografia", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Else
                If ex.Message.ToLower.Contains("keyset") Then
                    MessageBox.Show("Impossibile firmare il file, provare a reinstallare i drivers della firma digitale", "Errore Firma", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Else
                    MessageBox.Show(ex.Message, "Errore di crittografia", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End If
            End If
            ret = False
        End Try
        Return ret
    End Function
    ''' <summary>
    ''' Lists the certificates in the personal store whose issuer contains, ignoring case, any of
    ''' the comma-separated names in NODBproviderfirma. A certificate matched by several names is
    ''' still added once, checked by serial number.
    ''' </summary>
    Public Shared Function listacertificatifirma() As List(Of X509Certificate2)
        Dim ritorno As New List(Of X509Certificate2)
        Dim store As New X509Store(StoreName.My)
        store.Open(OpenFlags.ReadOnly)
        Dim readedvalues As String() = My.Settings.NODBproviderfirma.Split(",")
        For Each certificate As X509Certificate2 In store.Certificates
            For Each val As String In readedvalues
                If certificate.Issuer.ToLower.Contains(val.ToLower) Then
                    If ritorno.FindAll(Function(r) r.SerialNumber = certificate.SerialNumber).Count = 0 Then ritorno.Add(certificate)
                End If
            Next
        Next
        store.Close()
        Return ritorno
    End Function
    ''' <summary>
    ''' Checks the license online: the customer id is the VAT number (CPPIVA) or, when that is
    ''' empty, the tax code (CPCDF). It is sent as JSON with licenseCode. Missing data, an empty
    ''' reply or any exception gives False.
    ''' </summary>
    Public Shared Function checkVer() As Boolean
        Try
            Dim cu As String = ""
            If Not IsNothing(My.Settings.CPPIVA) AndAlso My.Settings.CPPIVA <> "" Then cu = My.Settings.CPPIVA
            If cu = "" AndAlso Not IsNothing(My.Settings.CPCDF) AndAlso My.Settings.CPCDF <> "" Then
                cu = My.Settings.CPCDF
            End If
            If cu <> "" AndAlso My.Settings.licenseCode <> "" Then
                Dim _l As New licensePost With {
                    .id = cu,
                    .key = My.Settings.licenseCode
                }
                Dim respval = SendRequest(New Uri("https://api.vendor.example/license"), UTF8Encoding.UTF8.GetBytes(JsonConvert.SerializeObject(_l)), "application/json", "POST")
                If respval <> "" Then
                    ' The expected reply is licenseCode encrypted with a key built from today's
                    ' local year, month and day, so the server must derive the same key; a reply
                    ' computed on another day does not match. Option Compare Text makes the
                    ' comparison ignore case.
                    Dim policheck As New simple3Des(Now.Year & Now.Month & Now.Day)
                    Return respval = policheck.EncryptData(My.Settings.licenseCode)
                Else
                    Return False
                End If
            Else
                Return False
            End If
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Encodes a password for the settings with a fixed key. decode with the same key reverses it,
    ''' and the mail methods rely on that pairing.
    ''' </summary>
    Public Shared Function encode(password As String) As String
        Dim TripleDes As New simple3Des("yuhj")
        Return TripleDes.EncryptData(password)
    End Function
    ''' <summary>
    ''' Returns Nothing instead of throwing when the text cannot be decrypted, for example a value
    ''' that was never encoded. Callers then pass Nothing as the password.
    ''' </summary>
    Public Shared Function decode(password As String) As String
        Dim ret As String
        Dim TripleDes As New simple3Des("yuhj")
        Try
            ret = TripleDes.DecryptData(password)
        Catch
            ret = Nothing
        End Try
        Return ret
    End Function
End Class
