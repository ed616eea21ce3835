' Registration dialog that saves an entered code to My.Settings.licenseCode and then checks it
' with clsmain.checkVer; checkVer takes no argument, so the code is always saved before each call.
Option Compare Text
Public Class frmRegistrati
    Private Sub frmRegistrati_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' On load, a saved code is shown, and if it already passes checkVer, btnAvanti is disabled
        ' so it cannot be submitted again.
        If My.Settings.licenseCode <> "" Then
            txtCodiceRegistrazione.Text = My.Settings.licenseCode
            If clsmain.checkVer() Then
                btnAvanti.Enabled = False
            End If
        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub btnAvanti_Click(sender As Object, e As EventArgs) Handles btnAvanti.Click
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        ' An empty box only resets the cursor, and a code that checkVer rejects stays saved in
        ' settings.
        If txtCodiceRegistrazione.Text <> "" Then
            My.Settings.licenseCode = txtCodiceRegistrazione.Text
            My.Settings.Save()

            If Not clsmain.checkVer() Then
                MessageBox.Show(Me, "Il codice inserito è errato", "Attenzione", MessageBoxButtons.OK)
            Else
                MessageBox.Show(Me, "Grazie per per il supporto!", "Registrazione avvenuta con successo", MessageBoxButtons.OK)
                ' Only a passing code closes the dialog with OK.
                Me.DialogResult = Windows.Forms.DialogResult.OK

                Me.Close()
            End If

        End If
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub
End Class
