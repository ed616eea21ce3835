' Runs a one-time sequence of numbered upgrade steps against the application's SQLite database,
' its invoice files on disk and its user settings, and records which steps have already run. The
' identifiers of applied steps are read from a ';'-separated setting, each block runs only when
' its identifier is missing, and the updated list is written back after the connection is closed.
' The steps rely on clsmain helpers to query, execute SQL and inspect the schema, so most of them
' check for a table, column or row before creating it. Within one call the steps run in ascending
' order, and later steps assume the schema that earlier ones leave behind. Option Compare Text
' makes the file's = and <> string comparisons case-insensitive, such as the extension checks
' against ".zip".
Option Compare Text

Imports System.Data.SQLite

Partial Public Class frmMain
    Inherits Form

    ''' <summary>
    ''' On a first run with no recorded identifiers, every block executes in order, including the
    ''' table rebuilds and file moves. Calling it again after a successful run only opens and closes
    ''' the connection and saves the same list again.
    ''' </summary>
    Public Sub patches()
        ' Holds the identifiers of applied steps as strings. List.Contains compares them exactly,
        ' so "7" and "07" would count as different steps. Identifiers need not be contiguous: "24"
        ' follows "22".
        Dim patches As New List(Of String)

        ' A missing or empty setting leaves the list empty, and then every step below runs. In VB
        ' a Nothing string already equals "", so the IsNothing test is an extra guard.
        If Not IsNothing(My.Settings.patches) AndAlso My.Settings.patches <> "" Then
            ' Splitting "1;2;3" gives the three identifiers "1", "2" and "3". The same separator
            ' is used when the list is written back at the end.
            patches = My.Settings.patches.Split(";").ToList
        End If

        ' One connection is opened for the whole sequence and passed to each helper. The Finally
        ' block closes it even when a step throws.
        Dim conn = clsmain.openConn
        ' Only the connection is released on failure. The save of the applied list sits after End
        ' Try, so an exception skips it, and every step of this run is attempted again on the next
        ' call, including the steps that completed. That is why most steps check for existing
        ' tables, columns and rows first.
        Try
        ' Step 1 adds the ritenuta flag to products. ALTER TABLE leaves existing rows NULL, so
        ' they are then set to 0.
        If Not patches.Contains("1") Then
            If clsmain.checkColumnExist("fa_prodotti", "ritenuta", conn) = False Then
                clsmain.execsql("ALTER TABLE fa_prodotti ADD COLUMN ritenuta BOOLEAN", conn)
                clsmain.execsql("update fa_prodotti set ritenuta=0 where ritenuta is null", conn)
            End If
            patches.Add("1")
        End If

        'fatti
        If Not patches.Contains("2") Then
            ' Step 2 seeds the payment methods table by name. Each row is inserted only when a
            ' select by nome_pagamento returns nothing, so a row with the same name is kept and
            ' not duplicated. Each scadenza value holds ';'-separated fields, and multi-part
            ' values join their parts with '~'.
            If IsNothing(clsmain.getSqlValue("select id from tbl_metodi_pagamento where nome_pagamento='Bonifico vista fattura'", conn)) Then
                ' Single-part rows use either 'I;0' or a three-field value whose middle field is
                ' 100.
                clsmain.execsql("insert into tbl_metodi_pagamento (nome_pagamento,fa_modalita_pagamento,scadenza) values ('Bonifico vista fattura','MP05','I;0')", conn)
            End If
            If IsNothing(clsmain.getSqlValue("select id from tbl_metodi_pagamento where nome_pagamento='Riba a 30 giorni'", conn)) Then
                clsmain.execsql("insert into tbl_metodi_pagamento (nome_pagamento,fa_modalita_pagamento,scadenza) values ('Riba a 30 giorni','MP12','30;100;True')", conn)
            End If
            If IsNothing(clsmain.getSqlValue("select id from tbl_metodi_pagamento where nome_pagamento='Bonifico 30 giorni F.M.'", conn)) Then
                clsmain.execsql("insert into tbl_metodi_pagamento (nome_pagamento,fa_modalita_pagamento,scadenza) values ('Bonifico 30 giorni F.M.','MP05','30;100;True')", conn)
            End If
            If IsNothing(clsmain.getSqlValue("select id from tbl_metodi_pagamento where nome_pagamento='Bonifico 60 giorni F.M.'", conn)) Then
                clsmain.execsql("insert into tbl_metodi_pagamento (nome_pagamento,fa_modalita_pagamento,scadenza) values ('Bonifico 60 giorni F.M.','MP05','60;100;True')", conn)
            End If
            If IsNothing(clsmain.getSqlValue("select id from tbl_metodi_pagamento where nome_pagamento='Bonifico 90 giorni F.M.'", conn)) Then
                clsmain.execsql("insert into tbl_metodi_pagamento (nome_pagamento,fa_modalita_pagamento,scadenza) values ('Bonifico 90 giorni F.M.','MP05','90;100;True')", conn)
            End If
            If IsNothing(clsmain.getSqlValue("select id from tbl_metodi_pagamento where nome_pagamento='Bonifico 30 - 60 - 90 giorni F.M.'", conn)) Then
                ' In the multi-part values the middle fields add up to 100: 33+33+34 here, and
                ' 50+50 and 25+25+25+25 in the Riba rows below. This row's third fields are False;
                ' step 7 later rewrites them to True for any row with this name.
                clsmain.execsql("insert into tbl_metodi_pagamento (nome_pagamento,fa_modalita_pagamento,scadenza) values ('Bonifico 30 - 60 - 90 giorni F.M.','MP05','30;33;False~60;33;False~90;34;False')", conn)
            End If
            If IsNothing(clsmain.getSqlValue("select id from tbl_metodi_pagamento where nome_pagamento='Bonifico 120 giorni F.M.'", conn)) Then
                clsmain.execsql("insert into tbl_metodi_pagamento (nome_pagamento,fa_modalita_pagamento,scadenza) values ('Bonifico 120 giorni F.M.','MP05','120;100;True')", conn)
            End If

            'Riba
            If IsNothing(clsmain.getSqlValue("select id from tbl_metodi_pagamento where nome_pagamento='Riba 30 - 60 giorni F.M'", conn)) Then
                ' This name has no final period after F.M, unlike most other F.M. names, so the
                ' existence check and any lookup by name must use it exactly as written.
                clsmain.execsql("insert into tbl_metodi_pagamento (nome_pagamento,fa_modalita_pagamento,scadenza) values ('Riba 30 - 60 giorni F.M','MP12','30;50;True~60;50;True')", conn)
            End If
            If IsNothing(clsmain.getSqlValue("select id from tbl_metodi_pagamento where nome_pagamento='Riba 30 - 60 - 90 giorni F.M.'", conn)) Then
                clsmain.execsql("insert into tbl_metodi_pagamento (nome_pagamento,fa_modalita_pagamento,scadenza) values ('Riba 30 - 60 - 90 giorni F.M.','MP12','30;33;True~60;33;True~90;34;True')", conn)
            End If
            If IsNothing(clsmain.getSqlValue("select id from tbl_metodi_pagamento where nome_pagamento='Riba 60 giorni F.M.'", conn)) Then
                clsmain.execsql("insert into tbl_metodi_pagamento (nome_pagamento,fa_modalita_pagamento,scadenza) values ('Riba 60 giorni F.M.','MP12','60;100;True')", conn)
            End If
            If IsNothing(clsmain.getSqlValue("select id from tbl_metodi_pagamento where nome_pagamento='Riba 90 giorni F.M.'", conn)) Then
                clsmain.execsql("insert into tbl_metodi_pagamento (nome_pagamento,fa_modalita_pagamento,scadenza) values ('Riba 90 giorni F.M.','MP12','90;100;True')", conn)
            End If

            ' Assegno, Assegno circolare and Carta di credito all use 'I;0', each with its own
            ' fa_modalita_pagamento code.
            If IsNothing(clsmain.getSqlValue("select id from tbl_metodi_pagamento where nome_pagamento='Assegno'", conn)) Then
                clsmain.execsql("insert into tbl_metodi_pagamento (nome_pagamento,fa_modalita_pagamento,scadenza) values ('Assegno','MP02','I;0')", conn)
            End If
            If IsNothing(clsmain.getSqlValue("select id from tbl_metodi_pagamento where nome_pagamento='Assegno circolare'", conn)) Then
                clsmain.execsql("insert into tbl_metodi_pagamento (nome_pagamento,fa_modalita_pagamento,scadenza) values ('Assegno circolare','MP03','I;0')", conn)
            End If
            If IsNothing(clsmain.getSqlValue("select id from tbl_metodi_pagamento where nome_pagamento='Carta di credito'", conn)) Then
                clsmain.execsql("insert into tbl_metodi_pagamento (nome_pagamento,fa_modalita_pagamento,scadenza) values ('Carta di credito','MP08','I;0')", conn)
            End If

            If IsNothing(clsmain.getSqlValue("select id from tbl_metodi_pagamento where nome_pagamento='Riba 30 - 60 - 90 - 120 giorni F.M'", conn)) Then
                clsmain.execsql("insert into tbl_metodi_pagamento (nome_pagamento,fa_modalita_pagamento,scadenza) values ('Riba 30 - 60 - 90 - 120 giorni F.M','MP12','30;25;True~60;25;True~90;25;True~120;25;True')", conn)
            End If
            patches.Add("2")
        End If

        'fatto
        If Not patches.Contains("3") Then
            ' Step 3 clears the stored last-read marker for mail. Steps 5, 6 and 10 clear it
            ' again, while steps 12 and 15 move it back a month instead.
            My.Settings.emailUltimaLettura = Nothing
            patches.Add("3")
        End If
        'fatto
        If Not patches.Contains("4") Then
            ' Step 4 first copies the database file to a fixed backup name in the same folder,
            ' overwriting any earlier copy with that name. Steps 6 and 7 do the same with their
            ' own names. If the copy throws, nothing else in the step runs.
            System.IO.File.Copy(clsmain.getUserPath("database") & "\dallanix.sqlite", clsmain.getUserPath("database") & "\dallanix-bk-1-2-4.sqlite", True)

            '#1
            If clsmain.checkTableExist(conn, "tbl_fatture_righe") = False Then
                ' Invoice lines are keyed by invoice id plus line number. ON DELETE CASCADE
                ' removes them with their invoice, but only on connections where SQLite foreign
                ' key enforcement is on.
                clsmain.execsql("CREATE TABLE tbl_fatture_righe (
                                        id_fattura  INTEGER         REFERENCES tbl_fatture (id) ON DELETE CASCADE,
                                        nRiga INT,
                                        id_prodotto INTEGER         REFERENCES fa_prodotti (ID),
                                        codice VARCHAR (15),
                                        descrizione VARCHAR (255),
                                        prezzo DECIMAL (16, 4),
                                        quantita DECIMAL (15, 5),
                                        um VARCHAR (10),
                                        aliquotaIva INT,
                                        cassaPrev   BOOLEAN         DEFAULT (False),
                                        PRIMARY KEY (
                                            id_fattura,
                                            nRiga
                                        )
                                    )", conn)
            End If

            '#2
            If clsmain.checkColumnExist("fa_prodotti", "cassaprev", conn) = False Then
                ' ALTER TABLE ADD COLUMN without a default leaves existing rows NULL, so the
                ' update gives every product a definite 0.
                clsmain.execsql("ALTER TABLE fa_prodotti ADD COLUMN cassaprev BOOLEAN", conn)
                clsmain.execsql("update fa_prodotti set cassaprev=0 where cassaprev is null", conn)
            End If

            '#3 Per gestione ripristino ATTESA da vecchio menu annulla
            clsmain.execsql("update tbl_fatture set esito=null where direzione=1", conn)

            '#4
            If clsmain.checkColumnExist("fa_prodotti", "cassaprev", conn) = False Then
                clsmain.execsql("ALTER TABLE fa_prodotti ADD COLUMN cassaprev BOOLEAN", conn)
            End If

            '#5
            If clsmain.checkColumnExist("tbl_fatture", "RinnovaOgni", conn) = False Then
                ' Each invoice column is added under its own guard, so a run that stopped partway
                ' can resume without a duplicate-column error.
                clsmain.execsql("ALTER TABLE tbl_fatture ADD COLUMN RinnovaOgni INT", conn)
            End If
            If clsmain.checkColumnExist("tbl_fatture", "RinnovoFineMese", conn) = False Then
                clsmain.execsql("ALTER TABLE tbl_fatture ADD COLUMN RinnovoFineMese BOOLEAN", conn)
            End If
            If clsmain.checkColumnExist("tbl_fatture", "RinnovaIl", conn) = False Then
                clsmain.execsql("ALTER TABLE tbl_fatture ADD COLUMN RinnovaIl DATETIME", conn)
            End If
            If clsmain.checkColumnExist("tbl_fatture", "ImponibileTotaleDocumento", conn) = False Then
                ' The two totals get DEFAULT (0). SQLite gives existing rows the constant default
                ' of a newly added column, so no backfill update follows.
                clsmain.execsql("ALTER TABLE tbl_fatture ADD COLUMN ImponibileTotaleDocumento DECIMAL (16, 4) DEFAULT (0)", conn)
            End If
            If clsmain.checkColumnExist("tbl_fatture", "IvaTotale", conn) = False Then
                clsmain.execsql("ALTER TABLE tbl_fatture ADD COLUMN  IvaTotale DECIMAL (16, 4) DEFAULT (0)", conn)
            End If

            '#6
            If clsmain.checkTableExist(conn, "tbl_categorie_spesa") = False Then
                ' Spending categories. fa_cliente and, from step 16, tbl_altre_uscite and the
                ' invoice lines refer to this id with ON DELETE SET NULL.
                clsmain.execsql("CREATE TABLE tbl_categorie_spesa (
                                    id        INTEGER      PRIMARY KEY AUTOINCREMENT,
                                    Categoria VARCHAR (20) 
                                );", conn)
            End If

            '#7
            If clsmain.checkTableExist(conn, "tbl_segno_tipo_doc") = False Then
                ' Tipo is the primary key, so each document type appears once. Every type inserted
                ' in this step gets Segno 1 except TD04, which gets -1 and gest False.
                clsmain.execsql("CREATE TABLE tbl_segno_tipo_doc (
                                        Tipo  VARCHAR (10) PRIMARY KEY,
                                        Segno INTEGER,
                                        gest  BOOLEAN      DEFAULT (true) 
                                    );", conn)
            End If
            ' Each type is inserted only when missing, so a row already present keeps its Segno
            ' and gest values.
            If IsNothing(clsmain.getSqlValue("select tipo from tbl_segno_tipo_doc where tipo='TD01'", conn)) Then
                clsmain.execsql("insert into tbl_segno_tipo_doc (Tipo,segno,gest) values ('TD01',1,True)", conn)
            End If
            If IsNothing(clsmain.getSqlValue("select tipo from tbl_segno_tipo_doc where tipo='TD02'", conn)) Then
                clsmain.execsql("insert into tbl_segno_tipo_doc (Tipo,segno,gest) values ('TD02',1,True)", conn)
            End If
            If IsNothing(clsmain.getSqlValue("select tipo from tbl_segno_tipo_doc where tipo='TD03'", conn)) Then
                clsmain.execsql("insert into tbl_segno_tipo_doc (Tipo,segno,gest) values ('TD03',1,True)", conn)
            End If
            If IsNothing(clsmain.getSqlValue("select tipo from tbl_segno_tipo_doc where tipo='TD04'", conn)) Then
                clsmain.execsql("insert into tbl_segno_tipo_doc (Tipo,segno,gest) values ('TD04',-1,False)", conn)
            End If
            If IsNothing(clsmain.getSqlValue("select tipo from tbl_segno_tipo_doc where tipo='TD05'", conn)) Then
                clsmain.execsql("insert into tbl_segno_tipo_doc (Tipo,segno,gest) values ('TD05',1,True)", conn)
            End If
            If IsNothing(clsmain.getSqlValue("select tipo from tbl_segno_tipo_doc where tipo='TD06'", conn)) Then
                clsmain.execsql("insert into tbl_segno_tipo_doc (Tipo,segno,gest) values ('TD06',1,True)", conn)
            End If
            If IsNothing(clsmain.getSqlValue("select tipo from tbl_segno_tipo_doc where tipo='TD20'", conn)) Then
                ' TD20 gets Segno 1 but gest False, unlike TD01, TD02, TD03, TD05 and TD06.
                clsmain.execsql("insert into tbl_segno_tipo_doc (Tipo,segno,gest) values ('TD20',1,False)", conn)
            End If

            '#8
            If clsmain.checkColumnExist("fa_cliente", "id_cat_spesa", conn) = False Then
                ' Customers get an optional category. When foreign keys are enforced, deleting a
                ' category clears the link rather than removing the customer.
                clsmain.execsql("ALTER TABLE fa_cliente ADD COLUMN id_cat_spesa INTEGER REFERENCES tbl_categorie_spesa (id) ON DELETE SET NULL", conn)
            End If

            '#9
            My.Settings.NODBproviderfirma = "ACTALIS,ARUBAPEC,CEDACRI,INTESA,INTESA SANPAOLO,NAMIRIAL,POSTECOM,TELECOM ITALIA TRUST TECHNOLOGIES,ZUCCHETTI,ACTALIS,ARUBAPEC,BANCA D’ITALIA,CEDACRI,COMANDO C4 DIFESA- STATO MAGGIORE DELLA DIFESA,CONSIGLIO NAZIONALE DEI DOTTORI COMMERCIALISTI E DEGLI ESPERTI CONTABILI,CONSIGLIO NAZIONALE DEL NOTARIATO,LOMBARDIA INFORMATICA,INFOCERT"
            ' The settings are saved here as well as at the end, so the comma-separated list above
            ' is kept even if a later step throws.
            My.Settings.Save()

            '#10
            fixdata(conn, "tbl_fatture", "data")
            '#11
            fixdata(conn, "tbl_invii", "DataInvio")
            '#12
            fixdata(conn, "fa_dettaglio_pagamenti", "DataRiferimentoTerminiPagamento")

            ' The identifier is added before the indexing call and the setting change below, but
            ' all of them still depend on the final save to be recorded.
            patches.Add("4")

            clsmain.servizioIndicizzazioneFatture(Me)

            My.Settings.CPPREIVA = "IT"
            My.Settings.Save()
#Disable Warning BC42105 ' La funzione non restituisce un valore su tutti i percorsi del codice
        End If
#Enable Warning BC42105 ' La funzione non restituisce un valore su tutti i percorsi del codice
        ' Step 5 only clears the mail marker again. The change is persisted by the Save after the
        ' steps.
        If Not patches.Contains("5") Then
            My.Settings.emailUltimaLettura = Nothing
            patches.Add("5")
        End If
        If Not patches.Contains("6") Then
#Disable Warning BC42105 ' La funzione non restituisce un valore su tutti i percorsi del codice
            ' Step 6 backs up the database under its own fixed name before it touches any invoice
            ' files.
            System.IO.File.Copy(clsmain.getUserPath("database") & "\dallanix.sqlite", clsmain.getUserPath("database") & "\dallanix-bk-1-2-7.sqlite", True)
#Enable Warning BC42105 ' La funzione non restituisce un valore su tutti i percorsi del codice

            ' DataRicezioneInvio starts out NULL for existing invoices; step 7 fills it from Data.
            If clsmain.checkColumnExist("tbl_fatture", "DataRicezioneInvio", conn) = False Then
                clsmain.execsql("ALTER TABLE tbl_fatture ADD COLUMN DataRicezioneInvio DATE", conn)
            End If
            If clsmain.checkColumnExist("fa_prezzi", "natura", conn) = False Then
                clsmain.execsql("ALTER TABLE fa_prezzi ADD COLUMN natura varchar(2)", conn)
            End If

            ' A counter of 0 is taken as unset and seeded with the number of invoices. count(id)
            ' skips NULL ids, and an empty table gives 0, which leaves the setting at 0.
            If My.Settings.progressivoInvioFatture = 0 Then
                My.Settings.progressivoInvioFatture = clsmain.getSqlValue("select count(id) as cnt from tbl_fatture", conn)
            End If

            ' Scans the archive folder for state NotSet. The second argument to getFolderFromEsito
            ' is False here, as it is for every NotSet lookup in this method.
            Dim di As New IO.DirectoryInfo(clsmain.getUserPath(clsmain.getFolderFromEsito(clsmain.Stati.NotSet, False)))
            ' A GetFiles pattern with a three-letter extension can also match longer extensions
            ' that start with it, so the loop checks the extension again exactly. Under Option
            ' Compare Text that check ignores case, so .ZIP also passes.
            Dim aryFi As IO.FileSystemInfo() = di.GetFiles("*.zip")
            Dim fi As IO.FileInfo

            ' Archives are processed oldest first by creation time. If an entry name appears in
            ' several archives, the last update wins and the invoice ends up pointing to the
            ' newest archive.
            For Each fi In aryFi.OrderBy(Function(f) f.CreationTime)
                If fi.Extension.ToLower = ".zip" Then

                    ' Names go into the SQL as literals with each ' doubled, so O'B.zip becomes
                    ' 'O''B.zip'. Only archives already registered in tbl_invii are used.
                    Dim invioExists = clsmain.getSqlValue("select id from tbl_invii where file='" & fi.Name.Replace("'", "''") & "'", conn)
                    If Not IsNothing(invioExists) Then
                        Dim invioID As Long = invioExists
                        ' Every entry name in the archive is matched against tbl_fatture.file, and
                        ' each matching invoice gets this send id.
                        Using zip As Ionic.Zip.ZipFile = Ionic.Zip.ZipFile.Read(fi.FullName)
                        For Each e As String In zip.EntryFileNames
                            clsmain.execsql("update tbl_fatture set id_invio=" & invioID & " where file='" & e.Replace("'", "''") & "'", conn)
                        Next
                        End Using
                    End If
                End If
            Next


            ' The subquery picks file names that occur more than once among outgoing invoices
            ' (direzione=0), compared in upper case. The outer join then returns every invoice
            ' with such a name that has a send archive, newest id first. For example, A.xml and
            ' a.xml together qualify, while a name used only once does not.
            Dim iddRigheData = clsmain.getSqlDataset("select tbl_fatture.id,tbl_fatture.esito,tbl_fatture.file,piva,tbl_invii.file as zip from tbl_fatture inner join
                                    (select file from tbl_fatture where direzione=0 group by upper(file) having count(file)>1) as a
                                    on upper(tbl_fatture.file)=upper(a.file) inner join tbl_invii on tbl_invii.id = tbl_fatture.id_invio  order by tbl_fatture.id desc ", conn)

            Dim fatturesegnalate As New List(Of String)

            For Each t As DataRow In iddRigheData.Tables(0).Rows
                ' The same temp folder is reused for every row. ExtractAll overwrites silently, so
                ' files left by earlier rows or runs do not stop the extraction.
                Dim tempzipextractdir As String = clsmain.getUserPath("temp")

                ' The archive path is the NotSet folder with the zip name appended directly, so
                ' getUserPath must return that folder with a trailing separator.
                Using zipDoppi As Ionic.Zip.ZipFile = Ionic.Zip.ZipFile.Read(clsmain.getUserPath(clsmain.getFolderFromEsito(clsmain.Stati.NotSet, False)) & t("zip"))
                    zipDoppi.ExtractAll(tempzipextractdir, Ionic.Zip.ExtractExistingFileAction.OverwriteSilently)
                End Using
                Dim fileTrovato As Boolean = False
                ' Looks in the folder that matches the row's esito for an XML file whose name
                ' equals the row's file exactly.
                For Each filex As String In IO.Directory.GetFiles(clsmain.getUserPath(clsmain.getFolderFromEsito(t("esito"), False)), "*.xml")

                    ' String.Compare with ignoreCase False is case-sensitive even under Option
                    ' Compare Text. So A.xml and a.xml are told apart here, although the query
                    ' grouped them together.
                    If String.Compare(IO.Path.GetFileName(filex), t("file"), False) = 0 Then
                        fileTrovato = True
                    End If


                Next

                'Per gestire quelle fatture con zip mancante vuol dire che erano sommerse e devono essere cancellate dall'invio... e sarebbe l'ideale!!!!
                If fileTrovato = False Then


                    ' When no exact match exists, the copy extracted from the archive is stored
                    ' under a new name with " (1)" inserted before .xml, so A.xml becomes A
                    ' (1).xml, and the row is pointed at it. String.Replace is case-sensitive, so
                    ' a name ending in .XML keeps its name.
                    Dim nomeFile2 As String = t("file").replace(".xml", " (1).xml")

                    ' File.Copy without the overwrite flag throws if the target name already
                    ' exists. That ends the run before this step is recorded.
                    System.IO.File.Copy(tempzipextractdir & t("file"), clsmain.getUserPath(clsmain.getFolderFromEsito(t("esito"), False)) & nomeFile2)


                    ' The update selects the row by id, so only this invoice is pointed at the new
                    ' file, even when another row shares the old name.
                    clsmain.execsql("update tbl_fatture set file='" & nomeFile2.Replace("'", "''") & "' where id=" & t("id"), conn)
                End If
            Next

            iddRigheData.Clear()

            My.Settings.emailUltimaLettura = Nothing

            patches.Add("6")
#Disable Warning BC42105 ' La funzione non restituisce un valore su tutti i percorsi del codice
        End If
#Enable Warning BC42105 ' La funzione non restituisce un valore su tutti i percorsi del codice

        If Not patches.Contains("7") Then
#Disable Warning BC42105 ' La funzione non restituisce un valore su tutti i percorsi del codice
            ' Step 7 backs up the database under a third fixed name. It then passes the two
            ' payment date columns to fixdata, as step 4 did for the invoice, send and schedule
            ' dates.
            System.IO.File.Copy(clsmain.getUserPath("database") & "\dallanix.sqlite", clsmain.getUserPath("database") & "\dallanix-bk-1-2-8.sqlite", True)
#Enable Warning BC42105 ' La funzione non restituisce un valore su tutti i percorsi del codice

            fixdata(conn, "tbl_pagamenti", "Datariferimento")
            fixdata(conn, "tbl_pagamenti", "DataEsecuzione")

            ' A missing Uscita is filled from entrata on the same row; rows that already have
            ' Uscita are left untouched.
            clsmain.execsql("update tbl_pagamenti set Uscita=(case when uscita is null then entrata else uscita end) where Uscita is null", conn)

            ' For each invoice marked saldata that has neither schedule rows nor a recorded
            ' payment, this loop adds one payment for the document total, dated on the invoice
            ' date.
            Dim iddFattureGiaPagate = clsmain.getSqlDataset("select id,saldata,direzione,ImportoTotaleDocumento,DATA from tbl_fatture", conn)
            Dim importo As Decimal

            For Each t As DataRow In iddFattureGiaPagate.Tables(0).Rows
                ' t("saldata") is converted to Boolean late-bound. Only invoices with no rows in
                ' fa_dettaglio_pagamenti go on to the payment check.
                If t("saldata") Then
                    If IsNothing(clsmain.getSqlValue("select id from fa_dettaglio_pagamenti where id_fattura=" & t("id"), conn)) Then
                        ' A NULL total becomes 0, so the payment is still created, with a zero
                        ' amount.
                        importo = 0
                        If Not IsDBNull(t("ImportoTotaleDocumento")) Then
                            importo = t("ImportoTotaleDocumento")
                        End If


                        ' This second check stops a rerun from adding another payment for the same
                        ' invoice.
                        If IsNothing(clsmain.getSqlValue("select id from tbl_pagamenti where id_fattura=" & t("id"), conn)) Then
                            ' addPagamento receives the invoice id, the amount, the invoice date
                            ' twice, and then 0, 0 and Nothing.
                            clsmain.addPagamento(t("ID"), importo, t("data"), t("data"), 0, 0, Nothing)
                        End If

                    End If

                End If
            Next

            ' Existing invoices all get rinnovata=0. The update runs only when the column has just
            ' been added, so later values are never reset.
            If clsmain.checkColumnExist("tbl_fatture", "rinnovata", conn) = False Then
                clsmain.execsql("ALTER TABLE tbl_fatture ADD COLUMN rinnovata BOOLEAN", conn)
                clsmain.execsql("update tbl_fatture set rinnovata=0", conn)
            End If


            ' Bank accounts table. The widths 80, 30 and 11 are the same limits used when the bank
            ' settings are copied in below.
            If clsmain.checkTableExist(conn, "tbl_banche") = False Then
                clsmain.execsql("CREATE TABLE tbl_banche (
                                        id    INTEGER      PRIMARY KEY AUTOINCREMENT,
                                        Banca VARCHAR (80),
                                        IBAN  VARCHAR (30),
                                        BIC   VARCHAR (11) 
                                    );", conn)
            End If
            If clsmain.checkColumnExist("tbl_metodi_pagamento", "id_banca", conn) = False Then
                clsmain.execsql("ALTER TABLE tbl_metodi_pagamento ADD COLUMN id_banca INTEGER REFERENCES tbl_banche (id) ON DELETE SET NULL", conn)
            End If
            ' When the bank settings are filled in and no bank with that IBAN exists, they are
            ' copied into tbl_banche. Each value is cut with Strings.Left to its column width and
            ' its quotes are doubled, and every MP05 method is pointed at bank id 1. For example,
            ' a 34-character IBAN is stored as its first 30 characters.
            If Not IsNothing(My.Settings.BANCANome) AndAlso My.Settings.BANCANome <> "" Then
                If IsNothing(clsmain.getSqlValue("select id from tbl_banche where iban='" & Strings.Left(My.Settings.BANCAIban, 30).Replace("'", "''") & "'", Nothing)) Then
                    clsmain.execsql("insert into tbl_banche (banca,iban,bic) values ('" & Strings.Left(My.Settings.BANCANome, 80).Replace("'", "''") & "','" & Strings.Left(My.Settings.BANCAIban, 30).Replace("'", "''") & "','" & Strings.Left(My.Settings.BANCASwift, 11).Replace("'", "''") & "')", conn)
                    clsmain.execsql("update tbl_metodi_pagamento set id_banca=1 where fa_modalita_pagamento='MP05'", conn)
                End If
            End If

            '###ACCORPA###

            clsmain.execsql("PRAGMA foreign_keys = 0", conn)
            ' Foreign keys are switched off just above and back on after the last rebuild. SQLite
            ' cannot change a column's declared type in place, so each rebuild copies the table,
            ' drops it, recreates it and copies the rows back. With enforcement on, dropping a
            ' table that others reference would run an implicit delete, which checks or acts on
            ' the rows that refer to it. This first rebuild runs only when the product descrizione
            ' is not yet VARCHAR (1000).
            If Not clsmain.checkColumnLenght(conn, "fa_prodotti", "descrizione", "VARCHAR (1000)") Then
                clsmain.execsql("CREATE TABLE sqlitestudio_temp_table AS SELECT *
                                                      FROM fa_prodotti", conn)
                clsmain.execsql("DROP TABLE fa_prodotti", conn)

                clsmain.execsql("CREATE TABLE fa_prodotti (
                                ID             INTEGER        PRIMARY KEY AUTOINCREMENT,
                                codice         VARCHAR (15),
                                descrizione    VARCHAR (1000),
                                Categoria      VARCHAR (255),
                                SottoCategoria VARCHAR,
                                UnitaDiMisura  VARCHAR (10),
                                ritenuta       BOOLEAN        DEFAULT (0),
                                cassaprev      BOOLEAN        DEFAULT (0)
                            )", conn)
                ' The ids are copied explicitly, so invoice lines that point at products stay
                ' linked. The column list includes ritenuta and cassaprev, so this step depends on
                ' steps 1 and 4 having added them.
                clsmain.execsql("INSERT INTO fa_prodotti (
                            ID,
                            codice,
                            descrizione,
                            Categoria,
                            SottoCategoria,
                            UnitaDiMisura,
                            ritenuta,
                            cassaprev
                        )
                        SELECT ID,
                               codice,
                               descrizione,
                               Categoria,
                               SottoCategoria,
                               UnitaDiMisura,
                            ritenuta,
                            cassaprev
                          FROM sqlitestudio_temp_table", conn)
                ' Every rebuild reuses the same temp table name, so each one must drop it before
                ' the next CREATE TABLE ... AS runs.
                clsmain.execsql("DROP TABLE sqlitestudio_temp_table", conn)
            End If

            ' Same rebuild for invoice lines. The composite key (id_fattura, nRiga) is recreated,
            ' so duplicate pairs in the old table would make the copy fail.
            If Not clsmain.checkColumnLenght(conn, "tbl_fatture_righe", "descrizione", "VARCHAR (1000)") Then
                clsmain.execsql("CREATE TABLE sqlitestudio_temp_table AS SELECT *
                                          FROM tbl_fatture_righe", conn)
                clsmain.execsql("DROP TABLE tbl_fatture_righe;", conn)

                clsmain.execsql("CREATE TABLE tbl_fatture_righe (
                                id_fattura  INTEGER         REFERENCES tbl_fatture (id) ON DELETE CASCADE,
                                nRiga       INT,
                                id_prodotto INTEGER         REFERENCES fa_prodotti (ID),
                                codice      VARCHAR (15),
                                descrizione VARCHAR (1000),
                                prezzo      DECIMAL (16, 4),
                                quantita    DECIMAL (15, 5),
                                um          VARCHAR (10),
                                aliquotaIva INT,
                                cassaPrev   BOOLEAN         DEFAULT (0),
                                PRIMARY KEY (
                                    id_fattura,
                                    nRiga
                                )
                            )", conn)
                clsmain.execsql("INSERT INTO tbl_fatture_righe (
                                                              id_fattura,
                                                              nRiga,
                                                              id_prodotto,
                                                              codice,
                                                              descrizione,
                                                              prezzo,
                                                              quantita,
                                                              um,
                                                              aliquotaIva,
                                                              cassaPrev
                                                          )
                                                          SELECT id_fattura,
                                                                 nRiga,
                                                                 id_prodotto,
                                                                 codice,
                                                                 descrizione,
                                                                 prezzo,
                                                                 quantita,
                                                                 um,
                                                                 aliquotaIva,
                                                                 cassaPrev
                                                            FROM sqlitestudio_temp_table", conn)
                clsmain.execsql("DROP TABLE sqlitestudio_temp_table", conn)
            End If

            '#14
            clsmain.execsql("CREATE TABLE sqlitestudio_temp_table AS SELECT *
                                          FROM fa_dettaglio_pagamenti", conn)

            ' #14 rebuilds the payment schedule table every time and adds DataScadenzaPagamento.
            ' The copy does not fill that column, so every row has it NULL until the recompute and
            ' the XML pass below.
            clsmain.execsql("DROP TABLE fa_dettaglio_pagamenti", conn)

            clsmain.execsql("CREATE TABLE fa_dettaglio_pagamenti (
                                id                              INTEGER     PRIMARY KEY AUTOINCREMENT,
                                id_fattura                      INTEGER     REFERENCES tbl_fatture (id) ON DELETE CASCADE,
                                ModalitaPagamento               VARCHAR (4),
                                DataRiferimentoTerminiPagamento DATE,
                                GiorniTerminiPagamento          INT,
                                ImportoPagamento                DECIMAL,
                                numeroRiga                      INT,
                                Pagata                          BOOLEAN     DEFAULT (0),
                                DataScadenzaPagamento           DATE
                            )", conn)

            clsmain.execsql("INSERT INTO fa_dettaglio_pagamenti (
                                                                   id,
                                                                   id_fattura,
                                                                   ModalitaPagamento,
                                                                   DataRiferimentoTerminiPagamento,
                                                                   GiorniTerminiPagamento,
                                                                   ImportoPagamento,
                                                                   numeroRiga,
                                                                   Pagata
                                                               )
                                                               SELECT id,
                                                                      id_fattura,
                                                                      ModalitaPagamento,
                                                                      DataRiferimentoTerminiPagamento,
                                                                      GiorniTerminiPagamento,
                                                                      ImportoPagamento,
                                                                      numeroRiga,
                                                                      Pagata
                                                                 FROM sqlitestudio_temp_table", conn)

            clsmain.execsql("DROP TABLE sqlitestudio_temp_table", conn)

            '#15
            clsmain.execsql("CREATE TABLE sqlitestudio_temp_table AS SELECT *
                                          FROM fa_cliente", conn)

            ' #15 rebuilds customers every time with fixed column widths. SQLite does not enforce
            ' VARCHAR lengths, so longer values are copied as they are. The ids are kept, and the
            ' copy lists id_cat_spesa, which step 4 added.
            clsmain.execsql("DROP TABLE fa_cliente", conn)

            clsmain.execsql("CREATE TABLE fa_cliente (
                    ID                   INTEGER       PRIMARY KEY AUTOINCREMENT,
                    PartitaIva           VARCHAR (11),
                    PartitaIvaPre        VARCHAR (2),
                    CodiceFiscale        VARCHAR (16),
                    Denominazione        VARCHAR (255),
                    Nome                 VARCHAR (255),
                    Cognome              VARCHAR (255),
                    Indirizzo            VARCHAR (255),
                    Civico               VARCHAR (255),
                    Cap                  VARCHAR (6),
                    Comune               VARCHAR (255),
                    Provincia            VARCHAR (2),
                    Nazione              VARCHAR (2),
                    CodiceDestinatario   VARCHAR (7),
                    PECDestinatario      VARCHAR (255),
                    emailAmministrazione VARCHAR (255),
                    id_metodo_pagamento  INTEGER       REFERENCES tbl_metodi_pagamento (ID) ON DELETE SET NULL,
                    fornitore            BOOLEAN       DEFAULT (0),
                    id_cat_spesa         INTEGER       REFERENCES tbl_categorie_spesa (id) ON DELETE SET NULL
                )", conn)

            clsmain.execsql("INSERT INTO fa_cliente (
                                           ID,
                                           PartitaIva,
                                           PartitaIvaPre,
                                           CodiceFiscale,
                                           Denominazione,
                                           Nome,
                                           Cognome,
                                           Indirizzo,
                                           Civico,
                                           Cap,
                                           Comune,
                                           Provincia,
                                           Nazione,
                                           CodiceDestinatario,
                                           PECDestinatario,
                                           emailAmministrazione,
                                           id_metodo_pagamento,
                                           fornitore,
                                           id_cat_spesa
                                       )
                                       SELECT ID,
                                              PartitaIva,
                                              PartitaIvaPre,
                                              CodiceFiscale,
                                              Denominazione,
                                              Nome,
                                              Cognome,
                                              Indirizzo,
                                              Civico,
                                              Cap,
                                              Comune,
                                              Provincia,
                                              Nazione,
                                              CodiceDestinatario,
                                              PECDestinatario,
                                              emailAmministrazione,
                                              id_metodo_pagamento,
                                              fornitore,
                                              id_cat_spesa
                                         FROM sqlitestudio_temp_table", conn)

            clsmain.execsql("DROP TABLE sqlitestudio_temp_table", conn)
            ' The three indexes are created without IF NOT EXISTS. Dropping the old table also
            ' dropped its indexes, so the names are free here.
            clsmain.execsql("CREATE INDEX idx_pivac ON fa_cliente (
                    PartitaIva
                )", conn)
            clsmain.execsql("CREATE INDEX idx_denc ON fa_cliente (
                    Denominazione
                )", conn)
            clsmain.execsql("CREATE INDEX idx_cdfc ON fa_cliente (
                    CodiceFiscale
                )", conn)

            '#16
            clsmain.execsql("CREATE TABLE sqlitestudio_temp_table AS SELECT *
                                          FROM tbl_segno_tipo_doc", conn)

            ' #16 rebuilds the document types with gest defaulting to 1. Existing Tipo, Segno and
            ' gest values are copied unchanged.
            clsmain.execsql("DROP TABLE tbl_segno_tipo_doc", conn)

            clsmain.execsql("CREATE TABLE tbl_segno_tipo_doc (
                                Tipo  VARCHAR (10) PRIMARY KEY,
                                Segno INTEGER,
                                gest  BOOLEAN      DEFAULT (1) 
                            )", conn)

            clsmain.execsql("INSERT INTO tbl_segno_tipo_doc (
                                   Tipo,
                                   Segno,
                                   gest
                               )
                               SELECT Tipo,
                                      Segno,
                                      gest
                                 FROM sqlitestudio_temp_table", conn)

            clsmain.execsql("DROP TABLE sqlitestudio_temp_table", conn)
            ' Enforcement comes back on only if every rebuild succeeded. If a rebuild throws, this
            ' connection keeps enforcement off until the Finally block closes it.
            clsmain.execsql("PRAGMA foreign_keys = 1", conn)

            ' The column is added only if it is missing. The next update sets the third fields of
            ' the Bonifico 30 - 60 - 90 row to True. The update after that sets
            ' DataScadenzaPagamento to DataRiferimentoTerminiPagamento plus GiorniTerminiPagamento
            ' days using SQLite date(), so '+30 day' gives the date 30 days later, and a NULL
            ' reference date gives NULL.
            If clsmain.checkColumnExist("fa_dettaglio_pagamenti", "DataScadenzaPagamento", conn) = False Then
                clsmain.execsql("ALTER TABLE fa_dettaglio_pagamenti ADD COLUMN DataScadenzaPagamento DATE", conn)
            End If


            'forzatura dell'ex rateizzazione
            clsmain.execsql("update tbl_metodi_pagamento set scadenza='30;33;True~60;33;True~90;34;True' where nome_pagamento='Bonifico 30 - 60 - 90 giorni F.M.'", conn)

            'ricalcolo le fatture con rateiizzazione reale
            clsmain.execsql("update fa_dettaglio_pagamenti set DataScadenzaPagamento=date(DataRiferimentoTerminiPagamento,'+'|| GiorniTerminiPagamento||' day') where DataScadenzaPagamento is not null or GiorniTerminiPagamento > 0 ", conn)

            '#17
            Dim iddPAY = clsmain.getSqlDataset("select id,file,esito,direzione from tbl_fatture", conn)

            ' #17 reads each invoice file that still exists on disk again and copies the due dates
            ' from its XML into the schedule rows. A NULL esito is treated as -1 when the folder
            ' is chosen.
            For Each t As DataRow In iddPAY.Tables(0).Rows
                Dim esito As Short
                esito = -1
                If Not IsDBNull(t("esito")) Then esito = t("esito")

                Dim flname$

                ' The folder depends on both esito and direzione, and the file name is appended to
                ' it directly.
                flname = clsmain.getFolderFromEsito(esito, t("direzione"))
                If IO.File.Exists(clsmain.getUserPath(flname) & t("file")) Then
                    ' Only the first body of the document is used. The DettaglioPagamento entries
                    ' of all its DatiPagamento blocks share one counter.
                    Dim fatturetemp1 = clsmain.readFatturaElettronica(clsmain.getUserPath(flname) & t("file"), True)

                    ' For example, blocks with two entries and one entry give rows 1, 2 and 3,
                    ' which are matched to numeroRiga for this invoice.
                    Dim count As Short = 1
                    For Each frep In fatturetemp1.FatturaElettronicaBody(0).DatiPagamento

                        For Each freprata In frep.DettaglioPagamento
                            ' The literal NULL is the default, so an entry without a due date
                            ' clears DataScadenzaPagamento for its row.
                            Dim ScadenzaPagamento As String = "NULL"

                            Dim strModPag As String: If Not IsNothing(freprata.ModalitaPagamento) Then strModPag = "'" & freprata.ModalitaPagamento & "'"

                            If Not IsNothing(freprata.DataRiferimentoTerminiPagamento) Then _
                                strModPag = "'" & Format(freprata.DataRiferimentoTerminiPagamento.Value, "yyyy-MM-dd") & "'"

                            ' Dates are written as quoted yyyy-MM-dd text, the same form that
                            ' SQLite's date() returns.
                            If Not IsNothing(freprata.DataScadenzaPagamento) Then _
                                ScadenzaPagamento = "'" & Format(freprata.DataScadenzaPagamento.Value, "yyyy-MM-dd") & "'"

                            Dim strDtRiferimentoTerminiPagamento As String: If Not IsNothing(freprata.GiorniTerminiPagamento) Then strDtRiferimentoTerminiPagamento = freprata.GiorniTerminiPagamento
                            Dim strImportoPagamento As String: If Not IsNothing(freprata.ImportoPagamento) Then strImportoPagamento = freprata.ImportoPagamento.ToString.Replace(",", ".")
                            ' Only DataScadenzaPagamento is updated. If no row has a matching
                            ' numeroRiga, nothing changes and no row is inserted.
                            clsmain.execsql("update fa_dettaglio_pagamenti set DataScadenzaPagamento=" & ScadenzaPagamento & " where id_fattura=" & t("id") & " and numeroRiga=" & count, conn)
                            count += 1
                        Next

                    Next
                End If
            Next

            ' The stored mail password is replaced by its encoding only when decode returns
            ' Nothing for it. A value that decode accepts is left as stored, and the same is done
            ' for the second mail account.
            If Not IsNothing(My.Settings.emailpassword) Then
                If IsNothing(clsmain.decode(My.Settings.emailpassword)) Then


                    My.Settings.emailpassword = clsmain.encode(My.Settings.emailpassword)
                End If
            End If

            If Not IsNothing(My.Settings.nmailpassword) Then
                If IsNothing(clsmain.decode(My.Settings.nmailpassword)) Then


                    My.Settings.nmailpassword = clsmain.encode(My.Settings.nmailpassword)
                End If
            End If


            ' Invoices without a receipt date take their document date.
            clsmain.execsql("update tbl_fatture set DataRicezioneInvio=Data where DataRicezioneInvio is null", conn)


            ' Scans the NotSet archives again for signed .p7m entries whose unsigned name matches
            ' an invoice with esito -1.
            Dim dir As New IO.DirectoryInfo(clsmain.getUserPath(clsmain.getFolderFromEsito(clsmain.Stati.NotSet, False)))
            Dim ai As IO.FileSystemInfo() = dir.GetFiles()
            Dim fInfo As IO.FileInfo

            For Each fInfo In ai.OrderBy(Function(f) f.CreationTime)
                If fInfo.Extension.ToLower = ".zip" Then

                    Dim invioExists = clsmain.getSqlValue("select id from tbl_invii where file='" & fInfo.Name.Replace("'", "''") & "'", conn)
                    ' Archives that are not registered in tbl_invii are skipped.
                    If Not IsNothing(invioExists) Then
                        Dim invioID As Long = invioExists
                        Using zip As Ionic.Zip.ZipFile = Ionic.Zip.ZipFile.Read(fInfo.FullName)

                        For Each e As String In zip.EntryFileNames
                            ' ToLower makes the check accept .P7M as well.
                            If e.ToLower.EndsWith(".p7m") Then
                                ' When no row matches, getSqlValue's Nothing converts to 0 in the
                                ' Long, so the > 0 test skips unknown names. For example, the
                                ' entry X.xml.p7m looks up an esito -1 invoice whose file is
                                ' X.xml.
                                Dim fileinDB As Long = clsmain.getSqlValue("select id from tbl_fatture where esito=-1 and file='" & Replace(e, ".p7m", "").Replace("'", "''") & "'", conn)
                                If fileinDB > 0 Then
                                    ' The invoice moves to esito 0 and now refers to the signed
                                    ' file name. The signed file is moved to the ricevute folder,
                                    ' and the unsigned copy in the NotSet folder is deleted.
                                    clsmain.execsql("update tbl_fatture set esito=0,file='" & e.Replace("'", "''") & "' where id=" & fileinDB, conn)
                                    If IO.File.Exists(dir.FullName & "\" & e) Then
                                        clsmain.filemove(dir.FullName & "\" & e, clsmain.getUserPath(clsmain.getFolderFromEsito(clsmain.Stati.ricevute, False)) & e)
                                    End If
                                    If IO.File.Exists(dir.FullName & "\" & Replace(e, ".p7m", "")) Then
                                        IO.File.Delete(dir.FullName & "\" & Replace(e, ".p7m", ""))
                                    End If
                                End If
                            End If
                        Next
                        End Using

                    End If
                End If
            Next

            patches.Add("7")
#Disable Warning BC42105 ' La funzione non restituisce un valore su tutti i percorsi del codice
        End If
#Enable Warning BC42105 ' La funzione non restituisce un valore su tutti i percorsi del codice

        If Not patches.Contains("8") Then

            ' Step 8 repeats step 7's archive scan for every entry, not only .p7m ones.
            Dim dir As New IO.DirectoryInfo(clsmain.getUserPath(clsmain.getFolderFromEsito(clsmain.Stati.NotSet, False)))
            Dim ai As IO.FileSystemInfo() = dir.GetFiles()
            Dim fInfo As IO.FileInfo

            For Each fInfo In ai.OrderBy(Function(f) f.CreationTime)
                If fInfo.Extension.ToLower = ".zip" Then

                    Dim invioExists = clsmain.getSqlValue("select id from tbl_invii where file='" & fInfo.Name.Replace("'", "''") & "'", conn)
                    If Not IsNothing(invioExists) Then
                        Dim invioID As Long = invioExists
                        Using zip As Ionic.Zip.ZipFile = Ionic.Zip.ZipFile.Read(fInfo.FullName)

                        For Each e As String In zip.EntryFileNames
                            ' Replace removes .p7m wherever it occurs, and leaves a name without
                            ' it unchanged. So a plain Y.xml entry matches an esito -1 invoice
                            ' with file Y.xml, which is then set to esito 0 and has its file moved
                            ' to the ricevute folder.
                            Dim fileinDB As Long = clsmain.getSqlValue("select id from tbl_fatture where esito=-1 and file='" & Replace(e, ".p7m", "").Replace("'", "''") & "'", conn)
                            If fileinDB > 0 Then
                                clsmain.execsql("update tbl_fatture set esito=0,file='" & e.Replace("'", "''") & "' where id=" & fileinDB, conn)
                                If IO.File.Exists(dir.FullName & "\" & e) Then
                                    clsmain.filemove(dir.FullName & "\" & e, clsmain.getUserPath(clsmain.getFolderFromEsito(clsmain.Stati.ricevute, False)) & e)
                                End If
                                ' For an entry without .p7m this path names the file that was just
                                ' moved, so nothing is deleted.
                                If IO.File.Exists(dir.FullName & "\" & Replace(e, ".p7m", "")) Then
                                    IO.File.Delete(dir.FullName & "\" & Replace(e, ".p7m", ""))
                                End If
                            End If
                        Next
                        End Using
                    End If

                End If
            Next
            patches.Add("8")
#Disable Warning BC42105 ' La funzione non restituisce un valore su tutti i percorsi del codice
        End If
#Enable Warning BC42105 ' La funzione non restituisce un valore su tutti i percorsi del codice


        If Not patches.Contains("9") Then
            ' Step 9 upper-cases the tax code and recipient code on every customer row; upper() of
            ' NULL stays NULL.
            clsmain.execsql("update fa_cliente set codiceFiscale=upper(codiceFiscale),CodiceDestinatario=upper(CodiceDestinatario)", conn)
            patches.Add("9")
        End If


        If Not patches.Contains("10") Then
            'PULIZIA
            My.Settings.emailUltimaLettura = Nothing
            patches.Add("10")
        End If

        If Not patches.Contains("11") Then
            ' Step 11 fills in missing mail addresses from the user names. A user name that
            ' contains @ is copied to the address; otherwise the configuration dialog is shown
            ' once at the end of the step.
            Dim forzaConfigurazione As Boolean = False
            ' In VB, comparing a Nothing string with "" gives True, so a Nothing user name skips
            ' this branch just as an empty one does.
            If (IsNothing(My.Settings.emailaddress) OrElse My.Settings.emailaddress = "") AndAlso My.Settings.emailuser <> "" Then
                'scambio email con username
                If My.Settings.emailuser.Contains("@") Then
                    My.Settings.emailaddress = My.Settings.emailuser
                Else
                    forzaConfigurazione = True
                End If
            End If

            ' The second account is checked only when nmailattiva is set.
            If My.Settings.nmailattiva AndAlso (IsNothing(My.Settings.nemailaddress) OrElse My.Settings.nemailaddress = "") AndAlso My.Settings.nmailuser <> "" Then
                'scambio email con username
                If My.Settings.nmailuser.Contains("@") Then
                    My.Settings.nemailaddress = My.Settings.nmailuser
                Else
                    forzaConfigurazione = True
                End If
            End If

            ' The two codes are stored in upper case.
            My.Settings.CDFAmministratore = My.Settings.CDFAmministratore.ToString.ToUpper
            My.Settings.CPCDF = My.Settings.CPCDF.ToString.ToUpper

            ' Settings are saved before the modal dialog opens, so the values written above are
            ' already persisted while it is shown. The dialog blocks until it is closed and is
            ' then disposed.
            If forzaConfigurazione Then
                My.Settings.Save()
                Dim frmConfig As New frmConfigurazione
                frmConfig.ShowDialog()
                frmConfig.Dispose()
            End If

            patches.Add("11")

        End If

        If Not patches.Contains("12") Then
            ' Step 12 moves a stored mail marker one month earlier. DateAdd keeps the same day
            ' when it can, and otherwise uses the last day of the shorter month. Values that
            ' IsDate rejects, including Nothing, are left alone.
            If Not IsNothing(My.Settings.emailUltimaLettura) AndAlso IsDate(My.Settings.emailUltimaLettura) Then
                My.Settings.emailUltimaLettura = DateAdd(DateInterval.Month, -1, CDate(My.Settings.emailUltimaLettura))
            End If
            patches.Add("12")
        End If
        'In coda agli altri
        If Not patches.Contains("13") Then
            ' Step 13 adds document types TD07 and TD09 with Segno 1 and TD08 with Segno -1, each
            ' only when it is missing.
            If IsNothing(clsmain.getSqlValue("select tipo from tbl_segno_tipo_doc where tipo='TD07'", conn)) Then
                clsmain.execsql("insert into tbl_segno_tipo_doc (Tipo,segno,gest) values ('TD07',1,True)", conn)
            End If
            If IsNothing(clsmain.getSqlValue("select tipo from tbl_segno_tipo_doc where tipo='TD08'", conn)) Then
                clsmain.execsql("insert into tbl_segno_tipo_doc (Tipo,segno,gest) values ('TD08',-1,True)", conn)
            End If
            If IsNothing(clsmain.getSqlValue("select tipo from tbl_segno_tipo_doc where tipo='TD09'", conn)) Then
                clsmain.execsql("insert into tbl_segno_tipo_doc (Tipo,segno,gest) values ('TD09',1,True)", conn)
            End If
            patches.Add("13")
        End If

        If Not patches.Contains("14") Then
            ' Step 14 runs the same guarded inserts, so it changes nothing when step 13 has
            ' already run.
            If IsNothing(clsmain.getSqlValue("select tipo from tbl_segno_tipo_doc where tipo='TD07'", conn)) Then
                clsmain.execsql("insert into tbl_segno_tipo_doc (Tipo,segno,gest) values ('TD07',1,True)", conn)
            End If
            If IsNothing(clsmain.getSqlValue("select tipo from tbl_segno_tipo_doc where tipo='TD08'", conn)) Then
                clsmain.execsql("insert into tbl_segno_tipo_doc (Tipo,segno,gest) values ('TD08',-1,True)", conn)
            End If
            If IsNothing(clsmain.getSqlValue("select tipo from tbl_segno_tipo_doc where tipo='TD09'", conn)) Then
                clsmain.execsql("insert into tbl_segno_tipo_doc (Tipo,segno,gest) values ('TD09',1,True)", conn)
            End If
            patches.Add("14")
        End If

        If Not patches.Contains("15") Then
            'banca collegata a 1
            Dim id_banca As Object
            ' Step 15 links MP05 methods that have no bank to the lowest bank id. With no banks,
            ' getSqlValue gives Nothing and nothing is linked. Only NULL id_banca values are
            ' changed.
            id_banca = clsmain.getSqlValue("select id from tbl_banche order by id LIMIT 1", Nothing)
            If Not IsNothing(id_banca) Then
                clsmain.execsql("UPDATE tbl_metodi_pagamento Set id_banca = " & id_banca.ToString & " where fa_modalita_pagamento='MP05' and id_banca is null", Nothing)
            End If

            If Not IsNothing(My.Settings.emailUltimaLettura) AndAlso IsDate(My.Settings.emailUltimaLettura) Then
                My.Settings.emailUltimaLettura = DateAdd(DateInterval.Month, -1, CDate(My.Settings.emailUltimaLettura))
            End If

            patches.Add("15")
        End If

        If Not patches.Contains("16") Then
            ' Step 16 adds an nbody column with default 0 to invoices, schedules and payments,
            ' then sets any NULL values to 0.
            If clsmain.checkColumnExist("tbl_fatture", "nbody", conn) = False Then
                clsmain.execsql("ALTER TABLE tbl_fatture ADD COLUMN  nbody INT DEFAULT (0)", conn)
            End If
            clsmain.execsql("UPDATE tbl_fatture Set nbody = 0 where nbody is null", Nothing)

            If clsmain.checkColumnExist("fa_dettaglio_pagamenti", "nbody", conn) = False Then
                clsmain.execsql("ALTER TABLE fa_dettaglio_pagamenti ADD COLUMN  nbody INT DEFAULT (0)", conn)
            End If
            clsmain.execsql("UPDATE fa_dettaglio_pagamenti Set nbody = 0 where nbody is null", Nothing)


            If clsmain.checkColumnExist("tbl_pagamenti", "nbody", conn) = False Then
                clsmain.execsql("ALTER TABLE tbl_pagamenti ADD COLUMN  nbody INT DEFAULT (0)", conn)
            End If
            If clsmain.checkColumnExist("tbl_pagamenti", "nbody", conn) = False Then
                clsmain.execsql("ALTER TABLE tbl_pagamenti ADD COLUMN  nbody INT DEFAULT (0)", conn)
            End If
            clsmain.execsql("UPDATE tbl_pagamenti Set nbody = 0 where nbody is null", Nothing)

            'Attività aggiuntive che dovrebbero rientrare da un'altra parte.
            If clsmain.checkColumnExist("tbl_fatture", "id_cliente", conn) = False Then
                clsmain.execsql("ALTER TABLE tbl_fatture ADD COLUMN   id_cliente INTEGER REFERENCES fa_cliente (ID) ON DELETE SET NULL", conn)
            End If

            If clsmain.checkColumnExist("tbl_invii", "esitomsg", conn) = False Then
                clsmain.execsql("ALTER TABLE tbl_invii ADD COLUMN   esitomsg esitomsg  VARCHAR(255)", conn)
            End If
            ' Links invoices to customers by matching piva against PartitaIvaPre joined to
            ' PartitaIva; for example, IT and 12345678901 give IT12345678901. The EXISTS clause
            ' limits the update to invoices that have a match, so the others keep their id_cliente
            ' instead of becoming NULL.
            clsmain.execsql("update tbl_fatture as f set id_cliente=(select fa_cliente.id from tbl_fatture inner join fa_cliente  on
                                fa_cliente.PartitaIvaPre || fa_cliente.PartitaIva=tbl_fatture.piva where tbl_fatture.id=f.id) where EXISTS(select fa_cliente.id from tbl_fatture inner join fa_cliente  on
                                fa_cliente.PartitaIvaPre || fa_cliente.PartitaIva=tbl_fatture.piva where tbl_fatture.id=f.id)", conn)

            ' A second pass matches cdf against codicefiscale, and only for invoices the first
            ' pass left without a customer. If several customers match, the scalar subquery uses
            ' its first row.
            clsmain.execsql("update tbl_fatture as f set id_cliente=(select fa_cliente.id from tbl_fatture inner join fa_cliente  on
                                fa_cliente.codicefiscale=tbl_fatture.cdf where tbl_fatture.id=f.id and tbl_fatture.id_cliente is null) where EXISTS(select fa_cliente.id from tbl_fatture inner join fa_cliente  on
                                fa_cliente.codicefiscale=tbl_fatture.cdf where tbl_fatture.id=f.id and tbl_fatture.id_cliente is null)", conn)

            ' The stored connection string keeps a {path} placeholder and turns on foreign keys.
            ' It is saved at once, so it persists even if a later step fails.
            My.Settings.connstr = "Data Source={path}\dallanix.sqlite;Version=3;datetimeformat=CurrentCulture;foreign keys=True;"
            My.Settings.Save()

            ' Table for other expenses. id_cliente and id_categoria are declared without a type,
            ' so SQLite gives them no type affinity.
            If Not clsmain.checkTableExist(conn, "tbl_altre_uscite") Then
                clsmain.execsql("CREATE TABLE tbl_altre_uscite (
                                        id                     INTEGER         PRIMARY KEY AUTOINCREMENT,
                                        id_cliente REFERENCES fa_cliente (ID) ON DELETE SET NULL,
                                        Denominazione          VARCHAR (255),
                                        Nome                   VARCHAR (255),
                                        Cognome                VARCHAR (255),
                                        PartitaIvaPre          VARCHAR (2),
                                        PartitaIva             VARCHAR (11),
                                        CodiceFiscale          VARCHAR (16),
                                        NumeroRif              VARCHAR (20),
                                        DataRif                DATETIME,
                                        ImportoTotaleDocumento DECIMAL (16, 4) DEFAULT (0),
                                        Descrizione VARCHAR (255),
                                        id_categoria REFERENCES tbl_categorie_spesa (id) ON DELETE SET NULL,
                                        Saldata BOOLEAN DEFAULT (False),
                                        ImportoIVA DECIMAL (16, 4) DEFAULT (0)
                                    );", conn)
            End If

            ' Invoice lines get an optional spending category and a tax amount column, each added
            ' only if it is missing.
            If Not clsmain.checkColumnExist("tbl_fatture_righe", "id_categoria", conn) Then
                clsmain.execsql("ALTER TABLE tbl_fatture_righe ADD COLUMN id_categoria Integer REFERENCES tbl_categorie_spesa (id) ON DELETE SET NULL", conn)
            End If


            If Not clsmain.checkColumnExist("tbl_fatture_righe", "impostaIVA", conn) Then
                clsmain.execsql("ALTER TABLE tbl_fatture_righe ADD COLUMN impostaIVA DECIMAL(16, 4)", conn)
            End If
            patches.Add("16")
        End If

        If Not patches.Contains("17") Then
            ' Step 17 adds a bank link and a Letto flag to invoices. Letto defaults to 1, and any
            ' NULL is set to 1.
            If Not clsmain.checkColumnExist("tbl_fatture", "id_banca", conn) Then
                clsmain.execsql("ALTER TABLE tbl_fatture ADD COLUMN id_banca INT REFERENCES tbl_banche (id) ON DELETE SET NULL", conn)
            End If

            If Not clsmain.checkColumnExist("tbl_fatture", "Letto", conn) Then
                clsmain.execsql("ALTER TABLE tbl_fatture ADD COLUMN Letto Boolean DEFAULT (1) ", conn)
            End If
            clsmain.execsql("update tbl_fatture set letto=1 where letto is null", conn)

            ' verificaIntegrita receives a child table and column and the parent table and key
            ' they refer to: invoices to payment methods, then payment methods to banks.
            verificaIntegrita("tbl_fatture", "id_metodo_pagamento", "tbl_metodi_pagamento", "ID", conn)
            verificaIntegrita("tbl_metodi_pagamento", "id_banca", "tbl_banche", "id", conn)

            patches.Add("17")
        End If

        If Not patches.Contains("18") Then
            ' Step 18 creates tbl_uids keyed by uidf, so each value can be stored only once.
            If Not clsmain.checkTableExist(conn, "tbl_uids") Then
                clsmain.execsql("CREATE TABLE tbl_uids (
                                        uidf VARCHAR (255) PRIMARY KEY,
                                        data DATETIME
                                    );", conn)
            End If
            patches.Add("18")
        End If

        If Not patches.Contains("19") Then
            If Not clsmain.checkColumnExist("tbl_fatture", "NotificaEsito", conn) Then
                clsmain.execsql("ALTER TABLE tbl_fatture ADD COLUMN NotificaEsito VARCHAR (255) ", conn)
            End If
            patches.Add("19")
        End If

        If Not patches.Contains("20") Then
            ' Step 20 seeds ProgressivoInvii with the highest send id when the setting is 0. For
            ' an empty table, ifnull turns the NULL max into 0.
            If My.Settings.ProgressivoInvii = 0 Then
                My.Settings.ProgressivoInvii = clsmain.getSqlValue("select ifnull(max(id),0) as mid from tbl_invii", conn)
            End If
            patches.Add("20")
        End If

        If Not patches.Contains("21") Then

            ' Step 21 replaces the comma-separated list. There is no Save here, so the change is
            ' persisted by the Save after the steps.
            My.Settings.NODBproviderfirma = "ACTALIS,ARUBA,AZIENDA REGIONALE PER L’INNOVAZIONE E GLI ACQUISTI,AZIENDA ZERO,BANCA D’ITALIA,CEDACRI,STATO MAGGIORE DELLA DIFESA,CONSIGLIO NAZIONALE DEI DOTTORI COMMERCIALISTI E DEGLI ESPERTI CONTABILI,CONSIGLIO NAZIONALE DEL NOTARIATO,INTESA,INFOCERT,INTESA SANPAOLO,INTESI,LOTTOMATICA,NAMIRIAL,NEXI,POSTE,REGISTER,TELECOM ITALIA TRUST TECHNOLOGIES,ZUCCHETTI"

            patches.Add("21")
        End If

        If Not patches.Contains("22") Then

            If Not clsmain.checkColumnExist("fa_cliente", "rifAmm", conn) Then
                clsmain.execsql("ALTER TABLE fa_cliente ADD COLUMN rifAmm VARCHAR (20) ", conn)
            End If
            patches.Add("22")
        End If

        If Not patches.Contains("24") Then
            ' Step 24 copies the five ritenuta settings into their counterparts that end in 1.
            My.Settings.faRitenutaTipo1 = My.Settings.faRitenutaTipo
            My.Settings.faRitenutaAliquota1 = My.Settings.faRitenutaAliquota
            My.Settings.faRitenutaCausalePagamento1 = My.Settings.faRitenutaCausalePagamento
            My.Settings.faRitenutaPercImponibile1 = My.Settings.faRitenutaPercImponibile
            My.Settings.faCPritenuta1 = My.Settings.faCPritenuta

            If Not clsmain.checkColumnExist("fa_cliente", "spAddIva", conn) Then
                clsmain.execsql("ALTER TABLE fa_cliente ADD COLUMN spAddIva BOOLEAN DEFAULT(True) ", conn)
            End If
            ' Existing invoices get spAddIva set to true only when the column has just been added.
            ' Customers rely on the column default.
            If Not clsmain.checkColumnExist("tbl_fatture", "spAddIva", conn) Then
                clsmain.execsql("ALTER TABLE tbl_fatture ADD COLUMN spAddIva BOOLEAN DEFAULT(True) ", conn)
                clsmain.execsql("update tbl_fatture set spAddIva=True", conn)
            End If

            If Not clsmain.checkColumnExist("tbl_fatture", "editedWeditor", conn) Then
                clsmain.execsql("ALTER TABLE tbl_fatture ADD COLUMN editedWeditor BOOLEAN DEFAULT(False)", conn)
                clsmain.execsql("update tbl_fatture set editedWeditor=False", conn)
            End If
            patches.Add("24")
        End If

        If Not patches.Contains("25") Then
            ' Step 25 adds ApplicaScontoAImponibile with a default of true, which existing rows
            ' also read.
            If Not clsmain.checkColumnExist("tbl_fatture", "ApplicaScontoAImponibile", conn) Then
                clsmain.execsql("ALTER TABLE tbl_fatture ADD COLUMN ApplicaScontoAImponibile BOOLEAN DEFAULT(True) ", conn)
            End If
            patches.Add("25")
        End If

        If Not patches.Contains("26") Then

            If Not clsmain.checkColumnExist("fa_cliente", "regimefiscale", conn) Then
                clsmain.execsql("ALTER TABLE fa_cliente ADD COLUMN regimefiscale VARCHAR (20) ", conn)
            End If

            patches.Add("26")
        End If

        'TIPO DOC
        If Not patches.Contains("27") Then
            ' Step 27 adds document types TD16 to TD27, all with Segno 1 and gest False, each only
            ' when missing. TD20 already exists if step 4 ran, and it is kept.
            If IsNothing(clsmain.getSqlValue("select tipo from tbl_segno_tipo_doc where tipo='TD16'", conn)) Then
                clsmain.execsql("insert into tbl_segno_tipo_doc (Tipo,segno,gest) values ('TD16',1,False)", conn)
            End If

            If IsNothing(clsmain.getSqlValue("select tipo from tbl_segno_tipo_doc where tipo='TD17'", conn)) Then
                clsmain.execsql("insert into tbl_segno_tipo_doc (Tipo,segno,gest) values ('TD17',1,False)", conn)
            End If

            If IsNothing(clsmain.getSqlValue("select tipo from tbl_segno_tipo_doc where tipo='TD18'", conn)) Then
                clsmain.execsql("insert into tbl_segno_tipo_doc (Tipo,segno,gest) values ('TD18',1,False)", conn)
            End If

            If IsNothing(clsmain.getSqlValue("select tipo from tbl_segno_tipo_doc where tipo='TD19'", conn)) Then
                clsmain.execsql("insert into tbl_segno_tipo_doc (Tipo,segno,gest) values ('TD19',1,False)", conn)
            End If

            If IsNothing(clsmain.getSqlValue("select tipo from tbl_segno_tipo_doc where tipo='TD20'", conn)) Then
                clsmain.execsql("insert into tbl_segno_tipo_doc (Tipo,segno,gest) values ('TD20',1,False)", conn)
            End If



            If IsNothing(clsmain.getSqlValue("select tipo from tbl_segno_tipo_doc where tipo='TD21'", conn)) Then
                clsmain.execsql("insert into tbl_segno_tipo_doc (Tipo,segno,gest) values ('TD21',1,False)", conn)
            End If

            If IsNothing(clsmain.getSqlValue("select tipo from tbl_segno_tipo_doc where tipo='TD22'", conn)) Then
                clsmain.execsql("insert into tbl_segno_tipo_doc (Tipo,segno,gest) values ('TD22',1,False)", conn)
            End If

            If IsNothing(clsmain.getSqlValue("select tipo from tbl_segno_tipo_doc where tipo='TD23'", conn)) Then
                clsmain.execsql("insert into tbl_segno_tipo_doc (Tipo,segno,gest) values ('TD23',1,False)", conn)
            End If

            If IsNothing(clsmain.getSqlValue("select tipo from tbl_segno_tipo_doc where tipo='TD24'", conn)) Then
                clsmain.execsql("insert into tbl_segno_tipo_doc (Tipo,segno,gest) values ('TD24',1,False)", conn)
            End If

            If IsNothing(clsmain.getSqlValue("select tipo from tbl_segno_tipo_doc where tipo='TD25'", conn)) Then
                clsmain.execsql("insert into tbl_segno_tipo_doc (Tipo,segno,gest) values ('TD25',1,False)", conn)
            End If

            If IsNothing(clsmain.getSqlValue("select tipo from tbl_segno_tipo_doc where tipo='TD26'", conn)) Then
                clsmain.execsql("insert into tbl_segno_tipo_doc (Tipo,segno,gest) values ('TD26',1,False)", conn)
            End If

            If IsNothing(clsmain.getSqlValue("select tipo from tbl_segno_tipo_doc where tipo='TD27'", conn)) Then
                clsmain.execsql("insert into tbl_segno_tipo_doc (Tipo,segno,gest) values ('TD27',1,False)", conn)
            End If


            If IsNothing(clsmain.getSqlValue("select tipo from tbl_segno_tipo_doc where tipo='TD07'", conn)) Then
                clsmain.execsql("insert into tbl_segno_tipo_doc (Tipo,segno,gest) values ('TD07',1,True)", conn)
            End If

            If IsNothing(clsmain.getSqlValue("select tipo from tbl_segno_tipo_doc where tipo='TD08'", conn)) Then
                ' TD08 would be inserted here with gest False, while step 13 uses True. When step
                ' 13 has already added the row, the existing row wins.
                clsmain.execsql("insert into tbl_segno_tipo_doc (Tipo,segno,gest) values ('TD08',-1,False)", conn)
            End If

            If IsNothing(clsmain.getSqlValue("select tipo from tbl_segno_tipo_doc where tipo='TD09'", conn)) Then
                clsmain.execsql("insert into tbl_segno_tipo_doc (Tipo,segno,gest) values ('TD09',1,True)", conn)
            End If

            patches.Add("27")
        End If

        If Not patches.Contains("28") Then
            ' Step 28 adds grouping and cash-flow columns to the document types and a beneficiary
            ' column to payment methods.
            If Not clsmain.checkColumnExist("tbl_segno_tipo_doc", "grpNumerazione", conn) Then
                clsmain.execsql("ALTER TABLE tbl_segno_tipo_doc ADD COLUMN grpNumerazione INTEGER ", conn)
            End If
            If Not clsmain.checkColumnExist("tbl_segno_tipo_doc", "flussoCassa", conn) Then
                clsmain.execsql("ALTER TABLE tbl_segno_tipo_doc ADD COLUMN flussoCassa BOOLEAN ", conn)
            End If

            If Not clsmain.checkColumnExist("tbl_metodi_pagamento", "beneficiario", conn) Then
                clsmain.execsql("ALTER TABLE tbl_metodi_pagamento ADD COLUMN beneficiario  VARCHAR (200) ", conn)
            End If

            If IsNothing(clsmain.getSqlValue("select tipo from tbl_segno_tipo_doc where tipo='TD07'", conn)) Then
                clsmain.execsql("insert into tbl_segno_tipo_doc (Tipo,segno,gest,grpNumerazione) values ('TD07',1,True,4)", conn)
            End If

            If IsNothing(clsmain.getSqlValue("select tipo from tbl_segno_tipo_doc where tipo='TD28'", conn)) Then
                ' TD28 is inserted in group 2 when it is missing. TD07 is inserted with group 4
                ' only if no earlier step added it; existing rows get their values from the
                ' updates below.
                clsmain.execsql("insert into tbl_segno_tipo_doc (Tipo,segno,gest,grpNumerazione) values ('TD28',1,False,2)", conn)
            End If

            ' Sets grpNumerazione and flussoCassa for each type. Group 1 holds TD01, TD02, TD03,
            ' TD05 and TD06; group 4 holds TD07 and TD09; group 3 holds TD04; group 5 holds TD08;
            ' group 2 holds TD28; and group 0 holds TD16 to TD27, including TD20. flussoCassa is 1
            ' only for TD01, TD02, TD03, TD06 and TD07. An update for a type that has no row
            ' changes nothing.
            clsmain.execsql("Update tbl_segno_tipo_doc set grpNumerazione=1,flussoCassa=0 where tipo='TD05'", conn)
            clsmain.execsql("Update tbl_segno_tipo_doc set grpNumerazione=0,flussoCassa=0 where tipo='TD20'", conn)
            clsmain.execsql("Update tbl_segno_tipo_doc set grpNumerazione=3,flussoCassa=0 where tipo='TD04'", conn)
            clsmain.execsql("Update tbl_segno_tipo_doc set grpNumerazione=4,flussoCassa=0 where tipo='TD09'", conn)
            clsmain.execsql("Update tbl_segno_tipo_doc set grpNumerazione=0,flussoCassa=0 where tipo='TD16'", conn)
            clsmain.execsql("Update tbl_segno_tipo_doc set grpNumerazione=0,flussoCassa=0 where tipo='TD17'", conn)
            clsmain.execsql("Update tbl_segno_tipo_doc set grpNumerazione=0,flussoCassa=0 where tipo='TD18'", conn)
            clsmain.execsql("Update tbl_segno_tipo_doc set grpNumerazione=0,flussoCassa=0 where tipo='TD19'", conn)
            clsmain.execsql("Update tbl_segno_tipo_doc set grpNumerazione=0,flussoCassa=0 where tipo='TD21'", conn)
            clsmain.execsql("Update tbl_segno_tipo_doc set grpNumerazione=0,flussoCassa=0 where tipo='TD22'", conn)
            clsmain.execsql("Update tbl_segno_tipo_doc set grpNumerazione=0,flussoCassa=0 where tipo='TD23'", conn)
            clsmain.execsql("Update tbl_segno_tipo_doc set grpNumerazione=0,flussoCassa=0 where tipo='TD24'", conn)
            clsmain.execsql("Update tbl_segno_tipo_doc set grpNumerazione=0,flussoCassa=0 where tipo='TD25'", conn)
            clsmain.execsql("Update tbl_segno_tipo_doc set grpNumerazione=0,flussoCassa=0 where tipo='TD26'", conn)
            clsmain.execsql("Update tbl_segno_tipo_doc set grpNumerazione=0,flussoCassa=0 where tipo='TD27'", conn)
            clsmain.execsql("Update tbl_segno_tipo_doc set grpNumerazione=5,flussoCassa=0 where tipo='TD08'", conn)
            clsmain.execsql("Update tbl_segno_tipo_doc set grpNumerazione=2,flussoCassa=0 where tipo='TD28'", conn)
            clsmain.execsql("Update tbl_segno_tipo_doc set grpNumerazione=1,flussoCassa=1 where tipo='TD01'", conn)
            clsmain.execsql("Update tbl_segno_tipo_doc set grpNumerazione=1,flussoCassa=1 where tipo='TD02'", conn)
            clsmain.execsql("Update tbl_segno_tipo_doc set grpNumerazione=1,flussoCassa=1 where tipo='TD03'", conn)
            clsmain.execsql("Update tbl_segno_tipo_doc set grpNumerazione=1,flussoCassa=1 where tipo='TD06'", conn)
            clsmain.execsql("Update tbl_segno_tipo_doc set grpNumerazione=4,flussoCassa=1 where tipo='TD07'", conn)

            patches.Add("28")
        End If


        Finally
        ' Closes the shared connection whether the steps finished or threw.
        If Not IsNothing(conn) Then conn.Close()
        End Try

        ' Joins the list back together: the stored identifiers first, then this run's new ones, so
        ' "1;2" plus "3" becomes "1;2;3". This line is reached only when no step threw.
        My.Settings.patches = String.Join(";", patches.ToArray)
        My.Settings.Save()
    End Sub


End Class
