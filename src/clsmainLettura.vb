' Reads electronic invoices and SdI notifications arriving by certified mail and stores them in
' SQLite, and keeps two send counters in step with the mailbox. readMessages searches an IMAP
' folder for messages from the SdI mail domains, skips the ones already recorded in tbl_uids, and
' sorts the rest by subject. Invoice attachments are saved, checked for a Base64 wrapper,
' classified by getFatturaVersione and parsed by readFatturaElettronica or
' readFatturaElettronicaSemplificata before being stored. Option Compare Text makes VB operators
' such as Like and <> ignore case, but .NET methods such as EndsWith and Contains still need the
' explicit ToLower calls.
Option Compare Text

Imports MailKit
Imports MailKit.Net.Imap
Imports MailKit.Search
Imports MimeKit
Imports System.IO

Imports System.Net.Security
Imports System.Security.Cryptography.X509Certificates
Imports System.Net.Mail
Imports System.Net.Mime
Imports System.Text
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Xml
Imports System.Data.SQLite
Imports MailKit.Security
Imports System.Net.Http
Imports System.Net.Http.Headers
Imports Newtonsoft
Imports Newtonsoft.Json
Imports FatturaElettronica
Imports System.ServiceModel

Partial Public Class clsmain


    ''' <summary>
    ''' Writes one fa_dettaglio_pagamenti row per DettaglioPagamento of body nbody. Missing values
    ''' become the unquoted SQL word NULL, and strings have single quotes doubled.
    ''' </summary>
    Public Shared Sub storeDettPag(f As Ordinaria.FatturaOrdinaria, conn As SQLiteConnection, idfattura As Long, nbody As Int16)
        ' The row number runs across every DatiPagamento block and is not reset per block. Blocks
        ' with 2 and 1 details give rows 1, 2 and 3.
        Dim NumeroRiga As Int16 = 1

        For Each dp In f.FatturaElettronicaBody(nbody).DatiPagamento
            For Each dettagliopag In dp.DettaglioPagamento
                Dim ModalitaPagamento As String = "NULL"
                Dim DataRiferimentoTerminiPagamento As String = "NULL"
                Dim DataScadenzaPagamento As String = "NULL"
                Dim GiorniTerminiPagamento As String = "NULL"
                Dim ImportoPagamento As String = "NULL"

                If Not IsNothing(dettagliopag.ModalitaPagamento) Then
                    ModalitaPagamento = "'" & dettagliopag.ModalitaPagamento.Replace("'", "''") & "'"
                End If

                If Not IsNothing(dettagliopag.DataRiferimentoTerminiPagamento) Then
                    DataRiferimentoTerminiPagamento = "'" & Format(dettagliopag.DataRiferimentoTerminiPagamento.Value, "yyyy-MM-dd") & "'"
                End If

                If Not IsNothing(dettagliopag.DataScadenzaPagamento) Then
                    DataScadenzaPagamento = "'" & Format(dettagliopag.DataScadenzaPagamento.Value, "yyyy-MM-dd") & "'"
                End If

                If Not IsNothing(dettagliopag.GiorniTerminiPagamento) Then
                    GiorniTerminiPagamento = dettagliopag.GiorniTerminiPagamento.Value
                End If

                If Not IsNothing(dettagliopag.ImportoPagamento) Then
                    ' The amount is rendered in the current culture, so a comma decimal separator
                    ' becomes a dot for the SQL literal. For example, 1234,50 becomes 1234.50.
                    ImportoPagamento = dettagliopag.ImportoPagamento.ToString.Replace(",", ".")
                End If

                execsql("insert into fa_dettaglio_pagamenti (id_fattura,numeroRiga,ModalitaPagamento,DataRiferimentoTerminiPagamento,GiorniTerminiPagamento,ImportoPagamento,DataScadenzaPagamento,nbody) values (" & idfattura &
                        "," & NumeroRiga & "," & ModalitaPagamento & "," & DataRiferimentoTerminiPagamento & "," & GiorniTerminiPagamento & "," & ImportoPagamento & "," & DataScadenzaPagamento & "," & nbody & ")", conn)
                NumeroRiga = NumeroRiga + 1
            Next
        Next
    End Sub

    ''' <summary>
    ''' The extension picks the parser. A .p7m file goes through ReadXmlSigned and leaves firmaok as
    ''' the caller passed it. A .xml file sets firmaok to True. Any other extension returns Nothing.
    ''' </summary>
    Public Shared Function readFatturaElettronicaSemplificata(_file As String, ByRef firmaok As Boolean, sr As Stream) As Semplificata.FatturaSemplificata
        ' This may swap in a new stream, and Position must be reset because decoding or reading
        ' leaves it at the end.
        sr = convertIfBase64Stream(sr)
        sr.Position = 0

        Dim fattura As Semplificata.FatturaSemplificata

        If _file.ToLower.EndsWith(".p7m") Then
            fattura = Semplificata.FatturaSemplificata.CreateInstance(Defaults.Instance.Privati)
            fattura.ReadXmlSigned(sr, False)
        End If


        If _file.ToLower.EndsWith(".xml") Then
            firmaok = True
            fattura = Semplificata.FatturaSemplificata.CreateInstance(Defaults.Instance.Privati)
            fattura.ReadXml(sr)

        End If

        Return fattura
    End Function

    ''' <summary>
    ''' Convenience overload that loads the file itself. If readfile returns Nothing, this returns
    ''' Nothing and leaves firmaok untouched.
    ''' </summary>
    Public Shared Function readFatturaElettronicaSemplificata(_file As String, ByRef firmaok As Boolean) As Semplificata.FatturaSemplificata
        Dim fattura As Semplificata.FatturaSemplificata
        Dim sr As Stream = readfile(_file)

        If Not IsNothing(sr) Then
            fattura = readFatturaElettronicaSemplificata(_file, firmaok, sr)

        Else
            fattura = Nothing
        End If

        Return fattura
    End Function

    ''' <summary>
    ''' Reads the whole stream as text and tries to decode it as Base64. On success it returns a new
    ''' MemoryStream of the decoded bytes. Otherwise it returns the original stream positioned at
    ''' its end. A plain XML file starting with "&lt;" fails the decode and comes back unchanged.
    ''' </summary>
    Public Shared Function convertIfBase64Stream(ms As Stream) As Stream
        ms.Position = 0
        Dim theString As String = New System.IO.StreamReader(ms).ReadToEnd


        'TRY TO CONVERT THE STRING FROM BASE64IF YES THEN GET THE NEW STREAM
        Dim newBytes() As Byte
        Try
            newBytes = Convert.FromBase64String(theString)
        Catch ex As System.Exception
            'CASO DI ERRORE LASCIO TUTTO COME ERA
        End Try


        ' newBytes stays Nothing when FromBase64String throws, which is how the failed case is
        ' detected.
        If Not IsNothing(newBytes) Then
            ms = New System.IO.MemoryStream(newBytes)
        End If

        Return ms
    End Function

    ''' <summary>
    ''' Same flow as the simplified-invoice overload, but it builds an ordinary invoice. Only the
    ''' .xml branch sets firmaok to True.
    ''' </summary>
    Public Shared Function readFatturaElettronica(_file As String, ByRef firmaok As Boolean, sr As Stream) As Ordinaria.FatturaOrdinaria
        sr = convertIfBase64Stream(sr)
        sr.Position = 0

        Dim fattura As Ordinaria.FatturaOrdinaria

        If _file.ToLower.EndsWith(".p7m") Then
            fattura = Ordinaria.FatturaOrdinaria.CreateInstance(Defaults.Instance.Privati)
            fattura.ReadXmlSigned(sr, False)
        End If

        If _file.ToLower.EndsWith(".xml") Then
            firmaok = True
            fattura = Ordinaria.FatturaOrdinaria.CreateInstance(Defaults.Instance.Privati)
            fattura.ReadXml(sr)

        End If

        Return fattura
    End Function

    ''' <summary>
    ''' Loads the file with readfile and delegates to the stream overload. It returns Nothing when
    ''' the file cannot be read.
    ''' </summary>
    Public Shared Function readFatturaElettronica(_file As String, ByRef firmaok As Boolean) As Ordinaria.FatturaOrdinaria
        Dim fattura As Ordinaria.FatturaOrdinaria
        Dim sr As Stream = readfile(_file)

        If Not IsNothing(sr) Then
            fattura = readFatturaElettronica(_file, firmaok, sr)
        Else
            fattura = Nothing
        End If

        Return fattura
    End Function


    ''' <summary>
    ''' Classifies the content by searching the lowercase text for the quoted FormatoTrasmissione
    ''' codes of the FatturaPA standard. "fsm10" means simplified and "fpa12" means public
    ''' administration, and anything else defaults to Ordinaria. Because FPA12 is checked second, it
    ''' wins if both codes appear.
    ''' </summary>
    Public Shared Function getFatturaVersione(sr As Stream) As FatturaVersione
        sr = convertIfBase64Stream(sr)
        sr.Position = 0

        Dim Stringa = New StreamReader(sr).ReadToEnd
        Dim _FatturaVersione As FatturaVersione = FatturaVersione.Ordinaria
        Try
            If Stringa.ToLower.Contains("""fsm10""") Then
                _FatturaVersione = FatturaVersione.Semplificata
            End If
            If Stringa.ToLower.Contains("""fpa12""") Then
                _FatturaVersione = FatturaVersione.PubblicaAmministrazione
            End If
        Catch ex As Exception
            'DO NOTHING
        End Try

        Return _FatturaVersione
    End Function

    ''' <summary>
    ''' File-based twin of the stream overload. A read failure is swallowed, so the result falls
    ''' back to Ordinaria.
    ''' </summary>
    Public Shared Function getFatturaVersione(file As String) As FatturaVersione
        Dim _FatturaVersione As FatturaVersione = FatturaVersione.Ordinaria
        Try
            Dim Stringa As String = My.Computer.FileSystem.ReadAllText(file)

            If Stringa.ToLower.Contains("""fsm10""") Then
                _FatturaVersione = FatturaVersione.Semplificata
            End If
            If Stringa.ToLower.Contains("""fpa12""") Then
                _FatturaVersione = FatturaVersione.PubblicaAmministrazione
            End If
        Catch ex As Exception
            'DO NOTHING
        End Try

        Return _FatturaVersione
    End Function

    ''' <summary>
    ''' Certificate callback for the IMAP clients. It accepts a server certificate only when
    ''' SslPolicyErrors reports no errors.
    ''' </summary>
    Private Shared Function AcceptAllCertifications(ByVal sender As Object, _
 ByVal certification As System.Security.Cryptography.X509Certificates.X509Certificate, ByVal chain As System.Security.Cryptography.X509Certificates.X509Chain, _
 ByVal sslPolicyErrors As System.Net.Security.SslPolicyErrors) As Boolean

        Return sslPolicyErrors = System.Net.Security.SslPolicyErrors.None
    End Function

    Public Shared Function getFileName(filename As String) As String
        Dim _newfilename As String = ""

        If My.Settings.NODBCurDirectory.Contains("https://") Then
            Dim gx As New gestXml
            gx.f = filename
            _newfilename = SendRequest(New Uri(getDomain() & "getFileName"), System.Text.Encoding.UTF8.GetBytes((Newtonsoft.Json.JsonConvert.SerializeObject(gx))), "application/json", "POST")
        Else
            Dim f As New FileInfo(filename)

            _newfilename = f.Name

            If f.Exists Then
                ' The directory lookup can return a stored name that differs from the requested
                ' one only in letter case.
                Dim files As String() = Directory.GetFiles(f.Directory.ToString, f.Name)

                If files.Length > 0 Then
                    Dim fi As New FileInfo(files(0))
                    ' " (1)" is added only when the requested name sorts before the stored one in
                    ' a case-sensitive compare. An identical name compares as 0 and is returned
                    ' unchanged.
                    If String.Compare(f.Name, fi.Name, False) < 0 Then
                        _newfilename = f.Name.Replace(f.Extension, " (1)" & f.Extension)
                    End If
                End If
            End If

        End If

        Return _newfilename
    End Function

    ''' <summary>
    ''' Returns False when the folder name ends in one of the listed draft, trash, spam or sent
    ''' words. Because Like follows Option Compare Text, "INBOX.Sent" matches "*sent" and yields
    ''' False.
    ''' </summary>
    Private Shared Function cartellaDaLeggere(cartella As String) As Boolean
        Dim _da_leggere() As String = "bozze,drafts,cestino,inviata,spam,sent,trash".Split(",")
        Dim _parola As String
        For Each _parola In _da_leggere
            If cartella.ToLower Like "*" & _parola Then
                Return False
            End If
        Next

        Return True
    End Function

    ''' <summary>
    ''' Public-method lookup by name through reflection. It lets readMessages call an optional
    ''' plugin member late-bound.
    ''' </summary>
    Public Shared Function hasmethod(obj As Object, method As String) As Boolean
        If IsNothing(obj) Then
            Return False
        End If

        Return Not IsNothing(obj.GetType.GetMethod(method))
    End Function

    ''' <summary>
    ''' _messaggi is passed ByVal, so the running count is local and starts from the caller's value.
    ''' firmeko is ByRef and collects the names of attachments whose firmaok stayed False.
    ''' </summary>
    Private Shared Sub readMessages(folder As IMailFolder, _mainform As frmMain, _lastread As Date, _messaggi As Long, ByRef firmeko As String, force As Boolean)
        Dim uids As IList(Of MailKit.UniqueId)
        Dim BLMainForm As frmMain = _mainform
        Dim conn As SQLiteConnection = openConn()
        Dim tbl_uids As Data.DataSet
        ' The Try starts after openConn so that Finally can always close both the folder and the
        ' connection.
        Try

        ' Processed messages are keyed as uid-folderName. Only keys from one month before
        ' _lastread onward are loaded, which matches the search window below. With force, "1=0"
        ' returns an empty table that still has the column, so every message is treated as new.
        If Not force Then
            tbl_uids = getSqlDataset("select uidf from tbl_uids where data>='" & Format(DateAdd(DateInterval.Month, -1, _lastread), "yyyy-MM-dd") & "'", conn)
        Else
            tbl_uids = getSqlDataset("select uidf from tbl_uids where 1=0", conn)
        End If

        ' Only mail from the SdI certified-mail domains, sent within one month before _lastread,
        ' is considered.
        Dim query = (SearchQuery.FromContains("@pec.fatturapa.it").Or(SearchQuery.FromContains("@pcert.sogei.it"))).And(SearchQuery.SentSince(DateAdd(DateInterval.Month, -1, _lastread)))

        folder.Open(FolderAccess.ReadOnly)

        uids = folder.Search(query)
        Dim _My As Object = loadplugins(Nothing)

        BLMainForm.BeginInvoke(Sub()
                                   BLMainForm.finestraAggiorna.reset(uids.Count)
                               End Sub)

        For Each uid In uids
            ' Folder names have quotes doubled so that the DataTable filter expression stays
            ' valid.
            If tbl_uids.Tables(0).Select("uidf='" & uid.Id.ToString & "-" & folder.FullName.Replace("'", "''") & "'").Count = 0 Then
                Dim message As MimeMessage = folder.GetMessage(uid)

                If Not IsNothing(message.Sender) Then
                    ' The last SdI sender address seen is remembered in settings and saved only
                    ' when it changes.
                    If My.Settings.emailDestinatario.ToString.ToLower <> message.Sender.Address.ToString.ToLower Then
                        My.Settings.emailDestinatario = message.Sender.Address.ToString
                        My.Settings.Save()
                    End If
                End If

                _messaggi = _messaggi + 1
                BLMainForm.BeginInvoke(Sub()
                                           BLMainForm.finestraAggiorna.writelog(_messaggi)
                                       End Sub)


                ' Select Case True runs the first branch whose condition holds. Any other subject
                ' is ignored and its uid is not recorded, so it is fetched again on each run.
                Select Case True
                    Case message.Subject.ToLower.Contains("invio file")

                        Dim attch As MimePart = getFatturaAtt(message)
                        If Not IsNothing(attch) Then

                            ' getFileName returns a bare name, which is why the ricevute path is
                            ' prepended again for writefile and for the readers.
                            Dim filename As String = getFileName(getUserPath("ricevute") & nomeAllegato(attch.FileName))
                            BLMainForm.BeginInvoke(Sub()
                                                       BLMainForm.finestraAggiorna.writeline("Scaricato file fattura " & filename)
                                                   End Sub)

                            Dim ms As New System.IO.MemoryStream()

                            attch.Content.DecodeTo(ms)
                            ms.Flush()

                            Dim sr As Object

                            writefile(getUserPath("ricevute") & filename, ms)
                            ' Only the .xml branch of the readers sets this, so every .p7m
                            ' attachment ends up listed in firmeko.
                            Dim firmaok As Boolean = False

                            ' The version check reads ms to the end, and the readers reset
                            ' Position themselves before parsing.
                            If getFatturaVersione(ms) = FatturaVersione.Semplificata Then
                                sr = readFatturaElettronicaSemplificata(getUserPath("ricevute") & filename, firmaok, ms)
                            Else
                                sr = readFatturaElettronica(getUserPath("ricevute") & filename, firmaok, ms)
                            End If
                            ms.Close()

                            ' The plugin hook runs before the Nothing check, so it can receive
                            ' Nothing when the extension is neither .xml nor .p7m.
                            If Not IsNothing(_My) Then
                                If hasmethod(_My, "fatturaRicevuta") Then
                                    _My.fatturaRicevuta(sr, filename)
                                End If
                            End If

                            If firmaok = False Then
                                firmeko = firmeko & attch.FileName & vbCrLf
                            End If

                            If Not IsNothing(sr) Then
                                If sr.FatturaElettronicaBody.Count > 0 Then
                                    Dim ids As List(Of Long) = fatturestoredata(sr, filename, True, Nothing)

                                    ' The uid is recorded only when an invoice was stored with a
                                    ' non-zero id. A message whose invoice fails to store is
                                    ' retried on the next run.
                                    For Each idfattura As Long In ids
                                        If idfattura <> 0 Then
                                            execsql("insert or ignore into tbl_uids (uidf,data) values ('" & uid.Id.ToString & "-" & folder.FullName.Replace("'", "''") & "','" & Format(message.Date.Date, "yyyy-MM-dd") & "')", conn)
                                            ' Clearing esito and setting DataRicezioneInvio to the
                                            ' mail date marks the invoice as freshly received.
                                            execsql("update tbl_fatture Set esito=null,DataRicezioneInvio='" & Format(message.Date.Date, "yyyy-MM-dd") & "' where id=" & idfattura, conn)
                                        End If
                                    Next

                                    'rimettendo a null l'esito ho bisogno che la stampa della fattura non venga marcata con riferimento alla prima notifica visualizzata se c'è

                                End If
                            End If

                        End If

                    ' Notification subjects. One attachment is saved under notifiche and
                    ' dispatched to the matching deserializer by subject text.
                    Case message.Subject.ToLower.Contains("ricevuta di consegna"), message.Subject.ToLower.Contains("notifica di scarto"), message.Subject.ToLower.Contains("mancata consegna"), message.Subject.ToLower.Contains("notifica di esito")

                        Dim attch As MimePart = getNotificaAtt(message)

                        If Not IsNothing(attch) Then


                            Dim filename As String = getFileName(getUserPath("notifiche") & nomeAllegato(attch.FileName))

                            BLMainForm.BeginInvoke(Sub()
                                                       BLMainForm.finestraAggiorna.writeline("Scaricato file notifica " & attch.FileName)
                                                   End Sub)

                            Dim sr As System.IO.MemoryStream = New System.IO.MemoryStream
                            attch.Content.DecodeTo(sr)
                            sr.Flush()

                            writefile(getUserPath("notifiche") & filename, sr)
                            Dim strString As String = New System.IO.StreamReader(sr).ReadToEnd
                            sr.Close()

                            If message.Subject.ToLower.Contains("ricevuta di consegna") Then
                                memorizzaRicetutaConsegne(DeserializeConsegna(strString), filename, conn)
                            End If

                            If message.Subject.ToLower.Contains("notifica di scarto") Then
                                memorizzascarti(DeserializeScarti(strString), filename, conn)
                            End If

                            If message.Subject.ToLower.Contains("mancata consegna") Then
                                memorizzamancataconsegna(DeserializeMancatiRecapiti(strString), filename, conn)
                            End If

                            If message.Subject.ToLower.Contains("notifica di esito") Then
                                memorizzanotificaesito(DeserializeNotificaEsito(strString), filename, conn)
                            End If

                            ' Notifications mark their uid whenever an attachment was found,
                            ' whatever the store routines did.
                            execsql("insert or ignore into tbl_uids (uidf,data) values ('" & uid.Id.ToString & "-" & folder.FullName.Replace("'", "''") & "','" & Format(message.Date.Date, "yyyy-MM-dd") & "')", conn)
                        End If


                End Select

            End If
        Next

        Finally
        If folder.IsOpen Then
            folder.Close()
        End If

        If Not IsNothing(conn) Then

            conn.Close()

        End If
        End Try
    End Sub

    ''' <summary>
    ''' Publishes the two local counters to the mailbox as the name of the first subfolder of
    ''' Dallanix, using the form "Non eliminare - [a;b]". getNumeratori reads that name back. Every
    ''' error is swallowed.
    ''' </summary>
    Public Shared Sub storeNumeratori()
        If isValidMailAddress(My.Settings.emailaddress) Then
            Try
                Using client As New ImapClient()
                    client.ServerCertificateValidationCallback = New System.Net.Security.RemoteCertificateValidationCallback(AddressOf AcceptAllCertifications)
                    client.Connect(My.Settings.emailserver, CInt(My.Settings.emailport), SecureSocketOptions.Auto)

                    ' For this server the DIGEST-MD5 mechanism is removed, so authentication uses
                    ' the remaining mechanisms.
                    If My.Settings.emailserver.ToLower = "mail.postacert.it.net" Then
                        client.AuthenticationMechanisms.Remove("DIGEST-MD5")
                    End If

                    client.Authenticate(My.Settings.emailuser, decode(My.Settings.emailpassword))

                    ' Dallanix lives in the first personal namespace and is created when
                    ' imapGetSubFolder returns Nothing.
                    Dim personal As IMailFolder = client.GetFolder(client.PersonalNamespaces(0))
                    Dim dallanix As IMailFolder = imapGetSubFolder(personal, "Dallanix")

                    If IsNothing(dallanix) Then
                        dallanix = personal.Create("Dallanix", False)
                    End If

                    Dim NewFolderName As String = "Non eliminare - " & "[" & My.Settings.progressivoInvioFatture & ";" & My.Settings.ProgressivoInvii & "]"

                    ' Only the first subfolder of Dallanix is used. It is renamed in place so that a
                    ' single counter folder exists.
                    If dallanix.GetSubfolders(False).Count > 0 Then
                        dallanix.GetSubfolders(False).Item(0).Rename(dallanix, NewFolderName)
                    Else
                        dallanix.Create(NewFolderName, False)
                    End If

                End Using
            Catch ex As Exception

            End Try
        End If
    End Sub

    ''' <summary>
    ''' Keeps only the text after the last backslash, slash or colon, so "C:\tmp\IT01.xml" gives
    ''' "IT01.xml". A bare "." or ".." becomes an empty string, and Nothing is returned as is.
    ''' </summary>
    Private Shared Function nomeAllegato(nome As String) As String
        If IsNothing(nome) Then
            Return nome
        End If

        ' With no separator, LastIndexOfAny returns -1, so Substring(0) keeps the whole name.
        Dim _nome As String = nome.Substring(nome.LastIndexOfAny(New Char() {"\"c, "/"c, ":"c}) + 1)

        If _nome = "." OrElse _nome = ".." Then
            Return ""
        End If

        Return _nome
    End Function

    ''' <summary>
    ''' Turns any exception from GetSubfolder, including a missing folder, into Nothing so callers
    ''' can test for it.
    ''' </summary>
    Private Shared Function imapGetSubFolder(parent As IMailFolder, name As String) As IMailFolder
        Try
            Return parent.GetSubfolder(name)
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Returns the two counters parsed from the Dallanix subfolder name and raises the local
    ''' settings to them when they are larger. Local counters therefore never decrease.
    ''' </summary>
    Public Shared Function getNumeratori() As List(Of Long)
        ' Both counters default to 0 when there is no valid address, no Dallanix folder or no
        ' subfolder.
        Dim numeratori As New List(Of Long)
        numeratori.Add(0)
        numeratori.Add(0)

        If isValidMailAddress(My.Settings.emailaddress) Then
            Try
                Using client As New ImapClient()
                    client.ServerCertificateValidationCallback = New System.Net.Security.RemoteCertificateValidationCallback(AddressOf AcceptAllCertifications)
                    client.Connect(My.Settings.emailserver, CInt(My.Settings.emailport), SecureSocketOptions.Auto)

                    If My.Settings.emailserver.ToLower = "mail.postacert.it.net" Then
                        client.AuthenticationMechanisms.Remove("DIGEST-MD5")
                    End If

                    client.Authenticate(My.Settings.emailuser, decode(My.Settings.emailpassword))

                    Dim dallanix As IMailFolder = imapGetSubFolder(client.GetFolder(client.PersonalNamespaces(0)), "Dallanix")

                    If Not IsNothing(dallanix) Then
                        If dallanix.GetSubfolders(False).Count > 0 Then
                            Dim _foldername As String = dallanix.GetSubfolders(False).Item(0).Name
                            ' For "Non eliminare - [15;42]", the text after "[" is "15;42]". Its
                            ' parts before and after ";" give 15 and 42 once "]" is removed.
                            ' Strings convert to Long implicitly.
                            numeratori(0) = _foldername.Split("[")(1).Split(";")(0)
                            numeratori(1) = _foldername.Split("[")(1).Split(";")(1).Replace("]", "")

                            ' If parsing throws partway through, the catch returns whatever was
                            ' assigned so far, and the settings are not saved.
                            If numeratori(0) > My.Settings.progressivoInvioFatture Then
                                My.Settings.progressivoInvioFatture = numeratori(0)
                            End If

                            If numeratori(1) > My.Settings.ProgressivoInvii Then
                                My.Settings.ProgressivoInvii = numeratori(1)
                            End If

                            My.Settings.Save()
                        End If
                    End If
                End Using
            Catch ex As Exception
                Dim m As String = ex.Message
                'DO NOTHING
            End Try
        End If

        Return numeratori
    End Function


End Class
