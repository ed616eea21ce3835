Imports System.Data.SQLite
Imports System.Reflection

''' <summary>The main window's own jobs, driven from its controls.</summary>
<Collection("archivio")>
Public Class MainTest
    Implements IDisposable

    Private ReadOnly _denominazione As String

    ''' <summary>
    ''' The chosen year, the list order and the company name live in the user's settings: each test
    ''' starts on all years and the default order, and leaves them so. The fixture's type is set up
    ''' first, as it points the settings at this run's own folder.
    ''' </summary>
    Public Sub New()
        Runtime.CompilerServices.RuntimeHelpers.RunClassConstructor(GetType(Archivio).TypeHandle)
        _denominazione = DallaNix.My.Settings.CPDenominazione
        Dispose()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        DallaNix.My.Settings.NODBannoesercizio = 9999
        DallaNix.My.Settings.NODBlstFattureOrd = ""
        DallaNix.My.Settings.CPDenominazione = _denominazione
        DallaNix.My.Settings.Save()
    End Sub

    ''' <summary>An invoice row with the columns the list and the counts read.</summary>
    Private Shared Sub Fattura(file As String, numero As String, data As Date, importo As Decimal, direzione As Boolean, Optional esito As Object = Nothing)
        Archivio.Sql("insert into tbl_fatture (File,numero,Tipo,data,ImportoTotaleDocumento,CCDenominazione,anno,mese,piva,cdf,direzione,esito,saldata,letto) values (@p0,@p1,'TD01',@p2,@p3,'Rossi Srl',@p4,@p5,'01234567890','',@p6,@p7,0,0)",
            file, numero, data.ToString("yyyy-MM-dd"), importo, data.Year, data.Month, direzione, esito)
    End Sub

    Private Shared Function Nodo(a As Archivio, nome As String) As TreeNode
        Return a.Main.tw.Nodes.Find(nome, True).First
    End Function

    Private Shared Function Colonna(a As Archivio, n As Integer) As String
        Return String.Join(",", Enumerable.Range(0, a.Main.lstfatture.VirtualListSize).Select(Function(i) a.Main.lstfatture.Items(i).SubItems(n).Text))
    End Function

    ''' <summary>Raises an event of a control as the user's action does (click on a column header, key released).</summary>
    Private Shared Sub Evento(controllo As Control, metodo As String, args As EventArgs)
        controllo.GetType().GetMethod(metodo, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(controllo, {args})
    End Sub

    ''' <summary>Selects only the archive at index i of the list form (none with -1).</summary>
    Private Shared Sub Seleziona(f As DallaNix.frmGestioneArchiviList, Optional i As Integer = -1)
        f.lstArchivi.SelectedItems.Clear()
        If i >= 0 Then f.lstArchivi.Items(i).Selected = True
    End Sub

    ''' <summary>
    ''' Fills the next archive form and presses OK (then Annulla if OK left it open). A dialog opened
    ''' from a handler needs its own Dialoghi: a timer does not tick again while its handler runs.
    ''' </summary>
    Private Shared Sub Scheda(d As Dialoghi, messaggi As List(Of String), nome As String, percorso As String)
        d.Gestisci(Of DallaNix.frmGestioneArchiviGest)(Sub(g)
                                                           Using m As New Dialoghi()
                                                               g.txtnomearchivio.Text = nome
                                                               g.txtpercorso.Text = percorso
                                                               g.btnAvanti.PerformClick()
                                                               messaggi.AddRange(m.Messaggi)
                                                           End Using
                                                           If g.Visible Then g.Button1.PerformClick()
                                                       End Sub)
    End Sub

    ''' <summary>File > Gestione archivi: new (a used name refused), duplicate, edit, delete; the list is stored.</summary>
    <Fact>
    Public Sub GestioneArchiviNuovoDuplicaModificaElimina()
        Using a As New Archivio(), d As New Dialoghi()
            Dim seconda = a.Cartella & "seconda" & Path.DirectorySeparatorChar
            Directory.CreateDirectory(seconda)
            IO.File.WriteAllText(seconda & "segno.txt", "x")
            Dim nomi As New List(Of String), messaggi As New List(Of String)
            d.Gestisci(Of DallaNix.frmGestioneArchiviList)(
                Sub(f)
                    Using d2 As New Dialoghi(DialogResult.Yes)
                        Scheda(d2, messaggi, "(predefinito)", seconda)
                        f.ToolStripSplitButton2.PerformClick()
                        Scheda(d2, messaggi, "Seconda", seconda)
                        f.ToolStripSplitButton2.PerformClick()
                        Seleziona(f, 1)
                        Scheda(d2, messaggi, "Copia", a.Cartella & "copia" & Path.DirectorySeparatorChar)
                        f.tbtnDIInvia.PerformClick()
                        Seleziona(f, 1)
                        Scheda(d2, messaggi, "Seconda bis", seconda)
                        f.tbtnModifica.PerformClick()
                        Seleziona(f, 2)
                        f.tbtnElimina.PerformClick()
                        messaggi.AddRange(d2.Messaggi)
                    End Using
                    nomi.AddRange(f.lstArchivi.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
                    Seleziona(f)
                    f.btnAvanti.PerformClick()
                End Sub)
            a.Main.ApriArchivioToolStripMenuItem.PerformClick()
            Assert.Equal("Il nome dell'archivio scelto è già usato per un'altro archivio", messaggi(0))
            Assert.StartsWith("Eliminare l'archivio selezionato?", messaggi(1))
            Assert.Equal({"(predefinito)", "Seconda bis"}, nomi)
            Assert.True(IO.File.Exists(a.Cartella & "copia" & Path.DirectorySeparatorChar & "segno.txt"))
            Dim salvati = Newtonsoft.Json.JsonConvert.DeserializeObject(Of DallaNix.clsArchivioList)(DallaNix.My.Settings.NODBArchivi)
            Assert.Equal(nomi, salvati.list.Select(Function(x) x.nome))
            ' Apri with nothing selected opens the default archive.
            Assert.Equal(a.Cartella, DallaNix.My.Settings.NODBCurDirectory)
            Assert.Equal("DallaNix - [(predefinito)]", a.Main.Text)
        End Using
    End Sub

    ''' <summary>Apri archivio on a missing path warns, on another archive opens it; the Archivi combo switches back.</summary>
    <Fact>
    Public Sub ApriArchivioEPassaDaUnoAllAltro()
        Using a As New Archivio(), d As New Dialoghi()
            Dim seconda = a.Cartella & "seconda" & Path.DirectorySeparatorChar
            Directory.CreateDirectory(seconda)
            Dim archivi = Newtonsoft.Json.JsonConvert.DeserializeObject(Of DallaNix.clsArchivioList)(DallaNix.My.Settings.NODBArchivi)
            archivi.list.Add(New DallaNix.clsArchivio With {.nome = "Assente", .path = a.Cartella & "assente" & Path.DirectorySeparatorChar})
            archivi.list.Add(New DallaNix.clsArchivio With {.nome = "Seconda", .path = seconda})
            DallaNix.My.Settings.NODBArchivi = Newtonsoft.Json.JsonConvert.SerializeObject(archivi)
            Dim messaggi As New List(Of String)
            d.Gestisci(Of DallaNix.frmGestioneArchiviList)(
                Sub(f)
                    Using m As New Dialoghi()
                        Seleziona(f, 1)
                        f.btnAvanti.PerformClick()
                        messaggi.AddRange(m.Messaggi)
                    End Using
                    Seleziona(f, 2)
                    f.btnAvanti.PerformClick()
                End Sub)
            a.Main.ApriArchivioToolStripMenuItem.PerformClick()
            Assert.Equal({"Attenzione, il percorso " & archivi.list(1).path & " non è disponibile, verificare."}, messaggi)
            Assert.Equal("DallaNix - [Seconda]", a.Main.Text)
            Assert.True(IO.File.Exists(seconda & "database" & Path.DirectorySeparatorChar & "dallanix.sqlite"))
            Assert.Equal(3, a.Main.ddArchivi.Items.Count)
            Assert.True(a.Main.ddArchivi.Available)

            ' Back to the first archive from the combo; the settings go to the archive left.
            DallaNix.My.Settings.CPDenominazione = "Seconda Srl"
            a.Main.ddArchivi.SelectedIndex = 0
            Assert.Equal("DallaNix - [(predefinito)]", a.Main.Text)
            Assert.Equal(a.Cartella, DallaNix.My.Settings.NODBCurDirectory)
            Using conn As New SQLiteConnection("Data Source=" & seconda & "database" & Path.DirectorySeparatorChar & "dallanix.sqlite"),
                  cmd As New SQLiteCommand("select value from tbl_settings where key='CPDenominazione'", conn)
                conn.Open()
                Assert.Equal("Seconda Srl", cmd.ExecuteScalar())
            End Using
        End Using
    End Sub

    ''' <summary>An archive folder that cannot be written opens frmReadOnlyPath until Riprova succeeds.</summary>
    <Fact>
    Public Sub CartellaNonScrivibileRiprova()
        Using a As New Archivio(), d As New Dialoghi()
            Dim database = a.Percorso("database")
            IO.File.Delete(database & "test.txt")
            Directory.CreateDirectory(database & "test.txt")
            Dim percorso As String = Nothing
            d.Gestisci(Of DallaNix.frmGestioneArchiviList)(Sub(f) f.btnAvanti.PerformClick())
            d.Gestisci(Of DallaNix.frmReadOnlyPath)(Sub(r)
                                                        percorso = r.txtpath.Text
                                                        Directory.Delete(database & "test.txt")
                                                        r.Button1.PerformClick()
                                                    End Sub)
            a.Main.ApriArchivioToolStripMenuItem.PerformClick()
            Assert.Equal(database, percorso)
            Assert.True(IO.File.Exists(database & "test.txt"))
            Assert.Equal("DallaNix - [(predefinito)]", a.Main.Text)
        End Using
    End Sub

    ''' <summary>An invoice shows under its nodes with count and amount in its year, not in another.</summary>
    <Fact>
    Public Sub FatturaSottoIlSuoNodoEAnno()
        Using a As New Archivio()
            Fattura("IT01234567890_00001.xml", "7", New Date(2023, 3, 15), 1234.5D, True)
            a.Main.Renderannoesercizio()
            a.Main.tsbtnanno.DropDownItems.Cast(Of ToolStripItem).First(Function(i) i.Text = "2023").PerformClick()
            Assert.Equal("Anno esercizio: 2023", a.Main.tsbtnanno.Text)
            Assert.Equal("Ricevute (1)", Nodo(a, "ndRicevute").Text)
            Assert.Equal("Da Pagare (1)", Nodo(a, "ndDaPagare").Text)
            Assert.Equal("Da Inviare", Nodo(a, "ndDaInviare").Text)
            a.Main.tw.SelectedNode = Nodo(a, "ndRicevute")
            Assert.Equal("IT01234567890_00001.xml", Colonna(a, 0))
            Assert.Equal("€ " & Format(1234.5D, "#,##0.00"), Colonna(a, 5))
            Assert.Equal("Da Pagare", Colonna(a, 7))

            a.Main.tsbtnanno.DropDownItems.Cast(Of ToolStripItem).First(Function(i) IsNumeric(i.Text) AndAlso i.Text <> "2023").PerformClick()
            Assert.Equal("Ricevute", Nodo(a, "ndRicevute").Text)
            Assert.Equal(0, a.Main.lstfatture.VirtualListSize)
        End Using
    End Sub

    ''' <summary>The other outflows and the send history, with their counts and their lists.</summary>
    <Fact>
    Public Sub AltreUsciteEStoricoInviiConConteggi()
        Using a As New Archivio()
            Archivio.Sql("insert into tbl_altre_uscite (Denominazione,NumeroRif,DataRif,ImportoTotaleDocumento,Descrizione,Saldata) values (@p0,@p1,@p2,@p3,@p4,0)", "Enel", "A1", "2023-02-01", 50.5D, "Luce")
            Archivio.Sql("insert into tbl_invii (File,DataInvio) values (@p0,@p1)", "IT01234567890_1.zip", "2023-02-02")
            Fattura("IT01234567890_00001.xml", "1", New Date(2023, 3, 15), 10D, False, 0)
            Archivio.Sql("update tbl_fatture set id_invio=1")
            a.Main.refeshthree()
            Assert.Equal("Altre Uscite (1)", Nodo(a, "ndAU").Text)
            Assert.Equal("Pagate", Nodo(a, "ndAUPagate").Text)
            Assert.Equal("Inviati (1)", Nodo(a, "storicoInviiInviati").Text)
            Assert.Equal("In attesa esito (1)", Nodo(a, "ndAttesa").Text)
            a.Main.tw.SelectedNode = Nodo(a, "ndAUDaPagare")
            Assert.True(a.Main.tbtncreaaltrauscita.Available)
            Dim au = a.Main.lstAltreUscite.Items(0).SubItems
            Assert.Equal({"A1", "Enel", "Luce", "Da Pagare"}, {au(0).Text, au(2).Text, au(3).Text, au(5).Text})
            a.Main.tw.SelectedNode = Nodo(a, "storicoInviiInviati")
            Dim inv = a.Main.lstinvii.Items(0).SubItems
            Assert.Equal({"IT01234567890_1.zip", "1"}, {inv(0).Text, inv(2).Text})
        End Using
    End Sub

    ''' <summary>Closing the window stores the settings in the archive, removes temp, marks invoices read.</summary>
    <Fact>
    Public Sub ChiusuraSalvaImpostazioniELetture()
        Using a As New Archivio(), d As New Dialoghi()
            Fattura("IT01234567890_00001.xml", "1", New Date(2023, 3, 15), 10D, True)
            a.Main.Show()
            Assert.Equal("DallaNix - [(predefinito)]", a.Main.Text)
            Dim temp = a.Percorso("temp")
            IO.File.WriteAllText(temp & "x.xml", "x")
            DallaNix.My.Settings.CPDenominazione = "Prova Srl"
            a.Main.Close()
            Assert.Equal("Prova Srl", a.Valore("select value from tbl_settings where key='CPDenominazione'"))
            Assert.False(Directory.Exists(temp))
            Assert.True(CBool(a.Valore("select letto from tbl_fatture")))
        End Using
    End Sub

    ''' <summary>Filtra shows the matching invoice, a refresh keeps it, a second click shows all again.</summary>
    <Fact>
    Public Sub FiltraMostraLaFatturaEPoiTutte()
        Using a As New Archivio(), d As New Dialoghi()
            Fattura("IT01234567890_00001.xml", "1", New Date(2023, 3, 15), 10D, True)
            Fattura("IT01234567890_00002.xml", "2", New Date(2023, 3, 16), 20D, True)
            a.Main.tw.SelectedNode = Nodo(a, "ndRicevute")
            d.Gestisci(Of DallaNix.frmFiltri)(Sub(f)
                                                  f.txtNumeroFattura.Text = "1"
                                                  f.btnAvanti.PerformClick()
                                              End Sub)
            a.Main.tsFilter.PerformClick()
            Assert.Equal("IT01234567890_00001.xml", Colonna(a, 0))
            Assert.Equal(1, CInt(a.Main.tsFilter.Tag))
            a.Main.refeshthree()
            Assert.Equal(1, a.Main.lstfatture.VirtualListSize)
            a.Main.tsFilter.PerformClick()
            Assert.Equal(2, a.Main.lstfatture.VirtualListSize)
            Assert.Equal(0, CInt(a.Main.tsFilter.Tag))
        End Using
    End Sub

    ''' <summary>Numero sorts as a number, the order is remembered by the next reload, a second click reverses it.</summary>
    <Fact>
    Public Sub OrdinePerColonnaRicordato()
        Using a As New Archivio()
            For Each n In {"2", "10", "9"}
                Fattura("IT01234567890_0000" & n & ".xml", n, New Date(2023, 3, 15), 100D, False, -1)
            Next
            a.Main.tw.SelectedNode = Nodo(a, "ndDaInviare")
            Assert.Equal("10,9,2", Colonna(a, 2))
            Evento(a.Main.lstfatture, "OnColumnClick", New ColumnClickEventArgs(2))
            Assert.Equal("2,9,10", Colonna(a, 2))
            Assert.Equal("ordnumero ASC", DallaNix.My.Settings.NODBlstFattureOrd)
            a.Main.refeshthree()
            Assert.Equal("2,9,10", Colonna(a, 2))
            Evento(a.Main.lstfatture, "OnColumnClick", New ColumnClickEventArgs(2))
            Assert.Equal("10,9,2", Colonna(a, 2))
        End Using
    End Sub

    ''' <summary>Ctrl+C puts the header and the selected rows' raw values on the clipboard.</summary>
    <Fact>
    Public Sub CtrlCCopiaLeRigheSelezionate()
        Using a As New Archivio()
            Fattura("IT01234567890_00001.xml", "1", New Date(2023, 3, 15), 10D, True)
            Fattura("IT01234567890_00002.xml", "2", New Date(2023, 3, 16), 20D, True)
            a.Main.tw.SelectedNode = Nodo(a, "ndRicevute")
            ' A virtual list keeps a selection only once it has its window, as on screen.
            Dim finestra = a.Main.lstfatture.Handle
            a.Main.lstfatture.SelectedIndices.Add(1)
            Clipboard.Clear()
            Evento(a.Main.lstfatture, "OnKeyUp", New KeyEventArgs(Keys.Control Or Keys.C))
            Dim righe = Clipboard.GetText().Split({vbCrLf}, StringSplitOptions.None)
            Assert.Equal(3, righe.Length)
            Assert.Equal("File", righe(0).Split(vbTab)(0))
            ' The date (column 1) is written in the culture's format.
            Assert.Equal({"IT01234567890_00001.xml", "1", "TD01", "", "10", "Rossi Srl", "False", ""}, righe(1).Split(vbTab).Where(Function(c, i) i <> 1))
        End Using
    End Sub

    ''' <summary>Presses Save on the next Save As dialog (Mono draws it as a form), keeping the file name the code gave it.</summary>
    Private Shared Sub SalvaConNome()
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               Dim f = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(x) x.Visible AndAlso x.Text = "Save As")
                               If Not IsNothing(f) Then
                                   t.Dispose()
                                   f.Controls.OfType(Of Button).First(Function(b) b.Text = "Save").PerformClick()
                               End If
                           End Sub
        t.Start()
    End Sub

    ''' <summary>Esporta Lista... overwrites the chosen file with every row of the list, tab-separated.</summary>
    <Fact>
    Public Sub EsportaListaScriveTutteLeRighe()
        Using a As New Archivio(), d As New Dialoghi(DialogResult.Yes)
            Fattura("IT01234567890_00001.xml", "1", New Date(2023, 3, 15), 10D, True)
            Fattura("IT01234567890_00002.xml", "2", New Date(2023, 3, 16), 20D, True)
            a.Main.tw.SelectedNode = Nodo(a, "ndRicevute")
            Dim file = a.Cartella & "lista.txt"
            IO.File.WriteAllText(file, "vecchio" & vbCrLf & "contenuto" & vbCrLf & vbCrLf & vbCrLf & vbCrLf)
            a.Main.SaveFileDialog1.FileName = file
            SalvaConNome()
            a.Main.EsportaListaToolStripMenuItem.PerformClick()
            Dim righe = IO.File.ReadAllText(file).Split({vbCrLf}, StringSplitOptions.None)
            Assert.Equal(4, righe.Length)
            Assert.StartsWith("File" & vbTab & "Data" & vbTab, righe(0))
            Assert.Equal({"IT01234567890_00002.xml", "IT01234567890_00001.xml"}, {righe(1).Split(vbTab)(0), righe(2).Split(vbTab)(0)})
            Assert.Equal("20", righe(1).Split(vbTab)(5))
        End Using
    End Sub
End Class
