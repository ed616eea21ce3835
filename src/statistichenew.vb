' Builds a statistics form over the invoice database. One tab charts monthly taxable income
' against expenses and monthly or quarterly VAT, and lists invoices to collect, to pay and to
' renew. Two more tabs group expenses and income by counterparty, with an item-level detail grid
' for the selected row. visualizza redraws only the selected tab and holds _load true, so setting
' the VAT period dropdown from code does not save or redraw. Each grid loader runs a query through
' clsmain.getSqlDataset, binds the first table, sums an amount into a total label and recolours
' its rows. Double-clicks open viewer or edit dialogs and reload the affected grid when they
' return OK. Option Compare Text makes string comparisons case-insensitive.
Option Compare Text
Public Class statistichenew
    ''' <summary>
    ''' True only while visualizza runs. ddiva_SelectedIndexChanged and ddanno_SelectedIndexChanged
    ''' check it, so values set from code do not trigger a settings save or a second redraw.
    ''' </summary>
    Dim _load As Boolean = False
    ''' <summary>
    ''' Main window that gets its tree and node counts refreshed after a renewed invoice is saved in
    ''' CMSCrea_Click. It must be assigned before that menu item is used.
    ''' </summary>
    Public _frmmain As frmMain
    ''' <summary>
    ''' Last grouped expense rows bound to dgUscite. The union query gives each row id_Cliente in
    ''' column 0 and id_au in column 1.
    ''' </summary>
    Public dsGroupUscite As DataSet
    Public dsGroupEntrate As DataSet
    ''' <summary>
    ''' Item-level detail for the row currently selected in dgEntrate or dgUscite. The selection
    ''' handlers replace these on every change.
    ''' </summary>
    Dim dsDettaglioEntrate As DataSet
    Dim dsDettagliouscite As DataSet

    ''' <summary>
    ''' Loads only the tab that is currently selected, so switching tabs through
    ''' TabControl1_Selected always re-queries that tab's data.
    ''' </summary>
    Public Sub visualizza()

        _load = True

        Select Case TabControl1.SelectedIndex
            Case 0
                ' ddiva index 1 means quarterly and index 0 means monthly. The index is set while
                ' _load is true, so the change handler neither saves the setting nor redraws the
                ' chart.
                If My.Settings.chartIvaTrimestrale = True Then
                    ddiva.SelectedIndex = 1
                Else
                    ddiva.SelectedIndex = 0
                End If
                ' The year setting is passed as a string. The value 9999 is replaced by the
                ' current year inside entrateUscite and iva.
                entrateUscite(My.Settings.NODBannoesercizio)
                iva(My.Settings.NODBannoesercizio)

                ' The three lists are independent queries, so their order here does not matter.
                ' Each one ends by recolouring its own grid.
                daPagare()
                daIncassare()
                daRinnovare()

            Case 1
                visuscite()
            Case 2
                visEntrate()
        End Select

        _load = False

    End Sub


    ''' <summary>
    ''' Lists issued invoices (direzione=false) that are not settled and whose esito is null or 2.
    ''' The inner query groups each invoice with its payment-detail lines. It sums their amounts, or
    ''' uses the document total when there are none, and takes the earliest due date, which is the
    ''' reference date (or the invoice date) plus the term days. The outer query subtracts
    ''' everything recorded in tbl_pagamenti.Uscita for that invoice. Rows are sorted by days past
    ''' due, descending.
    ''' </summary>
    Private Sub daIncassare()
        Dim ds = clsmain.getSqlDataset("select pag.uscita,dapag.importoPagamento,
                                                    dapag.tipo,dapag.importoPagamento -(case when pag.uscita is null then 0 else pag.uscita end) as DaIncassare, dapag.file,dapag.numero  || ' del ' || dapag.data as f,dapag.CCDenominazione,julianday('now') -julianday(dapag.DataScadenza) as gg 
                                                    from 
                                                    (select 
                                                    tf.id as id_fattura,tipo,file,numero,data,CCDenominazione,
                                                    (case when sum(importoPagamento) is null then tf.importoTotaleDocumento else sum(importoPagamento) end) as importoPagamento, 
                                                    min(date((case when detpag.DataRiferimentoTerminiPagamento is null then tf.data else detpag.DataRiferimentoTerminiPagamento end),
                                                    '+'||(case when detpag.GiorniTerminiPagamento is null then 0 else detpag.GiorniTerminiPagamento end)||' day')) as DataScadenza 
                                                    from 
                                                    tbl_fatture tf left join 
                                                    fa_dettaglio_pagamenti detpag on tf.id=detpag.id_fattura where saldata=0 /*and (pagata=0 or pagata is null)*/ and (case when esito is null then 2 else esito end)=2 and direzione=false group by tf.id,tipo,file,numero,data,CCDenominazione) as dapag left join
                                                     (select id_fattura,sum(case when tbl_pagamenti.Uscita is null then 0 else tbl_pagamenti.Uscita end) as Uscita from tbl_pagamenti  group by id_fattura) as pag on dapag.id_fattura=pag.id_fattura
                                                     order by julianday('now') -julianday(dapag.datascadenza) desc", Nothing)

        dgDaIncassare.Columns.Clear()
        dgDaIncassare.AutoGenerateColumns = False

        ' Column order matters. formatdainc reads Cells(2) as the days past due, and the
        ' double-click handler reads Cells(4) as the file name.
        clsmain.datagridviewaddcolumn(dgDaIncassare, "Fattura", "f", "")
        clsmain.datagridviewaddcolumn(dgDaIncassare, "Cliente", "CCDenominazione", "")
        ' gg is fractional, because julianday('now') includes the current time while the due date
        ' is a bare date at midnight.
        clsmain.datagridviewaddcolumn(dgDaIncassare, "scaduto da", "gg", "##0")
        clsmain.datagridviewaddcolumn(dgDaIncassare, "Importo", "DaIncassare", "C2")
        clsmain.datagridviewaddcolumn(dgDaIncassare, "File", "file", "")

        ' AutoGenerateColumns is false, so only the five columns added above are shown from the
        ' bound table.
        dgDaIncassare.DataSource = ds.Tables(0)
        Dim Totale As Decimal
        Dim TotaleScaduto As Decimal

        ' Example: importoPagamento 1000 with 300 already paid gives DaIncassare 700. If the due
        ' date was yesterday, gg is about 1.x, so the 700 also goes into TotaleScaduto.
        For Each r As DataRow In ds.Tables(0).Rows
            Totale += r.Item("DaIncassare")
            ' A row due today already has gg > 0 once the day has started, so it is counted as
            ' overdue. Only future due dates, with gg <= 0, are left out.
            If r.Item("gg") > 0 Then
                TotaleScaduto += r.Item("DaIncassare")
            End If

        Next
        ' Label format is the total to collect followed by the overdue part in parentheses. Both
        ' use the decimal format from clsmain.formatFromDecimali.
        lbltotdainc.Text = "€ " & Format(Totale, clsmain.formatFromDecimali) & " (€ " & Format(TotaleScaduto, clsmain.formatFromDecimali) & " scad.)"

        formatdainc()

    End Sub
    ''' <summary>
    ''' Builds the renewal list in memory. Each invoice with a RinnovaOgni interval or a fixed
    ''' RinnovaIl date, and with esito 2, becomes one row. The row holds the computed renewal date
    ''' and a text describing the rule. The rows are sorted by date and totalled.
    ''' </summary>
    Private Sub daRinnovare()

        Dim dsda = clsmain.getSqlDataset("select ImponibileTotaleDocumento,ccdenominazione,id,File,Numero,data,RinnovaOgni,RinnovoFineMese,RinnovaIl  from tbl_fatture where (RinnovaOgni is not null or RinnovaIl is not null) and esito=2", Nothing)
        ' The 0=1 condition returns no rows but still yields a table with these columns, which
        ' serves as an empty container. Its path column is reused below to hold the rule
        ' description.
        Dim dsa = clsmain.getSqlDataset("select ImponibileTotaleDocumento,data,ccdenominazione,path,id,file from tbl_fatture where 0=1", Nothing)

        For Each r As DataRow In dsda.Tables(0).Rows
            Dim dataa As Date
            Dim path As String = ""
            If Not IsDBNull(r.Item("RinnovaOgni")) Then
                ' One interval is added to the invoice date. Example: date 15 January with
                ' RinnovaOgni 3 gives 15 April. DateAdd clamps to the month end, so 31 January
                ' plus 1 month gives the last day of February.
                dataa = DateAdd(DateInterval.Month, r.Item("RinnovaOgni"), r.Item("data"))
                path = "Rinnova ogni " & r.Item("RinnovaOgni") & " mesi"
                ' With RinnovoFineMese set, the date moves to the last day of its month. Example:
                ' 15 April becomes 30 April.
                If r.Item("RinnovoFineMese") Then
                    Dim numgiorni As Integer = Date.DaysInMonth(dataa.Year, dataa.Month)
                    dataa = New Date(dataa.Year, dataa.Month, numgiorni)
                    path = path & " Fine Mese"
                End If
            Else
                path = True
                ' The fixed renewal date is used as is, and its text form goes into the
                ' description.
                dataa = r.Item("RinnovaIl")
                path = "Rinnova il " & dataa

            End If

            Dim rowa = dsa.Tables(0).NewRow
            rowa("ImponibileTotaleDocumento") = r.Item("ImponibileTotaleDocumento")
            rowa("data") = dataa
            rowa("ccdenominazione") = r.Item("ccdenominazione")
            rowa("path") = path
            rowa("id") = r.Item("id")
            rowa("file") = r.Item("file")

            dsa.Tables(0).Rows.Add(rowa)
        Next

        dgDaRinnovare.Columns.Clear()
        dgDaRinnovare.AutoGenerateColumns = False

        ' Column indices are relied on elsewhere. Cells(0) holds the renewal date (read by
        ' formatdarin and CMSCrea), Cells(2) the amount (null check in formatdarin), Cells(4) the
        ' source id and Cells(5) the file name. The last two are hidden below.
        clsmain.datagridviewaddcolumn(dgDaRinnovare, "Data Rinnovo", "Data", "")
        clsmain.datagridviewaddcolumn(dgDaRinnovare, "Cliente", "ccdenominazione", "")
        clsmain.datagridviewaddcolumn(dgDaRinnovare, "Importo", "ImponibileTotaleDocumento", "C2")
        clsmain.datagridviewaddcolumn(dgDaRinnovare, "Tipo", "path", "")
        clsmain.datagridviewaddcolumn(dgDaRinnovare, "id", "id", "")
        clsmain.datagridviewaddcolumn(dgDaRinnovare, "file", "file", "")

        ' The sort is set on DefaultView. Binding the table shows that view, so the grid lists the
        ' earliest renewal first. The total loop reads Rows, where order does not matter.
        dsa.Tables(0).DefaultView.Sort = "Data asc"



        dgDaRinnovare.DataSource = dsa.Tables(0)
        Dim Totale As Decimal
        For Each r As DataRow In dsa.Tables(0).Rows
            Totale += r.Item("ImponibileTotaleDocumento")
        Next

        ' The description column fills the spare width, while the id and file columns stay bound
        ' but hidden for the menu handlers.
        dgDaRinnovare.Columns(3).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        dgDaRinnovare.Columns(4).Visible = False
        dgDaRinnovare.Columns(5).Visible = False

        lbltotdarin.Text = "€ " & Format(Totale, clsmain.formatFromDecimali)
        formatdarin()

    End Sub
    ''' <summary>
    ''' Lists received bills (direzione=true) of managed document types (tip.gest) that are not
    ''' settled. There is one row per payment-detail line not flagged pagata. Payments match a line
    ''' by numerorigadettaglio, or are taken when they name no line. An explicit
    ''' DataScadenzaPagamento wins over reference date plus term days. Without a detail line, the
    ''' signed document total is used. The payments of a line are summed.
    ''' </summary>
    Private Sub daPagare()

        ' DaPagare is the line amount, or the signed document total when the invoice has no detail
        ' line, minus the correlated sum of payments. A payment with no numerorigadettaglio is
        ' added to every line of its invoice. Example: two lines of 500 and one such payment of
        ' 200 give two rows of 300 each, totalling 600. gg is days since the line's due date, with
        ' the most overdue first.
        Dim ds = clsmain.getSqlDataset("select (case when t.importopagamento is null then t.ImportoTotaleDocumento else t.importopagamento end) - t.uscita as DaPagare, t.file,t.numero  || ' del ' || t.data as f,t.CCDenominazione,julianday('now') -julianday(t.datascadenza) as gg from (
                                                    select fa_dettaglio_pagamenti.importopagamento, (select case when sum(pag.uscita) is null then 0 else sum(pag.uscita) end from tbl_pagamenti as pag where
                                                     tf.id=pag.id_fattura and
                                                     (pag.numerorigadettaglio=fa_dettaglio_pagamenti.id or pag.numerorigadettaglio is null)) as uscita ,tf.tipo,tf.ImportoTotaleDocumento  * tip.segno as ImportoTotaleDocumento, tf.file,tf.data,tf.Numero,tf.CCdenominazione,
                                                   (case when fa_dettaglio_pagamenti.DataScadenzaPagamento is null then date((case when fa_dettaglio_pagamenti.DataRiferimentoTerminiPagamento is null then tf.data else fa_dettaglio_pagamenti.DataRiferimentoTerminiPagamento end),
                                                    '+'||(case when fa_dettaglio_pagamenti.GiorniTerminiPagamento is null then 0 else fa_dettaglio_pagamenti.GiorniTerminiPagamento end)||' day') else fa_dettaglio_pagamenti.DataScadenzaPagamento end) as DataScadenza
                                                      from tbl_fatture tf
                                                 inner join tbl_segno_tipo_doc tip on tf.Tipo=tip.tipo
                                                    left join fa_dettaglio_pagamenti  on tf.id=fa_dettaglio_pagamenti.id_fattura
                                                where tip.gest=true and tf.saldata=false and (case when tf.esito is null then 2 else tf.esito end)=2 and (case when fa_dettaglio_pagamenti.pagata is null then false else  fa_dettaglio_pagamenti.pagata end)=false and tf.direzione=true) as t order by julianday('now') -julianday(t.datascadenza) desc", Nothing)
        dgDaPagare.Columns.Clear()
        dgDaPagare.AutoGenerateColumns = False

        ' Column order matters. formatdapag reads Cells(2) as days past due, and the double-click
        ' reads Cells(3) as the amount and Cells(4) as the file name.
        clsmain.datagridviewaddcolumn(dgDaPagare, "Fattura", "f", "")
        clsmain.datagridviewaddcolumn(dgDaPagare, "Fornitore", "CCDenominazione", "")
        clsmain.datagridviewaddcolumn(dgDaPagare, "scaduto da", "gg", "##0")
        clsmain.datagridviewaddcolumn(dgDaPagare, "Importo", "DaPagare", "C2")
        clsmain.datagridviewaddcolumn(dgDaPagare, "File", "file", "")


        Dim Totale As Decimal
        ' The grid is bound and the total label updated only if the query returned a table.
        ' Otherwise the label keeps its previous text, and formatdapag still recolours whatever
        ' rows are already shown.
        If ds.Tables.Count > 0 Then
            dgDaPagare.DataSource = ds.Tables(0)
            For Each r As DataRow In ds.Tables(0).Rows
                Totale += r.Item("DaPagare")
            Next
            lbltotdapag.Text = "€ " & Format(Totale, clsmain.formatFromDecimali)
        End If


        formatdapag()

    End Sub
    ''' <summary>
    ''' Charts monthly taxable amounts for one year. For each month it sums issued invoices as
    ''' Entrate and received invoices as Uscite, then adds the other expenses of that month to
    ''' Uscite. It also draws a pie of margin against expenses and fills the two total labels. A
    ''' month appears only if it has at least one invoice, so other expenses dated in a month with
    ''' no invoices are not added.
    ''' </summary>
    Public Sub entrateUscite(ByVal anno As String)
        ' anno is a string compared with a number, so VB converts it. The value 9999 marks no
        ' specific year and is replaced by the current year.
        If anno = 9999 Then anno = Now.Year

        ' One connection serves both queries and is closed right after, before any chart work.
        Dim conn As SQLite.SQLiteConnection = clsmain.openConn

        ' When a document type has a negative segno, a positive amount is negated and an amount
        ' that is already negative is kept. Example: segno -1 with 200 gives -200, and -200 stays
        ' -200. This keeps credit notes from flipping twice.
        Dim ds As DataSet = clsmain.getSqlDataset("select strftime('%m', data) as mese ,
                                        sum(case when direzione=false then
                                        (case when tip.segno<0 and ImponibileTotaleDocumento > 0 then ImponibileTotaleDocumento * tip.segno else ImponibileTotaleDocumento end) else 0 end) as Entrate,
                                        sum(case when direzione then
                                        (case when tip.segno<0 and ImponibileTotaleDocumento > 0 then ImponibileTotaleDocumento * tip.segno else ImponibileTotaleDocumento end) else 0 end) as Uscite
                                        from 
                                        tbl_fatture inner join tbl_segno_tipo_doc tip on tbl_fatture.Tipo=tip.tipo
                                        where strftime('%Y', data) = '" & anno & "'
                                        group by strftime('%m', data)
                                        order by strftime('%m', data)", conn)

        Dim dsa As DataSet = clsmain.getSqlDataset("select strftime('%m', datarif) as mese,sum(ImportoTotaleDocumento) as Imponibile from tbl_altre_Uscite where strftime('%Y', datarif)='" & anno & "' group by strftime('%m', datarif)", conn)

        If Not IsNothing(conn) Then conn.Close()
        ' Old series are cleared even if the year has no data, which leaves both charts empty.
        chEntrateUscite.Series.Clear()
        pieeu.Series.Clear()


        Dim listamesi As New List(Of String)
        Dim listavalori As New List(Of Long)

        Dim serieEntrate As New DataVisualization.Charting.Series
        Dim serieUscite As New DataVisualization.Charting.Series

        Dim totaleEntrate As Single = 0
        Dim totaleUscite As Single = 0

        ' With no invoice rows for the year, nothing is added, and lblTotFatt and lblTotSpe keep
        ' their previous values.
        If ds.Tables(0).Rows.Count > 0 Then


            For Each r As DataRow In ds.Tables(0).Rows
                Dim mese As String = ""
                ' strftime('%m') returns two-digit codes "01" to "12", which map to Italian month
                ' names used as axis labels.
                Select Case r.Item("mese")
                    Case "01"
                        mese = "Gennaio"
                    Case "02"
                        mese = "Febbraio"
                    Case "03"
                        mese = "Marzo"
                    Case "04"
                        mese = "Aprile"
                    Case "05"
                        mese = "Maggio"
                    Case "06"
                        mese = "Giugno"
                    Case "07"
                        mese = "Luglio"
                    Case "08"
                        mese = "Agosto"
                    Case "09"
                        mese = "Settembre"
                    Case "10"
                        mese = "Ottobre"
                    Case "11"
                        mese = "Novembre"
                    Case "12"
                        mese = "Dicembre"
                End Select


                Dim Entrate As New DataVisualization.Charting.DataPoint
                Entrate.Label = "€ " & Format(r.Item("entrate"), clsmain.formatFromDecimali)
                Entrate.YValues(0) = r.Item("entrate")
                Entrate.AxisLabel = mese
                totaleEntrate += r.Item("Entrate")


                Dim Uscite As New DataVisualization.Charting.DataPoint
                Dim usc As Decimal = r.Item("uscite")
                ' The other-expenses query is grouped by month, so at most one row matches. Its
                ' Imponibile is added to this month's expenses.
                If Not IsNothing(dsa) Then
                    If dsa.Tables(0).Rows.Count > 0 Then
                        Dim rowsa() = dsa.Tables(0).Select("mese='" & r.Item("mese") & "'")
                        If rowsa.Length Then
                            usc = usc + rowsa(0).Item("Imponibile")
                        End If
                    End If
                End If


                Uscite.Label = "€ " & Format(usc, clsmain.formatFromDecimali)
                Uscite.YValues(0) = usc
                Uscite.AxisLabel = mese
                totaleUscite += usc
                serieEntrate.Points.Add(Entrate)
                serieUscite.Points.Add(Uscite)

            Next
            ' The totals are rounded to cents before the pie slices and labels are computed from
            ' them.
            totaleEntrate = Math.Round(totaleEntrate, 2, MidpointRounding.AwayFromZero)
            totaleUscite = Math.Round(totaleUscite, 2, MidpointRounding.AwayFromZero)
            serieEntrate.Name = "Entrate"
            serieUscite.Name = "Uscite"


            serieEntrate.Color = Color.LightBlue
            serieUscite.Color = Color.LightCoral


            chEntrateUscite.Series.Add(serieEntrate)
            chEntrateUscite.Series.Add(serieUscite)

            ' The charts persist across refreshes, so the title is added only the first time.
            If chEntrateUscite.Titles.Count = 0 Then
                chEntrateUscite.Titles.Add("Entrate/Uscite")
            End If


            Dim seriePie As New DataVisualization.Charting.Series
            seriePie.ChartType = DataVisualization.Charting.SeriesChartType.Pie
            seriePie.ChartType = DataVisualization.Charting.SeriesChartType.Pie
            ' The first slice is the margin, income minus expenses, and is drawn only when it is
            ' not negative. Both percentages are relative to income. Example: income 10000 and
            ' expenses 4000 give slices of 6000 (60%) and 4000 (40%). With expenses of 12000, only
            ' the expenses slice appears, labelled 120%.
            If totaleEntrate - totaleUscite >= 0 Then
                Dim pointa As New DataVisualization.Charting.DataPoint
                pointa.AxisLabel = "Entrate"
                pointa.Label = "€ " & Format(totaleEntrate - totaleUscite, "#,##0") & " (" & Format(((totaleEntrate - totaleUscite) / totaleEntrate) * 100, clsmain.formatFromDecimali) & "%)"
                pointa.YValues(0) = totaleEntrate - totaleUscite
                pointa.LabelForeColor = Color.White
                pointa.Color = Color.LightBlue
                seriePie.Points.Add(pointa)
            End If
            If totaleUscite > 0 Then
                Dim pointa2 As New DataVisualization.Charting.DataPoint
                pointa2.AxisLabel = "Uscite"
                pointa2.LabelForeColor = Color.White
                pointa2.Label = "€ " & Format(totaleUscite, "#,##0") & " (" & Format((totaleUscite) / totaleEntrate * 100, clsmain.formatFromDecimali) & "%)"
                pointa2.YValues(0) = totaleUscite
                pointa2.Color = Color.LightCoral

                seriePie.Points.Add(pointa2)
            End If
            ' The header labels show whole euros with thousands separators, while the slice and
            ' bar labels use the configured decimals.
            lblTotFatt.Text = "€ " & Format(totaleEntrate, "#,##0")
            lblTotSpe.Text = "€ " & Format(totaleUscite, "#,##0")
            pieeu.Series.Add(seriePie)


            ' The axes are recalculated after the series are replaced, so the scale fits the new
            ' values.
            chEntrateUscite.ChartAreas(0).RecalculateAxesScale()
        End If

    End Sub

    ''' <summary>
    ''' Charts net VAT for one year. For each month it takes VAT on issued invoices minus VAT on
    ''' received ones, using the same sign rule for credit-note types as entrateUscite, then
    ''' subtracts the ImportoIVA of other expenses dated in that month. The saved setting chooses
    ''' monthly bars or quarterly bars. A positive bar means more VAT collected than paid and is
    ''' drawn LightCoral, otherwise LightBlue.
    ''' </summary>
    Public Sub iva(ByVal anno As String)
        Dim trimestrale As Boolean = True
        If anno = 9999 Then anno = Now.Year

        Dim conn As SQLite.SQLiteConnection = clsmain.openConn
        Dim ds As DataSet = clsmain.getSqlDataset("select strftime('%m', data) as mese ,
                                        sum(case when direzione=false then
                                        (case when tip.segno<0 and ivaTotale > 0 then ivaTotale * tip.segno else ivaTotale end) else 0 end) - sum(case when direzione then
                                        (case when tip.segno<0 and ivaTotale > 0 then ivaTotale * tip.segno else ivaTotale end) else 0 end) as Iva
                                        from 
                                        tbl_fatture    inner join tbl_segno_tipo_doc tip on tbl_fatture.Tipo=tip.tipo
                                        where strftime('%Y', data) = '" & anno & "'
                                        group by strftime('%m', data)
                                        order by strftime('%m', data)", conn)
        Dim dsa As DataSet = clsmain.getSqlDataset("select strftime('%m', datarif) as mese,sum(ImportoIVA) as Iva from tbl_altre_Uscite where strftime('%Y', datarif)='" & anno & "' group by strftime('%m', datarif)", conn)

        If Not IsNothing(conn) Then conn.Close()
        chrtiva.Series.Clear()
        ' The period dropdown and its label are hidden unless the year has invoice rows.
        ddiva.Visible = False
        lbliva.Visible = False
        If ds.Tables(0).Rows.Count > 0 Then
            ddiva.Visible = True
            lbliva.Visible = True
            Dim listamesi As New List(Of String)
            Dim listavalori As New List(Of Long)

            Dim serieiva As New DataVisualization.Charting.Series
            Dim serieUscite As New DataVisualization.Charting.Series

            Dim totaleiva As Decimal = 0

            ' mese is the quarter of the row's month, for the labels. contmese counts the rows
            ' returned by the query, so that the next row can be read.
            Dim mese As Short = 1
            Dim contmese As Short = 1
            ' Records whether the row just processed closed a quarter. After the loop it decides
            ' if a trailing partial quarter is still pending.
            Dim aggiuntoinserie As Boolean
            For Each r As DataRow In ds.Tables(0).Rows
                aggiuntoinserie = False
                Dim meseta As String = ""
                If My.Settings.chartIvaTrimestrale Then
                    If My.Settings.chartIvaTrimestrale = trimestrale Then
                        totaleiva += r.Item("iva")
                        If Not IsNothing(dsa) Then
                            If dsa.Tables(0).Rows.Count > 0 Then
                                Dim rowsa() = dsa.Tables(0).Select("mese='" & r.Item("mese") & "'")
                                If rowsa.Length Then
                                    totaleiva = totaleiva - rowsa(0).Item("IVA")
                                End If
                            End If

                        End If
                        ' A quarter point is emitted at the last month of the quarter or when
                        ' the next row is in another quarter, and the running sum is then reset.
                        mese = (CInt(r.Item("mese")) + 2) \ 3
                        ' The quarter of a month is (month + 2) \ 3. Example: month 5 gives 7 \ 3
                        ' = 2, and month 3 gives 1. contmese starts at 1 and grows after each row,
                        ' so Rows(contmese) is the next row. Example: rows for months 1 and 5
                        ' only. January is not a quarter end, but the next row is in quarter 2, so
                        ' "1° Trimestre" is emitted holding January alone.
                        If CInt(r.Item("mese")) Mod 3 = 0 OrElse (contmese < ds.Tables(0).Rows.Count AndAlso (CInt(ds.Tables(0).Rows(contmese).Item("mese")) + 2) \ 3 <> mese) Then

                            Dim pointa As New DataVisualization.Charting.DataPoint
                            pointa.Label = "€ " & Format(totaleiva, clsmain.formatFromDecimali)
                            pointa.YValues(0) = totaleiva
                            pointa.AxisLabel = mese & "° Trimestre"
                            If totaleiva > 0 Then
                                pointa.Color = Color.LightCoral
                            Else
                                pointa.Color = Color.LightBlue
                            End If

                            serieiva.Points.Add(pointa)
                            ' The running sum is reset, so the next quarter starts from zero.
                            totaleiva = 0
                            aggiuntoinserie = True
                        End If

                    End If

                Else

                    Select Case r.Item("mese")
                        Case "01"
                            meseta = "Gennaio"
                        Case "02"
                            meseta = "Febbraio"
                        Case "03"
                            meseta = "Marzo"
                        Case "04"
                            meseta = "Aprile"
                        Case "05"
                            meseta = "Maggio"
                        Case "06"
                            meseta = "Giugno"
                        Case "07"
                            meseta = "Luglio"
                        Case "08"
                            meseta = "Agosto"
                        Case "09"
                            meseta = "Settembre"
                        Case "10"
                            meseta = "Ottobre"
                        Case "11"
                            meseta = "Novembre"
                        Case "12"
                            meseta = "Dicembre"
                    End Select


                    Dim point As New DataVisualization.Charting.DataPoint
                    ' Monthly mode gives one bar per returned row, with that month's invoice VAT
                    ' minus the other-expense VAT of the same month.
                    Dim totale As Decimal = r.Item("iva")
                    If Not IsNothing(dsa) Then
                        If dsa.Tables(0).Rows.Count > 0 Then
                            Dim rowsa() = dsa.Tables(0).Select("mese=" & r.Item("mese"))
                            If rowsa.Length Then
                                totale = totale - dsa.Tables(0).Select("mese=" & r.Item("mese"))(0).item("IVA")
                            End If
                        End If


                    End If
                    point.Label = "€ " & Format(totale, clsmain.formatFromDecimali)
                    point.YValues(0) = totale
                    point.AxisLabel = meseta
                    ' A net of exactly zero counts as not owed and is drawn LightBlue.
                    If totale > 0 Then
                        point.Color = Color.LightCoral
                    Else
                        point.Color = Color.LightBlue
                    End If

                    serieiva.Points.Add(point)
                End If
                ' Incremented for every row in both modes, so in quarterly mode it stays the index
                ' of the following row.
                contmese += 1
            Next

            ' The rows of a last quarter without its last month become one more quarter point. For
            ' example, with rows for months 1 to 8, months 7 and 8 are summed into "3° Trimestre".
            ' That point keeps the series colour.
            If My.Settings.chartIvaTrimestrale And Not aggiuntoinserie Then
                Dim pointa As New DataVisualization.Charting.DataPoint
                pointa.Label = "€ " & Format(totaleiva, clsmain.formatFromDecimali)
                pointa.YValues(0) = totaleiva
                pointa.AxisLabel = mese & "° Trimestre"

                serieiva.Points.Add(pointa)
                totaleiva = 0
            End If


            serieiva.Name = "Iva"
            ' The series colour applies only to points without their own colour. Points coloured
            ' by sign keep theirs, while the trailing partial-quarter point takes this one.
            serieiva.Color = Color.LightCoral

            chrtiva.Series.Add(serieiva)
            ' The title is added only on the first draw, since the chart is reused.
            If chrtiva.Titles.Count = 0 Then
                chrtiva.Titles.Add("IVA")
            End If
            chrtiva.ChartAreas(0).RecalculateAxesScale()
        End If


    End Sub

    ''' <summary>
    ''' Ignored while visualizza sets the index from code. The item text "mensile", in any case,
    ''' selects monthly, and any other item selects quarterly. The choice is saved to settings and
    ''' only the VAT chart is redrawn.
    ''' </summary>
    Private Sub ddiva_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ddiva.SelectedIndexChanged

        If Not _load Then
            If ddiva.SelectedIndex > -1 Then
                If ddiva.SelectedItem.ToLower = "mensile" Then
                    My.Settings.chartIvaTrimestrale = False
                Else
                    My.Settings.chartIvaTrimestrale = True
                End If
                My.Settings.Save()
                iva(My.Settings.NODBannoesercizio)
            End If

        End If
    End Sub
    ''' <summary>
    ''' Redraws only the income/expense chart from the saved year setting, not from any control
    ''' value, and does nothing while _load is set.
    ''' </summary>
    Private Sub ddanno_SelectedIndexChanged(sender As Object, e As EventArgs)
        If Not _load Then
            entrateUscite(My.Settings.NODBannoesercizio)
        End If
    End Sub
    ''' <summary>
    ''' Row index -1 is the header, so header double-clicks are ignored. The path is the user folder
    ''' for accepted documents, for the flag passed as True, plus a backslash and the file name in
    ''' Cells(4). The amount in Cells(3) goes to the viewer. The payables list reloads only when the
    ''' viewer returns OK.
    ''' </summary>
    Private Sub dgDaPagare_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgDaPagare.CellDoubleClick

        If e.RowIndex <> -1 Then
            Dim _stato As String = clsmain.getFolderFromEsito(clsmain.Stati.Accettate, True)
            Dim frm As New frmViewer
            frm._direzione = clsmain.direzionePagamento.Entrata
            frm._file = clsmain.getUserPath(_stato) & "\" & dgDaPagare.Rows(e.RowIndex).Cells(4).Value
            frm._totaledocumento = dgDaPagare.Rows(e.RowIndex).Cells(3).Value

            If frm.ShowDialog = DialogResult.OK Then
                daPagare()
            End If
            frm.Dispose()
        End If
    End Sub
    ''' <summary>
    ''' Opens the selected receivable's file from the accepted-documents folder for the flag passed
    ''' as False, joined directly to the file name in Cells(4). The list reloads when the viewer
    ''' returns OK.
    ''' </summary>
    Private Sub dgDaIncassare_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgDaIncassare.CellDoubleClick

        If e.RowIndex <> -1 Then
            Dim _stato As String = clsmain.getFolderFromEsito(clsmain.Stati.Accettate, False)
            Dim frm As New frmViewer
            frm._direzione = clsmain.direzionePagamento.Uscita
            frm._file = clsmain.getUserPath(_stato) & dgDaIncassare.Rows(e.RowIndex).Cells(4).Value

            If frm.ShowDialog = DialogResult.OK Then
                daIncassare()
            End If
            frm.Dispose()
        End If
    End Sub
    ''' <summary>
    ''' Acts on the first selected row of the renewal grid and opens the file held in the hidden
    ''' column Cells(5).
    ''' </summary>
    Private Sub CMSVisualizza_Click(sender As Object, e As EventArgs) Handles CMSVisualizza.Click

        If dgDaRinnovare.SelectedRows.Count > 0 Then
            Dim _stato As String = clsmain.getFolderFromEsito(clsmain.Stati.Accettate, False)
            Dim frm As New frmViewer
            frm._direzione = clsmain.direzionePagamento.Uscita
            frm._file = clsmain.getUserPath(_stato) & dgDaRinnovare.SelectedRows(0).Cells(5).Value

            If frm.ShowDialog = DialogResult.OK Then
                daRinnovare()
            End If
            frm.Dispose()
        End If
    End Sub
    ''' <summary>
    ''' After confirmation, clsmain.duplicaFattura copies the selected invoice, given its file name
    ''' and the computed renewal date. The copy is opened in an ordinary invoice form, where its
    ''' number, date, type, transmission progressive and payment method are set from the result. If
    ''' that form returns OK, the main window's tree and node counts are refreshed. With no row
    ''' selected, nothing is created, but the cursor is still set back.
    ''' </summary>
    Private Sub CMSCrea_Click(sender As Object, e As EventArgs) Handles CMSCrea.Click
        If MessageBox.Show(Me, "Creare una nuova fattura basata su quella selezionata?", "Fattura Ricorrente", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = DialogResult.Yes Then
            Me.Cursor = Cursors.WaitCursor
            If dgDaRinnovare.SelectedRows.Count > 0 Then
                Dim res As duplicaRes = clsmain.duplicaFattura(dgDaRinnovare.SelectedRows(0).Cells(5).Value, dgDaRinnovare.SelectedRows(0).Cells(0).Value)

                Dim newfrm As New frmFatturaOrdinaria


                ' The source invoice id comes from the hidden Cells(4) and tells the new form
                ' which invoice it was based on.
                newfrm.id_fattura_sorgente = dgDaRinnovare.SelectedRows(0).Cells(4).Value
                newfrm.caricaFattura(res.file)
                ' The literal text "NULL" means duplicaFattura returned no number, so the number
                ' loaded from the copied file is kept. Otherwise single quotes are stripped from
                ' lastnum before it is used.
                If res.lastnum <> "NULL" Then
                    newfrm.fbodyitem.DatiGenerali.DatiGeneraliDocumento.Numero = res.lastnum.Replace("'", "")
                    newfrm.numeroDocumento.Text = newfrm.fbodyitem.DatiGenerali.DatiGeneraliDocumento.Numero
                End If

                ' The new document is dated on the renewal date shown in Cells(0), not on the day
                ' it is created.
                newfrm.fbodyitem.DatiGenerali.DatiGeneraliDocumento.Data = dgDaRinnovare.SelectedRows(0).Cells(0).Value
                newfrm.fbodyitem.DatiGenerali.DatiGeneraliDocumento.TipoDocumento = res.tipo
                newfrm.f.FatturaElettronicaHeader.DatiTrasmissione.ProgressivoInvio = res.progid
                ' The copied payment-detail entries are removed, so the new invoice starts with
                ' none. A payment method is preselected only when res.id_pag is not 0.
                newfrm.fbodyitem.DatiPagamento.Clear()
                If res.id_pag <> 0 Then
                    newfrm.ddmetodopag.SelectedValue = res.id_pag
                End If

                If newfrm.ShowDialog() = DialogResult.OK Then
                    _frmmain.tw_AfterSelect(_frmmain.tw, Nothing)
                    _frmmain.conteggioNodi()
                End If
                newfrm.Dispose()
            End If
            Me.Cursor = Cursors.Default
        End If
    End Sub
    ''' <summary>
    ''' Delegates to the context-menu handler, which uses the selected row rather than the clicked
    ''' cell's row index.
    ''' </summary>
    Private Sub dgDaRinnovare_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgDaRinnovare.CellDoubleClick
        CMSVisualizza_Click(Nothing, Nothing)
    End Sub


    ''' <summary>
    ''' Colours receivable rows by the days-past-due value in Cells(2). Zero or more, meaning due
    ''' today or overdue, gives alternating LightCoral and MistyRose. Negative, meaning not yet due,
    ''' gives alternating AliceBlue and White. riga counts every grid row, including rows with a
    ''' null value that keep their style, so the stripes follow grid position.
    ''' </summary>
    Public Sub formatdainc()
        Dim riga As Long
        For Each row As DataGridViewRow In dgDaIncassare.Rows
            If Not IsDBNull(row.Cells(2).Value) Then
                If row.Cells(2).Value >= 0 Then
                    If riga Mod 2 = 0 Then
                        row.DefaultCellStyle.ForeColor = SystemColors.ControlText
                        row.DefaultCellStyle.BackColor = Color.LightCoral



                    Else
                        row.DefaultCellStyle.ForeColor = SystemColors.ControlText
                        row.DefaultCellStyle.BackColor = Color.MistyRose
                    End If
                Else
                    If riga Mod 2 <> 0 Then
                        row.DefaultCellStyle.ForeColor = SystemColors.ControlText
                        row.DefaultCellStyle.BackColor = Color.White
                    Else
                        row.DefaultCellStyle.ForeColor = SystemColors.ControlText
                        row.DefaultCellStyle.BackColor = Color.AliceBlue

                    End If
                End If
            End If

            riga += 1
        Next
    End Sub
    ''' <summary>
    ''' Highlights renewals due within one month of today in alternating LightCoral and MistyRose,
    ''' and others in AliceBlue and White. Example: a renewal 20 days away is highlighted, and one
    ''' 40 days away is not. The null test is on the amount in Cells(2), while the date comes from
    ''' Cells(0).
    ''' </summary>
    Public Sub formatdarin()
        Dim riga As Int16
        For Each row As DataGridViewRow In dgDaRinnovare.Rows
            If Not IsDBNull(row.Cells(2).Value) Then
                If CDate(row.Cells(0).Value) <= DateAdd(DateInterval.Month, 1, Now.Date) Then
                    If riga Mod 2 = 0 Then
                        row.DefaultCellStyle.ForeColor = SystemColors.ControlText
                        row.DefaultCellStyle.BackColor = Color.LightCoral



                    Else
                        row.DefaultCellStyle.ForeColor = SystemColors.ControlText
                        row.DefaultCellStyle.BackColor = Color.MistyRose
                    End If
                Else
                    If riga Mod 2 <> 0 Then
                        row.DefaultCellStyle.ForeColor = SystemColors.ControlText
                        row.DefaultCellStyle.BackColor = Color.White
                    Else
                        row.DefaultCellStyle.ForeColor = SystemColors.ControlText
                        row.DefaultCellStyle.BackColor = Color.AliceBlue

                    End If
                End If
            End If

            riga += 1
        Next
    End Sub
    ''' <summary>
    ''' Same colouring rule as formatdainc, applied to the payables grid using its days-past-due
    ''' column in Cells(2).
    ''' </summary>
    Public Sub formatdapag()
        Dim riga As Long
        For Each row As DataGridViewRow In dgDaPagare.Rows
            If Not IsDBNull(row.Cells(2).Value) Then
                If row.Cells(2).Value >= 0 Then
                    If riga Mod 2 = 0 Then
                        row.DefaultCellStyle.ForeColor = SystemColors.ControlText
                        row.DefaultCellStyle.BackColor = Color.LightCoral
                    Else
                        row.DefaultCellStyle.ForeColor = SystemColors.ControlText
                        row.DefaultCellStyle.BackColor = Color.MistyRose
                    End If
                Else
                    If riga Mod 2 <> 0 Then
                        row.DefaultCellStyle.ForeColor = SystemColors.ControlText
                        row.DefaultCellStyle.BackColor = Color.White
                    Else
                        row.DefaultCellStyle.ForeColor = SystemColors.ControlText
                        row.DefaultCellStyle.BackColor = Color.AliceBlue

                    End If
                End If
            End If

            riga += 1
        Next
    End Sub

    ''' <summary>
    ''' Each header click reruns the matching colouring routine, so the colours and stripes follow
    ''' the new row order.
    ''' </summary>
    Private Sub dgDaIncassare_ColumnHeaderMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles dgDaIncassare.ColumnHeaderMouseClick
        formatdainc()
    End Sub
    Private Sub dgDaPagare_ColumnHeaderMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles dgDaPagare.ColumnHeaderMouseClick
        formatdapag()
    End Sub
    Private Sub dgDaRinnovare_ColumnHeaderMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles dgDaRinnovare.ColumnHeaderMouseClick
        formatdarin()
    End Sub
#Region "Uscite"
    ''' <summary>
    ''' Groups expense totals by counterparty. Received invoices (direzione=1) are grouped by
    ''' supplier and spending category, and the union adds other expenses grouped by counterparty
    ''' and name. Rows are sorted by amount, largest first. The year setting filters invoices by the
    ''' anno column and other expenses by the year of datarif. The value 9999 applies no filter.
    ''' </summary>
    Public Sub visuscite()
        ' Any exception is caught and discarded, so dgUscite and lblTotUscite keep what they
        ' showed before.
        Try

            Dim totale As Decimal = 0
            Dim andatanno As String = ""
            Dim andataannoentrate As String = ""
            If My.Settings.NODBannoesercizio <> 9999 Then
                andatanno = " and anno=" & My.Settings.NODBannoesercizio

                andataannoentrate = " where strftime('%Y', datarif) ='" & My.Settings.NODBannoesercizio & "'"
            End If
            ' Invoice rows carry a null id_au. Other-expense rows carry a tbl_altre_uscite id in
            ' it, which SQLite takes from one row of each group. The double-click handler uses
            ' this column to tell the two kinds apart.
            dsGroupUscite = clsmain.getSqlDataset("select * from (select id_Cliente,null as id_au,
                                                                CCDenominazione as Fornitore,tbl_categorie_spesa.Categoria,
                                                                sum(ImponibileTotaleDocumento * (case when ImponibileTotaleDocumento>0 and segno<0 then segno else 1 end)) as Importo 
                                                                from tbl_fatture as f inner join tbl_segno_tipo_doc tip on f.Tipo=tip.tipo 
                                                                left join fa_cliente on f.id_cliente=fa_cliente.id left join tbl_categorie_spesa on fa_cliente.id_cat_spesa=tbl_categorie_spesa.id
                                                                where direzione=1 " & andatanno & "
                                                                group by id_Cliente,CCDenominazione,tbl_categorie_spesa.Categoria
                                                                union
                                                                select id_cliente,tbl_altre_uscite.id,Denominazione,tbl_categorie_spesa.Categoria,sum(ImportoTotaleDocumento) from tbl_altre_uscite  left join tbl_categorie_spesa on tbl_altre_uscite.id_categoria=tbl_categorie_spesa.id " & andataannoentrate & "
                                                                group by id_cliente,Denominazione) as a
                                                                order by a.Importo desc", Nothing)

            ' The grid columns come from the form designer. Column 0 is shown under the header
            ' "Fornitore".
            dgUscite.Columns(0).HeaderText = "Fornitore"

            dgUscite.DataSource = dsGroupUscite.Tables(0)
            ' The total adds up every grouped row, including other expenses and negative
            ' credit-note amounts.
            For Each r As DataRow In dsGroupUscite.Tables(0).Rows
                totale += r.Item("importo")
            Next
            lblTotUscite.Text = "€. " & Format(totale, "#,##0.00")

            dgUscite.Refresh()
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Groups income totals of issued invoices (direzione=0) by client and the client's spending
    ''' category. It uses the same signed amounts and year filter on anno as visuscite but has no
    ''' union and no ordering. Exceptions are caught and discarded here as well.
    ''' </summary>
    Public Sub visEntrate()
        Try

            Dim totale As Decimal = 0

            Dim andatanno As String = ""
            Dim andataannoentrate As String = ""
            If My.Settings.NODBannoesercizio <> 9999 Then
                andatanno = " and anno=" & My.Settings.NODBannoesercizio

                andataannoentrate = " where strftime('%Y', datarif) ='" & My.Settings.NODBannoesercizio & "'"
            End If

            If My.Settings.NODBannoesercizio <> 9999 Then
                andatanno = " and anno=" & My.Settings.NODBannoesercizio

            End If


            dsGroupEntrate = clsmain.getSqlDataset("select id_Cliente,null as id_au,
                                                                CCDenominazione as Cliente,tbl_categorie_spesa.Categoria,
                                                                sum(ImponibileTotaleDocumento * (case when ImponibileTotaleDocumento>0 and segno<0 then segno else 1 end)) as Importo 
                                                                from tbl_fatture as f inner join tbl_segno_tipo_doc tip on f.Tipo=tip.tipo 
                                                                left join fa_cliente on f.id_cliente=fa_cliente.id left join tbl_categorie_spesa on fa_cliente.id_cat_spesa=tbl_categorie_spesa.id
                                                                where direzione=0 " & andatanno & "
                                                                group by id_Cliente,CCDenominazione,tbl_categorie_spesa.Categoria", Nothing)


            dgEntrate.Columns(0).HeaderText = "Cliente"


            dgEntrate.DataSource = dsGroupEntrate.Tables(0)
            For Each r As DataRow In dsGroupEntrate.Tables(0).Rows
                totale += r.Item("importo")
            Next
            lbltotentrate.Text = "€. " & Format(totale, "#,##0.00")

            dgEntrate.Refresh()
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Reloads the newly selected tab on every tab switch.
    ''' </summary>
    Private Sub TabControl1_Selected(sender As Object, e As TabControlEventArgs) Handles TabControl1.Selected
        visualizza()
    End Sub


    ''' <summary>
    ''' Each of these radio handlers reloads the whole grouped view. The query does not depend on
    ''' which option is checked.
    ''' </summary>
    Private Sub rdbUFornitore_CheckedChanged(sender As Object, e As EventArgs)

        visuscite()

    End Sub
    Private Sub rdbUArticoli_CheckedChanged(sender As Object, e As EventArgs)

        visuscite()
    End Sub
    Private Sub rdbUCategoria_CheckedChanged(sender As Object, e As EventArgs)

        visuscite()

    End Sub
    Private Sub rdbEcliente_CheckedChanged(sender As Object, e As EventArgs)
        visEntrate()
    End Sub
    Private Sub rdbearticoli_CheckedChanged(sender As Object, e As EventArgs)
        visEntrate()
    End Sub
    Private Sub rdbeCategorie_CheckedChanged(sender As Object, e As EventArgs)
        visEntrate()
    End Sub

    ''' <summary>
    ''' Rows with an id_au in Cells(1) open the other-expense editor for that id. Rows without one
    ''' open the counterparty editor for the id_Cliente in Cells(0), if it is not null. Either way,
    ''' the grouped expenses reload when the dialog returns OK.
    ''' </summary>
    Private Sub gdv_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgUscite.CellDoubleClick
        If e.RowIndex <> -1 Then
            If Not IsDBNull(dgUscite.Rows(e.RowIndex).Cells(1).Value) Then
                Dim frm As New frmAltreUsciteGest
                frm._id = dgUscite.Rows(e.RowIndex).Cells(1).Value
                If frm.ShowDialog = DialogResult.OK Then
                    visuscite()
                End If
                frm.Dispose()

            Else
                If Not IsDBNull(dgUscite.Rows(e.RowIndex).Cells(0).Value) Then
                    Dim frm As New frmClientigest
                    frm._id = dgUscite.Rows(e.RowIndex).Cells(0).Value
                    If frm.ShowDialog = DialogResult.OK Then
                        visuscite()
                    End If
                    frm.Dispose()

                End If
            End If

        End If
    End Sub

    ''' <summary>
    ''' Loads item-level detail for the counterparty in the current row of dgUscite. The lines of
    ''' its received invoices are grouped by description and category. A line's own category wins
    ''' over the supplier's default category. Each amount is price times quantity (1 when null)
    ''' times the type's segno. Example: 3 units at 10 on a type with segno -1 give -30. Rows are
    ''' ordered by the raw price sum.
    ''' </summary>
    Private Sub dgUscite_SelectionChanged(sender As Object, e As EventArgs) Handles dgUscite.SelectionChanged
        Me.Cursor = Cursors.WaitCursor


        If Not IsNothing(dgUscite.CurrentCell) Then
            If Not IsDBNull(dgUscite.Rows(dgUscite.CurrentCell.RowIndex).Cells(0).Value) Then

                Dim andatanno As String = ""

                If My.Settings.NODBannoesercizio <> 9999 Then
                    andatanno = " and anno=" & My.Settings.NODBannoesercizio
                End If

                ' The counterparty id is converted with CLng before being appended as a numeric
                ' filter.
                andatanno += " and f.id_cliente=" & CLng(dgUscite.Rows(dgUscite.CurrentCell.RowIndex).Cells(0).Value)


                dsDettagliouscite = clsmain.getSqlDataset("select (case when c2.categoria is null then c1.categoria else c2.categoria end) as categoria, Descrizione as Articolo,sum(Prezzo * (case when quantita is null then 1 else quantita end) * segno) as Importo 
                                                from tbl_fatture as f inner join tbl_fatture_righe as r on f.id=r.id_fattura  
                                                inner join tbl_segno_tipo_doc tip on f.Tipo=tip.tipo
                                                left join fa_cliente on f.id_cliente=fa_cliente.id left join tbl_categorie_spesa c1 on fa_cliente.id_cat_spesa=c1.id
                                                left join tbl_categorie_spesa c2 on r.id_categoria=c2.id
                                                where direzione=1 " & andatanno & "
                                                group by Descrizione,(case when c2.categoria is null then c1.categoria else c2.categoria end) 
                                                order by sum(Prezzo) desc", Nothing)

            Else
                ' A row with no counterparty id, such as an other expense without one, gets an
                ' empty table with the same three columns, so the detail grid is cleared rather
                ' than left stale.
                dsDettagliouscite = clsmain.getSqlDataset("select null as categoria,null as Articolo,null as importo from tbl_categorie_spesa where 1=0", Nothing)

            End If

            dgDettUscite.DataSource = dsDettagliouscite.Tables(0)
            dgDettUscite.Refresh()

        End If

        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Mirror of dgUscite_SelectionChanged for issued invoices (direzione=0). It fills
    ''' dgDettEntrate for the client in the current row, or binds an empty three-column table when
    ''' that row has no client id.
    ''' </summary>
    Private Sub dgEntrate_SelectionChanged(sender As Object, e As EventArgs) Handles dgEntrate.SelectionChanged

        Me.Cursor = Cursors.WaitCursor
        If Not IsNothing(dgEntrate.CurrentCell) Then

            If Not IsDBNull(dgEntrate.Rows(dgEntrate.CurrentCell.RowIndex).Cells(0).Value) Then

                Dim andatanno As String = ""
                If My.Settings.NODBannoesercizio <> 9999 Then
                    andatanno = " and anno=" & My.Settings.NODBannoesercizio
                End If

                andatanno += " and f.id_cliente=" & CLng(dgEntrate.Rows(dgEntrate.CurrentCell.RowIndex).Cells(0).Value)

                dsDettaglioEntrate = clsmain.getSqlDataset("select (case when c2.categoria is null then c1.categoria else c2.categoria end) as categoria, Descrizione as Articolo,sum(Prezzo * (case when quantita is null then 1 else quantita end) * segno) as Importo 
                                                from tbl_fatture as f inner join tbl_fatture_righe as r on f.id=r.id_fattura  
                                                inner join tbl_segno_tipo_doc tip on f.Tipo=tip.tipo
                                                left join fa_cliente on f.id_cliente=fa_cliente.id left join tbl_categorie_spesa c1 on fa_cliente.id_cat_spesa=c1.id
                                                left join tbl_categorie_spesa c2 on r.id_categoria=c2.id
                                                where direzione=0 " & andatanno & "
                                                group by Descrizione,(case when c2.categoria is null then c1.categoria else c2.categoria end) 
                                                order by sum(Prezzo) desc", Nothing)
            Else
                dsDettaglioEntrate = clsmain.getSqlDataset("select null as categoria,null as Articolo,null as importo from tbl_categorie_spesa where 1=0", Nothing)

            End If

            dgDettEntrate.DataSource = dsDettaglioEntrate.Tables(0)
            dgDettEntrate.Refresh()
        End If
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Opens the client editor for the id in Cells(0) and reloads the grouped income grid when the
    ''' dialog returns OK.
    ''' </summary>
    Private Sub dgEntrate_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgEntrate.CellDoubleClick
        If e.RowIndex <> -1 Then
            If Not IsDBNull(dgEntrate.Rows(e.RowIndex).Cells(0).Value) Then
                Dim frm As New frmClientigest
                frm._id = dgEntrate.Rows(e.RowIndex).Cells(0).Value
                If frm.ShowDialog = DialogResult.OK Then
                    visEntrate()
                End If
                frm.Dispose()

            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens the category detail form for the client in dgEntrate's current row. It passes the
    ''' value in the detail row's third cell as _descrizione. When the form returns OK, the
    ''' selection handler is called directly to reload the detail grid.
    ''' </summary>
    Private Sub dgDettEntrate_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgDettEntrate.CellDoubleClick

        If e.RowIndex <> -1 Then
            If Not IsDBNull(dgEntrate.Rows(dgEntrate.CurrentCell.RowIndex).Cells(0).Value) Then
                Dim frm As New frmCategoriaDettaglio
                frm._id_cf = dgEntrate.Rows(dgEntrate.CurrentCell.RowIndex).Cells(0).Value
                frm._descrizione = dgDettEntrate.Rows(e.RowIndex).Cells(2).Value
                If frm.ShowDialog = DialogResult.OK Then
                    dgEntrate_SelectionChanged(Nothing, Nothing)
                End If
                frm.Dispose()

            End If
        End If
    End Sub
    ''' <summary>
    ''' Same as the income variant, using the current row of dgUscite and the expense detail grid.
    ''' It reloads the expense detail through dgUscite_SelectionChanged when the form returns OK.
    ''' </summary>
    Private Sub dgDettUscite_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgDettUscite.CellDoubleClick

        If e.RowIndex <> -1 Then
            If Not IsDBNull(dgUscite.Rows(dgUscite.CurrentCell.RowIndex).Cells(0).Value) Then
                Dim frm As New frmCategoriaDettaglio
                frm._id_cf = dgUscite.Rows(dgUscite.CurrentCell.RowIndex).Cells(0).Value
                frm._descrizione = dgDettUscite.Rows(e.RowIndex).Cells(2).Value

                If frm.ShowDialog = DialogResult.OK Then
                    dgUscite_SelectionChanged(Nothing, Nothing)

                End If
                frm.Dispose()

            End If
        End If
    End Sub

    Private Sub pieeu_Click(sender As Object, e As EventArgs) Handles pieeu.Click


    End Sub

    Private Sub TableLayoutPanel9_Paint(sender As Object, e As PaintEventArgs) Handles TableLayoutPanel9.Paint

    End Sub

    Private Sub dgDaRinnovare_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgDaRinnovare.CellContentClick

    End Sub

    Private Sub lbltotdapag_Click(sender As Object, e As EventArgs) Handles lbltotdapag.Click

    End Sub

    Private Sub dgDettEntrate_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgDettEntrate.CellContentClick

    End Sub
#End Region
End Class
