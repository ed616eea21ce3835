''' <summary>
''' Under Mono a dialog left to the finalizer clears its Owner there, and the process can end
''' when the owner's fonts are already gone: the program disposes the dialogs it has closed.
''' </summary>
<Collection("archivio")>
Public Class DialoghiChiusiTest

    <Fact>
    Public Sub ListaEDettaglioChiusiSonoEliminati()
        Dim chiusi As New List(Of Form)
        Using a As New Archivio(), d As New Dialoghi()
            d.Gestisci(Of DallaNix.frmConticorrentiList)(Sub(l) l.BeginInvoke(Sub()
                d.Gestisci(Of DallaNix.frmConticorrentiGest)(Sub(g) g.BeginInvoke(Sub()
                    chiusi.Add(g)
                    g.Button1.PerformClick()
                End Sub))
                l.ToolStripSplitButton2.PerformClick()
                chiusi.Add(l)
                l.Close()
            End Sub))
            a.Main.ContiCorrentiBancariToolStripMenuItem.PerformClick()
        End Using
        Assert.Equal({True, True}, chiusi.Select(Function(f) f.IsDisposed))
        ' What is left to the finalizer runs now, and the test run goes on.
        chiusi.Clear()
        For i = 1 To 2
            GC.Collect()
            GC.WaitForPendingFinalizers()
        Next
    End Sub

End Class
