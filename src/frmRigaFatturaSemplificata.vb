' Edits one line of a simplified electronic invoice in a dialog that works on its parent invoice
' form. On load it binds the line passed in `_riga`, or a new one, to the controls, fills the
' nature and VAT-rate dropdowns, and in edit mode shows the VAT-inclusive price. Pressing Enter in
' the code or description box looks the product up in `fa_prodotti` joined with its list-1 row in
' `fa_prezzi` and fills the fields. On save the line is validated. If no product matches, a
' product and its list-1 price are inserted into SQLite. The parent's `benieservizilist` is then
' copied into `fbodyitem.DatiBeniServizi` and its summary is recomputed, with a new line added to
' the list first.
Option Compare Text

Imports FatturaElettronica
Imports FatturaElettronica.Extensions
Imports System.Windows
Imports System.Windows.Forms
Imports System.Data.SQLite
Imports System.Linq
Imports FluentValidation.Results


Public Class frmRigaFatturaSemplificata

    ''' <summary>
    ''' Parent form; it must be set before the dialog is shown, because the Enter lookups read its
    ''' document date and saving writes to its line list.
    ''' </summary>
    Public _frmFatturaSemplificata As frmFatturaSemplificata
    ''' <summary>
    ''' Line being edited; when Nothing at load a new line is created, so callers pass an existing
    ''' line only to edit it.
    ''' </summary>
    Public _riga As FatturaElettronica.Semplificata.FatturaElettronicaBody.DatiBeniServizi.DatiBeniServizi
    Public _NumeroLinea As Short = 0
    ''' <summary>
    ''' True when an existing line was passed in; it picks the button text and the save path, and
    ''' turns off the rate-change handler below.
    ''' </summary>
    Private _mod As Boolean = False
    Private _load As Boolean = False

    Private Sub frmRigaFattura_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        clsmain.setAutocomplete(Me.txtcodice, Me.txtdescrizione, "codice", "descrizione", "fa_prodotti")

        If IsNothing(_riga) Then
            _riga = New FatturaElettronica.Semplificata.FatturaElettronicaBody.DatiBeniServizi.DatiBeniServizi
            btnSalva.Text = "Aggiungi"
            _mod = False
            ' A new line starts from the last rate chosen on a new line, remembered in settings.
            _riga.DatiIVA.Aliquota = My.Settings.defaliquotaiva

        Else
            btnSalva.Text = "Salva"
            _mod = True

        End If
        bindingSource.DataSource = _riga

        ddNatura.DisplayMember = "Nome"
        ddNatura.ValueMember = "Codice"
        ' Adds an entry with code "" and name "..." so that no nature can be chosen; saving turns
        ' "" back into Nothing.
        ddNatura.DataSource = clsmain.addEmptyVoiceToList(New FatturaElettronica.Tabelle.NaturaSemplificata().List.ToList, New FatturaElettronica.Tabelle.NaturaSemplificata With {.Codice = "", .Nome = "..."}, True)
        clsmain.SetDataBindings(bindingSource, ddNatura, "Natura", False) 'binding ddnatura

        ddAliquota.DisplayMember = "Nome"
        ddAliquota.ValueMember = "Codice"
        ddAliquota.DataSource = New FatturaElettronica.Tabelle.Aliquote().List.ToList

        clsmain.SetDataBindings(bindingSource, txtdescrizione, "Descrizione", False)
        clsmain.SetDataBindings(bindingSource, txtpu, "Importo", False)

        ' Since the rate is unbound, it is selected by hand from the line (or the saved default).
        Me.ddAliquota.SelectedValue = Me._riga.DatiIVA.Aliquota 'binding ddiva

        If _mod = True Then

            If Not IsNothing(_riga.DatiIVA.Aliquota) Then


                If _riga.DatiIVA.Aliquota > 0 Then
                    ' Shows the gross price only for a positive rate, e.g. Importo 100 at rate 22
                    ' with fadecimali 2 gives 100 + 100/100*22 = 122.00.
                    txtPrezzoconIva.Text = Math.Round(_riga.Importo + (_riga.Importo / 100 * _riga.DatiIVA.Aliquota), CInt(My.Settings.fadecimali), MidpointRounding.AwayFromZero)
                End If
            End If
        End If

    End Sub

    Private Sub prezzocalc(sender As Object, e As EventArgs)
        Dim iva As Decimal = _riga.Importo

    End Sub

    Private Sub btnSalva_Click(sender As Object, e As EventArgs) Handles btnSalva.Click


        ' The rate dropdown is not data-bound, so its value is copied into the line here, before
        ' validation.
        _riga.DatiIVA.Aliquota = Me.ddAliquota.SelectedValue

        If Me.ddNatura.SelectedValue = "" Then _riga.Natura = Nothing

        ' Error messages are shown whether or not the result is valid.
        Dim valresult As FluentValidation.Results.ValidationResult = _riga.Validate
        clsmain.showErrorMessages(Me, valresult)


        If valresult.IsValid = True Then

            Dim conn As SQLiteConnection
            conn = clsmain.openConn()
            Dim prodottoid As Long

            ' The product is matched by code when one is typed, otherwise by description,
            ' case-insensitively, with single quotes doubled for the SQL literal.
            If txtcodice.Text <> "" Then
                prodottoid = clsmain.getSqlValue("select id from fa_prodotti where codice='" & txtcodice.Text.Replace("'", "''") & "' COLLATE NOCASE", conn)
            Else
                prodottoid = clsmain.getSqlValue("select id from fa_prodotti where descrizione='" & txtdescrizione.Text.Replace("'", "''") & "' COLLATE NOCASE", conn)
            End If

            ' An id of 0 means no match, so a new product is inserted and its id is read back
            ' from the insert.
            If prodottoid = 0 Then
                ' Carriage returns are dropped and line feeds become spaces, so the stored
                ' description is a single line.
                clsmain.execsql("insert into fa_prodotti (codice,descrizione,ritenuta,cassaprev) values ('" & txtcodice.Text.Replace("'", "''") & "','" & txtdescrizione.Text.Replace("'", "''").Replace(vbCr, "").Replace(vbLf, " ") & "',false,false )", conn)
                prodottoid = clsmain.getSqlValue("select last_insert_rowid()", conn)

                If CLng(clsmain.getSqlValue("select id from fa_prezzi where id_prodotto=" & prodottoid & " and listino=1", conn)) = 0 Then
                    Dim natura As String = "NULL"
                    ' Nature is stored as NULL while its dropdown is disabled, which the rate
                    ' handler does for any non-zero rate on a new line.
                    If ddNatura.Enabled = True Then natura = "'" & Me.ddNatura.SelectedValue.Replace("'", "''") & "'"
                    ' The price is written with invariant culture and any decimal comma in the
                    ' rate becomes a dot, so both are valid SQL numbers.
                    clsmain.execsql("insert into fa_prezzi (id_prodotto,prezzo,aliquotaiva,listino,natura) values (" & prodottoid & "," & _riga.Importo.ToString(System.Globalization.CultureInfo.InvariantCulture) & "," & Me.ddAliquota.SelectedValue.ToString.Replace(",", ".") & ",1," & natura & ")", conn)
                End If


            End If


            If Not IsNothing(conn) Then
                conn.Close()
            End If

            ' In edit mode the bound line is not added again; only the body list and the summary
            ' are refreshed from the parent's list.
            If _mod = True Then
                _frmFatturaSemplificata.fbodyitem.DatiBeniServizi = _frmFatturaSemplificata.benieservizilist.ToList
                _frmFatturaSemplificata.setDatiRiepilogo(_frmFatturaSemplificata.benieservizilist)
                Me.Close()
            Else


                _frmFatturaSemplificata.benieservizilist.Add(_riga)
                _frmFatturaSemplificata.fbodyitem.DatiBeniServizi = _frmFatturaSemplificata.benieservizilist.ToList
                _frmFatturaSemplificata.setDatiRiepilogo(_frmFatturaSemplificata.benieservizilist)
                Me.Close()


            End If

        Else
            ' On invalid input the dialog stays open and returns to the first tab.
            Me.TabControl1.SelectedIndex = 0

        End If
    End Sub

    ''' <summary>
    ''' Only for new lines: the chosen rate becomes the saved default, rate 0 enables the nature
    ''' choice, and any other rate clears and disables it. Gross-price entry is allowed only for a
    ''' positive rate.
    ''' </summary>
    Private Sub ddAliquota_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ddAliquota.SelectedIndexChanged
        If _mod = False Then

            My.Settings.defaliquotaiva = Me.ddAliquota.SelectedValue
            If Me.ddAliquota.SelectedValue = 0 Then
                ddNatura.Enabled = True
            Else
                clsmain.ddselectvalue(ddNatura, "")
                ddNatura.Enabled = False
            End If

            If Me.ddAliquota.SelectedValue > 0 Then
                txtPrezzoconIva.Enabled = True
            Else
                txtPrezzoconIva.Enabled = False
            End If
        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub txtcodice_KeyDown(sender As Object, e As KeyEventArgs) Handles txtcodice.KeyDown
        ' The wait cursor is set on every key and reset at the end, whether or not Enter was
        ' pressed.
        Me.Cursor = Cursors.WaitCursor
        If e.KeyCode = Keys.Enter Then 'se è stato premuto invio prova a selezionare il prodotto
            ' Because the WHERE clause filters on `fa_prezzi.listino=1`, a product without a
            ' list-1 price returns no row, and nothing is filled in.
            Dim prodottodatarow As DataRow = clsmain.getSqlRow("select codice,descrizione,prezzo,aliquotaiva,ritenuta,cassaprev,unitadimisura,natura from fa_prodotti left join fa_prezzi on fa_prodotti.id=fa_prezzi.id_prodotto where codice = '" & txtcodice.Text.Replace("'", "''") & "' COLLATE NOCASE and fa_prezzi.listino=1", Nothing)
            If Not IsNothing(prodottodatarow) Then
                If Not IsDBNull(prodottodatarow("codice")) Then Me.txtcodice.Text = prodottodatarow("codice")
                ' The stored description is passed through descParse together with the invoice
                ' document date before it is shown.
                Me.txtdescrizione.Text = clsmain.descParse(prodottodatarow("descrizione"), _frmFatturaSemplificata.fbodyitem.DatiGenerali.DatiGeneraliDocumento.Data)
                If Not IsDBNull(prodottodatarow("prezzo")) Then Me.txtpu.Text = prodottodatarow("prezzo")
                If Not IsDBNull(prodottodatarow("aliquotaiva")) Then clsmain.ddselectvalue(Me.ddAliquota, prodottodatarow("aliquotaiva"))
                If Not IsDBNull(prodottodatarow("natura")) Then clsmain.ddselectvalue(Me.ddNatura, prodottodatarow("natura"))
            End If
        End If
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub txtdescrizione_KeyDown(sender As Object, e As KeyEventArgs) Handles txtdescrizione.KeyDown
        Me.Cursor = Cursors.WaitCursor
        If e.KeyCode = Keys.Enter Then 'se è stato premuto invio prova a selezionare il prodotto
            ' Same lookup as for the code box, but matching on the full description text.
            Dim prodottodatarow As DataRow = clsmain.getSqlRow("select codice,descrizione,prezzo,aliquotaiva,ritenuta,cassaprev,unitadimisura,natura from fa_prodotti left join fa_prezzi on fa_prodotti.id=fa_prezzi.id_prodotto where descrizione = '" & txtdescrizione.Text.Replace("'", "''") & "' COLLATE NOCASE and fa_prezzi.listino=1", Nothing)
            If Not IsNothing(prodottodatarow) Then
                If Not IsDBNull(prodottodatarow("codice")) Then Me.txtcodice.Text = prodottodatarow("codice")
                Me.txtdescrizione.Text = clsmain.descParse(prodottodatarow("descrizione"), _frmFatturaSemplificata.fbodyitem.DatiGenerali.DatiGeneraliDocumento.Data)
                If Not IsDBNull(prodottodatarow("prezzo")) Then Me.txtpu.Text = prodottodatarow("prezzo")
                If Not IsDBNull(prodottodatarow("aliquotaiva")) Then clsmain.ddselectvalue(Me.ddAliquota, prodottodatarow("aliquotaiva"))
                If Not IsDBNull(prodottodatarow("natura")) Then clsmain.ddselectvalue(Me.ddNatura, prodottodatarow("natura"))
            End If
        End If
        Me.Cursor = Cursors.Default
    End Sub

    Public Sub getprezzi(id_prodotto As String)
    End Sub

    ''' <summary>
    ''' Converts the typed gross price back to a net unit price on each key release, e.g. 122 at
    ''' rate 22 gives 122 / 1.22 = 100, rounded to fadecimali places. Text that is not numeric is
    ''' ignored.
    ''' </summary>
    Private Sub txtPrezzoconIva_KeyUp(sender As Object, e As KeyEventArgs) Handles txtPrezzoconIva.KeyUp
        If IsNumeric(txtPrezzoconIva.Text) = True Then
            txtpu.Text = Math.Round(CDbl(txtPrezzoconIva.Text) / (1 + (Me.ddAliquota.SelectedValue / 100)), CInt(My.Settings.fadecimali), MidpointRounding.AwayFromZero)
        End If
    End Sub

End Class
