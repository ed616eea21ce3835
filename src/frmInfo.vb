Public Class frmInfo

    Private Sub frmInfo_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Name and version come from the assembly attributes of the running program.
        lblProdotto.Text = Application.ProductName
        lblVersione.Text = "Versione " & Application.ProductVersion
        lblCopyright.Text = My.Application.Info.Copyright
    End Sub

End Class
