' A user control that lists, adds, removes and opens the attachments of the first body of an
' electronic invoice, either ordinary or simplified. carica stores the invoice in fo or fs and
' binds the grid to allegatilist, the working list that the buttons edit. salva copies that list
' back into the invoice, first swapping in a fresh courtesy-copy entry when the checkbox is
' ticked, and raises changed. Option Compare Text makes the string "=" tests below
' case-insensitive.
Option Compare Text
Imports System.ComponentModel
Imports FatturaElettronica.Semplificata
Imports FatturaElettronica.Ordinaria
Public Class partAllegati
    ''' <summary>
    ''' Set once the grid has been built, so later carica calls keep the existing column and list.
    ''' </summary>
    Private _set As Boolean = False
    Public Event changed()
    Public allegatilist As New BindingList(Of FatturaElettronica.Common.Allegati)
    ' Attachments of these types are opened; others are only shown in their folder.
    Friend Shared ReadOnly estensioniApribili() As String = {".pdf", ".jpg", ".jpeg", ".png", ".gif", ".bmp", ".tif", ".tiff", ".txt"}

    ''' <summary>
    ''' Whichever carica overload ran sets one of these; the event handlers act on each one that is
    ''' set.
    ''' </summary>
    Dim fo As FatturaOrdinaria
    Dim fs As FatturaSemplificata

    Public Sub disable()
        ' If both invoice kinds have been loaded, each is cleared and changed is raised once per
        ' invoice.
        If Not IsNothing(fo) Then
            Me.Enabled = False

            fo.FatturaElettronicaBody.Item(0).Allegati.Clear()

            RaiseEvent changed()
        End If

        If Not IsNothing(fs) Then
            Me.Enabled = False

            fs.FatturaElettronicaBody.Item(0).Allegati.Clear()

            RaiseEvent changed()
        End If
    End Sub

    Public Sub carica(_f As FatturaSemplificata, bs As BindingSource, _nuova As Boolean, frm As Object)
        fs = _f
        _carica(_f, bs, _nuova)
    End Sub

    Public Sub carica(_f As FatturaOrdinaria, bs As BindingSource, _nuova As Boolean, frm As Object)
        fo = _f
        _carica(_f, bs, _nuova)
    End Sub

    Private Sub _carica(f As Object, bs As BindingSource, _nuova As Boolean)
        Me.Enabled = True
        ' Only the first call builds the column and the list; on later calls the grid keeps the
        ' list it already has.
        If _set = False Then
            dgvDatiAllegati.Columns.Clear()
            dgvDatiAllegati.AutoGenerateColumns = False

            datagridviewaddcolumn(dgvDatiAllegati, "Nome", "NomeAttachment", "")

            ' f is Object, so FatturaElettronicaBody is resolved at run time and must exist on
            ' either invoice type.
            allegatilist = New BindingList(Of FatturaElettronica.Common.Allegati)(f.FatturaElettronicaBody(0).Allegati)

            dgvDatiAllegati.DataSource = allegatilist

            _set = True
        End If

    End Sub

    Public Sub salva(_f As FatturaOrdinaria)
        _salva(_f)
    End Sub

    Public Sub salva(_f As FatturaSemplificata)
        _salva(_f)
    End Sub

    ''' <summary>
    ''' _f is untyped and late-bound, like f in _carica.
    ''' </summary>
    Private Sub _salva(_f)
        'su richiesta del 2.5 in un apposito quadro, bisogna comunque sempre allegare la copia di cortesia 

        If chkCopiaDiCortesia.Checked Then

            'Copia di cortesia - NomeAttachment
            Dim ca As FatturaElettronica.Common.Allegati = Nothing

            ' Only the first entry whose description matches is replaced. Case does not matter
            ' here, so "Copia di Cortesia" matches too. A list [a.pdf, courtesy] becomes [a.pdf,
            ' new courtesy], with the courtesy entry always moved to the end.
            For Each al In allegatilist.ToList
                If Not IsNothing(al.DescrizioneAttachment) Then
                    If al.DescrizioneAttachment = "copia di cortesia" Then
                        ca = al
                        Exit For
                    End If
                End If
            Next

            If Not IsNothing(ca) Then
                allegatilist.Remove(ca)
            End If

            Dim c As New FatturaElettronica.Common.Allegati
            c.FormatoAttachment = "pdf"
            c.NomeAttachment = "copia_di_cortesia.pdf"
            c.DescrizioneAttachment = "copia di cortesia"
            c.Attachment = {18, 255}
            allegatilist.Add(c)
        End If


        ' ToList gives the body a new List, so edits made afterwards to allegatilist reach the
        ' invoice only through another salva.
        _f.FatturaElettronicaBody(0).Allegati = allegatilist.ToList

        RaiseEvent changed()
    End Sub

    Private Sub btnRem_Click(sender As Object, e As EventArgs) Handles btnRem.Click
        If Not IsNothing(fo) Then
            If Not IsNothing(dgvDatiAllegati.CurrentCell) Then
                ' Grid rows are matched to allegatilist by position, since the grid is bound to it.
                allegatilist.RemoveAt(dgvDatiAllegati.CurrentCell.RowIndex)

                ' salva raises changed itself, so a removal fires the event twice.
                salva(fo)

                RaiseEvent changed()
            End If
        End If

        If Not IsNothing(fs) Then

            If Not IsNothing(dgvDatiAllegati.CurrentCell) Then
                allegatilist.RemoveAt(dgvDatiAllegati.CurrentCell.RowIndex)

                salva(fs)

                RaiseEvent changed()
            End If

        End If
    End Sub

    Private Sub partConvenzione_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Setting Checked here also fires CheckedChanged, which writes the same value back to the
        ' settings.
        chkCopiaDiCortesia.Checked = My.Settings.faAllegaCopiaCortesia

        dgvDatiAllegati.DataSource = allegatilist

    End Sub

    Private Sub btnadd_Click_1(sender As Object, e As EventArgs) Handles btnadd.Click
        OpenFileDialog1.Filter = "PDF (*.pdf)|*.pdf|Jpeg (*.jpg)|*.jpg"
        OpenFileDialog1.RestoreDirectory = True

        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then

            Dim fileinfo As New System.IO.FileInfo(OpenFileDialog1.FileName)

            Dim c As New FatturaElettronica.Common.Allegati
            ' "scan.PDF" gives the format "PDF". The new entry reaches the invoice only on the
            ' next salva.
            c.FormatoAttachment = fileinfo.Extension.ToString.Replace(".", "")
            c.NomeAttachment = fileinfo.Name
            c.Attachment = IO.File.ReadAllBytes(OpenFileDialog1.FileName)
            allegatilist.Add(c)

        End If
    End Sub

    Private Sub chkCopiaDiCortesia_CheckedChanged(sender As Object, e As EventArgs) Handles chkCopiaDiCortesia.CheckedChanged
        My.Settings.faAllegaCopiaCortesia = chkCopiaDiCortesia.Checked
        My.Settings.Save()
    End Sub

    Private Sub dgvDatiAllegati_CellContentDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvDatiAllegati.CellContentDoubleClick

        If dgvDatiAllegati.SelectedRows.Count > 0 Then
            ' The index of the first selected row picks both the displayed name and the list item,
            ' so the grid order must match allegatilist. GetFileName strips any folder part from
            ' the stored name.
            Dim nome As String = IO.Path.GetFileName(Convert.ToString(dgvDatiAllegati.Rows(dgvDatiAllegati.SelectedRows.Item(0).Index).Cells(0).Value))
            ' The GUID prefix, 32 hex digits, keeps repeated opens of the same attachment from
            ' overwriting each other.
            Dim tmp As String = getUserPath("temp") & Guid.NewGuid().ToString("N") & "-" & nome
            Dim ext As String = IO.Path.GetExtension(nome).ToLowerInvariant()

            With allegatilist(dgvDatiAllegati.SelectedRows.Item(0).Index)
                If Not IsNothing(.Attachment) Then
                    IO.File.WriteAllBytes(tmp, .Attachment)
                    ' With "Scan.PDF" the extension becomes ".pdf", so the file is opened. A
                    ' ".xml" attachment is instead selected in an Explorer window.
                    If Array.IndexOf(estensioniApribili, ext) >= 0 Then
                        Process.Start(tmp)
                    Else
                        Process.Start("explorer.exe", "/select,""" & tmp & """")
                    End If
                Else
                    MessageBox.Show("Allegato non disponibile", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

                End If
            End With

        End If
    End Sub

    Private Sub partAllegati_Resize(sender As Object, e As EventArgs) Handles Me.Resize
    End Sub

End Class
