Imports System.Net.Sockets

''' <summary>
''' The VIES stand-in of stubs/vies, built and started for the test class on the port of the
''' endpoint in the test host's configuration (app.config), stopped at the end.
''' </summary>
Public Class ServerVies
    Implements IDisposable

    Private ReadOnly _server As Process

    Public Sub New()
        Dim radice = AppDomain.CurrentDomain.BaseDirectory
        Do Until Directory.Exists(Path.Combine(radice, ".ci"))
            radice = Path.GetDirectoryName(radice.TrimEnd(Path.DirectorySeparatorChar))
        Loop
        Dim vies = Path.Combine(radice, "stubs", "vies")
        ServerPosta.Esegui("dotnet", "build " & Path.Combine(vies, "ViesServer.vbproj"))
        _server = Process.Start(New ProcessStartInfo("mono", Path.Combine(vies, "bin", "Debug", "net48", "ViesServer.exe") & " 8766 " & Path.Combine(vies, "registro.txt")) With {.UseShellExecute = False})
        Dim inizio = Now
        Do
            Try
                Using c As New TcpClient("127.0.0.1", 8766)
                End Using
                Exit Do
            Catch ex As SocketException When (Now - inizio).TotalSeconds < 30
                Threading.Thread.Sleep(100)
            End Try
        Loop
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If Not _server.HasExited Then _server.Kill()
        _server.WaitForExit()
    End Sub
End Class

''' <summary>
''' The Vies button of a new invoice (frmFatturaOrdinaria.btnVies_Click) against the stand-in.
''' </summary>
<Collection("archivio")>
Public Class ViesTest
    Implements IClassFixture(Of ServerVies)

    ''' <summary>
    ''' Opens a new invoice, types the customer's VAT number, clicks Vies and returns the
    ''' customer's fields: denominazione, indirizzo, CAP, comune, provincia.
    ''' </summary>
    Private Shared Function Verifica(a As Archivio, d As Dialoghi, partitaIva As String) As String()
        Dim campi As String() = Nothing
        d.Gestisci(Of DallaNix.frmFatturaOrdinaria)(Sub(f) f.BeginInvoke(Sub()
                                                                               f.getItemFromTag("pnlCliente").Selected = True
                                                                               f.idCodiceDatiAnagrafici.Text = partitaIva
                                                                               f.btnVies.PerformClick()
                                                                               campi = {f.denominazione.Text, f.indirizzoSede.Text, f.capSede.Text, f.comuneSede.Text, CStr(f.provinciaSede.SelectedValue)}
                                                                               f.Close()
                                                                           End Sub))
        a.Main.CreaFatturaToolStripMenuItem1.PerformClick()
        Return campi
    End Function

    <Fact>
    Public Sub PartitaIvaRegistrataCompilaIlCliente()
        Using a As New Archivio(), d As New Dialoghi()
            Assert.Equal({"BIANCHI E FIGLI SNC", "CORSO GARIBALDI 25", "20121", "MILANO", "MI"}, Verifica(a, d, "09876543210"))
            Assert.StartsWith("Partita iva presente nel registro comunitario vies", Assert.Single(d.Messaggi))
        End Using
    End Sub

    <Fact>
    Public Sub PartitaIvaNonRegistrataLasciaIlClienteVuoto()
        Using a As New Archivio(), d As New Dialoghi()
            Assert.Equal({"", "", "", ""}, Verifica(a, d, "55555555555").Take(4))
            Assert.Equal("La partita iva non risulta nel registro comunitario vies", Assert.Single(d.Messaggi))
        End Using
    End Sub
End Class
