Imports System.Data.SQLite
Imports DallaNix
Imports Defaults = FatturaElettronica.Defaults

''' <summary>
''' The files the program reads beside its executable: the template database, the
''' viewer's stylesheets and the FatturaPA schema of the XML editor.
''' </summary>
<Collection("archivio")>
Public Class FileProgrammaTest

    <Fact>
    Public Sub DatabaseDanneggiatoSostituitoDalModello()
        Using a As New Archivio(), d As New Dialoghi()
            Dim db = a.Percorso("database") & "dallanix.sqlite"
            SQLiteConnection.ClearAllPools()
            File.WriteAllText(db, "questo non è un database")
            Assert.False(a.Main.checkdb())

            a.Main.carica()
            Assert.True(a.Main.checkdb())
            ' The template went through the upgrade steps again and the tree is there.
            Assert.Equal(0L, CLng(a.Valore("select count(*) from tbl_fatture_righe")))
            Assert.EndsWith(";27;28", DallaNix.My.Settings.patches)
            Assert.Contains("ndDaInviare", a.Main.tw.Nodes.Cast(Of TreeNode).Select(Function(n) n.Name))
            Assert.Empty(d.Messaggi)
        End Using
    End Sub

    <Fact>
    Public Sub FogliDiStileDiRicevuteEFatture()
        Using a As New Archivio(), v As New frmViewer()
            ' Each SDI receipt: its identifiers, date and outcome (errors for a rejection).
            For Each tipo In {"RC", "NS", "MC", "NE"}
                Dim html = v.renderxslt(ClsmainTest.Ricevuta(tipo, "IT01234567890_00001.xml"), tipo & If(tipo = "NE", "_v1.0.xsl", "_v1.1.xsl"))
                Assert.Contains("IT01234567890_00001.xml", html)
                Assert.Contains("471", html)
                Select Case tipo
                    Case "RC" : Assert.Contains("2024-03-06T10:30:00.000+01:00", html)
                    Case "NS" : Assert.Contains("Fattura duplicata", html)
                    Case "MC" : Assert.Contains("Casella PEC piena", html)
                    Case "NE" : Assert.Contains("EC01", html)
                End Select
            Next
            ' The PA and simplified invoices: number, customer and total.
            Dim pa = v.renderxslt(ModelloTest.Xml(ModelloTest.FatturaCompleta(Defaults.Instance.PubblicaAmministrazione)), "fatturaPA_v1.2.1.xsl")
            For Each atteso In {"n. 12/A del 2024-03-05", "Mario Rossi", "119.32", "Studio Alfa Srl", "nota.txt", "IT60X0542811101000000123456"}
                Assert.Contains(atteso, pa)
            Next
            Dim semplificata = v.renderxslt(ModelloTest.Xml(ModelloTest.FatturaSemplice()), "fatturaSemplificata_v1.0.xsl")
            For Each atteso In {"n. S-3 del 2024-06-30", "Luigi Verdi", "47.00", "Bar Centrale"}
                Assert.Contains(atteso, semplificata)
            Next
        End Using
    End Sub

    <Fact>
    Public Sub SchemaAccettaFatturaPAERifiutaCodiceErrato()
        Using a As New Archivio(), d As New Dialoghi(), editor As New frmRawXml()
            editor.Show()
            Dim xml = ModelloTest.Xml(ModelloTest.FatturaCompleta(Defaults.Instance.PubblicaAmministrazione)).Replace("><", ">" & vbLf & "<")
            editor.TextEditorControl1.Text = xml
            Assert.True(editor.ver(False))

            ' A document type outside the code list, offline as every check here.
            editor.TextEditorControl1.Text = xml.Replace("<TipoDocumento>TD01</TipoDocumento>", "<TipoDocumento>TD99</TipoDocumento>")
            Assert.False(editor.ver(False))
            Assert.Contains("'TipoDocumento' element is invalid - The value 'TD99'", d.Messaggi.Single())
            ' Its line is marked in red, the others are not.
            Dim area = editor.TextEditorControl1.TextArea
            area.Select(area.Text.IndexOf("<TipoDocumento>TD99"), 5)
            Assert.Equal(Drawing.Color.Red, area.SelectionColor)
            area.Select(area.Text.IndexOf("<Divisa>"), 5)
            Assert.NotEqual(Drawing.Color.Red, area.SelectionColor)
        End Using
    End Sub
End Class
