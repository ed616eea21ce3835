' Shows one invoice's payment schedule next to the payments actually recorded for it, and keeps
' the paid and settled flags in the database in step with the screen. carica must run first. It
' builds both grids' columns, reads the invoice's settled state, binds the schedule list and loads
' the recorded payments through caricapag. Ticking a schedule row opens frmRegPagamenti for that
' row, and unticking deletes that row's payment; after either change gestsaldata recomputes the
' settled box, whose handler writes the flag to tbl_fatture. Option Compare Text makes string
' comparisons in this file case-insensitive.
Option Compare Text
Imports FatturaElettronica.Ordinaria

Public Class frmGestionePagamenti
    ''' <summary>
    ''' True while code is filling controls; CellValueChanged, DataBindingComplete and
    ''' chkSaldata_CheckedChanged check it so that values set by code do not open dialogs or write
    ''' to the database.
    ''' </summary>
    Dim _load As Boolean = False
    Dim id_fattura As Long
    Public _totaledocumento As Decimal
    ''' <summary>
    ''' Late-bound document object; chkSaldata_CheckedChanged reads its FatturaElettronicaBody
    ''' count, so it must be set before the user can tick the box while the schedule is empty.
    ''' </summary>
    Public f
    ''' <summary>
    ''' Rows of the upper grid. Grid row index i matches numeroRiga i+1 in fa_dettaglio_pagamenti.
    ''' </summary>
    Public dettagliopagamentolist As New ComponentModel.BindingList(Of FatturaElettronicaBody.DatiPagamento.DettaglioPagamento)

    Public lstpagamenti As New List(Of pagamenti)
    Public _direzione As direzionePagamento = direzionePagamento.Uscita

    ''' <summary>
    ''' Records the payment through clsmain, then marks its schedule line as paid.
    ''' numerorigadettaglio is 1-based, so a value of 3 flags the grid's third row.
    ''' </summary>
    Public Sub addPagamento(row As pagamenti)
        clsmain.addPagamento(row.id_fattura, row.Importo, row.DataRiferimento, row.DataEsecuzione, row.nbody, row.numerorigadettaglio, row.Riferimento)
        execsql("update fa_dettaglio_pagamenti set pagata=1 where id_fattura=" & row.id_fattura & " and numeroRiga=" & row.numerorigadettaglio, Nothing)
    End Sub

    Public Sub carica(_id_fattura As Long)
        _load = True

        dgDettagliPagamenti.Columns.Clear()
        dgDettagliPagamenti.AutoGenerateColumns = False
        Dim mp As New DataGridViewComboBoxColumn With {
            .DataPropertyName = "ModalitaPagamento",
            .Name = "Mod.Pag.",
            .DataSource = (New FatturaElettronica.Tabelle.ModalitaPagamento).List.ToList,
            .DisplayMember = "Nome",
            .ValueMember = "Codice"
        }
        dgDettagliPagamenti.Columns.Add(mp)

        Dim idp As DataGridViewColumn = New DataGridViewTextBoxColumn With {
            .DataPropertyName = "DataRiferimentoTerminiPagamento",
            .Name = "Data Rif."
        }
        dgDettagliPagamenti.Columns.Add(idp)
        Dim giornitermini As DataGridViewColumn = New DataGridViewTextBoxColumn With {
            .DataPropertyName = "GiorniTerminiPagamento",
            .Name = "GG Termini Pag."
        }
        dgDettagliPagamenti.Columns.Add(giornitermini)

        Dim importopagamento As DataGridViewColumn = New DataGridViewTextBoxColumn With {
            .DataPropertyName = "ImportoPagamento",
            .Name = "Importo"
        }
        importopagamento.DefaultCellStyle.Format = "C2"
        dgDettagliPagamenti.Columns.Add(importopagamento)

        ' The check column is created here but named and added only once the direction is known.
        ' That puts it at index 4, after the four schedule columns, and every handler addresses it
        ' as Cells(4).
        Dim pagata As DataGridViewColumn = New DataGridViewCheckBoxColumn

        dgPagamenti.Columns.Clear()
        dgPagamenti.AutoGenerateColumns = False
        Dim cid As DataGridViewColumn = New DataGridViewTextBoxColumn With {
            .DataPropertyName = "id",
            .Name = "id",
            .Visible = False
        }
        dgPagamenti.Columns.Add(cid)
        Dim DataEsecuzione As DataGridViewColumn = New DataGridViewTextBoxColumn With {
            .DataPropertyName = "DataEsecuzione",
            .Name = "Data Esecuzione"
        }
        dgPagamenti.Columns.Add(DataEsecuzione)
        Dim DataRiferimento As DataGridViewColumn = New DataGridViewTextBoxColumn With {
            .DataPropertyName = "DataRiferimento",
            .Name = "Data Riferimento"
        }
        dgPagamenti.Columns.Add(DataRiferimento)
        Dim Riferimento As DataGridViewColumn = New DataGridViewTextBoxColumn With {
            .DataPropertyName = "Riferimento",
            .Name = "Riferimento"
        }
        dgPagamenti.Columns.Add(Riferimento)
        Dim Uscita As DataGridViewColumn = New DataGridViewTextBoxColumn With {
            .DataPropertyName = "Uscita"
        }
        Uscita.DefaultCellStyle.Format = "C2"
        ' Direction changes only captions: Uscita gives Pagata/Uscita, and any other value gives
        ' Incassata/Entrata.
        If _direzione = direzionePagamento.Uscita Then
            chkSaldata.Text = "Pagata"
            pagata.Name = "Pagata"
            Uscita.Name = "Uscita"
        Else
            chkSaldata.Text = "Incassata"
            pagata.Name = "Incassata"
            Uscita.Name = "Entrata"
        End If
        dgDettagliPagamenti.Columns.Add(pagata)
        dgPagamenti.Columns.Add(Uscita)

        dgPagamenti.Columns.Item(0).Visible = False

        ' A DBNull saldata leaves the box unchanged. Setting it here happens under _load, so
        ' nothing is written back.
        Dim r = getSqlValue("select saldata from tbl_fatture where id=" & _id_fattura, Nothing)
        If Not IsDBNull(r) Then
            chkSaldata.Checked = r
        End If
        Me.id_fattura = _id_fattura
        ' Binding raises DataBindingComplete, which overlays the stored paid flags on the check
        ' column.
        dgDettagliPagamenti.DataSource = dettagliopagamentolist
        caricapag()
        _load = False
    End Sub

    Public Sub caricapag()
        ' Reloads the recorded payments ordered by schedule line; it is called after each change
        ' so the lower grid matches the database.
        Dim ds = getSqlDataset("select * from tbl_pagamenti where id_fattura=" & Me.id_fattura & " order by numerorigadettaglio", Nothing)
        dgPagamenti.DataSource = ds.Tables(0)
    End Sub

    Private Sub dgDettagliPagamenti_CellMouseUp(sender As Object, e As DataGridViewCellMouseEventArgs) Handles dgDettagliPagamenti.CellMouseUp
        ' Ending the edit on mouse up makes a checkbox click raise CellValueChanged immediately
        ' rather than when the cell loses focus.
        If e.ColumnIndex = 4 Then
            dgDettagliPagamenti.EndEdit()
        End If
    End Sub

    Private Sub dgDettagliPagamenti_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles dgDettagliPagamenti.CellValueChanged
        If _load Then Return
        If e.ColumnIndex = 4 Then
            ' When a row is ticked, the dialog receives the 1-based line number, the reference
            ' date from column 1 and the amount from column 3; ticking the third row gives
            ' _numeroRiga 3.
            If dgDettagliPagamenti.Rows(e.RowIndex).Cells(e.ColumnIndex).Value Then
                Dim pg As New frmRegPagamenti With {
                    ._frmGestionePagamenti = Me,
                    .id_fattura = Me.id_fattura,
                    ._numeroRiga = e.RowIndex + 1,
                    ._dataRiferimento = CDate(dgDettagliPagamenti.Rows(e.RowIndex).Cells(1).Value)
                    }
                pg.txtImporto.Text = dgDettagliPagamenti.Rows(e.RowIndex).Cells(3).Value
                If pg.ShowDialog <> DialogResult.OK Then
                    ' Unticking here re-enters this handler with False, so the Else branch then
                    ' runs for the same row.
                    dgDettagliPagamenti.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = False
                End If
                pg.Dispose()
            Else
                ' Removes the payment tied to this line and clears its paid flag.
                delPagamento(Me.id_fattura, e.RowIndex + 1, 0)
                execsql("update fa_dettaglio_pagamenti set pagata=0 where id_fattura=" & Me.id_fattura & " and numeroRiga=" & (e.RowIndex + 1), Nothing)
            End If
            gestsaldata()
            caricapag()
        End If
    End Sub

    ''' <summary>
    ''' Ticks the settled box only if every schedule row is checked; with no rows it stays True. A
    ''' change to the box raises chkSaldata_CheckedChanged, which saves it.
    ''' </summary>
    Function gestsaldata()
        Dim saldata As Boolean = True
        For Each riga As DataGridViewRow In dgDettagliPagamenti.Rows
            If Not riga.Cells(4).Value Then
                saldata = False
            End If
        Next
        chkSaldata.Checked = saldata
    End Function

    ''' <summary>
    ''' Refreshes the main form's counts and current tree node so that changes made here show up
    ''' there.
    ''' </summary>
    Private Sub frmGestionePagamenti_Closed(sender As Object, e As EventArgs) Handles Me.Closed
        frmMain.conteggioNodi()
        frmMain.tw_AfterSelect(frmMain.tw, Nothing)
    End Sub

    Private Sub dgDettagliPagamenti_DataBindingComplete(sender As Object, e As DataGridViewBindingCompleteEventArgs) Handles dgDettagliPagamenti.DataBindingComplete
        Dim isload As Boolean = False
        ' Raises _load only if no caller already had, so only the code that set the flag clears
        ' it. This stops stored flags from opening the payment dialog when they are loaded.
        If Not _load Then
            _load = True
            isload = True
        End If
        Dim ds As DataSet = getSqlDataset("select numeroriga,pagata from fa_dettaglio_pagamenti where id_fattura=" & Me.id_fattura, Nothing)
        If Not IsNothing(ds) Then
            For Each l As DataRow In ds.Tables(0).Rows
                Try
                    ' numeroriga is 1-based. Stored lines with no matching grid row throw and are
                    ' skipped.
                    dgDettagliPagamenti.Rows(l.Item("numeroriga") - 1).Cells(4).Value = l.Item("pagata")
                Catch ex As Exception
                End Try
            Next
        End If
        If isload Then _load = False
    End Sub

    Private Sub btnSalva_Click(sender As Object, e As EventArgs) Handles btnSalva.Click
        Close()
    End Sub

    Private Sub chkSaldata_CheckedChanged(sender As Object, e As EventArgs) Handles chkSaldata.CheckedChanged
        If _load Then Exit Sub

        'se la checkbox è selezionata, la griglia dei dettagli pagamenti è vuota, e il documento ha almeno una riga body, allora visualizzo la maschera di inserimento pagamenti
        If chkSaldata.Checked = True AndAlso dgDettagliPagamenti.Rows.Count = 0 AndAlso f.FatturaElettronicaBody.Count > 0 Then
            ' Line number 0 together with the document total registers a single payment for the
            ' whole document instead of one schedule line.
            Dim pg As New frmRegPagamenti With {
                ._frmGestionePagamenti = Me,
                .id_fattura = Me.id_fattura,
                ._numeroRiga = 0
            }
            pg.txtImporto.Text = _totaledocumento
            If pg.ShowDialog <> DialogResult.OK Then
                ' The box is reverted under _load so that this handler does not run again for the
                ' revert.
                _load = True
                chkSaldata.Checked = False
                _load = False
            Else
                caricapag()
            End If
            pg.Dispose()
        End If

        ' Runs on every user change, ticked or not, and after a cancelled dialog it stores the
        ' reverted False. The Boolean is concatenated as its text.
        execsql("update tbl_fatture set saldata=" & chkSaldata.Checked & " where id=" & Me.id_fattura, Nothing)
    End Sub

    Private Sub btnRem_Click(sender As Object, e As EventArgs) Handles btnRem.Click
        If Not IsNothing(dgPagamenti.CurrentCell) Then
            ' Deletes by the hidden id in column 0 of the selected row; with no current cell
            ' nothing happens.
            execsql("delete from tbl_pagamenti where id=" & dgPagamenti.Rows(dgPagamenti.CurrentCell.RowIndex).Cells(0).Value)
            caricapag()
        End If
    End Sub

    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click
        ' No line number is passed, so the payment is not tied to a schedule row here.
        Dim pg As New frmRegPagamenti With {
            ._frmGestionePagamenti = Me,
            .id_fattura = Me.id_fattura
        }
        If pg.ShowDialog = DialogResult.OK Then
            caricapag()
        End If
        pg.Dispose()
    End Sub

    Private Sub dgDettagliPagamenti_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgDettagliPagamenti.CellContentClick

    End Sub

    Private Sub frmGestionePagamenti_Load(sender As Object, e As EventArgs) Handles Me.Load
    End Sub
End Class
