' Imports electronic invoice files (.xml or .p7m) and their notification files from up to three
' folders into the database and into per-user folders. btnAvanti runs importaFatture on the active
' folder (direzione False), then on the passive folder (True), then importaNotifiche on the
' notification folder. Each invoice is copied to a folder chosen from the selected radio state and
' the direction, parsed as simplified or ordinary, stored, and then has its esito and payment
' columns updated. Options are restored from My.Settings on Load and saved on Closing. Option
' Compare Text makes the string comparisons below case-insensitive.
Option Compare Text
Imports System.ComponentModel
Imports System.IO
Imports FatturaElettronica

Public Class frmImportFatture
    ''' <summary>
    ''' Must be assigned by the opener before the form closes, because the Closed handler calls
    ''' three of its methods.
    ''' </summary>
    Public frmmain As frmMain
    ''' <summary>
    ''' When True, btnAvanti finishes without showing the final "Import Terminato" message.
    ''' </summary>
    Public _noimportconfirm As Boolean = False

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If fldbrs.ShowDialog() = DialogResult.OK Then
            txtdirattive.Text = fldbrs.SelectedPath
        End If
    End Sub

    ''' <summary>
    ''' Picks the deserializer and storage routine from a marker in the file name, sharing one
    ''' connection across all files, then copies every file, marked or not, into the user's
    ''' "notifiche" folder.
    ''' </summary>
    Sub importaNotifiche(sorgente As String)
        If Directory.Exists(sorgente) Then

            ' Only the top level of the folder is read, and extensions are matched after ToLower,
            ' so "A.XML" and "b.P7M" are both taken.
            Dim files() As String = Directory.EnumerateFiles(sorgente, "*.*", SearchOption.TopDirectoryOnly).Where(Function(s) s.ToLower.EndsWith(".xml") OrElse s.ToLower.EndsWith(".p7m")).ToArray
            ProgressBar1.Minimum = 0
            ProgressBar1.Value = 0
            ProgressBar1.Maximum = files.Length

            Dim conn = openConn()
            Dim path = getUserPath("notifiche")

            For Each s As String In files
                Dim fname = System.IO.Path.GetFileName(s)
                Dim filestring = My.Computer.FileSystem.ReadAllText(s)
                ' The four marker tests are independent, so a name containing two markers is
                ' stored twice, and a name with none is only copied.
                If fname.ToUpper.Contains("_RC_") Then
                    Dim notifica = DeserializeConsegna(filestring)
                    memorizzaRicetutaConsegne(notifica, fname, conn)
                End If
                If fname.ToUpper.Contains("_NS_") Then
                    Dim notifica = DeserializeScarti(filestring)
                    memorizzascarti(notifica, fname, conn)
                End If
                If fname.ToUpper.Contains("_MC_") Then
                    Dim notifica = DeserializeMancatiRecapiti(filestring)
                    memorizzamancataconsegna(notifica, fname, conn)
                End If
                If fname.ToUpper.Contains("_NE_") Then
                    Dim notifica = DeserializeNotificaEsito(filestring)
                    memorizzanotificaesito(notifica, fname, conn)
                End If

                ' The whole file is read into memory; the MemoryStream wraps that array, and Write
                ' copies the same bytes over it, leaving Position at the end of the stream.
                Dim origin As New IO.BinaryReader(File.OpenRead(s))
                Dim fb() As Byte = origin.ReadBytes(origin.BaseStream.Length)
                Dim bytes2 As MemoryStream = New MemoryStream(fb, 0, fb.Length)
                bytes2.Write(fb, 0, fb.Length)
                origin.Close()

                writefile(path & fname, bytes2)

                ' Deletion happens only after the copy has been written.
                If chkCancella.Checked Then System.IO.File.Delete(s)

            Next
            If Not IsNothing(conn) Then conn.Close()

        End If
    End Sub

    ''' <summary>
    ''' direzione is False for the active folder and True for the passive one, as btnAvanti passes
    ''' it; it selects the target folder and the esito updates after storing.
    ''' </summary>
    Sub importaFatture(sorgente As String, direzione As Boolean)
        If Directory.Exists(sorgente) Then

            Dim files() As String = Directory.EnumerateFiles(sorgente, "*.*", SearchOption.TopDirectoryOnly).Where(Function(s) s.ToLower.EndsWith(".xml") OrElse s.ToLower.EndsWith(".p7m")).ToArray
            ProgressBar1.Minimum = 0
            ProgressBar1.Value = 0
            ProgressBar1.Maximum = files.Length

            For Each s As String In files
                Dim path = ""
                ' The radio buttons are tested in order, so a later checked one wins; if none is
                ' checked the enum keeps its default zero value.
                Dim esitodirectory As Stati
                If rdbDaInviare.Checked Then esitodirectory = Stati.NotSet
                If rdbInviate.Checked Then esitodirectory = Stati.Accettate
                If rdbInviateInAttesa.Checked Then esitodirectory = Stati.ricevute

                Dim min As String = System.IO.Path.GetFileName(s)

                ' chkRename is enabled only while rdbDaInviare is checked; the new name from
                ' getNextInvioFatture is used both as the copied file's name and as the duplicate
                ' key.
                If chkRename.Enabled AndAlso chkRename.Checked Then
                    Dim num As Long = getNextInvioFatture()
                    min = getXmlFileName(num)
                End If
                path = getUserPath(getFolderFromEsito(esitodirectory, direzione))

                Dim isvalid As Boolean = True
                ' Unless chkReimporta is checked, a file whose name already appears in
                ' tbl_fatture.file is skipped: it is not copied, parsed or deleted. Quotes are
                ' doubled for the SQL literal, so O'Neil.xml becomes 'O''Neil.xml'.
                If Not chkReimporta.Checked AndAlso Not IsNothing(getSqlValue("select id from tbl_fatture where file='" & min.Replace("'", "''") & "'", Nothing)) Then isvalid = False
                If isvalid Then
                    Dim origin As New IO.BinaryReader(File.OpenRead(s))
                    Dim fb() As Byte = origin.ReadBytes(origin.BaseStream.Length)
                    Dim bytes2 As MemoryStream = New MemoryStream(fb, 0, fb.Length)
                    bytes2.Write(fb, 0, fb.Length)
                    origin.Close()
                    writefile(path & min, bytes2)
                    ' A version string equal to 1 selects the simplified reader; any other value
                    ' goes to the ordinary reader. Both readers get the source path and the
                    ' in-memory stream.
                    Dim versione As String = getFatturaVersione(bytes2)
                    Dim e As Object
                    If versione = 1 Then
                        Dim knownerr As Boolean = False
                        e = readFatturaElettronicaSemplificata(s, knownerr, bytes2)
                    Else
                        Dim knownerr As Boolean = False
                        e = readFatturaElettronica(s, knownerr, bytes2)
                    End If
                    bytes2.Close()

                    ' A parse with no bodies is reported and nothing is stored, but the source is
                    ' still deleted below if chkCancella is checked.
                    If e.FatturaElettronicaBody.Count = 0 Then
                        MessageBox.Show(Me, "Il file " & System.IO.Path.GetFileName(s) & " non sembra essere una fattura validata, controllare e riprovare l'import", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Else
                        Dim conn = openConn()
                        ' fatturestoredata returns the ids of the tbl_fatture rows it created; the
                        ' updates below apply to each of them.
                        Dim newidorders As List(Of Long) = fatturestoredata(e, min, direzione, Nothing)
                        ' Only active invoices get the esito chosen by the radio buttons.
                        If Not direzione AndAlso Not IsNothing(esitodirectory) Then
                            For Each id In CType(newidorders, List(Of Long))
                                execsql("update tbl_fatture set esito=" & esitodirectory & " where id=" & id, conn)
                            Next
                        End If
                        ' Paid import marks the invoice and its payment detail rows as paid, then
                        ' writes payment rows through addPagamento.
                        If chkGiàPagate.Checked Then
                            For Each id As Long In CType(newidorders, List(Of Long))
                                execsql("update tbl_fatture set saldata=true where id=" & id, conn)
                                execsql("update fa_dettaglio_pagamenti set pagata=true where id_fattura=" & id, conn)
                                ' idx is reset to 0 for each id. The collection is evaluated once
                                ' with idx 0, so for ordinary invoices the loop walks the
                                ' DatiPagamento blocks of the first body, and idx advances once
                                ' per block.
                                Dim idx As Short = 0
                                ' A simplified invoice has no DatiPagamento: one payment per body.
                                For Each body In If(versione = 1, e.FatturaElettronicaBody, e.FatturaElettronicaBody(idx).DatiPagamento)
                                    If versione <> 1 Then
                                        ' Instalment numbering restarts at 1 in each DatiPagamento
                                        ' block: three DettaglioPagamento entries give rows 1, 2
                                        ' and 3.
                                        Dim dpag As Short = 1
                                        For Each dp As FatturaElettronica.Ordinaria.FatturaElettronicaBody.DatiPagamento.DettaglioPagamento In body.DettaglioPagamento
                                            ' Each DettaglioPagamento gets its own row numbered
                                            ' from 1. Each row carries its instalment's amount and
                                            ' uses the document date as both dates.
                                            addPagamento(id, dp.ImportoPagamento, e.FatturaElettronicaBody(idx).DatiGenerali.DatiGeneraliDocumento.Data, e.FatturaElettronicaBody(idx).DatiGenerali.DatiGeneraliDocumento.Data, idx, dpag, Nothing)
                                            dpag += 1
                                        Next
                                    Else
                                        ' For simplified invoices the amount is the total already
                                        ' stored on the invoice row, written as instalment 1 with
                                        ' the body's document date as both dates.
                                        Dim tot As Decimal = getSqlValue("select ImportoTotaleDocumento from tbl_fatture where id=" & id, Nothing)
                                        addPagamento(id, tot, CType(e, FatturaElettronica.Semplificata.FatturaSemplificata).FatturaElettronicaBody(idx).DatiGenerali.DatiGeneraliDocumento.Data, CType(e, FatturaElettronica.Semplificata.FatturaSemplificata).FatturaElettronicaBody(idx).DatiGenerali.DatiGeneraliDocumento.Data, idx, 1, Nothing)
                                    End If
                                    idx += 1
                                Next
                            Next
                        End If
                        ' Passive invoices have esito cleared to null; this runs after the paid
                        ' updates and on the same connection.
                        If direzione Then
                            For Each id As Long In CType(newidorders, List(Of Long))
                                execsql("update tbl_fatture set esito=null where id=" & id, conn)
                            Next
                        End If
                        If Not IsNothing(conn) Then conn.Close()
                    End If
                    If chkCancella.Checked Then System.IO.File.Delete(s)
                End If
                ' DoEvents lets the form repaint during this synchronous loop. The bar advances
                ' once per file, skipped duplicates included, so it reaches files.Length.
                Application.DoEvents()
                ProgressBar1.Value += 1
            Next

        End If
    End Sub

    ''' <summary>
    ''' Folders run in a fixed order: active invoices, then passive, then notifications. An empty
    ''' text box skips that folder.
    ''' </summary>
    Sub btnAvanti_Click(sender As Object, e As EventArgs) Handles btnAvanti.Click
        Me.Cursor = Cursors.WaitCursor
        If txtdirattive.Text <> "" Then
            importaFatture(txtdirattive.Text, False)
        End If
        If txtdirpassive.Text <> "" Then
            importaFatture(txtdirpassive.Text, True)
        End If
        If txtdirnotifiche.Text <> "" Then
            importaNotifiche(txtdirnotifiche.Text)
        End If
        Me.Cursor = Cursors.Default
        If Not _noimportconfirm Then MessageBox.Show("Import Terminato")
    End Sub

    ''' <summary>
    ''' NODBimportaIn stores the radio choice as 0, 1 or 2. Any other value leaves the radio buttons
    ''' as the designer set them.
    ''' </summary>
    Private Sub frmImportFatture_Load(sender As Object, e As EventArgs) Handles Me.Load
        If Not IsNothing(My.Settings.NODBpathimport) Then txtdirattive.Text = My.Settings.NODBpathimport
        If Not IsNothing(My.Settings.NODBpathimportPassive) Then txtdirpassive.Text = My.Settings.NODBpathimportPassive
        If Not IsNothing(My.Settings.NODBpathimportNotifiche) Then txtdirnotifiche.Text = My.Settings.NODBpathimportNotifiche
        If Not IsNothing(My.Settings.NODBImportaAuto) Then chkAutoimport.Checked = My.Settings.NODBImportaAuto
        If Not IsNothing(My.Settings.NODBImportaPagate) Then chkGiàPagate.Checked = My.Settings.NODBImportaPagate
        If Not IsNothing(My.Settings.NODBImportaSovrascrivi) Then chkReimporta.Checked = My.Settings.NODBImportaSovrascrivi
        If Not IsNothing(My.Settings.NODBImportaCancella) Then chkCancella.Checked = My.Settings.NODBImportaCancella
        If Not IsNothing(My.Settings.NODBImportaRinomina) Then chkRename.Checked = My.Settings.NODBImportaRinomina
        If Not IsNothing(My.Settings.NODBimportaIn) Then
            Select Case My.Settings.NODBimportaIn
                Case CInt(0)
                    rdbDaInviare.Checked = True
                    rdbInviate.Checked = False
                    rdbInviateInAttesa.Checked = False
                Case CInt(1)
                    rdbDaInviare.Checked = False
                    rdbInviate.Checked = True
                    rdbInviateInAttesa.Checked = False
                Case CInt(2)
                    rdbDaInviare.Checked = False
                    rdbInviate.Checked = False
                    rdbInviateInAttesa.Checked = True
            End Select
        End If

    End Sub

    ''' <summary>
    ''' Once the form is closed, the main form's year display, node counts and tree are refreshed so
    ''' they include the imported rows.
    ''' </summary>
    Private Sub frmImportFatture_Closed(sender As Object, e As EventArgs) Handles Me.Closed
        frmmain.Renderannoesercizio()
        frmmain.conteggioNodi()
        frmmain.refeshthree()
    End Sub

    Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Every option is saved on each close, even when no import was run. The radio choice is
    ''' encoded with the same 0, 1 and 2 that Load reads.
    ''' </summary>
    Private Sub frmImportFatture_Closing(sender As Object, e As CancelEventArgs) Handles Me.Closing
        My.Settings.NODBpathimport = txtdirattive.Text
        My.Settings.NODBpathimportPassive = txtdirpassive.Text
        My.Settings.NODBpathimportNotifiche = txtdirnotifiche.Text
        My.Settings.NODBImportaAuto = chkAutoimport.Checked
        My.Settings.NODBImportaPagate = chkGiàPagate.Checked
        My.Settings.NODBImportaSovrascrivi = chkReimporta.Checked
        My.Settings.NODBImportaCancella = chkCancella.Checked
        My.Settings.NODBImportaRinomina = chkRename.Checked
        Dim sel As Short = 0
        If rdbInviate.Checked Then sel = 1
        ' If both of these were checked, 2 would win, matching the order used in importaFatture.
        If rdbInviateInAttesa.Checked Then sel = 2
        My.Settings.NODBimportaIn = sel
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' Renaming is offered only for invoices imported as still to be sent.
    ''' </summary>
    Private Sub rdbDaInviare_CheckedChanged(sender As Object, e As EventArgs) Handles rdbDaInviare.CheckedChanged
        If rdbDaInviare.Checked Then
            chkRename.Enabled = True
        Else
            chkRename.Enabled = False
        End If
    End Sub


    ''' <summary>
    ''' Tests rdbDaInviare rather than its own sender, so a change to either radio gives the same
    ''' result.
    ''' </summary>
    Private Sub rdbInviate_CheckedChanged(sender As Object, e As EventArgs) Handles rdbInviate.CheckedChanged
        If rdbDaInviare.Checked Then
            chkRename.Enabled = True
        Else
            chkRename.Enabled = False
        End If
    End Sub
    Private Sub rdbInEntrata_CheckedChanged(sender As Object, e As EventArgs)
        If rdbDaInviare.Checked Then
            chkRename.Enabled = True
        Else
            chkRename.Enabled = False
        End If
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        If fldbrs.ShowDialog() = DialogResult.OK Then
            txtdirpassive.Text = fldbrs.SelectedPath
        End If
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        If fldbrs.ShowDialog() = DialogResult.OK Then
            txtdirnotifiche.Text = fldbrs.SelectedPath
        End If
    End Sub

    ''' <summary>
    ''' Any edit to the notification folder path re-applies the radio restrictions at once.
    ''' </summary>
    Private Sub txtdirnotifiche_TextChanged(sender As Object, e As EventArgs) Handles txtdirnotifiche.TextChanged
        gestInviateChk()
    End Sub

    ''' <summary>
    ''' A notification folder disables rdbInviate and moves its selection to rdbInviateInAttesa.
    ''' Clearing the path enables rdbInviate again but does not restore the earlier choice.
    ''' </summary>
    Public Sub gestInviateChk()
        If txtdirnotifiche.Text <> "" Then
            rdbInviate.Enabled = False
            If rdbInviate.Checked Then rdbInviateInAttesa.Checked = True
        Else
            rdbInviate.Enabled = True
        End If

    End Sub
End Class
