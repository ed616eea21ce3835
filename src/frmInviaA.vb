' Lets the user pick month groups of invoices and export their files into a zip archive with a
' tab-separated summary. vis() fills the list with invoice counts grouped by invoice year and
' month, or by the year and month of the SDI date. getcrt() adds the filter for exported or
' not-yet-exported invoices, based on ddstato. btnAvanti_Click queries each checked group, reads
' the invoice and notification files, saves the archive and logs the export in
' tbl_storico_invii_comm. It then writes that log row's id into each exported invoice's
' id_invio_comm, which moves the invoices between the two ddstato views. Option Compare Text makes
' string comparisons in this file case-insensitive.
Option Compare Text

Imports System.IO
Imports Ionic.Zip
Imports System.Text

Public Class frmInviaA
    Private Sub frmInviaA_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Restores the saved date mode. Changing the radio buttons raises their CheckedChanged
        ' handlers, which may call vis() before ddstato has a selection; getcrt() then returns
        ' Nothing and vis() skips the query.
        If My.Settings.inviaadatasdi = True Then
            rdbdataSDI.Checked = True
            rdbDataFattura.Checked = False
        Else
            rdbdataSDI.Checked = False
            rdbDataFattura.Checked = True
        End If

        ' Selecting the first state raises SelectedIndexChanged, which fills the list with
        ' not-yet-exported groups.
        ddstato.SelectedIndex = 0
    End Sub

    Private Sub ddstato_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ddstato.SelectedIndexChanged
        'vis tutti
        vis()
    End Sub

    Private Sub vis()
        ' Invoice-date mode groups on the stored anno and mese columns, so a null mese forms its
        ' own group.
        Dim sql As String = "select anno,mese,count(id) as cnt from tbl_fatture where " & getcrt() & "  group by anno,mese order by anno desc,mese desc"
        If rdbdataSDI.Checked Then
            ' SDI mode takes year and month from dataRicezioneInvio with strftime, which gives
            ' zero-padded text such as '03', and leaves out rows without that date.
            sql = "select strftime('%Y',dataRicezioneInvio) as anno,strftime('%m',dataRicezioneInvio) as mese,count(id) as cnt from tbl_fatture where " & getcrt() & " and dataRicezioneInvio is not null group by strftime('%Y',dataRicezioneInvio),strftime('%m',dataRicezioneInvio) order by strftime('%Y',dataRicezioneInvio) desc,strftime('%m',dataRicezioneInvio) desc"
        End If
        If Not IsNothing(getcrt()) Then
            Dim ds As DataSet = clsmain.getSqlDataset(sql, Nothing)
            lstDaInviare.Items.Clear()
            If Not IsNothing(ds) Then
                For Each r As DataRow In ds.Tables(0).Rows
                    Dim li As New ListViewItem

                    ' Column layout (year, month, count) is read back by btnAvanti_Click; a blank
                    ' month stands for a null mese.
                    li.Text = r("anno")

                    If Not IsDBNull(r("mese")) Then
                        li.SubItems.Add(r("mese"))
                    Else
                        li.SubItems.Add("")
                    End If

                    li.SubItems.Add(r("cnt"))
                    lstDaInviare.Items.Add(li)
                Next
            End If
        End If
    End Sub

    Private Sub btnAvanti_Click(sender As Object, e As EventArgs) Handles btnAvanti.Click
        If SaveFileDialog1.ShowDialog = DialogResult.OK Then
            If Not SaveFileDialog1.FileName = "" Then
                Me.Cursor = Cursors.WaitCursor
                btnAvanti.Enabled = False
                ' One connection serves every query and update below and is closed in Finally.
                Dim conn As SQLite.SQLiteConnection = clsmain.openConn()

                Dim z As New ZipFile
                Try
                Dim esportati As String = ""

                Dim sb As New StringBuilder

                ' Header for the summary; each invoice row below appends the same seven fields in
                ' this order, empty when null.
                sb.Append("File" & vbTab & "Ciclo" & vbTab & "Partita IVA" & vbTab & "Codice Fiscale" & vbTab & "Denominazione" & vbTab & "Data Fattura" & vbTab & "Data Gestione SDI")
                sb.Append(vbCrLf)

                Dim ls As New List(Of String)

                For Each li As ListViewItem In lstDaInviare.Items
                    If li.Checked Then
                        lblInfo.Text = "Estrazione " & li.SubItems(1).Text & "-" & li.Text
                        ' Example: year 2023, month 5 gives " and anno=2023 and mese=5"; a blank
                        ' month gives " and mese is null".
                        Dim crtMese As String = " and anno=" & li.Text & If(li.SubItems(1).Text = "", " and mese is null", " and mese=" & li.SubItems(1).Text)
                        ' Compares against the same strftime text that vis() listed, so '05'
                        ' matches '05'.
                        If rdbdataSDI.Checked Then crtMese = " and strftime('%Y',dataRicezioneInvio)='" & li.Text & "' and strftime('%m',dataRicezioneInvio)='" & li.SubItems(1).Text & "'"
                        Dim dsf As DataSet = clsmain.getSqlDataset("select distinct file,esito,direzione,esitomsg,CCDenominazione,piva,cdf,data,DataRicezioneInvio from tbl_fatture where " & getcrt(crtMese), conn)
                        If Not IsNothing(dsf) Then
                            ProgressBar1.Value = 0
                            ProgressBar1.Maximum = dsf.Tables(0).Rows.Count
                            For Each rf As DataRow In dsf.Tables(0).Rows
                                Dim esito As clsmain.Stati
                                ' A null esito leaves the enum at its default value.
                                If Not IsDBNull(rf("esito")) Then esito = rf("esito")
                                Dim a As String = clsmain.getUserPath(clsmain.getFolderFromEsito(esito, rf("direzione")))
                                Dim a1 As String = clsmain.getUserPath("notifiche")

                                sb.Append(rf("file"))

                                Dim pref As String = "\attive\"
                                Dim pre2 As String = "\attive\notifiche\"
                                Dim istr As String = "Attivo"

                                ' A true direzione marks a passive invoice: it goes under
                                ' \passive\, and clearing a1 means no notification is added for
                                ' it.
                                If rf("direzione") Then
                                    a = clsmain.getUserPath(clsmain.getFolderFromEsito(esito, rf("direzione")))
                                    a1 = ""
                                    pref = "\passive\"
                                    pre2 = ""
                                    istr = "Passivo"
                                End If

                                ' A file that readfile cannot return is left out of the archive
                                ' but still appears in the summary and in ls, so it is still
                                ' marked as exported.
                                Dim rd1 = clsmain.readfile(a & rf("file"))
                                If Not IsNothing(rd1) Then
                                    z.AddEntry(pref & rf("file"), rd1)
                                End If

                                If Not IsDBNull(rf("esitomsg")) Then
                                    If Not a1 = "" Then
                                        Dim rd2 = clsmain.readfile(a1 & rf("esitomsg"))
                                        If Not IsNothing(rd2) Then
                                            ' The notification is stored under the invoice's file
                                            ' name, not under the esitomsg name.
                                            z.AddEntry(pre2 & rf("file"), rd2)
                                        End If
                                    End If
                                End If

                                sb.Append(vbTab & istr)
                                If Not IsDBNull(rf("piva")) Then
                                    sb.Append(vbTab & rf("piva"))
                                Else
                                    sb.Append(vbTab)
                                End If
                                If Not IsDBNull(rf("cdf")) Then
                                    sb.Append(vbTab & rf("cdf"))
                                Else
                                    sb.Append(vbTab)
                                End If
                                If Not IsDBNull(rf("CCDenominazione")) Then
                                    sb.Append(vbTab & rf("CCDenominazione"))
                                Else
                                    sb.Append(vbTab)
                                End If
                                If Not IsDBNull(rf("data")) Then
                                    sb.Append(vbTab & rf("data"))
                                Else
                                    sb.Append(vbTab)
                                End If

                                If Not IsDBNull(rf("DataRicezioneInvio")) Then
                                    sb.Append(vbTab & rf("DataRicezioneInvio"))
                                Else
                                    sb.Append(vbTab)
                                End If
                                sb.Append(vbCrLf)
                                ls.Add(rf("file"))
                                ProgressBar1.Value += 1
                                ' Keeps the progress bar repainting during the loop; btnAvanti
                                ' stays disabled so the click cannot run again meanwhile.
                                Application.DoEvents()
                            Next
                        End If
                        ' Builds labels like "5-2023 3-2023 ", which become the temporary zip name
                        ' and the history description.
                        esportati &= li.SubItems(1).Text & "-" & li.Text & " "
                    End If
                Next

                Dim ds As String = ""
                If Not esportati = "" Then
                    lblInfo.Text = "Compressione in corso..."
                    ' Drops the trailing space and caps the label at 255 characters.
                    ds = Strings.Left(Strings.Left(esportati, Len(esportati) - 1), 255)
                    esportati = clsmain.getUserPath("temp") & ds & ".zip"

                    Dim si As String = clsmain.getUserPath("temp") & "\riepilogo.txt"
                    clsmain.writefile(si, sb.ToString)

                    ' Puts the summary at the archive root, next to the attive and passive
                    ' folders.
                    z.AddFile(si, "\")
                    z.Save(esportati)

                    ' Doubling quotes lets labels or names containing an apostrophe pass through
                    ' the concatenated SQL.
                    clsmain.execsql("insert into tbl_storico_invii_comm (destinatari,data,descrizione) values ('esportazione', date('now'),'" & ds.Replace("'", "''") & "')", conn)
                    ' Takes the highest id as the row just inserted on this connection, then
                    ' stamps it on every exported file.
                    Dim id As Long = clsmain.getSqlValue("select max(id) as id from tbl_storico_invii_comm", conn)
                    For Each s As String In ls
                        clsmain.execsql("update tbl_fatture set id_invio_comm=" & id & " where file='" & s.Replace("'", "''") & "'", conn)
                    Next
                End If
                ' Writes the same archive to the path the user chose.
                z.Save(SaveFileDialog1.FileName)
                Me.Cursor = Cursors.Default
                If ls.Count > 0 Then
                    lblInfo.Text = "Esportazione completata"
                    ' Reloads the list, so in the not-exported view the groups just exported
                    ' disappear.
                    ddstato_SelectedIndexChanged(Nothing, Nothing)
                Else
                    MessageBox.Show("Nulla da esportare")
                End If
                Finally
                    If Not IsNothing(conn) Then conn.Close()
                    z.Dispose()
                    Me.Cursor = Cursors.Default
                    btnAvanti.Enabled = True
                End Try
            End If
            btnAvanti.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Index 0 filters invoices not yet exported and index 1 those already exported; any other
    ''' index returns Nothing. addcrt must begin with " and" to extend the condition.
    ''' </summary>
    Function getcrt(ByVal Optional addcrt As String = "") As String
        Select Case ddstato.SelectedIndex
            Case 0
                Return "id_invio_comm is null " & addcrt
            Case 1
                Return "id_invio_comm is not null " & addcrt
        End Select

    End Function

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub rdbDataFattura_CheckedChanged(sender As Object, e As EventArgs) Handles rdbDataFattura.CheckedChanged
        vis()
    End Sub

    ''' <summary>
    ''' Only stores the choice. The list is refreshed by rdbDataFattura's handler, which also fires
    ''' when the mode flips if the two buttons share a group.
    ''' </summary>
    Private Sub rdbdataSDI_CheckedChanged(sender As Object, e As EventArgs) Handles rdbdataSDI.CheckedChanged
        My.Settings.inviaadatasdi = rdbdataSDI.Checked
        My.Settings.Save()
    End Sub
End Class
