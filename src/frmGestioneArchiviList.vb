' Lets the user manage a list of archive entries stored as JSON in application settings, and pick
' one as the working directory. On load the JSON is deserialized into lst, and read rebuilds the
' ListView from lst.list; each item's Tag holds the entry's path, which getSelected uses to find
' the entry again. The add, edit and duplicate buttons open frmGestioneArchiviGest with a
' reference to this form, then redraw the list only on OK. salva writes lst back to the setting
' and to the main form, and both closing buttons call it first. Option Compare Text makes = and <>
' string comparisons ignore case, including the path match in getSelected.
Option Compare Text

Imports System.ComponentModel

Public Class frmGestioneArchiviList
    ''' <summary>
    ''' Stays Nothing until Load finds saved JSON; salva and btnAvanti_Click do nothing while it is
    ''' Nothing.
    ''' </summary>
    Public lst As clsArchivioList
    ''' <summary>
    ''' When set, it receives the saved list and decides whether settings are also pushed to the
    ''' database.
    ''' </summary>
    Public _frmmain As frmMain

    ''' <summary>
    ''' Writes indented JSON into the NODBArchivi setting but does not call My.Settings.Save itself.
    ''' </summary>
    Private Sub salva()
        If Not IsNothing(lst) Then
            Dim json As String
            json = Newtonsoft.Json.JsonConvert.SerializeObject(lst, Newtonsoft.Json.Formatting.Indented)
            My.Settings.NODBArchivi = json
            If Not IsNothing(_frmmain) Then _frmmain.lstArchivi = lst
        End If
    End Sub

    ''' <summary>
    ''' Order matters: the list is stored first, then synced to the database if the main form is
    ''' already shown, then the working directory is chosen and checked.
    ''' </summary>
    Private Sub btnAvanti_Click(sender As Object, e As EventArgs) Handles btnAvanti.Click
        Me.Cursor = Cursors.WaitCursor


        If Not IsNothing(lst) Then
            salva()

            If Not IsNothing(_frmmain) Then
                If _frmmain.isShown Then
                    clsmain.MySettingsToDB()
                End If
            End If


            If lstArchivi.SelectedItems.Count > 0 Then
                My.Settings.NODBCurDirectory = lstArchivi.SelectedItems(0).Tag
            Else
                ' With no selection the default entry is used. If several are marked predefino the
                ' last one wins, and if none is, NODBCurDirectory keeps its previous value.
                For Each archis As clsArchivio In lst.list

                    If archis.predefino = True Then
                        My.Settings.NODBCurDirectory = archis.path
                    End If

                Next
            End If

            If Not System.IO.Directory.Exists(My.Settings.NODBCurDirectory) Then
                ' URLs skip the existence check because Directory.Exists returns False for them.
                ' This StartsWith test is case-sensitive, unlike the ToLower test in read.
                If Not My.Settings.NODBCurDirectory.StartsWith("https://") Then
                    MessageBox.Show(Me, "Attenzione, il percorso " & My.Settings.NODBCurDirectory & " non è disponibile, verificare.", "Percorso inesistente", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    ' The setting is cleared and the form stays open, although the list was
                    ' already stored by salva above.
                    My.Settings.NODBCurDirectory = ""
                    Me.Cursor = Cursors.Default
                    Return
                End If
            End If

            ' This is the only place in the form that calls My.Settings.Save.
            My.Settings.Save()
            Me.DialogResult = DialogResult.OK
            Me.Close()
        End If
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub frmGestioneArchivi_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If Not IsNothing(My.Settings.NODBArchivi) Then
            lst = Newtonsoft.Json.JsonConvert.DeserializeObject(Of clsArchivioList)(My.Settings.NODBArchivi)
            read()
        End If


    End Sub

    Private Sub read()

        ' Select Case on predefino against icona (True) picks the icon: 0 local, 1 local default,
        ' 2 https, 3 https default. For example, a default https entry gets 3.
        Dim icona As Boolean = True

        lstArchivi.Items.Clear()

        For Each archis As clsArchivio In lst.list
            Dim litm As New ListViewItem

            litm.Text = archis.nome
            litm.Tag = archis.path

            If archis.path.ToLower.StartsWith("https://") Then

                Select Case archis.predefino
                    Case icona
                        litm.ImageIndex = 3
                    Case Else
                        litm.ImageIndex = 2
                End Select

            Else
                Select Case archis.predefino
                    Case icona
                        litm.ImageIndex = 1
                    Case Else
                        litm.ImageIndex = 0
                End Select
            End If

            lstArchivi.Items.Add(litm)
        Next

    End Sub

    ''' <summary>
    ''' Only an OK result from the dialog triggers read to rebuild the view from lst.
    ''' </summary>
    Private Sub ToolStripSplitButton2_Click(sender As Object, e As EventArgs) Handles ToolStripSplitButton2.Click
        Dim frmGG As New frmGestioneArchiviGest

        frmGG._frmGestioneArchiviList = Me

        Select Case frmGG.ShowDialog()
            Case Windows.Forms.DialogResult.OK
                read()
            Case Else
        End Select
        frmGG.Dispose()
    End Sub

    ''' <summary>
    ''' Clears the default flag on every entry so a caller can then mark a single one.
    ''' </summary>
    Sub resetPredefinito()
        For Each archis As clsArchivio In lst.list
            archis.predefino = False
        Next
    End Sub

    ''' <summary>
    ''' The confirm handler ignores its arguments, so passing Nothing is enough.
    ''' </summary>
    Private Sub lstArchivi_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles lstArchivi.MouseDoubleClick
        btnAvanti_Click(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Cancel still stores the list in the setting and in the main form, so edits made here are not
    ''' discarded.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        salva()

        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub lstArchivi_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstArchivi.SelectedIndexChanged

        ' Buttons are disabled first and re-enabled only when an item is selected.
        tbtnDIInvia.Enabled = False
        tbtnModifica.Enabled = False
        tbtnElimina.Enabled = False
        tbtnVisualizza.Enabled = False
        lblpercorso.Text = ""
        If Not IsNothing(lstArchivi.SelectedIndices) Then
            If lstArchivi.SelectedIndices.Count > 0 Then

                tbtnDIInvia.Enabled = True
                tbtnModifica.Enabled = True
                tbtnElimina.Enabled = True
                tbtnVisualizza.Enabled = True
                Dim archi As clsArchivio = getSelected()
                If Not IsNothing(archi) Then
                    lblpercorso.Text = archi.path
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns Nothing with no selection. With duplicate paths the last matching entry is returned,
    ''' and the match ignores case because of Option Compare Text.
    ''' </summary>
    Function getSelected() As clsArchivio
        Dim litm As ListViewItem
        Dim archi As clsArchivio
        If Not IsNothing(lstArchivi.SelectedItems) Then
            If lstArchivi.SelectedItems.Count > 0 Then
                litm = lstArchivi.SelectedItems(0)
            End If
        End If
        If Not IsNothing(litm) Then
            For Each archis As clsArchivio In lst.list
                If archis.path = litm.Tag Then
                    archi = archis
                End If
            Next
        End If

        Return archi
    End Function

    Private Sub tbtnModifica_Click(sender As Object, e As EventArgs) Handles tbtnModifica.Click
        Dim frmGG As New frmGestioneArchiviGest

        frmGG._frmGestioneArchiviList = Me
        Dim archi As clsArchivio = getSelected()
        ' With no selection the dialog still opens, but with no entry loaded.
        If Not IsNothing(archi) Then
            frmGG.n = archi
            frmGG.vis()
        End If

        Select Case frmGG.ShowDialog()
            Case Windows.Forms.DialogResult.OK
                read()
        End Select
        frmGG.Dispose()
    End Sub

    Private Sub tbtnElimina_Click(sender As Object, e As EventArgs) Handles tbtnElimina.Click

        Dim archi As clsArchivio = getSelected()
        If Not IsNothing(archi) Then
            If MessageBox.Show(Me, "Eliminare l'archivio selezionato?" & vbCrLf & "Eliminando l'archivio verrà eliminato solo il riferimento in questa finestra, i dati e i file rimarranno nel percorso indicato e dovranno eventualmente essere eliminati a mano,continuare?", "Eliminazione", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = Windows.Forms.DialogResult.Yes Then
                lst.list.Remove(archi)

                ' If the removed entry was the default, the first remaining entry becomes the new
                ' default. An empty list is left with no default.
                If archi.predefino Then
                    If lst.list.Count > 0 Then
                        lst.list(0).predefino = True
                    End If
                End If

                tbtnDIInvia.Enabled = False
                tbtnModifica.Enabled = False
                tbtnElimina.Enabled = False
                tbtnVisualizza.Enabled = False
                lblpercorso.Text = ""
                read()
            End If
        End If

    End Sub


    Private Sub btnSelDirLav_Click(sender As Object, e As EventArgs) Handles btnSelDirLav.Click
        If lblpercorso.Text <> "" Then
            Me.Cursor = Cursors.WaitCursor
            Try
                ' The shell opens the path, so a folder opens in Explorer and a URL in the
                ' browser. Any failure is only shown as a message.
                Process.Start(lblpercorso.Text)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try

            Me.Cursor = Cursors.Default
        End If
    End Sub

    Private Sub tbtnDIInvia_Click(sender As Object, e As EventArgs) Handles tbtnDIInvia.Click
        Dim frmGG As New frmGestioneArchiviGest

        frmGG._frmGestioneArchiviList = Me
        Dim archi As clsArchivio = getSelected()
        If Not IsNothing(archi) Then
            frmGG.Text = "Duplica archivio " & archi.nome
            frmGG.lblpercorso.Text = "Percorso di destinazione"
            frmGG.n = archi
            ' Duplication reuses the edit dialog, set apart by the _duplica flag and a new caption
            ' and label.
            frmGG._duplica = True

        End If

        Select Case frmGG.ShowDialog()
            Case Windows.Forms.DialogResult.OK
                read()
        End Select
        frmGG.Dispose()
    End Sub

    Private Sub frmGestioneArchiviList_Closing(sender As Object, e As CancelEventArgs) Handles Me.Closing

    End Sub
End Class
