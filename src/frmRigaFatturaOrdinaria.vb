' Edits one line item of an ordinary electronic invoice, either a new line or an existing one. The
' line item is a DettaglioLinee object bound to the controls through bindingSource. Load fills the
' dropdowns, binds the fields, shows the discount and management-data grids and subscribes to the
' line's prezzocalc event, so the total is recomputed in prezzocalc. Pressing Enter in the code or
' description box fills the fields from the SQLite product catalog. Saving validates the line,
' inserts or updates the catalog product, keeps the parent's list of lines subject to cassa in
' step, then writes the line list back to the parent and recalculates its summary. Option Compare
' Text makes string comparisons such as Tipo = "SC" case-insensitive.
Option Compare Text
Imports System.ComponentModel
Imports System.Data.SQLite
Imports FatturaElettronica
Imports FatturaElettronica.Common
Imports FatturaElettronica.Extensions
Imports FatturaElettronica.Ordinaria
Public Class frmRigaFatturaOrdinaria

    ''' <summary>
    ''' Parent invoice form; the caller must set it before the form loads, because Load and save
    ''' read its modules, lists and document date.
    ''' </summary>
    Public _frmFatturaOrdinaria As frmFatturaOrdinaria
    ''' <summary>
    ''' Line being edited; leaving it Nothing before showing the form puts it in add mode, and Load
    ''' creates a fresh line.
    ''' </summary>
    Public _riga As FatturaElettronicaBody.DatiBeniServizi.DettaglioLinee
    ''' <summary>
    ''' BindingList wrappers over the line's own collections, shown in the two grids; the remove
    ''' handlers edit these and then copy them back to _riga.
    ''' </summary>
    Public scontimaggiorazionelist As BindingList(Of ScontoMaggiorazione)
    Public altridatigestionalilist As BindingList(Of FatturaElettronicaBody.DatiBeniServizi.AltriDatiGestionali)

    ''' <summary>
    ''' Number given on save to a line whose NumeroLinea is still 0; lines that already have a
    ''' number keep it.
    ''' </summary>
    Public _NumeroLinea As Short = 0
    ''' <summary>
    ''' True when an existing line was passed in; on save it decides whether the line is appended to
    ''' the parent's list.
    ''' </summary>
    Dim _mod As Boolean = False
    ''' <summary>
    ''' Raised while ddritenuta changes chkRitenuta, so chkRitenuta_CheckedChanged does not
    ''' overwrite _riga.Ritenuta during that change.
    ''' </summary>
    Private _load As Boolean = False

    Public Sub frmRigaFattura_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The withholding and cassa checkboxes are usable only when the parent has the matching
        ' module checked; the info picture shows when withholding is unavailable.
        chkRitenuta.Enabled = _frmFatturaOrdinaria.moduleischeked("PartRitenuta1")
        chkCassaPrev.Enabled = _frmFatturaOrdinaria.moduleischeked("PartCassaPrevidenziale1")
        picinforit.Visible = Not chkRitenuta.Enabled

        setAutocomplete(txtcodice, txtdescrizione, "codice", "descrizione", "fa_prodotti")

        If IsNothing(_riga) Then
            _riga = New FatturaElettronicaBody.DatiBeniServizi.DettaglioLinee
            btnSalva.Text = "Aggiungi"
            _mod = False
            ' A new line starts with the last VAT rate chosen, which
            ' ddAliquota_SelectedIndexChanged stores in the settings.
            _riga.AliquotaIVA = My.Settings.defaliquotaiva
        Else
            btnSalva.Text = "Salva"
            _mod = True
            ' Only the first article code is shown; on save any non-blank code replaces the whole
            ' collection with one entry.
            If _riga.CodiceArticolo.Count > 0 Then
                txtcodice.Text = _riga.CodiceArticolo(0).CodiceValore
            End If
        End If
        scontimaggiorazionelist = New BindingList(Of ScontoMaggiorazione)(_riga.ScontoMaggiorazione)
        altridatigestionalilist = New BindingList(Of FatturaElettronicaBody.DatiBeniServizi.AltriDatiGestionali)(_riga.AltriDatiGestionali)
        bindingSource.DataSource = _riga

        ddAliquota.DisplayMember = "Nome"
        ddAliquota.ValueMember = "Codice"
        ddAliquota.DataSource = (From elem In New Tabelle.Aliquote().List Select elem).ToList()

        ddNatura.DisplayMember = "Nome"
        ddNatura.ValueMember = "Codice"
        ' An empty entry with code "" and text "..." is added so a line with no nature can be
        ' shown.
        ddNatura.DataSource = clsmain.addEmptyVoiceToList((From elem In New Tabelle.Natura().List Select elem).ToList(), New Tabelle.Natura() With {.Codice = "", .Nome = "..."}, True)

        ddritenuta.DisplayMember = "Nome"
        ddritenuta.ValueMember = "Codice"
        ddritenuta.DataSource = New Tabelle.RitenutaBene().List

        clsmain.SetDataBindings(bindingSource, txtdescrizione, "Descrizione", False)
        clsmain.SetDataBindings(bindingSource, txtum, "UnitaMisura", False)
        clsmain.SetDataBindings(bindingSource, txtqta, "Quantita", True)
        clsmain.SetDataBindings(bindingSource, txtpu, "PrezzoUnitario", False)
        clsmain.SetDataBindings(bindingSource, ddAliquota, "AliquotaIVA", False)
        clsmain.SetDataBindings(bindingSource, ddNatura, "Natura", False)


        clsmain.SetDataBindings(bindingSource, ddritenuta, "Ritenuta", False)
        clsmain.SetDataBindings(bindingSource, txtprezzototale, "PrezzoTotale", False)

        ' Lets the line ask this form to recompute the total; the handler is removed in
        ' FormClosed.
        AddHandler _riga.prezzocalc, AddressOf prezzocalc


        ' Rows can only be added through the dialogs opened by Button2 and btndatigestadd.
        DataGridView1.AllowUserToAddRows = False
        DataGridView1.DataSource = scontimaggiorazionelist

        dgDatiGest.AllowUserToAddRows = False
        dgDatiGest.DataSource = altridatigestionalilist

        If _mod Then
            If Not IsNothing(_riga.Ritenuta) AndAlso _riga.Ritenuta = "SI" Then
                chkRitenuta.Checked = True
            End If
            ' Shows the gross price only for a positive rate, e.g. unit price 100 at 22 gives 100
            ' + 1 × 22 = 122, rounded to fadecimali digits away from zero.
            If _riga.AliquotaIVA > 0 Then
                txtPrezzoconIva.Text = Math.Round(_riga.PrezzoUnitario + ((_riga.PrezzoUnitario / 100) * _riga.AliquotaIVA), CInt(My.Settings.fadecimali), MidpointRounding.AwayFromZero)
            End If
            ' The cassa flag is not stored on the line; it comes from whether the line number is
            ' in the parent's DettagliLineeSoggetteACassa.
            If clsmain.hasCassa(_frmFatturaOrdinaria.DettagliLineeSoggetteACassa, _riga.NumeroLinea) Then chkCassaPrev.Checked = True
        End If

    End Sub

    ''' <summary>
    ''' Applies each discount or surcharge in order to the unit price, then multiplies by the
    ''' quantity. Percentages work on the running price, so they chain: 100 with SC 10% gives 90, a
    ''' surcharge of amount 5 gives 95, and a quantity of 2 gives 190.
    ''' </summary>
    Private Sub prezzocalc(sender As Object, e As EventArgs)
        Dim prezzo = _riga.PrezzoUnitario
        For Each sconto In _riga.ScontoMaggiorazione
            ' Entries with neither an amount nor a percentage are skipped; when both are set, the
            ' amount wins.
            If Not sconto.Importo Is Nothing OrElse Not sconto.Percentuale Is Nothing Then
                Dim val As Decimal
                If Not sconto.Importo Is Nothing Then
                    ' The absolute value is used so that only Tipo sets the direction; any Tipo
                    ' other than "SC" is added.
                    val = Math.Abs(CType(sconto.Importo, Decimal))
                Else
                    val = ((prezzo * sconto.Percentuale) / 100)
                End If
                If sconto.Tipo = "SC" Then
                    prezzo = prezzo - val
                Else
                    prezzo = prezzo + val
                End If

            End If
        Next
        ' A missing quantity counts as 1.
        _riga.PrezzoTotale = Math.Round(prezzo * If(_riga.Quantita, 1), CInt(My.Settings.fadecimali), MidpointRounding.AwayFromZero)
        txtprezzototale.Text = _riga.PrezzoTotale
    End Sub

    Private Sub btnSalva_Click(sender As Object, e As EventArgs) Handles btnSalva.Click

        ' Errors are shown; an invalid line switches to the first tab and stays open.
        Dim vr = _riga.Validate()
        clsmain.showErrorMessages(Me, vr)
        If vr.IsValid Then
            If _riga.NumeroLinea = 0 Then
                _riga.NumeroLinea = _NumeroLinea
            End If

            ' A blank code leaves any existing article codes on the line untouched.
            If Not txtcodice.Text = "" Then

                _riga.CodiceArticolo.Clear()
                Dim ca As New FatturaElettronicaBody.DatiBeniServizi.CodiceArticolo
                ca.CodiceTipo = "codice"
                ca.CodiceValore = txtcodice.Text
                _riga.CodiceArticolo.Add(ca)

            End If
            ' With the withholding module off, Ritenuta is cleared whatever the checkbox says.
            If Not chkRitenuta.Enabled Then
                _riga.Ritenuta = Nothing
            End If
            Dim conn As SQLiteConnection = clsmain.openConn()
            Dim cmd As New SQLiteCommand
            cmd.Connection = conn
            Dim id_prodotto As Long
            ' Matches the catalog case-insensitively, by code when one is typed and otherwise by
            ' description; a result of 0 is taken as not found.
            If txtcodice.Text <> "" Then
                id_prodotto = clsmain.getSqlValue("select id from fa_prodotti where codice='" & txtcodice.Text.Replace("'", "''") & "' COLLATE NOCASE", conn)
            Else
                id_prodotto = clsmain.getSqlValue("select id from fa_prodotti where descrizione='" & txtdescrizione.Text.Replace("'", "''") & "' COLLATE NOCASE", conn)
            End If
            If id_prodotto = 0 Then
                'prodotto non esistente nell'anagrafica prodotti lo aggiungo
                clsmain.execsql("insert into fa_prodotti (codice,descrizione,ritenuta,cassaprev) values ('" & txtcodice.Text.Replace("'", "''") & "','" & txtdescrizione.Text.Replace("'", "''").Replace(vbCr, "").Replace(vbLf, " ") & "'," & chkRitenuta.Checked & "," & chkCassaPrev.Checked & " )", conn)
                ' last_insert_rowid is per connection, so it must run on the same conn as the
                ' insert.
                id_prodotto = clsmain.getSqlValue("select last_insert_rowid()", conn)
                ' The base price (list 1) is added only if none exists. The price is written with
                ' the invariant culture and commas in the rate become dots, so the SQL always uses
                ' a decimal point.
                If clsmain.getSqlValue("select id from fa_prezzi where id_prodotto=" & id_prodotto & " and listino=1", conn) = 0 Then
                    Dim natura = "NULL"
                    ' Nature is stored as NULL when its dropdown is disabled, which happens for a
                    ' nonzero VAT rate.
                    If ddNatura.Enabled Then
                        natura = "'" & ddNatura.SelectedValue.Replace("'", "''") & "'"
                    End If
                    'inserisco prezzo base
                    clsmain.execsql("insert into fa_prezzi (id_prodotto,prezzo,aliquotaiva,listino,natura) values (" & id_prodotto & "," & CDec(txtpu.Text).ToString(Globalization.CultureInfo.InvariantCulture) & "," & ddAliquota.SelectedValue.ToString.Replace(",", ".") & ",1," & natura & ")", conn)
                End If
            Else
                ' For a product already in the catalog only the two flags change; its price and
                ' description are left as they were.
                clsmain.execsql("update fa_prodotti set cassaprev=" & chkCassaPrev.Checked & ",ritenuta=" & chkRitenuta.Checked & " where id=" & id_prodotto, conn)
            End If
            If Not IsNothing(conn) Then
                conn.Close()
            End If
            ' The line number is added once (hasCassa prevents duplicates) and removed when the
            ' box is unchecked or the module is off.
            If chkCassaPrev.Checked AndAlso chkCassaPrev.Enabled Then
                If Not clsmain.hasCassa(_frmFatturaOrdinaria.DettagliLineeSoggetteACassa, _riga.NumeroLinea) Then _frmFatturaOrdinaria.DettagliLineeSoggetteACassa.Add(_riga.NumeroLinea)
            Else
                _frmFatturaOrdinaria.DettagliLineeSoggetteACassa.Remove(_riga.NumeroLinea)
            End If
            ' An edited line is not added again; in both branches the parent's list is copied into
            ' the body's DettaglioLinee before the summary is recalculated.
            If _mod Then
                _frmFatturaOrdinaria.fbodyitem.DatiBeniServizi.DettaglioLinee = _frmFatturaOrdinaria.benieservizilist.ToList()
                _frmFatturaOrdinaria.calcDatiRiepilogo(True)
                Me.Close()
            Else
                _frmFatturaOrdinaria.benieservizilist.Add(_riga)
                _frmFatturaOrdinaria.fbodyitem.DatiBeniServizi.DettaglioLinee = _frmFatturaOrdinaria.benieservizilist.ToList()
                _frmFatturaOrdinaria.calcDatiRiepilogo(True)
                Me.Close()
            End If
        Else
            TabControl1.SelectedIndex = 0
        End If

    End Sub

    Private Sub ddAliquota_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ddAliquota.SelectedIndexChanged
        ' The chosen rate becomes the default for the next new line.
        My.Settings.defaliquotaiva = ddAliquota.SelectedValue

        ' Nature applies only to a zero rate; any other rate clears it and locks the dropdown.
        If ddAliquota.SelectedValue = 0 Then
            ddNatura.Enabled = True
        Else
            ddselectvalue(ddNatura, "")
            ddNatura.Enabled = False
        End If
        If ddAliquota.SelectedValue > 0 Then
            txtPrezzoconIva.Enabled = True
        Else
            txtPrezzoconIva.Enabled = False
        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Detaches prezzocalc so the line object no longer calls into this closed form.
    ''' </summary>
    Private Sub frmRigaFatturaOrdinaria_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        If Not IsNothing(_riga) Then
            RemoveHandler _riga.prezzocalc, AddressOf prezzocalc
        End If
    End Sub
    ''' <summary>
    ''' Loads a catalog product with its list 1 price. Because the WHERE clause filters on
    ''' fa_prezzi.listino=1, only products with such a price return a row.
    ''' </summary>
    Sub findByCode(codice As String)
        Dim dr As DataRow
        dr = getSqlRow("select codice,descrizione,prezzo,aliquotaiva,ritenuta,cassaprev,unitadimisura,natura from fa_prodotti left join fa_prezzi on fa_prodotti.id=fa_prezzi.id_prodotto where codice = '" & codice.Replace("'", "''") & "' COLLATE NOCASE and fa_prezzi.listino=1", Nothing)
        If Not IsNothing(dr) Then
            If Not IsDBNull(dr("unitadimisura")) Then txtum.Text = dr("unitadimisura")
            If Not IsDBNull(dr("codice")) Then txtcodice.Text = dr("codice")
            ' The description goes through descParse together with the document date; unlike the
            ' other columns it is not checked for DBNull.
            txtdescrizione.Text = descParse(dr("descrizione"), _frmFatturaOrdinaria.fbodyitem.DatiGenerali.DatiGeneraliDocumento.Data)
            If Not IsDBNull(dr("prezzo")) Then txtpu.Text = dr("prezzo")
            If Not IsDBNull(dr("aliquotaiva")) Then ddselectvalue(ddAliquota, dr("aliquotaiva"))
            If Not IsDBNull(dr("natura")) Then ddselectvalue(ddNatura, dr("natura"))
            If Not IsDBNull(dr("ritenuta")) Then chkRitenuta.Checked = dr("ritenuta")
            If Not IsDBNull(dr("cassaprev")) Then chkCassaPrev.Checked = dr("cassaprev")

        End If
    End Sub
    ''' <summary>
    ''' Only Enter triggers the lookup; other keys just flip the cursor.
    ''' </summary>
    Private Sub txtcodice_KeyDown(sender As Object, e As KeyEventArgs) Handles txtcodice.KeyDown
        Me.Cursor = Cursors.WaitCursor
        If e.KeyCode = Keys.Enter Then
            findByCode(txtcodice.Text)
        End If
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub txtdescrizione_KeyDown(sender As Object, e As KeyEventArgs) Handles txtdescrizione.KeyDown
        Me.Cursor = Cursors.WaitCursor
        If e.KeyCode = Keys.Enter Then
            Dim dr As DataRow
            ' Same lookup as findByCode, but matching the typed description.
            dr = getSqlRow("select codice,descrizione,prezzo,aliquotaiva,ritenuta,cassaprev,unitadimisura,natura from fa_prodotti left join fa_prezzi on fa_prodotti.id=fa_prezzi.id_prodotto where descrizione = '" & txtdescrizione.Text.Replace("'", "''") & "' COLLATE NOCASE and fa_prezzi.listino=1", Nothing)
            If Not IsNothing(dr) Then
                If Not IsDBNull(dr("unitadimisura")) Then txtum.Text = dr("unitadimisura")
                If Not IsDBNull(dr("codice")) Then txtcodice.Text = dr("codice")
                txtdescrizione.Text = descParse(dr("descrizione"), _frmFatturaOrdinaria.fbodyitem.DatiGenerali.DatiGeneraliDocumento.Data)
                If Not IsDBNull(dr("prezzo")) Then txtpu.Text = dr("prezzo")
                If Not IsDBNull(dr("aliquotaiva")) Then ddselectvalue(ddAliquota, dr("aliquotaiva"))
                If Not IsDBNull(dr("natura")) Then ddselectvalue(ddNatura, dr("natura"))
                If Not IsDBNull(dr("ritenuta")) Then chkRitenuta.Checked = dr("ritenuta")
                If Not IsDBNull(dr("cassaprev")) Then chkCassaPrev.Checked = dr("cassaprev")
            End If
        End If
        Me.Cursor = Cursors.Default
    End Sub

    Sub getprezzi(id_prodotto As String)
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' Modal dialog that receives this form as its parent; it is disposed once closed.
        Dim p As New frmScontiMaggiorazioni
        p._frmpadre = Me
        p.ShowDialog()
        p.Dispose()
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        If Not IsNothing(DataGridView1.CurrentCell) Then
            ' The grid row index is used as the position in _riga.ScontoMaggiorazione, and the
            ' edited list is then copied back to the line.
            scontimaggiorazionelist.Remove(_riga.ScontoMaggiorazione(DataGridView1.CurrentCell.RowIndex))
            _riga.ScontoMaggiorazione = scontimaggiorazionelist.ToList()
        End If
    End Sub

    Private Sub ddritenuta_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ddritenuta.SelectedIndexChanged
        _load = True
        ' Index 1 of the RitenutaBene list checks the box; any other index unchecks it.
        If ddritenuta.SelectedIndex = 1 Then
            chkRitenuta.Checked = True
        Else
            chkRitenuta.Checked = False
        End If
        _load = False
    End Sub

    Private Sub chkRitenuta_CheckedChanged(sender As Object, e As EventArgs) Handles chkRitenuta.CheckedChanged
        If Not _load Then
            ' "SI" marks the line as subject to withholding; unchecking clears the value.
            If chkRitenuta.Checked Then
                _riga.Ritenuta = "SI"
            Else
                _riga.Ritenuta = Nothing
            End If
        End If
    End Sub

    Private Sub btndatigestadd_Click(sender As Object, e As EventArgs) Handles btndatigestadd.Click
        Dim f As New frmAltriDatiGestionali
        f._frmpadre = Me
        f.ShowDialog()
        f.Dispose()
    End Sub

    Private Sub btnDatiGestRem_Click(sender As Object, e As EventArgs) Handles btnDatiGestRem.Click
        If Not IsNothing(dgDatiGest.CurrentCell) Then
            ' Same approach as the discount removal, applied to the management-data grid.
            altridatigestionalilist.Remove(_riga.AltriDatiGestionali(dgDatiGest.CurrentCell.RowIndex))
            _riga.AltriDatiGestionali = altridatigestionalilist.ToList()
        End If
    End Sub

    Private Sub txtPrezzoconIva_KeyUp(sender As Object, e As KeyEventArgs) Handles txtPrezzoconIva.KeyUp
        If IsNumeric(txtPrezzoconIva.Text) Then
            ' Derives the net unit price from the gross price, e.g. 122 at 22% gives 122 / 1.22 =
            ' 100, rounded to fadecimali digits.
            txtpu.Text = Math.Round(CDbl(txtPrezzoconIva.Text) / (1 + (ddAliquota.SelectedValue / 100)), CInt(My.Settings.fadecimali), MidpointRounding.AwayFromZero)
        End If
    End Sub

    Private Sub DataGridView1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick

    End Sub

    Private Sub txtcodice_TextChanged(sender As Object, e As EventArgs) Handles txtcodice.TextChanged

    End Sub
End Class
