Option Compare Text
Public Class frmTipiPagamento

    ''' <summary>
    ''' Backing table for grdscaglioni. It gets its three columns (Giorni as Short, "% del Totale"
    ''' as Decimal, "Fine Mese?" as Boolean) once in frmTipiPagamento_Load, and setgrd, nuovo and
    ''' loaddata refill or clear it.
    ''' </summary>
    Dim tbl As New DataTable
    Dim tblm As New DataTable
    ''' <summary>
    ''' Id of the record being edited. Zero means a new record, so btnsalva_Click inserts; any other
    ''' value makes it update that row.
    ''' </summary>
    Dim _curid As Integer = 0
    ''' <summary>
    ''' While True, the change handlers do not enable btnSalva. This lets Load and loaddata fill the
    ''' controls without the form looking as if the user had edited it.
    ''' </summary>
    Dim _load As Boolean = False

    Private Sub optImmediata_CheckedChanged(sender As Object, e As EventArgs) Handles optImmediata.CheckedChanged
        ' The Enabled state of chkSaldata is only kept in step with the option here when not
        ' loading; loaddata sets it directly instead.
        If _load = False Then
            If DirectCast(sender, RadioButton).Checked Then
                Me.chkSaldata.Enabled = True
            Else
                Me.chkSaldata.Enabled = False
            End If
            Me.btnSalva.Enabled = True
        End If

    End Sub

    Private Sub optScaglionata_CheckedChanged(sender As Object, e As EventArgs) Handles optScaglionata.CheckedChanged
        If _load = False Then
            If DirectCast(sender, RadioButton).Checked Then
                Me.grdscaglioni.Enabled = True
            Else
                Me.grdscaglioni.Enabled = False
            End If
            Me.btnSalva.Enabled = True
        End If

    End Sub
    Private Sub frmTipiPagamento_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Set for the whole setup, because binding the combos and calling nuovo both raise change
        ' handlers.
        _load = True
        Me.ddcondpag.DisplayMember = "Nome"
        Me.ddcondpag.ValueMember = "Codice"
        Me.ddcondpag.DataSource = New FatturaElettronica.Tabelle.ModalitaPagamento().List.ToList
        Me.ddcondpag.SelectedIndex = -1

        ' The columns must exist before setgrd binds tbl to the grid, since setgrd only adds rows.
        Dim col1 As New DataColumn
        col1.ColumnName = "Giorni"
        col1.DataType = GetType(Short)
        tbl.Columns.Add(col1)

        Dim col2 As New DataColumn
        col2.ColumnName = "% del Totale"
        col2.DataType = GetType(Decimal)
        tbl.Columns.Add(col2)

        Dim col3 As New DataColumn
        col3.ColumnName = "Fine Mese?"
        col3.DataType = GetType(Boolean)
        tbl.Columns.Add(col3)

        setgrd()

        ' refresh binds grdmetodi before its columns are configured below. The indices 0, 1 and 2
        ' are the query's id, Nome and Predefinito.
        refresh()
        nuovo()

        Dim reader As DataSet
        reader = getSqlDataset("select id,banca from tbl_banche order by banca", Nothing)
        ddBanca.ValueMember = "id"
        ddBanca.DisplayMember = "banca"
        ddBanca.DataSource = reader.Tables(0)
        _load = False

        ' The id column stays bound but hidden; grdmetodi_RowStateChanged reads it from Cells(0).
        grdmetodi.Columns(0).Visible = False
        grdmetodi.Columns(1).ReadOnly = True
        grdmetodi.Columns(1).Width = 230
        grdmetodi.Columns(2).Width = 60

        grdscaglioni.ColumnHeadersDefaultCellStyle.WrapMode = DataGridViewTriState.True
        grdscaglioni.Columns(1).Width = 120
    End Sub
    Public Sub setgrd(Optional valori As String = "")

        ' Unbound while the rows are added: Mono's grid adds a blank row of its own otherwise.
        Me.grdscaglioni.DataSource = Nothing
        tbl.Rows.Clear()

        ' valori is the stored "scadenza" text. Rows are separated by "~" and fields by ";", in
        ' column order. For example, "30;50;False~60;50;True" gives two rows: 30 days, 50 %,
        ' False, and 60 days, 50 %, True. An empty third field becomes False, and empty first or
        ' second fields are left as DBNull.
        If valori <> "" Then
            Dim arr As String() = valori.Split("~")

            For index As Short = 0 To arr.Count - 1
                Dim elem As String() = arr(index).Split(";")

                Dim row As DataRow
                row = tbl.NewRow

                If elem(0) <> "" Then
                    row(0) = elem(0)
                End If
                If elem(1) <> "" Then
                    row(1) = elem(1)
                End If
                If elem(2) <> "" Then
                    row(2) = elem(2)
                Else
                    row(2) = False
                End If
                tbl.Rows.Add(row)

            Next
        End If
        Me.grdscaglioni.DataSource = tbl

    End Sub
    ''' <summary>
    ''' Builds the inverse of the format read by setgrd, skipping the grid's new-row entry. A
    ''' trailing "~" is cut off with Left. With no rows the function ends without a Return, so it
    ''' yields Nothing.
    ''' </summary>
    Public Function grdtostring() As String
        Dim ris As String = ""
        For Each row As DataGridViewRow In Me.grdscaglioni.Rows
            If row.IsNewRow = False Then
                ris = ris & row.Cells(0).Value.ToString & ";"
                ris = ris & row.Cells(1).Value.ToString & ";"
                ris = ris & row.Cells(2).Value.ToString & "~"
            End If
        Next
        If ris <> "" Then
            Return Microsoft.VisualBasic.Left(ris, Len(ris) - 1)
        End If
    End Function
    Private Sub btnsalva_Click(sender As Object, e As EventArgs) Handles btnSalva.Click
        If txtNome.Text = "" Then
            MessageBox.Show(Me, "Indicare il Nome del Pagamento", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            txtNome.Focus()
            Exit Sub
        End If
        ' The combo's SelectedIndex is -1 until a modalità is picked, because Load and nuovo both
        ' reset it.
        If ddcondpag.SelectedIndex = -1 Then
            MessageBox.Show(Me, "Seleziona la modalità di pagamento", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ddcondpag.Focus()
            Exit Sub
        End If
        If optImmediata.Checked = False And optScaglionata.Checked = False Then
            MessageBox.Show(Me, "Selezionare un tipo di scadenza", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            optImmediata.Focus()
            Exit Sub
        End If
        If optScaglionata.Checked Then
            ' One row is treated as no scaglioni at all: it is the new-row entry that the loops
            ' below also skip.
            If Me.grdscaglioni.Rows.Count = 1 Then
                MessageBox.Show(Me, "Aggiungere almeno uno scaglione", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Me.grdscaglioni.Focus()
                Exit Sub
            End If
            For Each row As DataGridViewRow In Me.grdscaglioni.Rows
                If Not row.IsNewRow Then
                    If Not IsNumeric(row.Cells(0).Value) Then
                        MessageBox.Show(Me, "Inserire un valore valido nella colonna Giorni", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        Exit Sub
                    End If
                End If
            Next

            Dim tot As Decimal
            For Each row As DataGridViewRow In Me.grdscaglioni.Rows
                If Not row.IsNewRow Then
                    If Not IsDBNull(row.Cells(1).Value) Then
                        tot = tot + row.Cells(1).Value
                    End If
                End If
            Next
            ' The percentages must sum to 100 within 0.01. For example, 33.33 + 33.33 + 33.33 =
            ' 99.99 passes, but 33.3 × 3 = 99.9 is rejected.
            If tot < 99.99 Or tot > 100.01 Then
                MessageBox.Show(Me, "Il totale della colonna 2 deve essere 100", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Me.grdscaglioni.Focus()
                Exit Sub
            End If
        End If

        Dim ris As String = ""
        If optScaglionata.Checked Then
            ris = Me.grdtostring
        End If

        ' Immediate payment is stored as "I;1" when chkSaldata is checked and "I;0" otherwise.
        ' loaddata tells these two strings apart from a grid string.
        If optImmediata.Checked Then
            If chkSaldata.Checked Then
                ris = "I;1"
            Else
                ris = "I;0"
            End If
        End If

        Dim scadenza As String
        Dim beneficiario As String

        ' Both stay as the unquoted SQL literal NULL unless a value is found. scadenza here
        ' carries the bank id written to id_banca.
        scadenza = "NULL"
        beneficiario = "NULL"

        ' A bank is stored only while ddBanca is enabled, which ddcondpag_SelectedIndexChanged
        ' allows only for the MP05 modalità.
        If (Me.ddBanca.Enabled = True AndAlso Not IsNothing(ddBanca.SelectedValue)) AndAlso IsNumeric(Me.ddBanca.SelectedValue) Then
            scadenza = Me.ddBanca.SelectedValue
        End If

        If txtBeneficiario.Text <> String.Empty Then
            ' Apostrophes are doubled so the text can sit inside a quoted SQL literal.
            beneficiario = "'" & txtBeneficiario.Text.Replace("'", "''") & "'"
        End If

        If _curid = 0 Then
            execsql("insert into tbl_metodi_pagamento (Nome_Pagamento,fa_modalita_pagamento,scadenza,id_banca,beneficiario) values ('" & txtNome.Text.Replace("'", "''") & "','" & ddcondpag.SelectedValue.Replace("'", "''") & "','" & ris & "'," & scadenza & "," & beneficiario & ")")
        Else
            execsql("update tbl_metodi_pagamento set Nome_Pagamento='" & txtNome.Text.Replace("'", "''") & "',fa_modalita_pagamento='" & ddcondpag.SelectedValue.Replace("'", "''") & "',scadenza='" & ris & "',id_banca=" & scadenza & ",beneficiario=" & beneficiario & " where id=" & _curid)
        End If
        ' nuovo leaves btnSalva disabled. grdmetodi_RowStateChanged relies on this to tell a
        ' completed save from one stopped by the checks above, which exit with btnSalva still
        ' enabled.
        nuovo()
        refresh()
    End Sub
    Sub nuovo()
        _curid = 0
        txtNome.Text = ""
        txtBeneficiario.Text = ""
        ddcondpag.SelectedIndex = -1
        ' Unchecking the options and clearing the text raise handlers that enable btnSalva. That
        ' is why btnSalva is disabled only at the end.
        optImmediata.Checked = False
        optScaglionata.Checked = False


        chkSaldata.Enabled = False

        tbl.Rows.Clear()

        grdscaglioni.Enabled = False

        btnSalva.Enabled = False
        btnElimina.Enabled = False
    End Sub

    Private Sub grdscaglioni_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles grdscaglioni.CellValueChanged
        If _load = False Then
            btnSalva.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Handling this event suppresses the grid's default error dialog. In the Giorni column, a
    ''' non-numeric entry is replaced with 1 and the edit is cancelled. The other columns get no
    ''' further handling.
    ''' </summary>
    Private Sub grdscaglioni_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles grdscaglioni.DataError
        Select Case e.ColumnIndex
            Case 0
                If Not IsNothing(grdscaglioni.Rows(e.RowIndex).Cells(e.ColumnIndex).Value) AndAlso Not IsDBNull(grdscaglioni.Rows(e.RowIndex).Cells(e.ColumnIndex).Value) Then
                    If Not IsNumeric(grdscaglioni.Rows(e.RowIndex).Cells(e.ColumnIndex).Value) Then
                        grdscaglioni.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = 1
                        e.Cancel = True
                    End If
                End If
            Case 1, 2

            Case Else

        End Select
    End Sub
    Sub loaddata(id As Integer)
        ' _load stays True until the end, so the option and checkbox handlers do nothing. Each
        ' branch below sets the Enabled and Checked states itself.
        _load = True
        Dim r As DataSet
        r = getSqlDataset("select * from tbl_metodi_pagamento where id=" & id, Nothing)
        If Not IsNothing(r) Then
            If r.Tables(0).Rows.Count > 0 Then
                Dim dr As DataRow
                dr = r.Tables(0).Rows(0)
                If Not IsDBNull(dr("Nome_Pagamento")) Then
                    txtNome.Text = dr("Nome_Pagamento")
                End If
                If Not IsDBNull(dr("beneficiario")) Then
                    txtBeneficiario.Text = dr("beneficiario")
                End If
                If Not IsDBNull(dr("fa_modalita_pagamento")) Then
                    ddcondpag.SelectedValue = dr("fa_modalita_pagamento")
                End If
                If Not IsDBNull(dr("scadenza")) Then
                    ' The bank is restored only when scadenza is not null. A record with a null
                    ' scadenza keeps whatever bank the combo already showed.
                    If Not IsDBNull(dr("id_banca")) Then
                        ddBanca.SelectedValue = dr("id_banca")
                    End If
                    ' Under Option Compare Text these cases match without regard to letter case.
                    ' Any string other than the two immediate codes is parsed as a grid string by
                    ' setgrd.
                    Select Case dr("scadenza")
                        Case "I;0"
                            tbl.Rows.Clear()
                            optImmediata.Checked = True
                            chkSaldata.Enabled = True
                            chkSaldata.Checked = False
                            grdscaglioni.Enabled = False
                        Case "I;1"
                            tbl.Rows.Clear()
                            optImmediata.Checked = True
                            chkSaldata.Checked = True
                            chkSaldata.Enabled = True
                            grdscaglioni.Enabled = False
                        Case Else

                            optScaglionata.Checked = True
                            chkSaldata.Enabled = False
                            chkSaldata.Checked = False
                            grdscaglioni.Enabled = True
                            setgrd(dr("scadenza"))

                    End Select
                Else
                    tbl.Rows.Clear()
                End If
            End If
            r.Clear()
        End If
        _load = False
    End Sub
    Sub refresh()
        Dim r As DataSet
        ' Predefinito is shown as the third column, which grdmetodi_CellContentClick treats as the
        ' default-method checkbox.
        r = getSqlDataset("select id,Nome_Pagamento as Nome,Predefinito from tbl_metodi_pagamento order by Nome_Pagamento", Nothing)
        If Not IsNothing(r) Then
            grdmetodi.DataSource = r.Tables(0)
        End If
    End Sub

    Private Sub btnNuovo_Click(sender As Object, e As EventArgs) Handles btnNuovo.Click
        nuovo()
    End Sub

    Private Sub txtNome_TextChanged(sender As Object, e As EventArgs) Handles txtNome.TextChanged
        If _load = False Then
            btnSalva.Enabled = True
        End If
    End Sub

    Private Sub ddcondpag_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ddcondpag.SelectedIndexChanged
        If _load = False Then
            btnSalva.Enabled = True
        End If
        ' This runs even while _load is True, so loading a record also sets ddBanca's state. With
        ' no selection, SelectedValue is Nothing and compares unequal to "MP05".
        If DirectCast(sender, ComboBox).SelectedValue = "MP05" Then
            ddBanca.Enabled = True
        Else
            ddBanca.Enabled = False
        End If

    End Sub

    Private Sub chkSaldata_CheckedChanged(sender As Object, e As EventArgs) Handles chkSaldata.CheckedChanged
        If _load = False Then
            Me.btnSalva.Enabled = True
        End If
    End Sub

    Private Sub grdmetodi_RowStateChanged(sender As Object, e As DataGridViewRowStateChangedEventArgs) Handles grdmetodi.RowStateChanged
        If _load = False Then
            ' Reacts only when a row becomes selected, ignoring other state changes and
            ' deselection.
            If (e.StateChanged And DataGridViewElementStates.Selected) = DataGridViewElementStates.Selected Then
                If e.Row.Selected Then
                    ' An enabled btnSalva marks unsaved edits. The save handler is called directly
                    ' with no sender or args.
                    If btnSalva.Enabled = True Then
                        If MessageBox.Show(Me, "Salvare i cambiamenti apportati?", "Informazione", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = Windows.Forms.DialogResult.Yes Then
                            btnsalva_Click(Nothing, Nothing)
                            ' The save did not complete, so the current edits stay on screen and
                            ' the newly selected record is not loaded.
                            If btnSalva.Enabled = True Then Exit Sub
                        End If
                    End If
                    If IsDBNull(e.Row.Cells(0).Value) = False Then
                        ' _curid is set before loaddata so that a later save updates this record.
                        _curid = e.Row.Cells(0).Value
                        loaddata(_curid)
                        btnElimina.Enabled = True
                        btnSalva.Enabled = False
                    End If

                End If
            End If

        End If
    End Sub

    Private Sub btnElimina_Click(sender As Object, e As EventArgs) Handles btnElimina.Click
        If MessageBox.Show(Me, "Eliminare il metodo di pagamento selezionato ?", "Informazione", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = Windows.Forms.DialogResult.Yes Then
            execsql("delete from tbl_metodi_pagamento where id=" & _curid, Nothing)
            refresh()
            ' refresh rebinds the grid, so the selection on the first row is cleared before nuovo
            ' resets the form to a blank entry.
            If grdmetodi.Rows.Count > 0 Then
                grdmetodi.Rows(0).Selected = False
            End If
            nuovo()
        End If

    End Sub

    Private Sub grdmetodi_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles grdmetodi.CellContentClick
        ' Column 2 is Predefinito. The clicked row is shown as the only default, and the database
        ' clears every flag before setting it on the record held in _curid.
        If e.ColumnIndex = 2 Then
            For Each row As DataGridViewRow In grdmetodi.Rows
                If row.Index <> e.RowIndex Then
                    row.Cells(2).Value = False
                Else
                    row.Cells(2).Value = True
                End If
            Next
            Dim conn As Data.SQLite.SQLiteConnection
            conn = openConn()
            ' Both updates share one connection, which is closed afterwards when openConn returned
            ' one.
            execsql("update  tbl_metodi_pagamento set predefinito=0", conn)
            execsql("update  tbl_metodi_pagamento set predefinito=1 where id=" & _curid, conn)
            If Not IsNothing(conn) Then conn.Close()
        End If
    End Sub

    Private Sub grdmetodi_CellContentClick_1(sender As Object, e As DataGridViewCellEventArgs) Handles grdmetodi.CellContentClick

    End Sub

    Private Sub ddBanca_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ddBanca.SelectedIndexChanged
        If _load = False Then
            btnSalva.Enabled = True
        End If
    End Sub

    Private Sub txtBeneficiario_TextChanged(sender As Object, e As EventArgs) Handles txtBeneficiario.TextChanged
        If _load = False Then
            btnSalva.Enabled = True
        End If
    End Sub
End Class
