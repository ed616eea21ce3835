Imports System.Globalization
Imports System.Text.RegularExpressions
Imports DallaNix.AutoCompleteTextBoxSample

Partial Public Class clsmain

    ''' <summary>
    ''' Adds a text column bound to dataPropertyName, with the header and the cell format given,
    ''' and returns it so the caller can change it further.
    ''' </summary>
    Public Shared Function datagridviewaddcolumn(dgv As DataGridView, header As String, dataPropertyName As String, format As String) As DataGridViewColumn
        Dim col As New DataGridViewTextBoxColumn With {
            .HeaderText = header,
            .DataPropertyName = dataPropertyName
        }
        col.DefaultCellStyle.Format = format
        dgv.Columns.Add(col)
        Return col
    End Function

    ''' <summary>
    ''' Fills a combo from a query whose first column is the value and whose column "nome" is the
    ''' text. With addEmpty, a first row with a NULL value and an empty text comes before the others.
    ''' </summary>
    Public Shared Sub fillcombo(dd As customcombobox, sql As String, addEmpty As Boolean)
        Dim dt As DataTable = getSqlDataset(sql, Nothing).Tables(0)
        If addEmpty Then
            Dim vuota As DataRow = dt.NewRow()
            vuota("nome") = ""
            dt.Rows.InsertAt(vuota, 0)
        End If
        ' The members are set before the table, so no SelectedIndexChanged handler sees the rows
        ' without them.
        dd.DataSource = Nothing
        dd.ValueMember = dt.Columns(0).ColumnName
        dd.DisplayMember = "nome"
        dd.DataSource = dt
    End Sub

    ''' <summary>
    ''' Selects the item whose value equals value, compared as Visual Basic compares two Objects, so
    ''' a stored 22 finds the code "22". Nothing looks for the empty code; the NULL value of the
    ''' empty row of fillcombo never matches. With no match the selection is left as it is.
    ''' </summary>
    Public Shared Sub ddselectvalue(dd As customcombobox, value As Object)
        If IsNothing(value) Then value = ""
        For Each item In dd.Items
            Dim valore As Object = item
            If dd.ValueMember <> "" Then valore = TypeDescriptor.GetProperties(item).Find(dd.ValueMember, True).GetValue(item)
            If Not IsDBNull(valore) AndAlso valore = value Then
                dd.SelectedItem = item
                Exit Sub
            End If
        Next
    End Sub

    ''' <summary>
    ''' The same for a value read from a DataRow, as the id of a row of a combo filled by fillcombo.
    ''' </summary>
    Public Shared Sub ddselectvaluerow(dd As customcombobox, value As Object)
        ddselectvalue(dd, value)
    End Sub

    ''' <summary>
    ''' Fills the suggestions of the text boxes with the distinct non-empty values of the columns
    ''' of the table, one column per box.
    ''' </summary>
    Public Shared Sub setAutocomplete(tb1 As AutoCompleteTextbox, tb2 As AutoCompleteTextbox, tb3 As AutoCompleteTextbox, col1 As String, col2 As String, col3 As String, tabella As String)
        setAutocomplete(tb1, tb2, col1, col2, tabella)
        tb3.AutoCompleteList = valoriColonna(col3, tabella)
    End Sub

    Public Shared Sub setAutocomplete(tb1 As AutoCompleteTextbox, tb2 As AutoCompleteTextbox, col1 As String, col2 As String, tabella As String)
        tb1.AutoCompleteList = valoriColonna(col1, tabella)
        tb2.AutoCompleteList = valoriColonna(col2, tabella)
    End Sub

    Private Shared Function valoriColonna(colonna As String, tabella As String) As List(Of String)
        Dim valori As New List(Of String)
        For Each r As DataRow In getSqlDataset("select distinct " & colonna & " from " & tabella & " where " & colonna & " is not null and " & colonna & "<>'' order by " & colonna, Nothing).Tables(0).Rows
            valori.Add(r(0).ToString)
        Next
        Return valori
    End Function

    ''' <summary>
    ''' Replaces the placeholders that frmProdottiGest puts in product descriptions with parts of
    ''' the invoice date. {dfN - x} uses the date N months earlier ({df - x} the date itself; -12
    ''' is one year), and x is one of anno, mese n, mese t, settimana, trimestre, quadrimestre,
    ''' giorno n, giorno t. Names of months and days are Italian; weeks are ISO-like (Monday first,
    ''' first week with four days). A NULL description gives an empty text.
    ''' </summary>
    Public Shared Function descParse(descrizione As Object, data As Date) As String
        If IsNothing(descrizione) OrElse IsDBNull(descrizione) Then Return ""
        Dim it As New CultureInfo("it-IT")
        Return Regex.Replace(descrizione.ToString, "\{df(\d*) - (anno|mese n|mese t|settimana|trimestre|quadrimestre|giorno n|giorno t)\}",
            Function(m As Match)
                Dim d As Date = data.AddMonths(-Val(m.Groups(1).Value))
                Select Case m.Groups(2).Value.ToLower
                    Case "anno" : Return d.Year.ToString
                    Case "mese n" : Return d.Month.ToString
                    Case "mese t" : Return it.DateTimeFormat.GetMonthName(d.Month)
                    Case "settimana" : Return it.Calendar.GetWeekOfYear(d, CalendarWeekRule.FirstFourDayWeek, DayOfWeek.Monday).ToString
                    Case "trimestre" : Return ((d.Month - 1) \ 3 + 1).ToString
                    Case "quadrimestre" : Return ((d.Month - 1) \ 4 + 1).ToString
                    Case "giorno n" : Return d.Day.ToString
                    Case Else : Return it.DateTimeFormat.GetDayName(d.DayOfWeek)
                End Select
            End Function, RegexOptions.IgnoreCase)
    End Function

    ''' <summary>
    ''' Format string for amounts with the number of decimals of My.Settings.fadecimali, e.g.
    ''' "#,##0.00" for 2.
    ''' </summary>
    Public Shared ReadOnly Property formatFromDecimali As String
        Get
            Dim decimali As Integer = CInt(My.Settings.fadecimali)
            If decimali <= 0 Then Return "#,##0"
            Return "#,##0." & New String("0"c, decimali)
        End Get
    End Property

    ''' <summary>
    ''' Every control inside parent, at any depth.
    ''' </summary>
    Public Shared Function GetAll(parent As Control) As IEnumerable(Of Control)
        Dim figli = parent.Controls.Cast(Of Control)()
        Return figli.SelectMany(Function(c) GetAll(c)).Concat(figli)
    End Function

End Class
