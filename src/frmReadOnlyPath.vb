''' <summary>
''' Dialog whose three link labels each open a web page through Process.Start, which hands the
''' address to the default browser, and whose two buttons close it with different results so the
''' caller can tell them apart from the value ShowDialog returns.
''' </summary>
Public Class frmReadOnlyPath
    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Process.Start("https://www.fatturazione-app.example/news/errore-archivio-sola-lettura.html")
    End Sub

    Private Sub LinkLabel2_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        Process.Start("https://www.fatturazione-app.example/news/errore-archivio-sola-lettura.html#antivirus")
    End Sub

    Private Sub LinkLabel3_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel3.LinkClicked
        Process.Start("https://support.microsoft.com/it-it/office/impostare-o-modificare-le-autorizzazioni-per-una-cartella-pubblica-b2e0440c-7873-48ec-9ff2-b1a20b723005")
    End Sub

    Private Sub btnAvanti_Click(sender As Object, e As EventArgs) Handles btnAvanti.Click
        ' btnAvanti ends the dialog with Abort, while Button1 ends it with OK.
        Me.DialogResult = Windows.Forms.DialogResult.Abort
        Me.Close()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

End Class
