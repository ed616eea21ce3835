Imports System.Configuration
Imports System.Data.SQLite
Imports System.Globalization

Partial Public Class clsmain

    ''' <summary>
    ''' Opens the database of the current archive. The connection string is My.Settings.connstr
    ''' with {path} replaced as frmMain.checkdb does it. The caller closes the connection.
    ''' </summary>
    Public Shared Function openConn() As SQLiteConnection
        Dim conn As New SQLiteConnection(My.Settings.connstr.Replace("{path}", getUserPath("database") & "\"), True)
        conn.Open()
        Return conn
    End Function

    ''' <summary>
    ''' Runs a statement and returns the number of rows it changed. With no connection, one is
    ''' opened for this statement only.
    ''' </summary>
    Public Shared Function execsql(sql As String, Optional conn As SQLiteConnection = Nothing) As Integer
        Return execsqlParam(sql, conn)
    End Function

    ''' <summary>
    ''' First column of the first row; Nothing when the query returns no row, DBNull when the value
    ''' is NULL.
    ''' </summary>
    Public Shared Function getSqlValue(sql As String, conn As SQLiteConnection) As Object
        Return getSqlValueParam(sql, conn)
    End Function

    Public Shared Function getSqlDataset(sql As String, Optional conn As SQLiteConnection = Nothing) As DataSet
        Return getSqlDatasetParam(sql, conn)
    End Function

    ''' <summary>
    ''' First row of the result, or Nothing when there is none.
    ''' </summary>
    Public Shared Function getSqlRow(sql As String, Optional conn As SQLiteConnection = Nothing) As DataRow
        Return getSqlRowParam(sql, conn)
    End Function

    ' The ...Param forms take the values of @p0, @p1 ... in order (Nothing is NULL). With no
    ' connection, one is opened for that statement only.
    Private Shared Function eseguiComando(Of T)(sql As String, conn As SQLiteConnection, valori() As Object, lavoro As Func(Of SQLiteCommand, T)) As T
        Dim chiudi As Boolean = IsNothing(conn)
        If chiudi Then conn = openConn()
        Try
            Using cmd As New SQLiteCommand(sql, conn)
                For i As Integer = 0 To valori.Length - 1
                    cmd.Parameters.AddWithValue("@p" & i, If(valori(i), DBNull.Value))
                Next
                Return lavoro(cmd)
            End Using
        Finally
            If chiudi Then conn.Close()
        End Try
    End Function

    Friend Shared Function execsqlParam(sql As String, conn As SQLiteConnection, ParamArray valori() As Object) As Integer
        Return eseguiComando(sql, conn, valori, Function(cmd) cmd.ExecuteNonQuery())
    End Function

    Friend Shared Function getSqlValueParam(sql As String, conn As SQLiteConnection, ParamArray valori() As Object) As Object
        Return eseguiComando(sql, conn, valori, Function(cmd) cmd.ExecuteScalar())
    End Function

    Friend Shared Function getSqlDatasetParam(sql As String, conn As SQLiteConnection, ParamArray valori() As Object) As DataSet
        Return eseguiComando(sql, conn, valori, Function(cmd)
                                                    Dim ds As New DataSet
                                                    Using da As New SQLiteDataAdapter(cmd)
                                                        da.Fill(ds)
                                                    End Using
                                                    Return ds
                                                End Function)
    End Function

    Friend Shared Function getSqlRowParam(sql As String, conn As SQLiteConnection, ParamArray valori() As Object) As DataRow
        Dim ds As DataSet = getSqlDatasetParam(sql, conn, valori)
        If ds.Tables.Count > 0 AndAlso ds.Tables(0).Rows.Count > 0 Then Return ds.Tables(0).Rows(0)
        Return Nothing
    End Function

    ''' <summary>
    ''' Stores the values (Nothing is NULL) in those columns of fa_cliente: a new row when id is 0,
    ''' otherwise the row with that id.
    ''' </summary>
    Friend Shared Sub scriviCliente(colonne As String(), valori As Object(), id As Long)
        Dim posti = colonne.Select(Function(c, i) "@p" & i)
        If id = 0 Then
            execsqlParam("insert into fa_cliente (" & String.Join(",", colonne) & ") values (" & String.Join(",", posti) & ")", Nothing, valori)
        Else
            execsqlParam("update fa_cliente set " & String.Join(",", colonne.Zip(posti, Function(c, p) c & "=" & p)) & " where id=@p" & colonne.Length, Nothing, valori.Concat({CObj(id)}).ToArray)
        End If
    End Sub

    ''' <summary>
    ''' Copies every setting whose name does not start with NODB into tbl_settings of the current
    ''' archive, as text written with the invariant culture.
    ''' </summary>
    Public Shared Sub MySettingsToDB()
        ' No archive is open (Gestione archivi blanks the path it could not find): nothing to write to.
        If My.Settings.NODBCurDirectory = "" Then Return
        Dim conn As SQLiteConnection = openConn()
        Using tr As SQLiteTransaction = conn.BeginTransaction()
            For Each p As SettingsProperty In My.Settings.Properties
                If Not p.Name.StartsWith("NODB") Then
                    execsqlParam("insert or replace into tbl_settings (key,value) values (@p0,@p1)", conn, p.Name, Convert.ToString(My.Settings(p.Name), CultureInfo.InvariantCulture))
                End If
            Next
            tr.Commit()
        End Using
        conn.Close()
    End Sub

    ''' <summary>
    ''' Loads the settings stored in tbl_settings of the current archive. Keys that are not
    ''' settings, NODB settings and NULL values are skipped; settings with no row keep their value.
    ''' </summary>
    Public Shared Sub MySettingsFromDB()
        Dim ds As DataSet = getSqlDataset("select key,value from tbl_settings", Nothing)
        For Each r As DataRow In ds.Tables(0).Rows
            Dim p As SettingsProperty = My.Settings.Properties(r("key").ToString)
            If Not IsNothing(p) AndAlso Not p.Name.StartsWith("NODB") AndAlso Not IsDBNull(r("value")) Then
                My.Settings(p.Name) = Convert.ChangeType(r("value"), p.PropertyType, CultureInfo.InvariantCulture)
            End If
        Next
    End Sub

End Class
