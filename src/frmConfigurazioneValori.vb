Imports System.Security.Cryptography.X509Certificates

Partial Public Class frmConfigurazione

    ''' <summary>
    ''' Shows in one control the My.Settings entry its Tag names. Controls without a Tag are left
    ''' alone, and containers are not entered: leggiConfig reads grpNmail itself.
    ''' </summary>
    Private Sub getValues(ctrl As Control)
        Dim nome As String = If(ctrl.Tag, "").ToString
        If nome = "" Then Exit Sub
        Dim valore = My.Settings(nome)
        If TypeOf ctrl Is TextBox Then
            ' The passwords are kept encoded in the settings.
            If nome = "emailpassword" OrElse nome = "nmailpassword" Then valore = clsmain.decode(valore)
            ctrl.Text = valore
        ElseIf TypeOf ctrl Is ComboBox Then
            ' A combo box takes no Nothing as value; "" selects the empty entry, if the list has one.
            CType(ctrl, ComboBox).SelectedValue = If(valore, "")
        ElseIf TypeOf ctrl Is CheckBox Then
            CType(ctrl, CheckBox).Checked = valore
        ElseIf TypeOf ctrl Is RadioButton Then
            CType(ctrl, RadioButton).Checked = valore
        ElseIf TypeOf ctrl Is NumericUpDown Then
            CType(ctrl, NumericUpDown).Value = valore
        ElseIf TypeOf ctrl Is PictureBox Then
            CType(ctrl, PictureBox).ImageLocation = valore
        End If
    End Sub

    ''' <summary>
    ''' The twin of getValues: puts the control's value back into the entry its Tag names,
    ''' converted to the type of that entry. Nothing is saved here.
    ''' </summary>
    Private Sub setValues(ctrl As Control)
        Dim nome As String = If(ctrl.Tag, "").ToString
        If nome = "" Then Exit Sub
        Dim valore As Object
        If TypeOf ctrl Is TextBox Then
            valore = ctrl.Text
            If nome = "emailpassword" OrElse nome = "nmailpassword" Then valore = clsmain.encode(valore)
        ElseIf TypeOf ctrl Is ComboBox Then
            valore = If(CType(ctrl, ComboBox).SelectedValue, "")
        ElseIf TypeOf ctrl Is CheckBox Then
            valore = CType(ctrl, CheckBox).Checked
        ElseIf TypeOf ctrl Is RadioButton Then
            valore = CType(ctrl, RadioButton).Checked
        ElseIf TypeOf ctrl Is NumericUpDown Then
            valore = CType(ctrl, NumericUpDown).Value
        ElseIf TypeOf ctrl Is PictureBox Then
            valore = CType(ctrl, PictureBox).ImageLocation
        Else
            Exit Sub
        End If
        My.Settings(nome) = CTypeDynamic(valore, My.Settings.Properties(nome).PropertyType)
    End Sub

    ''' <summary>
    ''' The twin of leggiConfig: stores every tab, and the ordinary-mail group only when it is in
    ''' use (as it is read), then saves the settings and copies them into the archive.
    ''' </summary>
    Sub salvaConfig()
        For Each pagina As TabPage In Me.tabs.TabPages
            For Each cntrl As Control In pagina.Controls
                setValues(cntrl)
            Next
        Next
        If Me.chkNMail.Checked Then
            For Each cntrl As Control In Me.grpNmail.Controls
                setValues(cntrl)
            Next
        End If
        My.Settings.Save()
        clsmain.MySettingsToDB()
    End Sub

    ''' <summary>
    ''' Whatever way the form is closed, the values are stored unless a caller set nostore.
    ''' </summary>
    Private Sub frmConfigurazione_Closing(sender As Object, e As CancelEventArgs) Handles Me.Closing
        If Not nostore Then salvaConfig()
    End Sub

    Private Sub btnFine_Click(sender As Object, e As EventArgs) Handles btnFine.Click
        ' Closing stores the values.
        Me.Close()
    End Sub

    Private Sub btnAvanti_Click(sender As Object, e As EventArgs) Handles btnAvanti.Click
        tabs.SelectedIndex += 1
    End Sub

    Private Sub btnIndietro_Click(sender As Object, e As EventArgs) Handles btnIndietro.Click
        tabs.SelectedIndex -= 1
    End Sub

    ''' <summary>
    ''' Indietro is off on the first tab; on the last one Fine takes the place of Avanti. Shown
    ''' covers a caller that opens the form on another tab.
    ''' </summary>
    Private Sub tabs_SelectedIndexChanged(sender As Object, e As EventArgs) Handles tabs.SelectedIndexChanged, Me.Shown
        btnIndietro.Enabled = tabs.SelectedIndex > 0
        btnAvanti.Visible = tabs.SelectedIndex < tabs.TabCount - 1
        btnFine.Visible = Not btnAvanti.Visible
    End Sub

    Private Sub btnTestConn_Click(sender As Object, e As EventArgs) Handles btnTestConn.Click
        ' The tests read My.Settings, so the PEC tab is stored first (not saved).
        For Each cntrl As Control In TabPage1.Controls
            setValues(cntrl)
        Next
        Dim ex As Exception = Nothing
        Me.Cursor = Cursors.WaitCursor
        clsmain.testEmailConn(ex)
        If IsNothing(ex) Then clsmain.testEmailConnUscita(ex)
        Me.Cursor = Cursors.Default
        esitoTest(ex)
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        For Each cntrl As Control In grpNmail.Controls
            setValues(cntrl)
        Next
        Dim ex As Exception = Nothing
        Me.Cursor = Cursors.WaitCursor
        clsmain.testEmailConnUscita(ex, False)
        Me.Cursor = Cursors.Default
        esitoTest(ex)
    End Sub

    Private Sub esitoTest(ex As Exception)
        If IsNothing(ex) Then
            MessageBox.Show(Me, "Connessione riuscita", "Test connessione", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            MessageBox.Show(Me, ex.Message, "Errore di connessione", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    Private Sub chkNMail_CheckedChanged(sender As Object, e As EventArgs) Handles chkNMail.CheckedChanged
        grpNmail.Enabled = chkNMail.Checked
    End Sub

    Private Sub chkFirma_CheckedChanged(sender As Object, e As EventArgs) Handles chkFirma.CheckedChanged
        GroupBox1.Enabled = chkFirma.Checked
        If chkFirma.Checked Then brtnCertRefresh_Click(brtnCertRefresh, Nothing)
    End Sub

    ''' <summary>
    ''' Lists the signing certificates; the one whose serial is the saved certfirma is selected.
    ''' </summary>
    Private Sub brtnCertRefresh_Click(sender As Object, e As EventArgs) Handles brtnCertRefresh.Click
        lstcert = clsmain.listacertificatifirma()
        lstviewcert.Items.Clear()
        For Each cert As X509Certificate2 In lstcert
            Dim itm As ListViewItem = lstviewcert.Items.Add(cert.GetNameInfo(X509NameType.SimpleName, False), 1)
            itm.SubItems.Add(cert.GetNameInfo(X509NameType.SimpleName, True))
            itm.SubItems.Add(cert.SerialNumber)
            If cert.SerialNumber = txtcertsn.Text Then itm.Selected = True
        Next
    End Sub

    Private Sub lstviewcert_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstviewcert.SelectedIndexChanged
        If lstviewcert.SelectedIndices.Count = 0 Then Exit Sub
        Dim cert As X509Certificate2 = lstcert(lstviewcert.SelectedIndices(0))
        txtcertsn.Text = cert.SerialNumber
        ' Set at once, as firmaFile (Test Firma) looks the certificate up by this setting.
        My.Settings.certfirma = cert.SerialNumber
        lblcertinfo.Text = "Rilasciato a: " & cert.Subject & vbCrLf & "Rilasciato da: " & cert.Issuer & vbCrLf &
            "Valido dal " & cert.NotBefore & " al " & cert.NotAfter
    End Sub

    Private Sub btntestFirma_Click(sender As Object, e As EventArgs) Handles btntestFirma.Click
        If OpenFileDialog1.ShowDialog(Me) = DialogResult.OK Then
            ' firmaFile writes the signed copy beside the file and reports its own errors.
            If clsmain.firmaFile({OpenFileDialog1.FileName}) Then
                MessageBox.Show(Me, "File firmato: " & OpenFileDialog1.FileName & ".p7m", "Test Firma", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End If
    End Sub

    Private Sub piclogo_Click(sender As Object, e As EventArgs) Handles piclogo.Click
        OpenFileDialog2.Filter = "Immagini (*.png;*.jpg;*.bmp;*.gif)|*.png;*.jpg;*.bmp;*.gif"
        If OpenFileDialog2.ShowDialog(Me) = DialogResult.OK Then piclogo.ImageLocation = OpenFileDialog2.FileName
    End Sub

    ''' <summary>
    ''' Once any REA field is filled, Numero REA, Ufficio and Stato Liquidazione are required and
    ''' their labels take the colour of the form's other required labels.
    ''' </summary>
    Private Sub rea_Changed(sender As Object, e As EventArgs) Handles CapitaleSociale.TextChanged, NumeroREA.TextChanged, SocioUnico.SelectedIndexChanged, Ufficio.SelectedIndexChanged
        Dim compilato As Boolean = NumeroREA.Text <> "" OrElse CapitaleSociale.Text <> "" OrElse Ufficio.SelectedValue <> "" OrElse SocioUnico.SelectedValue <> ""
        Dim colore As Color = If(compilato, Label36.ForeColor, SystemColors.ControlText)
        Label54.ForeColor = colore
        Label55.ForeColor = colore
        lblStatoLiquidazione.ForeColor = colore
    End Sub

    ''' <summary>
    ''' Clearing the VAT number empties its country (remembered in oldidpaese); typing it again
    ''' brings that country back.
    ''' </summary>
    Private Sub idCodiceDatiAnagrafici_KeyUp(sender As Object, e As KeyEventArgs) Handles idCodiceDatiAnagrafici.KeyUp
        If idCodiceDatiAnagrafici.Text = "" Then
            If idPaeseDatiAnagrafici.SelectedIndex > 0 Then
                oldidpaese = idPaeseDatiAnagrafici.SelectedIndex
                idPaeseDatiAnagrafici.SelectedIndex = 0
            End If
        ElseIf idPaeseDatiAnagrafici.SelectedIndex = 0 AndAlso oldidpaese > 0 Then
            idPaeseDatiAnagrafici.SelectedIndex = oldidpaese
        End If
    End Sub

    ' Denominazione and Nome/Cognome exclude each other.
    Private Sub txtdenominazione_KeyUp(sender As Object, e As KeyEventArgs) Handles txtdenominazione.KeyUp
        If txtdenominazione.Text <> "" Then
            txtnome.Text = ""
            txtcognome.Text = ""
        End If
    End Sub

    Private Sub txtnome_KeyUp(sender As Object, e As KeyEventArgs) Handles txtnome.KeyUp, txtcognome.KeyUp
        If CType(sender, TextBox).Text <> "" Then txtdenominazione.Text = ""
    End Sub

    ''' <summary>
    ''' While the user name is empty or still equal to the PEC address, typing the address fills it
    ''' too. Values loaded by getValues do not pass through KeyPress, so they are left as saved.
    ''' </summary>
    Private Sub txtEmailPec_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtEmailPec.KeyPress
        _autocompilanomeutente = txtPECEmail.Text = "" OrElse txtPECEmail.Text = txtEmailPec.Text
    End Sub

    ''' <summary>
    ''' The panel that Load shows while no PEC address is saved covers the server fields: once an
    ''' address is typed they are shown.
    ''' </summary>
    Private Sub txtEmailPec_TextChanged(sender As Object, e As EventArgs) Handles txtEmailPec.TextChanged
        If _autocompilanomeutente Then txtPECEmail.Text = txtEmailPec.Text
        If txtEmailPec.Text <> "" Then pnlParametriEmail.Visible = False
    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Process.Start("https://www.agenziaentrate.gov.it/portale/web/guest/schede/comunicazioni/fatture-e-corrispettivi")
    End Sub
End Class
