Option Compare Text
Imports System.IO

''' <summary>
''' Lists only the documents that exist, exports the ticked ones into one folder, and closes only
''' when every export step has succeeded.
''' </summary>
Public Class frmEsporta
    ' Set by the viewer before ShowDialog. f is given only for ordinary and PA invoices, the only
    ' ones whose attachments the viewer lists.
    Public f As FatturaElettronica.Ordinaria.FatturaOrdinaria
    ''' <summary>
    ''' These three paths are copied byte for byte and also supply the PDF base names. An empty
    ''' string means that document is absent.
    ''' </summary>
    Public fileFattura As String = ""
    Public fileRicevuta As String = ""
    Public fileNotificaEsito As String = ""
    ''' <summary>
    ''' The markup is printed to PDF. An empty string leaves its box disabled.
    ''' </summary>
    Public htmlDallaNix As String = ""
    Public htmlSDI As String = ""
    Public htmlRicevuta As String = ""
    Public htmlNotificaEsito As String = ""
    ''' <summary>
    ''' A true value is not enough by itself, because the attachments box also needs f.
    ''' </summary>
    Public hasAllegati As Boolean

    Private Sub frmEsporta_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Only what exists can be chosen, and everything that exists starts ticked.
        disponibile(chkFattura, fileFattura <> "" AndAlso File.Exists(fileFattura))
        disponibile(chkRicevuta, fileRicevuta <> "" AndAlso File.Exists(fileRicevuta))
        disponibile(chkNotificaEsito, fileNotificaEsito <> "" AndAlso File.Exists(fileNotificaEsito))
        disponibile(chkPdfDallaNix, htmlDallaNix <> "")
        disponibile(chkPdfSDI, htmlSDI <> "")
        disponibile(chkPdfRicevuta, htmlRicevuta <> "")
        disponibile(chkPdfNotificaEsito, htmlNotificaEsito <> "")
        disponibile(chkAllegati, hasAllegati AndAlso Not IsNothing(f))
    End Sub

    ''' <summary>
    ''' Enabled and Checked are set from the same flag, so a disabled box is never ticked and the
    ''' export code can test Checked alone.
    ''' </summary>
    Private Sub disponibile(chk As CheckBox, ok As Boolean)
        chk.Enabled = ok
        chk.Checked = ok
    End Sub

    ''' <summary>
    ''' The file name up to its first dot, so "IT01_00001.xml.p7m" gives "IT01_00001".
    ''' </summary>
    Private Function nomeBase(file As String) As String
        ' A path with no dot gives the whole name, and an empty path gives "", which would produce
        ' a file named ".pdf".
        Return Path.GetFileName(file).Split("."c)(0)
    End Function

    Private Sub btnSfoglia_Click(sender As Object, e As EventArgs) Handles btnSfoglia.Click
        FolderBrowserDialog1.SelectedPath = txtCartella.Text
        If FolderBrowserDialog1.ShowDialog(Me) = DialogResult.OK Then
            txtCartella.Text = FolderBrowserDialog1.SelectedPath
        End If
    End Sub

    Private Sub btnEsporta_Click(sender As Object, e As EventArgs) Handles btnEsporta.Click
        ' An empty folder opens the browser first. If the browser is cancelled, the text stays
        ' empty and the next line ends the export.
        If txtCartella.Text = "" Then btnSfoglia_Click(Nothing, Nothing)
        If txtCartella.Text = "" Then Exit Sub
        Dim cartella As String = txtCartella.Text

        Me.Cursor = Cursors.WaitCursor
        ' Any exception stops the remaining steps, but files already written stay in place and the
        ' dialog stays open so the user can retry.
        Try
            ' The XML files are copied as they are, overwriting files of the same name.
            If chkFattura.Checked Then File.Copy(fileFattura, Path.Combine(cartella, Path.GetFileName(fileFattura)), True)
            If chkRicevuta.Checked Then File.Copy(fileRicevuta, Path.Combine(cartella, Path.GetFileName(fileRicevuta)), True)
            If chkNotificaEsito.Checked Then File.Copy(fileNotificaEsito, Path.Combine(cartella, Path.GetFileName(fileNotificaEsito)), True)

            ' The renderings are printed to PDF the same way the e-mail copy is.
            If chkPdfDallaNix.Checked Then clsmain.salvaPDF(htmlDallaNix, Path.Combine(cartella, nomeBase(fileFattura) & ".pdf"))
            ' Both renderings share the invoice base name, and the suffix keeps them apart:
            ' "IT01_00001.xml.p7m" gives "IT01_00001.pdf" and "IT01_00001_SDI.pdf".
            If chkPdfSDI.Checked Then clsmain.salvaPDF(htmlSDI, Path.Combine(cartella, nomeBase(fileFattura) & "_SDI.pdf"))
            If chkPdfRicevuta.Checked Then clsmain.salvaPDF(htmlRicevuta, Path.Combine(cartella, nomeBase(fileRicevuta) & ".pdf"))
            If chkPdfNotificaEsito.Checked Then clsmain.salvaPDF(htmlNotificaEsito, Path.Combine(cartella, nomeBase(fileNotificaEsito) & ".pdf"))

            If chkAllegati.Checked Then
                For Each body As FatturaElettronica.Ordinaria.FatturaElettronicaBody.FatturaElettronicaBody In f.FatturaElettronicaBody
                    If Not IsNothing(body.Allegati) Then
                        For Each att As FatturaElettronica.Common.Allegati In body.Allegati
                            ' GetFileName removes any folder from the attachment name, so every
                            ' file lands in cartella. Two attachments with the same name leave
                            ' only the last one, because WriteAllBytes overwrites.
                            File.WriteAllBytes(Path.Combine(cartella, Path.GetFileName(att.NomeAttachment)), att.Attachment)
                        Next
                    End If
                Next
            End If
            Me.Cursor = Cursors.Default
            MessageBox.Show(Me, "Esportazione completata in " & cartella, "Esporta", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ' OK tells the caller the export finished. Button1 closes without setting it.
            Me.DialogResult = DialogResult.OK
            Me.Close()
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MessageBox.Show(Me, ex.Message, "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
End Class
