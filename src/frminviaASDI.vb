' Sends the invoices waiting in the "da inviare" folder and records the send in the SQLite tables.
' The load handler fills the list with pending outgoing invoices, and the user ticks which ones to
' send. btnAvanti reads the ticked files and optionally signs them. It then either mails them as
' one zip or hands each file to the loaded plugin's sendXML. Last, it marks each sent file in
' tbl_fatture and moves it to "inviate". While in-app signing is off, the timer picks up .p7m
' files signed outside the program and relinks their rows.
Option Compare Text
Imports System.Data.SQLite
Imports System.IO
Imports System.Net.Mail

Public Class frminviaASDI
    Public _frmmain As frmMain
    ''' <summary>
    ''' Plugin object returned by loadplugins; it is late-bound, and its methods are probed with
    ''' hasmethod before use.
    ''' </summary>
    Public _plugin
    Private Sub btnAvanti_Click(sender As Object, e As EventArgs) Handles btnAvanti.Click
        Me.Cursor = Cursors.WaitCursor
        Dim cn As SQLiteConnection = openConn()
        Try
        Dim id As Long = 1
        Dim idinvio As String = "NULL"
        Dim o = getSqlValue("select max(id) as mid from tbl_invii", cn)
        If Not IsDBNull(o) Then
            id = CLng(o) + 1
        End If
        ' The send counter comes from the user settings. It is incremented and written both to the
        ' settings file and to tbl_settings, so the two stores hold the same value.
        id = My.Settings.ProgressivoInvii + 1
        My.Settings.ProgressivoInvii = id
        My.Settings.Save()
        execsql("update tbl_settings set value='" & id & "' where key='ProgressivoInvii'", cn)

        ' The counter string is left-padded with zeros to five characters, so "42" becomes "00042"
        ' in the zip file name.
        Dim sPath As String = getUserPath("temp") & getPreFileName() & "_" & IntToStringFast(id).PadLeft(5, "0") & ".zip"

        Dim lFiles As New List(Of filesperfirma)

        For Each itm As ListViewItem In lstfatture.Items
            If itm.Checked Then
                Dim fl As New filesperfirma
                fl.nome = getUserPath("da inviare") & itm.Text
                fl.contenuto = readfile(fl.nome)
                lFiles.Add(fl)
            End If
        Next

        ' Signing runs before any sending and works on the same list, so the contents sent and the
        ' names stored below come from the files as firmaFile leaves them.
        If My.Settings.firma Then
            firmaFile(lFiles, _frmmain)
        End If
        _frmmain.tslabel.Text = "Compressione fatture firmate..."
        _frmmain.tsprogressbar.Style = ProgressBarStyle.Marquee
        Application.DoEvents()
        If lFiles.Count > 0 Then
            ' When the plugin has no sendXML, all files go out as a single zip attachment by
            ' email. Otherwise each file goes to the plugin separately, with no zip and no
            ' tbl_invii row.
            If hasmethod(_plugin, "sendXML") = False Then
                Using zipFile As New Ionic.Zip.ZipFile
                For i As Integer = 0 To lFiles.Count - 1
                    zipFile.AddEntry(Path.GetFileName(lFiles(i).nome), lFiles(i).contenuto)
                Next

                zipFile.Save(sPath)
                Dim fl As New FileInfo(sPath)

                _frmmain.tsprogressbar.Value = 0
                _frmmain.tslabel.Text = "Invio fatture In corso..."
                Application.DoEvents()
                ' Apostrophes in the zip name are doubled so the subject matches the quoting used
                ' in the SQL below.
                sendEmail(sPath, "invio fatture [DALLANIX_" & fl.Name.Replace("'", "''") & "]", My.Settings.emailDestinatario, True, "invio fatture [DALLANIX_" & fl.Name.Replace("'", "''") & "]")
                ' The new tbl_invii row's id is read back as max(id) and becomes the id_invio
                ' linked to every invoice in this batch.
                execsql("insert into tbl_invii (File,DataInvio) values ('" & fl.Name.Replace("'", "''") & "',date('now'))", cn)
                o = getSqlValue("select max(id) as mid from tbl_invii", cn)
                If Not IsDBNull(o) Then
                    idinvio = o
                End If
                End Using
            Else
                _frmmain.tsprogressbar.Value = 0
                _frmmain.tslabel.Text = "Invio fatture In corso..."
                _frmmain.tsprogressbar.Maximum = lFiles.Count
                Application.DoEvents()
                For i As Integer = 0 To lFiles.Count - 1
                    ' A False result from the plugin clears inviato, so the file is neither
                    ' recorded nor moved below. idinvio stays the literal NULL, so id_invio is
                    ' written as SQL NULL.
                    If Not _plugin.sendXML(Path.GetFileName(lFiles(i).nome), lFiles(i).contenuto) Then lFiles(i).inviato = False
                    _frmmain.tsprogressbar.Value += 1
                Next
            End If

            _frmmain.tsprogressbar.Value = 0
            _frmmain.tsprogressbar.Maximum = lFiles.Count
            _frmmain.tsprogressbar.Style = ProgressBarStyle.Continuous
            For i As Integer = 0 To lFiles.Count - 1
                If lFiles(i).inviato Then
                    _frmmain.tslabel.Text = "Storicizzo invio fattura " & Path.GetFileName(lFiles(i).nome) & " " & _frmmain.tsprogressbar.Value & " di " & _frmmain.tsprogressbar.Maximum & "..."
                    Dim itm As New ListViewItem
                    itm.Text = Path.GetFileName(lFiles(i).nome)
                    Dim ext As String = Path.GetExtension(lFiles(i).nome)
                    ' A signed file keeps its row name without the extension. For example, the
                    ' file "a.xml.p7m" updates the row whose file is "a.xml" and renames it to the
                    ' .p7m name.
                    If ext.ToLower = ".p7m" AndAlso My.Settings.firma Then
                        ' Single quotes are doubled in every literal so names containing
                        ' apostrophes do not break the SQL string.
                        execsql("update tbl_fatture set file='" & Path.GetFileName(lFiles(i).nome).Replace("'", "''") & "', esito=0,id_invio=" & idinvio & ",path='" & getFolderFromEsito(Stati.ricevute, False) & "' where file='" & Path.GetFileName(lFiles(i).nome).Replace(ext, "").Replace("'", "''") & "'", cn)
                    Else
                        execsql("update tbl_fatture set file='" & Path.GetFileName(lFiles(i).nome).Replace("'", "''") & "', esito=0,id_invio=" & idinvio & ",path='" & getFolderFromEsito(Stati.ricevute, False) & "' where file='" & Path.GetFileName(lFiles(i).nome).Replace("'", "''") & "'", cn)
                    End If
                    _frmmain.tsprogressbar.Value += 1
                    Dim dest As String = getUserPath("inviate") & Path.GetFileName(lFiles(i).nome)
                    ' Any earlier copy in "inviate" is deleted first so the move lands on a free
                    ' name.
                    If IO.File.Exists(dest) Then IO.File.Delete(dest)
                    filemove(lFiles(i).nome, dest)
                End If
            Next
            _frmmain.tsprogressbar.Value = _frmmain.tsprogressbar.Maximum
            _frmmain.tslabel.Text = "Fatture inviate!"

        Else
            _frmmain.tslabel.Text = "nessuna fattura da inviare"
        End If

        ' The dialog result is set to OK even when nothing was sent; the connection is closed in
        ' Finally even if a step throws.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Finally
        If Not IsNothing(cn) Then cn.Close()
        End Try
        storeNumeratori()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub frminviaASDI_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' With in-app signing on, opening the folder by hand and polling for externally signed
        ' files are both turned off.
        If My.Settings.firma Then
            Button2.Enabled = False
            Timer1.Enabled = False
        End If
        Me.Cursor = Cursors.WaitCursor
        _plugin = loadplugins(Me)
        ' Only outgoing invoices (direzione=0) with esito -1 are listed, newest date first, then
        ' highest number.
        Dim fts As DataSet = getSqlDataset("select * from tbl_fatture where direzione=0 and esito=-1 order by  data desc,numero desc", Nothing)
        lstfatture.BeginUpdate()
        lstfatture.Items.Clear()
        If fts.Tables(0).Rows.Count > 0 Then
            For Each drFT As DataRow In fts.Tables(0).Rows
                Dim itm As New ListViewItem
                ' Every row starts ticked; chktutte is set to True at the end, so its handler
                ' ticks them all again.
                itm.Checked = True
                If Not IsDBNull(drFT("esito")) Then
                    Select Case drFT("esito")
                        Case 1
                            itm.ImageIndex = 2
                        Case 2
                            itm.ImageIndex = 4
                        Case 0
                            itm.ImageIndex = 7
                        Case 3
                            itm.ImageIndex = 10
                        Case -1
                            itm.ImageIndex = 0
                    End Select
                Else
                    itm.ImageIndex = 1
                End If
                itm.Text = drFT("file")
                itm.SubItems.Add(drFT("Data"))
                If Not IsDBNull(drFT("Numero")) Then itm.SubItems.Add(drFT("Numero")) Else itm.SubItems.Add("")
                If Not IsDBNull(drFT("tipo")) Then
                    Dim tipo As New FatturaElettronica.Tabelle.TipoDocumento
                    Dim t As Boolean = False
                    ' The tipo code is looked up in the TipoDocumento table to show its name; an
                    ' unknown code gives an empty column.
                    For Each v As FatturaElettronica.Tabelle.Tabella In tipo.List
                        If v.Codice = drFT("tipo") Then
                            itm.SubItems.Add(v.Nome)
                            t = True
                            Exit For
                        End If
                    Next
                    If t = False Then itm.SubItems.Add("")
                Else
                    itm.SubItems.Add("")
                End If
                ' The total shows two decimals with a euro prefix, so 1234.5 becomes "€ 1,234.50",
                ' with separators following the current culture.
                itm.SubItems.Add(Format("€ " & Format(drFT("ImportoTotaleDocumento"), "#,##0.00"), ""))
                If Not IsDBNull(drFT("CCDenominazione")) Then itm.SubItems.Add(drFT("CCDenominazione")) Else itm.SubItems.Add("") 'ditta
                If Not IsDBNull(drFT("CCDenominazione")) Then itm.SubItems.Add(drFT("CCDenominazione"))
                lstfatture.Items.Add(itm)
                Application.DoEvents()
            Next
        End If
        fts.Clear()
        ' A width of -2 makes the ListView size each column to its header text.
        lstfatture.Columns(0).Width = -2
        lstfatture.Columns(1).Width = -2
        lstfatture.Columns(2).Width = -2
        lstfatture.Columns(3).Width = -2
        lstfatture.Columns(4).Width = -2
        lstfatture.Columns(5).Width = -2
        chktutte.Checked = True
        lstfatture.EndUpdate()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub chktutte_CheckedChanged(sender As Object, e As EventArgs) Handles chktutte.CheckedChanged
        For Each itm As ListViewItem In lstfatture.Items
            itm.Checked = chktutte.Checked
        Next
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' Explorer can only open a local path, so archives kept at an https address get a message
        ' instead.
        If Not My.Settings.NODBCurDirectory.Contains("https://") Then
            ' WaitForExit blocks this form until the Explorer process ends.
            Process.Start("explorer.exe", getUserPath("da inviare")).WaitForExit()
        Else
            MessageBox.Show("Funzione attualmente non supportata per gli archivi in cloud")
        End If
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        If Not My.Settings.NODBCurDirectory.Contains("https://") Then
            ' Any .p7m file in the folder whose name is not in the list is treated as newly signed
            ' outside the program.
            Dim files As String() = Directory.GetFiles(getUserPath("da inviare"), "*.p7m")
            For Each fileName As String In files
                Dim fl As New IO.FileInfo(fileName)
                If IsNothing(lstfatture.FindItemWithText(fl.Name)) Then
                    'allora va rimosso ed aggiornato
                    execsql("update tbl_fatture set file='" & fl.Name.Replace("'", "''") & "' where file='" & fl.Name.Replace(".p7m", "").Replace("-signed", "").Replace("'", "''") & "'", Nothing)
                    Try
                        ' The unsigned original is deleted; a failed delete is ignored so the
                        ' polling continues.
                        IO.File.Delete(fileName.Replace(".p7m", "").Replace("-signed", ""))
                    Catch ex As Exception

                    End Try
                    ' The list is rebuilt right away so the renamed row appears with its new .p7m
                    ' name.
                    Call frminviaASDI_Load(Me, Nothing)
                End If
            Next
        End If
    End Sub
End Class
