' Lets the user email attachments that the caller sets in _allegati. Load restores the last
' subject and message from settings. The send button checks the fields, sends the email, stores
' the subject and message back in settings and the database, then closes with OK. Option Compare
' Text makes string comparisons here case-insensitive.
Option Compare Text

Public Class frmInviaViaEmail
    Public _allegati As String = ""
    Public id_fattura As Long

    ''' <summary>
    ''' Closes the dialog and reports Cancel to the caller.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub btnAvanti_Click(sender As Object, e As EventArgs) Handles btnAvanti.Click

        ' If any field is empty, the click does nothing and shows no message.
        If txtIndirizzoEmail.Text <> "" AndAlso txtMessaggio.Text <> "" AndAlso txtOggetto.Text <> "" Then
            Dim email As String = txtIndirizzoEmail.Text
            If clsmain.IsValidEmailAddress(email) = True Then

                clsmain.sendEmail(_allegati, txtOggetto.Text, txtIndirizzoEmail.Text, Not My.Settings.nmailattiva, txtMessaggio.Text)

                MessageBox.Show("Messaggio inviato correttamente")
                My.Settings.MCggettomail = txtOggetto.Text
                ' The message is kept as two settings of at most 250 characters each; a
                ' 600-character message keeps characters 1–250 and 251–500, and the rest is lost.
                If txtMessaggio.Text.Length > 250 Then
                    My.Settings.MCtestomail1 = Microsoft.VisualBasic.Left(txtMessaggio.Text, 250)
                    My.Settings.MCtestomail2 = Microsoft.VisualBasic.Left(Mid(txtMessaggio.Text, 251), 250)
                Else
                    My.Settings.MCtestomail1 = Microsoft.VisualBasic.Left(txtMessaggio.Text, 250)
                    ' Here the text fits in 250 characters, so removing part one leaves part two
                    ' empty.
                    My.Settings.MCtestomail2 = Microsoft.VisualBasic.Left(txtMessaggio.Text.Replace(My.Settings.MCtestomail1, ""), 250)

                End If
                My.Settings.Save()
                'salvo le impostazioni dell'utente per le email nel database
                clsmain.MySettingsToDB()
                Me.Close()
                Me.DialogResult = Windows.Forms.DialogResult.OK
            Else
                MessageBox.Show("indirizzo email non valido")
            End If


        End If

    End Sub

    Private Sub frmInviaViaEmail_Load(sender As Object, e As EventArgs) Handles Me.Load
        'carica testo messaggio default
        If Not IsNothing(My.Settings.MCtestomail1) Then txtMessaggio.Text = My.Settings.MCtestomail1
        ' Rejoins the two stored halves of the message.
        If Not IsNothing(My.Settings.MCtestomail2) Then txtMessaggio.Text &= My.Settings.MCtestomail2
        'carica oggetto default
        If Not IsNothing(My.Settings.MCggettomail) Then txtOggetto.Text = My.Settings.MCggettomail
        clsmain.loadplugins(Me)
    End Sub
End Class
