''' <summary>
''' File > Configurazione. The values typed into its tabs are saved into the settings and the
''' archive, come back into the fields, stay with their own archive, and the PEC connection test
''' talks to the local mail servers.
''' </summary>
<Collection("archivio")>
Public Class ConfigurazioneTest

    ''' <summary>Opens File > Configurazione, runs the steps, then Fine on the last tab.</summary>
    Private Shared Sub Configura(a As Archivio, d As Dialoghi, passi As Action(Of DallaNix.frmConfigurazione))
        ' The handler is registered before the menu opens the form, and Dialoghi drops it after
        ' one use, so every Configura call registers its own.
        d.Gestisci(Of DallaNix.frmConfigurazione)(Sub(f) TabelleTest.Dopo(d, f,
            Sub()
                passi(f)
                ' Avanti is clicked until it hides, so Fine is pressed from the last tab whatever
                ' tab the steps left open.
                While f.btnAvanti.Visible
                    f.btnAvanti.PerformClick()
                End While
                f.btnFine.PerformClick()
            End Sub))
        a.Main.ConfigurazioneToolStripMenuItem.PerformClick()
    End Sub

    <Fact>
    Public Sub DatiAziendaPecEMailSalvatiERiletti()
        Using a As New Archivio(), d As New Dialoghi()
            ' With no stored address, the panel shows on the PEC tab until an address is typed.
            DallaNix.My.Settings.emailaddress = ""
            Configura(a, d, Sub(f)
                                f.txtdenominazione.Text = "Ditta Alfa Srl"
                                f.idCodiceDatiAnagrafici.Text = "01234567890"
                                f.ddregimefiscale.SelectedValue = "RF02"
                                f.btnAvanti.PerformClick()
                                ' The PEC tab: its server fields appear once the address is typed.
                                Assert.True(f.pnlParametriEmail.Visible)
                                f.txtEmailPec.Text = "pec@test.local"
                                Assert.False(f.pnlParametriEmail.Visible)
                                f.txtPECServerIN.Text = "imap.test.local"
                                f.txtPECEmail.Text = "pec@test.local"
                                f.txtPECpassword.Text = "segreta"
                                f.ddemailSSO.SelectedValue = "0"
                                f.btnAvanti.PerformClick()
                                ' The ordinary-mail tab: its group is read and stored only when in use.
                                f.chkNMail.Checked = True
                                Assert.True(f.grpNmail.Enabled)
                                ' TextBox8 holds the ordinary-mail server, saved as nmailSMTP, and
                                ' TextBox5 holds its password, which comes back into the field on
                                ' the second opening.
                                f.TextBox8.Text = "smtp.test.local"
                                f.TextBox5.Text = "pw-mail"
                            End Sub)
            ' Reload rereads the saved settings, so the checks see what was persisted rather than
            ' values held only in memory.
            DallaNix.My.Settings.Reload()

            With DallaNix.My.Settings
                Assert.Equal("Ditta Alfa Srl|01234567890|RF02", .CPDenominazione & "|" & .CPPIVA & "|" & .CPregimefiscale)
                Assert.Equal("imap.test.local|pec@test.local|0|smtp.test.local|True", .emailserver & "|" & .emailuser & "|" & .emailSSO & "|" & .nmailSMTP & "|" & .nmailattiva)
                ' Passwords are kept encoded.
                Assert.NotEqual("segreta", .emailpassword)
                Assert.Equal("segreta", DallaNix.clsmain.decode(.emailpassword))
            End With
            ' The company name also reaches the archive's tbl_settings.
            Assert.Equal("Ditta Alfa Srl", a.Valore("select value from tbl_settings where key='CPDenominazione'"))

            Dim letti As String = ""
            ' This step only reads the fields, and the loop still clicks through to Fine.
            Configura(a, d, Sub(f) letti = f.txtdenominazione.Text & "|" & f.ddregimefiscale.SelectedValue & "|" & f.txtPECpassword.Text & "|" & f.chkNMail.Checked & "|" & f.TextBox8.Text & "|" & f.TextBox5.Text)
            ' The PEC password field shows the decoded value, not the encoded one that is stored.
            Assert.Equal("Ditta Alfa Srl|RF02|segreta|True|smtp.test.local|pw-mail", letti)
            Assert.Empty(d.Messaggi)
        End Using
    End Sub

    <Fact>
    Public Sub OgniArchivioTieneIPropriDatiAziendali()
        ' The second archive is a unique, empty temporary folder ending with the separator, the
        ' form in which paths are compared with the list items' Tag.
        Dim secondo = Path.Combine(Path.GetTempPath(), "dallanix-test-" & Guid.NewGuid().ToString("N")) & Path.DirectorySeparatorChar
        Directory.CreateDirectory(secondo)
        Try
            Using a As New Archivio(), d As New Dialoghi()
                Configura(a, d, Sub(f) f.txtdenominazione.Text = "Ditta Uno")
                ' A second archive, opened from File > Apri Archivio.
                Dim archivi As New DallaNix.clsArchivioList
                archivi.list.Add(New DallaNix.clsArchivio With {.nome = "uno", .path = a.Cartella, .predefino = True})
                archivi.list.Add(New DallaNix.clsArchivio With {.nome = "due", .path = secondo})
                ' The archive list is stored as JSON in NODBArchivi, and the archive window reads
                ' it into lstArchivi.
                DallaNix.My.Settings.NODBArchivi = Newtonsoft.Json.JsonConvert.SerializeObject(archivi)
                d.Gestisci(Of DallaNix.frmGestioneArchiviList)(Sub(f) TabelleTest.Dopo(d, f,
                    Sub()
                        f.lstArchivi.Items.Cast(Of ListViewItem).First(Function(i) i.Tag = secondo).Selected = True
                        f.btnAvanti.PerformClick()
                    End Sub))
                a.Main.ApriArchivioToolStripMenuItem.PerformClick()
                ' Opening an empty folder creates its database there.
                Assert.True(File.Exists(secondo & "database" & Path.DirectorySeparatorChar & "dallanix.sqlite"))
                Configura(a, d, Sub(f) f.txtdenominazione.Text = "Ditta Due")

                ' Back and forth with the archive list of the toolbar.
                Dim denominazioni As New List(Of String)
                For Each cartella In {a.Cartella, secondo}
                    ' Selecting the ddArchivi item whose Tag is the folder switches the open
                    ' archive.
                    a.Main.ddArchivi.SelectedItem = a.Main.ddArchivi.Items.Cast(Of ListViewItem).First(Function(i) i.Tag = cartella)
                    Configura(a, d, Sub(f) denominazioni.Add(f.txtdenominazione.Text))
                Next
                Assert.Equal({"Ditta Uno", "Ditta Due"}, denominazioni)
                Assert.Empty(d.Messaggi)
            End Using
        Finally
            ' Pooled SQLite connections are released, so none keeps a database file of the folder
            ' open while the folder is deleted.
            Data.SQLite.SQLiteConnection.ClearAllPools()
            Directory.Delete(secondo, True)
        End Try
    End Sub

    ''' <summary>The folder of the repository (the one holding .ci), above the test's folder.</summary>
    Private Shared Function Radice() As String
        Dim cartella = New DirectoryInfo(AppDomain.CurrentDomain.BaseDirectory)
        ' At the root Parent is Nothing, so if no folder holds .ci the loop ends in an exception.
        Do Until Directory.Exists(Path.Combine(cartella.FullName, ".ci"))
            cartella = cartella.Parent
        Loop
        Return cartella.FullName
    End Function

    Private Shared Sub Posta(script As String, rundir As String)
        ' The script path and the run folder are quoted for bash, and WaitForExit holds the test
        ' until the script ends.
        Using p = Process.Start("bash", """" & Path.Combine(Radice(), "stubs", "mail", script) & """ """ & rundir & """")
            p.WaitForExit()
        End Using
    End Sub

    ''' <summary>
    ''' Runs the PEC connection test twice against the local stub servers: first with the stored
    ''' password, then with a wrong one typed into the field.
    ''' </summary>
    <Fact>
    Public Sub TestConnessionePecRiuscitaEPasswordErrata()
        Dim rundir = Path.Combine(Path.GetTempPath(), "dallanix-mail-" & Guid.NewGuid().ToString("N"))
        ' Stopping the servers and deleting the run folder sit in Finally, so they happen even
        ' when an assertion fails.
        Posta("start.sh", rundir)
        Try
            Using a As New Archivio(), d As New Dialoghi()
                With DallaNix.My.Settings
                    .emailaddress = "pec@test.local"
                    .emailserver = "127.0.0.1"
                    .emailport = "10143"
                    .emailSSO = "0"
                    .emailsmtpserver = "127.0.0.1"
                    .emailsmtpport = "10587"
                    .emailsmtpSSO = "0"
                    .emailuser = "pec@test.local"
                    ' The password is stored encoded, as the form saves it, so the form shows it
                    ' decoded in its field.
                    .emailpassword = DallaNix.clsmain.encode("secret")
                End With
                Configura(a, d, Sub(f)
                                    ' Index 1 is the PEC tab, the second one.
                                    f.tabs.SelectedIndex = 1
                                    f.btnTestConn.PerformClick()
                                    ' The second test uses the password typed in the field, not
                                    ' the saved one, as the failure shows.
                                    f.txtPECpassword.Text = "sbagliata"
                                    f.btnTestConn.PerformClick()
                                End Sub)
                ' Each test shows exactly one message: success, then the mail server's
                ' authentication error.
                Assert.Equal(2, d.Messaggi.Count)
                Assert.Equal("Connessione riuscita", d.Messaggi(0))
                Assert.Contains("Authentication failed", d.Messaggi(1))
            End Using
        Finally
            Posta("stop.sh", rundir)
            Directory.Delete(rundir, True)
        End Try
    End Sub

End Class
