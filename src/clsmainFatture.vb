Imports System.Data.SQLite
Imports System.IO

Partial Public Class clsmain

    ''' <summary>
    ''' Document types offered by the ordinary invoice form for a group, taken from the TipoDocumento
    ''' table: invoices, variation notes (TD04, TD05) or self-invoices.
    ''' </summary>
    Public Shared Function TipiDocumentoList(g As gruppoTipoDocumento) As List(Of FatturaElettronica.Tabelle.Tabella)
        Dim codici() As String
        Select Case g
            Case gruppoTipoDocumento.NotaVariazione
                codici = {"TD04", "TD05"}
            Case gruppoTipoDocumento.Autofattura
                codici = {"TD16", "TD17", "TD18", "TD19", "TD20", "TD21", "TD22", "TD23", "TD27", "TD28"}
            Case Else
                codici = {"TD01", "TD02", "TD03", "TD06", "TD24", "TD25", "TD26"}
        End Select
        Return New FatturaElettronica.Tabelle.TipoDocumento().List.Where(Function(t) codici.Contains(t.Codice)).Cast(Of FatturaElettronica.Tabelle.Tabella).ToList
    End Function

    ''' <summary>
    ''' Country and fiscal code of the transmitter, the first part of every file name sent to SDI,
    ''' as set in DatiTrasmissione.IdTrasmittente.
    ''' </summary>
    Public Shared Function getPreFileName() As String
        Return If(My.Settings.CPPREIVA <> "", My.Settings.CPPREIVA, "IT") & My.Settings.CDFAmministratore
    End Function

    ''' <summary>
    ''' Writes n in base 36 (0-9, A-Z), so that the five alphanumeric characters allowed for the
    ''' progressive of a file name hold numbers up to 60466175. For example, 42 gives "16".
    ''' </summary>
    Public Shared Function IntToStringFast(n As Long) As String
        Const cifre As String = "0123456789ABCDEFGHIJKLMNOPQRSTUVWXYZ"
        Dim s As String = ""
        Do
            s = cifre(CInt(n Mod 36)) & s
            n \= 36
        Loop While n > 0
        Return s
    End Function

    ''' <summary>
    ''' Name of the XML file of an invoice with the given sending progressive, for example
    ''' IT01234567890_00016.xml.
    ''' </summary>
    Public Shared Function getXmlFileName(progressivo As Long) As String
        Return getPreFileName() & "_" & IntToStringFast(progressivo).PadLeft(5, "0") & ".xml"
    End Function

    ''' <summary>
    ''' Takes the next sending progressive: the counter is raised in the user settings and mirrored
    ''' in tbl_settings, as a new invoice does when it is opened.
    ''' </summary>
    Public Shared Function getNextInvioFatture(Optional conn As SQLiteConnection = Nothing) As Long
        My.Settings.progressivoInvioFatture += 1
        My.Settings.Save()
        execsqlParam("update tbl_settings set value=@p0 where key=@p1", conn, CStr(My.Settings.progressivoInvioFatture), "progressivoInvioFatture")
        Return My.Settings.progressivoInvioFatture
    End Function

    ''' <summary>
    ''' Id of the tbl_fatture row of one body of a file, 0 when there is none.
    ''' </summary>
    Public Shared Function idFatturaFromFilename(fileName As String, nbody As Short) As Long
        Dim id As Object = getSqlValueParam("select id from tbl_fatture where file=@p0 and nbody=@p1", Nothing, fileName, nbody)
        If IsNothing(id) OrElse IsDBNull(id) Then Return 0
        Return id
    End Function

    ''' <summary>
    ''' True when the line number is one of the lines subject to the social security fund. The list
    ''' may be Nothing.
    ''' </summary>
    Public Shared Function hasCassa(lines As List(Of Integer), numeroLinea As Integer) As Boolean
        Return Not IsNothing(lines) AndAlso lines.Contains(numeroLinea)
    End Function

    ''' <summary>
    ''' Registers a payment of an invoice in tbl_pagamenti. The amount goes in Uscita whatever the
    ''' direction, as upgrade step 7 left the table. numeroRigaDettaglio is the 1-based instalment
    ''' the payment settles, NULL when omitted.
    ''' </summary>
    Public Shared Sub addPagamento(id_fattura As Long, importo As Decimal, dataRiferimento As Date, dataEsecuzione As Date, nbody As Short, Optional numeroRigaDettaglio As Object = Nothing, Optional riferimento As String = Nothing)
        execsqlParam("insert into tbl_pagamenti (id_fattura,Uscita,DataRiferimento,DataEsecuzione,nbody,numeroRigaDettaglio,Riferimento) values (@p0,@p1,@p2,@p3,@p4,@p5,@p6)", Nothing,
                     id_fattura, importo, Format(dataRiferimento, "yyyy-MM-dd"), Format(dataEsecuzione, "yyyy-MM-dd"), nbody, numeroRigaDettaglio, riferimento)
    End Sub

    ''' <summary>
    ''' With the invoice id only, removes all its payments; with an instalment row, only the
    ''' payments of that row in that body.
    ''' </summary>
    Public Shared Sub delPagamento(id_fattura As Long, Optional numeroRigaDettaglio As Integer = -1, Optional nbody As Integer = 0)
        If numeroRigaDettaglio = -1 Then
            execsqlParam("delete from tbl_pagamenti where id_fattura=@p0", Nothing, id_fattura)
        Else
            execsqlParam("delete from tbl_pagamenti where id_fattura=@p0 and numeroRigaDettaglio=@p1 and nbody=@p2", Nothing, id_fattura, numeroRigaDettaglio, nbody)
        End If
    End Sub

    ''' <summary>
    ''' Copies an issued invoice into a new one to send, dated data: it takes the next sending
    ''' progressive and file name, the next number of the document type's numbering group in the
    ''' year of data, and the descriptions of the products it uses with their {df ...} placeholders
    ''' worked out on data. Payment details are left out. The copy is written to the "da inviare"
    ''' folder and stored in the database before returning.
    ''' </summary>
    Public Shared Function duplicaFattura(file As String, data As Date) As duplicaRes
        Dim res As New duplicaRes
        Dim conn As SQLiteConnection = openConn()
        Dim sorgente As DataRow = getSqlRowParam("select id,esito,direzione,id_metodo_pagamento from tbl_fatture where file=@p0", conn, file)
        Dim esito As Stati = Stati.NotSet
        If Not IsDBNull(sorgente("esito")) Then esito = sorgente("esito")
        Dim f As FatturaElettronica.Ordinaria.FatturaOrdinaria = readFatturaElettronica(getUserPath(getFolderFromEsito(esito, sorgente("direzione"))) & file, True)
        Dim body = f.FatturaElettronicaBody(0)

        res.tipo = body.DatiGenerali.DatiGeneraliDocumento.TipoDocumento
        res.progid = getNextInvioFatture(conn)
        f.FatturaElettronicaHeader.DatiTrasmissione.ProgressivoInvio = res.progid

        ' The number follows the rule of frmFatturaOrdinaria's document type choice: the highest
        ' number of the same group and year plus one, "NULL" for a group without numbering.
        res.lastnum = "NULL"
        Dim gruppo As Object = getSqlValueParam("select grpNumerazione from tbl_segno_tipo_doc where tipo=@p0", conn, res.tipo)
        If Not IsNothing(gruppo) AndAlso Not IsDBNull(gruppo) AndAlso gruppo > 0 Then
            Dim ultimo As Object = getSqlValueParam("select numero from tbl_fatture inner join tbl_segno_tipo_doc on tbl_fatture.tipo=tbl_segno_tipo_doc.tipo where anno=@p0 and grpNumerazione=@p1 and direzione=0 order by CAST(numero AS INT) desc limit 1", conn, data.Year, gruppo)
            Dim numero As Long
            If Not IsNothing(ultimo) Then Long.TryParse(ultimo.ToString, numero)
            res.lastnum = "'" & (numero + 1) & "'"
            body.DatiGenerali.DatiGeneraliDocumento.Numero = numero + 1
        End If
        body.DatiGenerali.DatiGeneraliDocumento.Data = data

        For Each line In body.DatiBeniServizi.DettaglioLinee
            If line.CodiceArticolo.Count > 0 Then
                Dim descrizione As Object = getSqlValueParam("select descrizione from fa_prodotti where codice=@p0", conn, line.CodiceArticolo(0).CodiceValore)
                If Not IsNothing(descrizione) AndAlso Not IsDBNull(descrizione) Then line.Descrizione = descParse(descrizione, data)
            End If
        Next
        body.DatiPagamento.Clear()

        If Not IsDBNull(sorgente("id_metodo_pagamento")) Then res.id_pag = sorgente("id_metodo_pagamento")
        conn.Close()

        res.file = getUserPath(getFolderFromEsito(Stati.NotSet)) & getXmlFileName(res.progid)
        writefile(res.file, f)
        res.id_fattura = fatturestoredata(f, res.file, False, Nothing)(0)
        Return res
    End Function

    ''' <summary>
    ''' Reads again the file of every invoice in tbl_fatture and stores its data through
    ''' fatturestoredata (totals, lines, payment details, counterpart). Files missing from their
    ''' folder are skipped. The main form's status bar shows the progress.
    ''' </summary>
    Public Shared Sub servizioIndicizzazioneFatture(main As frmMain)
        Dim ds As DataSet = getSqlDataset("select distinct file,esito,direzione from tbl_fatture", Nothing)
        main.tslabel.Text = "Indicizzazione fatture..."
        main.tsprogressbar.Minimum = 0
        main.tsprogressbar.Value = 0
        main.tsprogressbar.Maximum = ds.Tables(0).Rows.Count
        For Each r As DataRow In ds.Tables(0).Rows
            Dim esito As Stati = Stati.NotSet
            If Not IsDBNull(r("esito")) Then esito = r("esito")
            Dim direzione As Boolean = Not IsDBNull(r("direzione")) AndAlso r("direzione")
            Dim percorso As String = getUserPath(getFolderFromEsito(esito, direzione)) & r("file")
            If File.Exists(percorso) Then
                If getFatturaVersione(percorso) = FatturaVersione.Semplificata Then
                    Dim fs As FatturaElettronica.Semplificata.FatturaSemplificata = readFatturaElettronicaSemplificata(percorso, True)
                    If Not IsNothing(fs) Then fatturestoredata(fs, percorso, direzione, Nothing)
                Else
                    Dim fo As FatturaElettronica.Ordinaria.FatturaOrdinaria = readFatturaElettronica(percorso, True)
                    If Not IsNothing(fo) Then fatturestoredata(fo, percorso, direzione, Nothing)
                End If
            End If
            main.tsprogressbar.Value += 1
            Application.DoEvents()
        Next
        main.tslabel.Text = ""
    End Sub

End Class
