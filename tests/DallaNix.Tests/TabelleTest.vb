Imports System.Reflection

''' <summary>
''' The Tabelle menu (payment methods, customers and suppliers with their
''' expense category, goods and services, bank accounts), the category of invoice lines from the
''' control panel, and the ? menu (supporter registration, info).
''' </summary>
<Collection("archivio")>
Public Class TabelleTest

    ''' <summary>
    ''' Runs the steps on a modal form once Dialoghi's handler has returned and the form has been
    ''' painted: under Mono a timer does not tick again inside its own Tick, so message boxes opened
    ''' there could not be answered. An exception closes the form, so the test fails instead of
    ''' waiting.
    ''' </summary>
    Friend Shared Sub Dopo(d As Dialoghi, f As Form, passi As Action)
        ' BeginInvoke queues the steps on the form's message loop, so they run only after the
        ' Gestisci callback has returned and the modal loop is pumping; steps that open their own
        ' message boxes can then be answered.
        f.BeginInvoke(Sub()
                          ' Processes pending messages, including paint, so the controls are drawn
                          ' before the steps touch them.
                          Application.DoEvents()
                          Try
                              passi()
                          Catch ex As Exception
                              ' The stack trace is added to Messaggi, so the test's assertion on
                              ' the messages fails and shows where the steps broke.
                              d.Messaggi.Add(ex.ToString())
                              ' Closing the form ends its modal loop and gives control back to the
                              ' test.
                              f.Close()
                          End Try
                      End Sub)
    End Sub

    ''' <summary>Raises a grid's protected cell event, as a click or double-click on that cell does.</summary>
    Friend Shared Sub Evento(grid As DataGridView, nome As String, colonna As Integer, riga As Integer)
        ' The lookup passes the exact parameter type to choose the overload that takes
        ' DataGridViewCellEventArgs; a misspelt name makes GetMethod return Nothing, and Invoke
        ' then throws a NullReferenceException.
        grid.GetType().GetMethod(nome, BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, {GetType(DataGridViewCellEventArgs)}, Nothing).Invoke(grid, {New DataGridViewCellEventArgs(colonna, riga)})
    End Sub

    ''' <summary>
    ''' A staggered payment method is saved only when its percentages add up to 100, and a click on
    ''' its cell makes it the single default.
    ''' </summary>
    <Fact>
    Public Sub MetodoDiPagamentoAScaglioniFinoAl100EPredefinito()
        Using a As New Archivio(), d As New Dialoghi(DialogResult.Yes)
            d.Gestisci(Of DallaNix.frmTipiPagamento)(Sub(f) Dopo(d, f,
                Sub()
                    f.btnNuovo.PerformClick()
                    f.txtNome.Text = "Bonifico 30/60"
                    f.ddcondpag.SelectedValue = "MP05"
                    f.optScaglionata.Checked = True
                    ' The grid of instalments (days;percent;end of month), as loaddata fills it.
                    f.setgrd("30;50;True~60;40;True")
                    ' The first save is refused because 50 + 40 = 90, which gives the first "deve
                    ' essere 100" message.
                    f.btnSalva.PerformClick()
                    ' The second save is refused too, because 60 + 60 = 120, which gives the
                    ' second message.
                    f.setgrd("30;60;True~60;60;True")
                    f.btnSalva.PerformClick()
                    ' 50 + 50 = 100, so this grid is the one that gets stored.
                    f.setgrd("30;50;True~60;50;True")
                    f.btnSalva.PerformClick()
                    ' The new method becomes the default by a click on its Predefinito cell.
                    Dim riga = f.grdmetodi.Rows.Cast(Of DataGridViewRow).First(Function(r) r.Cells(1).Value = "Bonifico 30/60").Index
                    ' Cell 1 holds the name, so the row is found by name rather than by position.
                    f.grdmetodi.Rows(riga).Selected = True
                    ' Column 2 is the Predefinito cell.
                    Evento(f.grdmetodi, "OnCellContentClick", 2, riga)
                    f.Close()
                End Sub))
            ' The menu opens the form modally; the handler runs inside it, and the asserts below
            ' run only after the form has closed.
            a.Main.TipiPagamentoToolStripMenuItem.PerformClick()

            Assert.Equal({"Il totale della colonna 2 deve essere 100", "Il totale della colonna 2 deve essere 100"}, d.Messaggi)
            ' The stored schedule is the third grid, so the two refused saves wrote nothing.
            Assert.Equal("MP05|30;50;True~60;50;True|1", a.Valore("select fa_modalita_pagamento||'|'||scadenza||'|'||predefinito from tbl_metodi_pagamento where nome_pagamento='Bonifico 30/60'"))
            ' Exactly one default remains after the click.
            Assert.Equal(1L, CLng(a.Valore("select count(*) from tbl_metodi_pagamento where predefinito=1")))
        End Using
    End Sub

    ''' <summary>
    ''' A supplier is saved with a category created from its "+" button, and a second category with
    ''' the same name is refused.
    ''' </summary>
    <Fact>
    Public Sub FornitoreConNuovaCategoriaDiSpesa()
        Using a As New Archivio(), d As New Dialoghi()
            d.Gestisci(Of DallaNix.frmClientiList)(Sub(l) Dopo(d, l,
                Sub()
                    d.Gestisci(Of DallaNix.frmClientigest)(Sub(g) Dopo(d, g,
                        Sub()
                            g.txtDenominazione.Text = "Studio Bianchi"
                            g.txtPartitaIva.Text = "01234567890"
                            g.chkFornitore.Checked = True
                            ' "+" of the category control; the same name a second time is refused.
                            For i = 1 To 2
                                d.Gestisci(Of DallaNix.frmGestCategoria)(Sub(c) Dopo(d, c,
                                    Sub()
                                        c.txtcategoria.Text = "Consulenze"
                                        c.btnSalva.PerformClick()
                                    End Sub))
                                ' This click opens frmGestCategoria, which the handler above fills
                                ' and saves.
                                g.DdCategorie1.btnAdd.PerformClick()
                            Next
                            g.btnSalva.PerformClick()
                        End Sub))
                    ' This runs once the editor has closed; the list's first row must then show
                    ' the new supplier.
                    l.ToolStripSplitButton2.PerformClick()
                    Assert.Equal("Studio Bianchi", l.gdv.Rows(0).Cells(1).Value)
                    l.Close()
                End Sub))
            a.Main.ClientiToolStripMenuItem.PerformClick()

            Assert.Equal({"Categoria già presente"}, d.Messaggi)
            ' Only one category row exists despite the two attempts.
            Assert.Equal(1L, CLng(a.Valore("select count(*) from tbl_categorie_spesa")))
            ' The join checks that id_cat_spesa points at the category that was created.
            Assert.Equal("01234567890|1|Consulenze", a.Valore("select PartitaIva||'|'||fornitore||'|'||Categoria from fa_cliente join tbl_categorie_spesa c on c.id=id_cat_spesa where Denominazione='Studio Bianchi'"))
        End Using
    End Sub

    ''' <summary>
    ''' A category chosen for an invoice line in the control panel is written to every line with the
    ''' same description.
    ''' </summary>
    <Fact>
    Public Sub CategoriaDiUnArticoloDalPannelloDiControllo()
        Using a As New Archivio(), d As New Dialoghi()
            ' The inserts below refer to ids 1 and 2, so they rely on a fresh archive numbering
            ' the rows from 1.
            Archivio.Sql("insert into fa_cliente (Denominazione) values (@p0)", "Cliente Uno")
            Archivio.Sql("insert into tbl_categorie_spesa (categoria) values (@p0)", "Formazione")
            ' Two invoices of the customer, each with a line "Corso base": the category reaches both.
            Archivio.Sql("insert into tbl_fatture (Tipo,anno,direzione,id_cliente,CCDenominazione,ImponibileTotaleDocumento) values (@p0,@p1,0,1,@p2,100),(@p0,@p1,0,1,@p2,100)", "TD01", If(DallaNix.My.Settings.NODBannoesercizio = 9999, Now.Year, DallaNix.My.Settings.NODBannoesercizio), "Cliente Uno")
            ' Both lines have nRiga 1 and the same description, so the detail grid shows them as
            ' one row.
            Archivio.Sql("insert into tbl_fatture_righe (id_fattura,nRiga,descrizione,prezzo,quantita) values (1,1,@p0,100,1),(2,1,@p0,100,1)", "Corso base")
            ' Tab "Entrate" of the control panel (the main form is not shown, so it is chosen first).
            Dim s = a.Main.Statistiche1
            ' Index 2 is the Entrate tab.
            s.TabControl1.SelectedIndex = 2
            a.Main.tw.SelectedNode = a.Main.tw.Nodes.Find("ndstatistiche", True).First()
            ' Row 0 is Cliente Uno; its detail lines fill dgDettEntrate.
            s.dgEntrate.CurrentCell = s.dgEntrate.Rows(0).Cells(2)
            d.Gestisci(Of DallaNix.frmCategoriaDettaglio)(Sub(f) Dopo(d, f,
                Sub()
                    ' Index 1 must be Formazione, the only category, with id 1, as the count on
                    ' id_categoria=1 below checks.
                    f.DdCategorie1.ddCategoria.SelectedIndex = 1
                    f.btnSalva.PerformClick()
                End Sub))
            ' A double-click on the detail row opens frmCategoriaDettaglio, where the handler
            ' saves the chosen category.
            Evento(s.dgDettEntrate, "OnCellDoubleClick", 2, 0)

            Assert.Equal(2L, CLng(a.Valore("select count(*) from tbl_fatture_righe where id_categoria=1")))
            ' The grid is refreshed with the new category, and the two lines stay grouped in a
            ' single row.
            Assert.Equal("Formazione", s.dgDettEntrate.Rows(0).Cells(1).Value)
            Assert.Equal(1, s.dgDettEntrate.Rows.Count)
        End Using
    End Sub

    ''' <summary>
    ''' A product's description gets date placeholders from the context menu, its price is required,
    ''' and a second product with the same code is refused.
    ''' </summary>
    <Fact>
    Public Sub BeneConSegnapostoDataECodiceGiaUsato()
        Using a As New Archivio(), d As New Dialoghi()
            d.Gestisci(Of DallaNix.frmProdottiList)(Sub(l) Dopo(d, l,
                Sub()
                    ' "Canone " keeps its trailing space so that the placeholder inserted at the
                    ' end is separated from the word.
                    For Each testo In {"Canone ", "Altro"}
                        d.Gestisci(Of DallaNix.frmProdottiGest)(Sub(g) Dopo(d, g,
                            Sub()
                                g.txtcodice.Text = "P1"
                                g.txtdescrizione.Text = testo
                                If testo = "Altro" Then
                                    ' The code of the first product, used again.
                                    g.txtpu.Text = "10"
                                    ' This save is refused with the duplicate-code message;
                                    ' Button1 is then clicked and the remaining steps are skipped.
                                    g.btnSalva.PerformClick()
                                    g.Button1.PerformClick()
                                    Return
                                End If
                                ' Right-click menu: Data fattura > Mese testo, then -1 anno > Anno.
                                g.txtdescrizione.SelectionStart = g.txtdescrizione.TextLength
                                ' This inserts "{df - mese t}" at the caret; with the space and
                                ' the year item, the saved text becomes "Canone {df - mese t}
                                ' {df12 - anno}".
                                g.MeseTestoToolStripMenuItem.PerformClick()
                                g.txtdescrizione.SelectedText = " "
                                g.AnnoToolStripMenuItem7.PerformClick()
                                ' The price is required: the form stays open and the field turns red.
                                g.btnSalva.PerformClick()
                                Assert.Equal(Drawing.Color.LightCoral, g.txtpu.BackColor)
                                g.txtpu.Text = "100"
                                ' 22D is a Decimal, the same type as the VAT rate values of the
                                ' list; the stored rate reads back as 22.
                                g.ddAliquota.SelectedValue = 22D
                                g.btnSalva.PerformClick()
                            End Sub))
                        l.ToolStripSplitButton2.PerformClick()
                    Next
                    ' One row, because the product with the duplicate code was never stored.
                    Assert.Equal(1, l.gdv.Rows.Count)
                    l.Close()
                End Sub))
            a.Main.ProdottiToolStripMenuItem.PerformClick()

            Assert.Equal({"Attenzione, il codice inserito è già esistente"}, d.Messaggi)
            Assert.Equal("Canone {df - mese t} {df12 - anno}", a.Valore("select descrizione from fa_prodotti where codice='P1'"))
            Assert.Equal("100|22", a.Valore("select prezzo||'|'||aliquotaiva from fa_prezzi"))
        End Using
    End Sub

    ''' <summary>
    ''' An IBAN is checked for format and for uniqueness across banks.
    ''' </summary>
    <Fact>
    Public Sub ContoCorrenteConIbanControllato()
        Using a As New Archivio(), d As New Dialoghi()
            d.Gestisci(Of DallaNix.frmConticorrentiList)(Sub(l) Dopo(d, l,
                Sub()
                    For Each banca In {"Banca Uno", "Banca Due"}
                        d.Gestisci(Of DallaNix.frmConticorrentiGest)(Sub(g) Dopo(d, g,
                            Sub()
                                g.txtbanca.Text = banca
                                ' The short IBAN is refused with "Formato iban non valido", once
                                ' for each bank.
                                g.txtIban.Text = "IT60X05428"
                                g.btnSalva.PerformClick()
                                ' For Banca Due this full IBAN already belongs to Banca Uno, which
                                ' gives the third message.
                                g.txtIban.Text = "IT60X0542811101000000123456"
                                g.btnSalva.PerformClick()
                                ' The refused save leaves the form open, so it is closed here.
                                If banca = "Banca Due" Then g.Close()
                            End Sub))
                        l.ToolStripSplitButton2.PerformClick()
                    Next
                    ' Only Banca Uno was stored.
                    Assert.Equal(1, l.gdv.Rows.Count)
                    l.Close()
                End Sub))
            a.Main.ContiCorrentiBancariToolStripMenuItem.PerformClick()

            Assert.Equal({"Formato iban non valido", "Formato iban non valido", "l'iban inserito è già associato alla banca Banca Uno"}, d.Messaggi)
            ' The only account is given to every bank-transfer (MP05) payment method.
            Assert.Equal(0L, CLng(a.Valore("select count(*) from tbl_metodi_pagamento where fa_modalita_pagamento='MP05' and id_banca is not 1")))
        End Using
    End Sub

    ''' <summary>
    ''' A wrong registration code keeps the supporter version off.
    ''' </summary>
    <Fact>
    Public Sub CodiceDiRegistrazioneRifiutato()
        Using a As New Archivio(), d As New Dialoghi()
            ' The empty license code makes checkVer start from an unregistered state.
            DallaNix.My.Settings.CPPIVA = "01234567890"
            DallaNix.My.Settings.licenseCode = ""
            d.Gestisci(Of DallaNix.frmRegistrati)(Sub(f) Dopo(d, f,
                Sub()
                    f.txtCodiceRegistrazione.Text = "ABCD-1234"
                    f.btnAvanti.PerformClick()
                    ' A refused code leaves the form open.
                    Assert.True(f.Visible)
                    f.Button1.PerformClick()
                End Sub))
            a.Main.RegistraVersioneSupporterToolStripMenuItem.PerformClick()

            Assert.Equal({"Il codice inserito è errato"}, d.Messaggi)
            Assert.False(DallaNix.clsmain.checkVer())
            ' My.Settings is process-wide, so the code is cleared again for the tests that follow.
            DallaNix.My.Settings.licenseCode = ""
        End Using
    End Sub

    <Fact>
    Public Sub InfoApreLaFinestra()
        Using a As New Archivio(), d As New Dialoghi()
            Dim aperta As Boolean
            ' No Dopo is needed here, because the form opens no message box; OK is clicked
            ' directly in the handler.
            d.Gestisci(Of DallaNix.frmInfo)(Sub(f)
                                               aperta = True
                                               f.btnOk.PerformClick()
                                           End Sub)
            a.Main.InfoToolStripMenuItem.PerformClick()

            ' The flag is set only if the handler ran, that is, if the menu opened frmInfo.
            Assert.True(aperta)
        End Using
    End Sub

End Class
