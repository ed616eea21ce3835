''' <summary>
''' Changes an invoice file's outcome state in tbl_fatture and moves the file to match. Call carica
''' with the file path first: it reads esito for the file name and selects list item esito + 1, so
''' esito 2 shows item 3 and item 0 stands for -1. Saving writes SelectedIndex - 1 back to the
''' table, moves the file into the user folder for that state, and closes with OK. It does nothing
''' when no item is selected.
''' </summary>
Public Class frmSposta
    Private _filename As String = ""
    Private _file As String = ""
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
    Public Sub carica(filefattura As String)
        _file = filefattura
        Dim lbl As Object
        _filename = IO.Path.GetFileName(filefattura)
        lbl = clsmain.getSqlValue("select esito from tbl_fatture where file='" & _filename.Replace("'", "''") & "'", Nothing)
        If Not IsNothing(lbl) AndAlso Not IsDBNull(lbl) Then
            ddstato.SelectedIndex = lbl + 1
        End If
    End Sub

    Private Sub btnSalva_Click(sender As Object, e As EventArgs) Handles btnSalva.Click
        If ddstato.SelectedIndex < 0 Then Exit Sub
        clsmain.execsql("update tbl_fatture set esito=" & ddstato.SelectedIndex - 1 & " where file='" & _filename.Replace("'", "''") & "'", Nothing)
        ' sposta il file nella corretta cartella
        clsmain.filemove(_file, clsmain.getUserPath(clsmain.getFolderFromEsito(CType(ddstato.SelectedIndex - 1, clsmain.Stati), False)) & _filename)
        Me.Close()
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub frmSposta_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub ddstato_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ddstato.SelectedIndexChanged

    End Sub
End Class
