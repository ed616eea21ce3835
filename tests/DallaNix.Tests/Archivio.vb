Imports System.Data.SQLite

''' <summary>
''' A new archive in a temporary folder, opened by the program's own start-up path (frmMain.carica:
''' template copied, checkdb, settings from the archive, upgrade steps, tree). Tests that use it
''' run one at a time (collection "archivio"), because the settings and the archive are global.
''' </summary>
Public Class Archivio
    Implements IDisposable

    Public ReadOnly Cartella As String
    Public ReadOnly Main As DallaNix.frmMain

    ''' <summary>
    ''' The program reads its template database, stylesheets and schema from
    ''' Application.StartupPath, which in a test run is the test host's folder: they are put there.
    ''' The settings are first read after this, from a settings folder of this run only.
    ''' </summary>
    Shared Sub New()
        ' Each test run keeps its user settings and default archive folder to itself.
        Dim dati = Path.Combine(Path.GetTempPath(), "dallanix-test-" & Guid.NewGuid().ToString("N"))
        Environment.SetEnvironmentVariable("XDG_DATA_HOME", dati)
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", dati)
        AddHandler AppDomain.CurrentDomain.ProcessExit, Sub()
                                                            Try
                                                                Directory.Delete(dati, True)
                                                            Catch
                                                            End Try
                                                        End Sub
        For Each f In Directory.GetFiles(AppDomain.CurrentDomain.BaseDirectory).Where(Function(x) x.EndsWith(".xsl") OrElse x.EndsWith(".xsd") OrElse x.EndsWith(".sqlite"))
            File.Copy(f, Path.Combine(Application.StartupPath, Path.GetFileName(f)), True)
        Next
    End Sub

    Public Sub New(Optional regimeFiscale As String = "RF01")
        Cartella = Path.Combine(Path.GetTempPath(), "dallanix-test-" & Guid.NewGuid().ToString("N")) & Path.DirectorySeparatorChar
        Directory.CreateDirectory(Cartella)
        Dim archivi As New DallaNix.clsArchivioList
        archivi.list.Add(New DallaNix.clsArchivio With {.nome = "(predefinito)", .path = Cartella, .predefino = True})
        With DallaNix.My.Settings
            .NODBArchivi = Newtonsoft.Json.JsonConvert.SerializeObject(archivi)
            .NODBCurDirectory = Cartella
            .patches = ""
            .CPregimefiscale = regimeFiscale
            .emailaddress = ""
            .NODBImportaAuto = False
        End With
        Main = New DallaNix.frmMain()
        Main.carica()
    End Sub

    ''' <summary>
    ''' A value of the archive's database, read with the program's own data access; the values
    ''' given are @p0, @p1 ... of the query.
    ''' </summary>
    Public Function Valore(sql As String, ParamArray valori() As Object) As Object
        Return DallaNix.clsmain.getSqlValueParam(sql, Nothing, valori)
    End Function

    ''' <summary>Runs a statement on the archive's database, as Valore reads.</summary>
    Friend Shared Sub Sql(testo As String, ParamArray valori() As Object)
        DallaNix.clsmain.execsqlParam(testo, Nothing, valori)
    End Sub

    Public Function Percorso(cartellaArchivio As String) As String
        Return DallaNix.clsmain.getUserPath(cartellaArchivio)
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Main.Dispose()
        SQLiteConnection.ClearAllPools()
        Try
            Directory.Delete(Cartella, True)
        Catch
        End Try
    End Sub
End Class

<CollectionDefinition("archivio", DisableParallelization:=True)>
Public Class ArchivioCollection
End Class
