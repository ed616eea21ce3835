Imports MailKit
Imports MailKit.Net.Imap
Imports MailKit.Security
Imports MimeKit

Partial Public Class clsmain

    ''' <summary>
    ''' Reads the PEC mailbox on a thread-pool thread (frmMain starts it through dlggetmessage):
    ''' every folder that cartellaDaLeggere allows goes through readMessages, with force passed on.
    ''' Without a last-read date (first read, or reset by an upgrade step) the mailbox is read from
    ''' 2014, when the SDI started. At the end the window is refreshed and the status bar tells how
    ''' the reading went, naming the invoices whose signature was not confirmed.
    ''' </summary>
    Public Shared Sub getMessages(_me As frmMain, force As Boolean)
        Dim esitoLettura As String = "Lettura PEC completata"
        Dim firmeko As String = ""
        _me.BeginInvoke(Sub() _me.finestraAggiorna.Show())
        Try
            Using client As New ImapClient()
                client.ServerCertificateValidationCallback = New System.Net.Security.RemoteCertificateValidationCallback(AddressOf AcceptAllCertifications)
                client.Connect(My.Settings.emailserver, CInt(My.Settings.emailport), CType(My.Settings.emailSSO, SecureSocketOptions))
                If My.Settings.emailserver.ToLower = "mail.postacert.it.net" Then
                    client.AuthenticationMechanisms.Remove("DIGEST-MD5")
                End If
                client.Authenticate(My.Settings.emailuser, decode(My.Settings.emailpassword))

                Dim ultimaLettura As Date = #1/1/2014#
                If IsDate(My.Settings.emailUltimaLettura) Then ultimaLettura = CDate(My.Settings.emailUltimaLettura)
                Dim inizioLettura As Date = Now

                For Each folder As IMailFolder In client.GetFolders(client.PersonalNamespaces(0))
                    If cartellaDaLeggere(folder.FullName) AndAlso Not folder.Attributes.HasFlag(FolderAttributes.NoSelect) Then
                        readMessages(folder, _me, ultimaLettura, 0, firmeko, force)
                    End If
                Next
                client.Disconnect(True)

                My.Settings.emailUltimaLettura = CStr(inizioLettura)
                My.Settings.Save()
            End Using
            If firmeko <> "" Then esitoLettura &= " - firma non verificata: " & firmeko.Trim.Replace(vbCrLf, ", ")
        Catch ex As Exception
            esitoLettura = "Errore lettura PEC: " & ex.Message
        End Try
        ' The refresh writes its own status text, so the outcome of the reading is shown after it.
        _me.BeginInvoke(Sub()
                            _me.finestraAggiorna.Hide()
                            _me.refeshthree()
                            _me.tslabel.Text = esitoLettura
                        End Sub)
    End Sub

    ''' <summary>
    ''' The invoice sent by the SDI ("Invio File"): the first attachment, also inside the
    ''' postacert.eml of the PEC envelope, named .xml or .p7m that is neither the PEC daticert.xml
    ''' nor the metadata file (name_MT_nnn.xml).
    ''' </summary>
    Public Shared Function getFatturaAtt(message As MimeMessage) As MimePart
        Return allegato(message, Function(nome) (nome.EndsWith(".xml") OrElse nome.EndsWith(".p7m")) AndAlso nome <> "daticert.xml" AndAlso Not nome.Contains("_mt_"))
    End Function

    ''' <summary>
    ''' The SDI notice attached to the message: the file whose name carries _RC_, _NS_, _MC_ or _NE_,
    ''' the same markers frmImportFatture uses.
    ''' </summary>
    Public Shared Function getNotificaAtt(message As MimeMessage) As MimePart
        Return allegato(message, Function(nome) nome.Contains("_rc_") OrElse nome.Contains("_ns_") OrElse nome.Contains("_mc_") OrElse nome.Contains("_ne_"))
    End Function

    ''' <summary>
    ''' The first MIME part, attached messages included, whose file name in lower case passes
    ''' scelta; Nothing when there is none.
    ''' </summary>
    Private Shared Function allegato(message As MimeMessage, scelta As Func(Of String, Boolean)) As MimePart
        Return partiMime(message).FirstOrDefault(Function(part) Not IsNothing(part.FileName) AndAlso scelta(part.FileName.ToLower))
    End Function

    ''' <summary>
    ''' The MIME parts of the message, including those of attached messages (BodyParts does not
    ''' go into them), outer ones first.
    ''' </summary>
    Private Shared Function partiMime(message As MimeMessage) As List(Of MimePart)
        Dim parti As New List(Of MimePart)
        For Each entita As MimeEntity In message.BodyParts
            If TypeOf entita Is MessagePart Then
                parti.AddRange(partiMime(CType(entita, MessagePart).Message))
            ElseIf TypeOf entita Is MimePart Then
                parti.Add(entita)
            End If
        Next
        Return parti
    End Function
End Class
