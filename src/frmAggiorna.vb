''' <summary>
''' The progress window of the PEC reading (frmMain.finestraAggiorna). readMessages calls it through
''' frmMain.BeginInvoke, once per folder with reset and then once per message.
''' </summary>
Public Class frmAggiorna
    Private _totale As Integer

    Public Sub reset(totale As Integer)
        _totale = totale
        prgMessaggi.Maximum = totale
        prgMessaggi.Value = 0
        lblStato.Text = "Messaggi da esaminare: " & totale
    End Sub

    ''' <summary>
    ''' messaggi is the number of new messages read so far in the folder.
    ''' </summary>
    Public Sub writelog(messaggi As Long)
        prgMessaggi.Value = messaggi
        lblStato.Text = "Lettura messaggio " & messaggi & " di " & _totale
    End Sub

    Public Sub writeline(testo As String)
        txtLog.AppendText(testo & vbCrLf)
    End Sub

    ''' <summary>
    ''' The same window serves every reading, so closing it only hides it.
    ''' </summary>
    Private Sub frmAggiorna_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
            Hide()
        End If
    End Sub
End Class
