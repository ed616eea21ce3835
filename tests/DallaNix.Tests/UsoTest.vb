Imports DallaNix

''' <summary>
''' Jobs seen to go wrong in use: the customer list, the category of an expense and of an invoice
''' line, the first start, Apri archivio after a missing path, the VAT by quarter, the search box
''' of the lists, the totals of the control panel.
''' </summary>
<Collection("archivio")>
Public Class UsoTest

    ''' <summary>Tabelle > Clienti/Fornitori: the cells of the list have colours to be drawn with.</summary>
    <Fact>
    Public Sub ClientiListaConCelleColorate()
        Using a As New Archivio(), d As New Dialoghi()
            clsmain.execsqlParam("insert into fa_cliente (Denominazione) values (@p0)", Nothing, "Rossi Srl")
            Dim stile As DataGridViewCellStyle = Nothing
            d.Gestisci(Of frmClientiList)(Sub(l)
                                                       stile = l.gdv.Rows(0).Cells(1).InheritedStyle
                                                       l.Close()
                                                   End Sub)
            a.Main.ClientiToolStripMenuItem.PerformClick()
            ' Mono paints a cell with these colours: an empty one is transparent, the cell blank.
            Assert.Equal({Drawing.SystemColors.Window, Drawing.SystemColors.ControlText}, {stile.BackColor, stile.ForeColor})
        End Using
    End Sub

    ''' <summary>An expense and an invoice line keep their category when opened and saved again.</summary>
    <Fact>
    Public Sub CategoriaRestaDopoModificaESalva()
        Using a As New Archivio(), d As New Dialoghi()
            clsmain.execsqlParam("insert into tbl_categorie_spesa (categoria) values (@p0)", Nothing, "Energia")
            clsmain.execsqlParam("insert into tbl_altre_uscite (Denominazione,DataRif,ImportoTotaleDocumento,id_categoria) values (@p0,@p1,10,1)", Nothing, "Enel", Now.Year & "-02-01")
            clsmain.execsqlParam("insert into fa_cliente (Denominazione) values (@p0)", Nothing, "Cliente Uno")
            clsmain.execsqlParam("insert into tbl_fatture (Tipo,anno,direzione,id_cliente,CCDenominazione,ImponibileTotaleDocumento) values ('TD01',@p0,0,1,@p1,100)", Nothing, Now.Year, "Cliente Uno")
            clsmain.execsqlParam("insert into tbl_fatture_righe (id_fattura,nRiga,descrizione,prezzo,quantita,id_categoria) values (1,1,@p0,100,1,1)", Nothing, "Corso")
            ' Altre Uscite: Modifica, then Salva with nothing changed.
            AltriJobTest.Seleziona(a, "ndAU")
            Assert.NotEqual(IntPtr.Zero, a.Main.lstAltreUscite.Handle)
            a.Main.lstAltreUscite.SelectedIndices.Add(0)
            d.Gestisci(Of frmAltreUsciteGest)(Sub(f) f.BeginInvoke(Sub() f.btnSalva.PerformClick()))
            a.Main.tsmModifica2.PerformClick()
            ' Control panel, tab Entrate: a double-click on the line, then Salva.
            Dim s = a.Main.Statistiche1
            s.TabControl1.SelectedIndex = 2
            AltriJobTest.Seleziona(a, "ndstatistiche")
            s.dgEntrate.CurrentCell = s.dgEntrate.Rows(0).Cells(2)
            d.Gestisci(Of frmCategoriaDettaglio)(Sub(f) f.BeginInvoke(Sub() f.btnSalva.PerformClick()))
            TabelleTest.Evento(s.dgDettEntrate, "OnCellDoubleClick", 2, 0)
            Assert.Equal({"1", "1"}, {Convert.ToString(a.Valore("select id_categoria from tbl_altre_uscite")), Convert.ToString(a.Valore("select id_categoria from tbl_fatture_righe"))})
        End Using
    End Sub

    ''' <summary>A first start names the default archive "(predefinito)".</summary>
    <Fact>
    Public Sub PrimoAvvioArchivioPredefinito()
        Using a As New Archivio()
            ' A new start with no archive list and no company name.
            DallaNix.My.Settings.NODBArchivi = ""
            DallaNix.My.Settings.CPDenominazione = ""
            Using m As New frmMain()
                m.carica()
                Assert.Equal("DallaNix - [(predefinito)]", m.Text)
            End Using
        End Using
    End Sub

    ''' <summary>Gestione archivi: a missing path is refused, then an archive opens.</summary>
    <Fact>
    Public Sub ApriArchivioDopoUnPercorsoNonDisponibile()
        Using a As New Archivio(), d As New Dialoghi()
            a.Main.Show()
            Dim archivi = Newtonsoft.Json.JsonConvert.DeserializeObject(Of clsArchivioList)(DallaNix.My.Settings.NODBArchivi)
            archivi.list.Add(New clsArchivio With {.nome = "Assente", .path = a.Cartella & "assente" & Path.DirectorySeparatorChar})
            DallaNix.My.Settings.NODBArchivi = Newtonsoft.Json.JsonConvert.SerializeObject(archivi)
            Dim errore As Exception = Nothing
            d.Gestisci(Of frmGestioneArchiviList)(
                Sub(f)
                    Using m As New Dialoghi()
                        f.lstArchivi.Items(1).Selected = True
                        f.btnAvanti.PerformClick()
                    End Using
                    f.lstArchivi.SelectedItems.Clear()
                    f.lstArchivi.Items(0).Selected = True
                    Try
                        f.btnAvanti.PerformClick()
                    Catch ex As Exception
                        errore = ex
                        f.Close()
                    End Try
                End Sub)
            a.Main.ApriArchivioToolStripMenuItem.PerformClick()
            a.Main.Hide()
            Assert.Null(errore)
            Assert.Equal("DallaNix - [(predefinito)]", a.Main.Text)
        End Using
    End Sub

    ''' <summary>Control panel: VAT of October and November is the 4th quarter's, with its cents.</summary>
    <Fact>
    Public Sub IvaPerTrimestreDalMeseConDecimali()
        Using a As New Archivio()
            clsmain.execsqlParam("insert into tbl_fatture (Tipo,data,IvaTotale,direzione) values ('TD01',@p0,@p1,0),('TD01',@p2,@p3,0)", Nothing, Now.Year & "-10-05", 100.1, Now.Year & "-11-05", 45.1)
            DallaNix.My.Settings.chartIvaTrimestrale = True
            AltriJobTest.Seleziona(a, "ndstatistiche")
            Dim punto = a.Main.Statistiche1.chrtiva.Series(0).Points.Single()
            Assert.Equal("4° Trimestre", punto.AxisLabel)
            Assert.Equal("€ " & Format(145.2D, clsmain.formatFromDecimali), punto.Label)
        End Using
    End Sub

    ''' <summary>Tabelle > Beni e Servizi and Clienti/Fornitori: the "Cerca:" box has its designer width.</summary>
    <Fact>
    Public Sub CercaConLaSuaLarghezza()
        Using a As New Archivio(), d As New Dialoghi()
            Dim larghezze As New List(Of Integer)
            Dim leggi = Sub(l As Form, cerca As ToolStripTextBox) TabelleTest.Dopo(d, l, Sub()
                                                                                         larghezze.Add(cerca.TextBox.Width)
                                                                                         l.Close()
                                                                                     End Sub)
            d.Gestisci(Of frmProdottiList)(Sub(l) leggi(l, l.txtCerca))
            d.Gestisci(Of frmClientiList)(Sub(l) leggi(l, l.txtCerca))
            a.Main.ProdottiToolStripMenuItem.PerformClick()
            a.Main.ClientiToolStripMenuItem.PerformClick()
            Assert.Equal({200, 200}, larghezze)
        End Using
    End Sub

    ''' <summary>Pannello di controllo, once laid out: the Entrate total is high enough for its font to be drawn, the Spese amount beside its label.</summary>
    <Fact>
    Public Sub TotaliDelPannelloLeggibili()
        Using a As New Archivio()
            clsmain.execsqlParam("insert into tbl_fatture (Tipo,anno,data,direzione,CCDenominazione,ImponibileTotaleDocumento) values ('TD07',@p0,@p1,0,@p2,150)", Nothing, Now.Year, Now.Year & "-03-01", "Bar Centrale")
            a.Main.Show()
            AltriJobTest.Seleziona(a, "ndstatistiche")
            Dim s = a.Main.Statistiche1
            s.TabControl1.SelectedIndex = 2
            Application.DoEvents()
            a.Main.Hide()
            ' Under Mono a label lower than its font's line height draws no text.
            Dim l = s.lbltotentrate
            Assert.Equal("€. 150,00", l.Text)
            Using immagine As New Drawing.Bitmap(l.Width, l.Height)
                l.DrawToBitmap(immagine, New Drawing.Rectangle(0, 0, l.Width, l.Height))
                Dim punti = Enumerable.Range(0, l.Width * l.Height).Select(Function(i) immagine.GetPixel(i Mod l.Width, i \ l.Width).ToArgb())
                Assert.Contains(l.ForeColor.ToArgb(), punti)
            End Using
            Assert.Equal({New TableLayoutPanelCellPosition(0, 2), New TableLayoutPanelCellPosition(1, 2)}, {s.TableLayoutPanel9.GetPositionFromControl(s.Label3), s.TableLayoutPanel9.GetPositionFromControl(s.lblTotSpe)})
        End Using
    End Sub
End Class
