Option Compare Text

''' <summary>
''' Create mode when n is Nothing, edit mode when n is set, duplicate mode when n is set and
''' _duplica is True. _frmGestioneArchiviList must be set before OK is pressed.
''' </summary>
Public Class frmGestioneArchiviGest
    Public _frmGestioneArchiviList As frmGestioneArchiviList

    Public n As clsArchivio

    Public _duplica As Boolean = False

    Private Sub btnSelDirLav_Click(sender As Object, e As EventArgs) Handles btnSelDirLav.Click
        If fldbrs.ShowDialog() = DialogResult.OK Then
            ' A trailing backslash is always added so the folder matches stored paths in the
            ' uniqueness check; without it, "C:\A" and "C:\A\" would count as different folders.
            If fldbrs.SelectedPath.EndsWith("\") Then
                txtpercorso.Text = fldbrs.SelectedPath
            Else
                txtpercorso.Text = fldbrs.SelectedPath & "\"
            End If

        End If
    End Sub
    ''' <summary>
    ''' n must be set before this is called, because its fields are read directly.
    ''' </summary>
    Function vis()
        txtpercorso.Text = n.path
        txtnomearchivio.Text = n.nome
        chkPredefinito.Checked = n.predefino
    End Function

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub btnAvanti_Click(sender As Object, e As EventArgs) Handles btnAvanti.Click
        Me.Cursor = Cursors.WaitCursor
        'controllo l'esistenza dell'archivio nella lista dei percorsi
        If Not txtnomearchivio.Text = "" Then
            If Not txtpercorso.Text = "" Then
                ' Uniqueness is checked against the saved settings list, not against the in-memory
                ' list of _frmGestioneArchiviList.
                Dim lstArchivi = Newtonsoft.Json.JsonConvert.DeserializeObject(Of clsArchivioList)(My.Settings.NODBArchivi)
                'controllo unicità del nome archivio
                Dim i As Int16 = 0
                For Each itm In lstArchivi.list
                    If itm.nome.ToLower = txtnomearchivio.Text.ToLower Then i = i + 1
                Next
                If Not IsNothing(n) AndAlso Not _duplica Then
                    'in caso di modifica segnalo se il nome è usato da un altro record; il record stesso può comparire una volta
                    If i > If(n.nome.ToLower = txtnomearchivio.Text.ToLower, 1, 0) Then
                        MessageBox.Show(Me, "Il nome dell'archivio scelto è già usato per un'altro archivio", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        txtnomearchivio.Focus()
                        Me.Cursor = Cursors.Default
                        Exit Sub
                    End If
                Else
                    'in caso di cerazione sia uno che due record segnalo l'esistenza del nome archivio
                    If i > 0 Then
                        MessageBox.Show(Me, "Il nome dell'archivio scelto è già usato per un'altro archivio", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        txtnomearchivio.Focus()
                        Me.Cursor = Cursors.Default
                        Exit Sub
                    End If
                End If
                'controllo unicità del percorso archivio
                i = 0
                For Each itm In lstArchivi.list
                    If itm.path.ToLower = txtpercorso.Text.ToLower Then i = i + 1
                Next
                If Not IsNothing(n) AndAlso Not _duplica Then
                    'in caso di modifica segnalo se il percorso è usato da un altro record; il record stesso può comparire una volta
                    If i > If(n.path.ToLower = txtpercorso.Text.ToLower, 1, 0) Then
                        MessageBox.Show(Me, "Il percorso scelto è già usato per un'altro archivio", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        txtpercorso.Focus()
                        Me.Cursor = Cursors.Default
                        Exit Sub
                    End If
                Else
                    'in caso di cerazione sia uno che due record segnalo l'esistenza del percorso archivio
                    If i > 0 Then
                        MessageBox.Show(Me, "Il percorso scelto è già usato per un'altro archivio", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        txtpercorso.Focus()
                        Me.Cursor = Cursors.Default
                        Exit Sub
                    End If
                End If

                'qui ci arrivo se ho ok su tutto e salvo
                If chkPredefinito.Checked AndAlso Not (_duplica AndAlso Not IsNothing(n)) Then
                    ' This runs before any predefino flag is assigned below, so the record saved
                    ' here keeps its own flag.
                    _frmGestioneArchiviList.resetPredefinito()
                End If

                If IsNothing(n) Then
                    n = New clsArchivio
                    n.nome = txtnomearchivio.Text
                    n.path = txtpercorso.Text
                    n.predefino = chkPredefinito.Checked
                    ' The record is only added to the list form's collection; it is not saved
                    ' here.
                    _frmGestioneArchiviList.lst.list.Add(n)
                Else
                    If _duplica = False Then
                        'se sto modificando modifico e basta
                        n.nome = txtnomearchivio.Text
                        n.path = txtpercorso.Text
                        n.predefino = chkPredefinito.Checked
                    Else
                        'in caso di duplica copio tutto e creo nuovo record a partire dalla cartella indicata in archivio
                        Try
                            Microsoft.VisualBasic.FileIO.FileSystem.CopyDirectory(n.path, txtpercorso.Text, FileIO.UIOption.AllDialogs)
                        Catch ex As Exception
                            MessageBox.Show(Me, ex.Message, "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            Me.Cursor = Cursors.Default
                            Exit Sub
                        End Try
                        If chkPredefinito.Checked Then
                            _frmGestioneArchiviList.resetPredefinito()
                        End If
                        ' This line is reached only if CopyDirectory completes. With AllDialogs,
                        ' cancelling the copy throws, so no record is added.
                        Dim _a As New clsArchivio
                        _a.nome = txtnomearchivio.Text
                        _a.path = txtpercorso.Text
                        _a.predefino = chkPredefinito.Checked
                        _frmGestioneArchiviList.lst.list.Add(_a)
                    End If
                End If
                Me.DialogResult = Windows.Forms.DialogResult.OK
                Me.Close()
            End If
        End If
        ' This is also reached when the name or path is empty; the dialog stays open with no
        ' message.
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub frmGestioneArchiviGest_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    End Sub
End Class
