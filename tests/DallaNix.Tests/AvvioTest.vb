''' <summary>The start-up path on an empty folder, and an invoice row under its node and year.</summary>
<Collection("archivio")>
Public Class AvvioTest

    <Fact>
    Public Sub PrimoAvvioCreaArchivioEAlbero()
        Using a As New Archivio()
            Assert.True(File.Exists(a.Percorso("database") & "dallanix.sqlite"))
            Assert.True(a.Main.checkdb())
            ' The upgrade steps ran on the template: their tables are there.
            Assert.Equal(0L, CLng(a.Valore("select count(*) from tbl_fatture_righe")))
            Dim nomi = a.Main.tw.Nodes.Cast(Of TreeNode).Select(Function(n) n.Name).ToList()
            Assert.Contains("ndDaInviare", nomi)
            Assert.Contains("ndRicevute", nomi)
            Assert.Contains("storicoInvii", nomi)
        End Using
    End Sub

    <Fact>
    Public Sub FiltroSenzaRisultatiAvvisaERipristinaLaLista()
        Using a As New Archivio(), d As New Dialoghi()
            d.Gestisci(Of DallaNix.frmFiltri)(Sub(f)
                                                  f.txtNumeroFattura.Text = "NESSUNA"
                                                  f.btnAvanti.PerformClick()
                                              End Sub)
            a.Main.tsFilter.PerformClick()
            Assert.Contains("Nessun elemento corrispondente hai criteri di ricerca immessi", d.Messaggi)
            Assert.Equal(0, CInt(a.Main.tsFilter.Tag))
        End Using
    End Sub
End Class
