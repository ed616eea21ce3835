Partial Public Class frmMain

    ''' <summary>
    ''' Progress window of the PEC reading (clsmain.getMessages and readMessages).
    ''' </summary>
    Public finestraAggiorna As New frmAggiorna

    ''' <summary>
    ''' Called at every archive load and after a registration: the info panel under the tree is
    ''' shown only while clsmain.checkVer does not accept the licence. Returns the name of the
    ''' current archive for the window title (its path when the archive list does not hold it).
    ''' </summary>
    Public Function adwbox() As String
        SplitContainer2.Panel2Collapsed = clsmain.checkVer()

        For Each arch In lstArchivi.list
            If arch.path = My.Settings.NODBCurDirectory Then
                Return arch.nome
            End If
        Next
        Return My.Settings.NODBCurDirectory
    End Function
End Class
