''' <summary>
''' Lets the user change the stored last-read email date: loading fills the date picker from the
''' saved setting, and confirming writes it back and persists it.
''' </summary>
Public Class frmCambiaDataLeggiMail

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub btnAvanti_Click(sender As Object, e As EventArgs) Handles btnAvanti.Click
        ' The date is stored as text with CStr and read back with CDate on load, so both
        ' conversions follow the current culture's date format.
        My.Settings.emailUltimaLettura = CStr(dtUltimaLettura.Value)
        My.Settings.Save()

        Me.Close()
        DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub frmCambiaDataLeggiMail_Load(sender As Object, e As EventArgs) Handles Me.Load
        dtUltimaLettura.Value = CDate(My.Settings.emailUltimaLettura)
    End Sub
End Class
