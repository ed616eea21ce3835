' A dialog that creates or edits one row of tbl_altre_uscite, an expense record with a
' counterparty's identity, amount, VAT, reference number and date, category and paid flag. Load
' fills the country list and, when _id is nonzero, copies the stored row into the controls, and
' Shown then reapplies the category. Saving validates the input, turns each field into SQL literal
' text, and runs an INSERT when _id is 0 or an UPDATE by id otherwise. Pressing Enter in the VAT
' number, tax code or name box looks up fa_cliente and fills the identity fields through
' riempisuautoselect.
Option Compare Text

Public Class frmAltreUsciteGest

    ''' <summary>
    ''' Zero means a new record, so Load leaves the fields at their defaults and Save inserts. Any
    ''' other value is the id of the row that Load reads and Save updates.
    ''' </summary>
    Public _id As Long = 0
    ''' <summary>
    ''' Kept as the literal text NULL and concatenated into the SQL unquoted. Nothing in this form
    ''' changes it, so every save writes NULL to id_cliente.
    ''' </summary>
    Private id_cliente As String = "NULL"
    ''' <summary>
    ''' Category id read in Load and kept so that Shown can select it again once the category
    ''' control has its items.
    ''' </summary>
    Private _idcategoria As Long

    Private Sub frmAltreUsciteGest_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Set once the form is shown, since under Mono the category control fills its list only
        ' after this form's Load (as in frmClientigest).
        If _idcategoria <> 0 Then DdCategorie1.ddCategoria.SelectedValue = _idcategoria
    End Sub

    ''' <summary>
    ''' Load sets the defaults first (country IT) and then overwrites them with the stored values. A
    ''' null column leaves its control at the default.
    ''' </summary>
    Private Sub frmAltreUsciteGest_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        idPaeseDatiAnagrafici.DisplayMember = "Nome"
        idPaeseDatiAnagrafici.ValueMember = "Codice"
        ' The list gets an extra entry with an empty code and the name "...", which gives the
        ' combo a "no country" choice.
        idPaeseDatiAnagrafici.DataSource = addEmptyVoiceToList(New FatturaElettronica.Tabelle.IdPaese().List.ToList(), New FatturaElettronica.Tabelle.IdPaese() With {.Codice = "", .Nome = "..."}, False)
        ' Ties the VAT, tax code and name boxes to the PartitaIva, CodiceFiscale and Denominazione
        ' columns of fa_cliente.
        setAutocomplete(idCodiceDatiAnagrafici, codiceFiscale, denominazione, "PartitaIva", "CodiceFiscale", "Denominazione", "fa_cliente")

        idPaeseDatiAnagrafici.SelectedValue = "IT"

        If (Not _id = 0) Then


            ' _id is a Long, so the concatenated text is only digits. If no row is found, the form
            ' stays blank, and saving will still run an UPDATE for this id.
            Dim row As DataRow = getSqlRow("select * from tbl_altre_uscite where id=" & _id, Nothing)
            If Not (IsNothing(row)) Then

                If Not IsDBNull(row.Item("PartitaIvaPre")) Then
                    idPaeseDatiAnagrafici.SelectedValue = row.Item("PartitaIvaPre")
                End If
                If Not IsDBNull(row.Item("PartitaIva")) Then
                    idCodiceDatiAnagrafici.Text = row.Item("PartitaIva")
                End If
                If Not IsDBNull(row.Item("CodiceFiscale")) Then
                    codiceFiscale.Text = row.Item("CodiceFiscale")
                End If
                If Not IsDBNull(row.Item("denominazione")) Then
                    denominazione.Text = row.Item("denominazione")
                End If
                If Not IsDBNull(row.Item("nome")) Then
                    nome.Text = row.Item("nome")
                End If
                If Not IsDBNull(row.Item("cognome")) Then
                    cognome.Text = row.Item("cognome")
                End If
                If Not IsDBNull(row.Item("ImportoTotaleDocumento")) Then
                    txtimporto.Text = row.Item("ImportoTotaleDocumento")
                End If
                If Not IsDBNull(row.Item("Descrizione")) Then
                    txtDescrizione.Text = row.Item("Descrizione")
                End If

                If Not IsDBNull(row.Item("numerorif")) Then
                    txtnrif.Text = row.Item("numerorif")
                End If
                If Not IsDBNull(row.Item("datarif")) Then
                    ' Shown as day/month/year text. Save reads it back with CDate and IsDate,
                    ' which parse by the current culture.
                    txtData.Text = Format(row.Item("datarif"), "dd/MM/yyyy")
                End If
                If Not IsDBNull(row.Item("id_categoria")) Then
                    ' Set here and also kept in _idcategoria, because the control may not have its
                    ' list yet and Shown applies the value again.
                    DdCategorie1.value = row.Item("id_categoria")
                    _idcategoria = row.Item("id_categoria")

                End If

                If Not IsDBNull(row.Item("importoIVA")) Then
                    txtIVA.Text = row.Item("importoIVA")


                End If

                ' If Saldata is null, this code checks neither radio button. On save, anything
                ' other than rdbPagato being checked is written as False.
                If Not IsDBNull(row.Item("Saldata")) Then
                    If row.Item("Saldata") Then
                        rdbPagato.Checked = True
                    Else
                        RadioButton2.Checked = True
                    End If
                End If

            End If
        End If


    End Sub

    ''' <summary>
    ''' Each _Value variable holds ready-made SQL text and starts as NULL, 0 or False. Text values
    ''' are wrapped in single quotes with inner quotes doubled, so O'Neil becomes 'O''Neil'.
    ''' </summary>
    Private Sub btnSalva_Click(sender As Object, e As EventArgs) Handles btnSalva.Click
        Dim denominazione_Value As String = "NULL"
        Dim nome_Value As String = "NULL"
        Dim cognome_Value As String = "NULL"
        Dim PartitaIva_Value As String = "NULL"
        Dim PartitaIvaPre_Value As String = "NULL"
        Dim CodiceFiscale_Value As String = "NULL"
        Dim NumeroRif_Value As String = "NULL"
        Dim Saldata_Value As String = "False"

        Dim DataRif_Value As String = "NULL"
        Dim Descrizione_value As String = "NULL"
        Dim ImportoTotaleDocumento_value As String = "0"
        Dim id_categoria_value As String = "NULL"
        Dim importoIVA_Value As String = "0"

        ' The amount must be numeric and the date parseable, and at least one of the five identity
        ' boxes must be non-empty. Otherwise nothing is written and the warning below is shown.
        If IsNumeric(txtimporto.Text) And IsDate(txtData.Text) And (Not denominazione.Text = "" Or Not nome.Text = "" Or Not cognome.Text = "" Or Not idCodiceDatiAnagrafici.Text = "" Or Not codiceFiscale.Text = "") Then

            If Not denominazione.Text = "" Then
                denominazione_Value = "'" & denominazione.Text.Replace("'", "''") & "'"
            End If
            If Not nome.Text = "" Then
                nome_Value = "'" & nome.Text.Replace("'", "''") & "'"
            End If
            If Not cognome.Text = "" Then
                cognome_Value = "'" & cognome.Text.Replace("'", "''") & "'"
            End If
            If Not idCodiceDatiAnagrafici.Text = "" Then
                PartitaIva_Value = "'" & idCodiceDatiAnagrafici.Text.Replace("'", "''") & "'"
                ' The country code is stored only together with a VAT number. With an empty VAT
                ' box, PartitaIvaPre is saved as NULL whatever country is selected.
                PartitaIvaPre_Value = "'" & idPaeseDatiAnagrafici.SelectedValue & "'"
            End If

            If Not codiceFiscale.Text = "" Then
                CodiceFiscale_Value = "'" & codiceFiscale.Text.Replace("'", "''") & "'"

            End If

            If Not txtDescrizione.Text = "" Then
                Descrizione_value = "'" & txtDescrizione.Text.Replace("'", "''") & "'"
            End If


            If rdbPagato.Checked Then
                Saldata_Value = "True"

            End If

            If Not txtnrif.Text = "" Then
                NumeroRif_Value = "'" & txtnrif.Text.Replace("'", "''") & "'"
            End If
            If Not txtData.Text = "" Then
                ' The date is re-emitted in year-month-day form, so the stored text does not
                ' depend on the display culture.
                DataRif_Value = "'" & Format(CDate(txtData.Text), "yyyy-MM-dd") & "'"
            End If

            If IsNumeric(txtimporto.Text) Then
                If Not txtimporto.Text = "" Then
                    ' The amount is written with a dot as decimal separator so SQL reads it as a
                    ' number, e.g. "12,50" is written as 12.5.
                    ImportoTotaleDocumento_value = CDec(txtimporto.Text).ToString(Globalization.CultureInfo.InvariantCulture)
                End If
            End If

            ' VAT is optional. An empty or non-numeric VAT box leaves importoIVA at 0 instead of
            ' blocking the save.
            If Not txtIVA.Text = "" Then
                If IsNumeric(txtIVA.Text) Then
                    If Not txtIVA.Text = "" Then
                        importoIVA_Value = CDec(txtIVA.Text).ToString(Globalization.CultureInfo.InvariantCulture)
                    End If
                End If
            End If

            ' An empty category value is saved as NULL. Any other value is written unquoted, so it
            ' must be numeric text.
            If Not DdCategorie1.value = "" Then
                id_categoria_value = DdCategorie1.value
            End If
            ' The SQL column order and the value order must match one to one. Saldata goes in as
            ' the bare words True or False.
            If _id = 0 Then
                execsql("INSERT INTO tbl_altre_uscite (
                                 id_cliente,
                                 denominazione,
                                 nome,
                                 cognome,
                                 PartitaIvaPre,
                                 PartitaIva,
                                 codiceFiscale,
                                 NumeroRif,
                                 DataRif,
                                 ImportoTotaleDocumento,
                                 Descrizione,
                                 id_categoria,
                                 Saldata,importoIVA
                             )
                             VALUES(
                                 " & id_cliente & ",
                                 " & denominazione_Value & ",
                                 " & nome_Value & ",
                                 " & cognome_Value & ",
                                 " & PartitaIvaPre_Value & ",
                                 " & PartitaIva_Value & ",
                                 " & CodiceFiscale_Value & ",
                                 " & NumeroRif_Value & ",
                                 " & DataRif_Value & ",
                                " & ImportoTotaleDocumento_value & ",
                                 " & Descrizione_value & ",
                                 " & id_categoria_value & ",
                                 " & Saldata_Value & "," & importoIVA_Value & "
                             );", Nothing)
            Else
                execsql("UPDATE tbl_altre_uscite
                               SET id_cliente = " & id_cliente & ",
                                   Denominazione = " & denominazione_Value & ",
                                   Nome = " & nome_Value & ",
                                   Cognome = " & cognome_Value & ",
                                   PartitaIvaPre = " & PartitaIvaPre_Value & ",
                                   PartitaIva = " & PartitaIva_Value & ",
                                   CodiceFiscale = " & CodiceFiscale_Value & ",
                                   NumeroRif = " & NumeroRif_Value & ",
                                   DataRif = " & DataRif_Value & ",
                                   ImportoTotaleDocumento = " & ImportoTotaleDocumento_value & ",
                                   Descrizione = " & Descrizione_value & ",
                                   id_categoria = " & id_categoria_value & ",
                                   Saldata = " & Saldata_Value & ",importoIVA=" & importoIVA_Value & "
                             WHERE id = " & _id, Nothing)
            End If


            ' DialogResult.OK tells the caller that a row was written. The cancel button returns
            ' Cancel instead.
            Me.DialogResult = DialogResult.OK
            Me.Close()
        Else
            ' The form stays open so the user can correct the input.
            MessageBox.Show(Me, "Importo,data e almeno uno dei dati identificativi sono obbligatori", "Dati", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If

    End Sub

    ''' <summary>
    ''' The wait cursor covers only the lookup. Keys other than Enter just set and reset it. This
    ''' VAT query has no COLLATE NOCASE, so the match is case-sensitive, unlike the other two.
    ''' </summary>
    Private Sub idCodiceDatiAnagrafici_KeyDown(sender As Object, e As KeyEventArgs) Handles idCodiceDatiAnagrafici.KeyDown

        Cursor = Cursors.WaitCursor

        If e.KeyCode = Keys.Enter Then
            riempisuautoselect("select * from fa_cliente  where  PartitaIva = '" & idCodiceDatiAnagrafici.Text.Replace("'", "''") & "'", sender)
        End If

        Cursor = Cursors.Default

    End Sub
    Private Sub codiceFiscale_KeyDown(sender As Object, e As KeyEventArgs) Handles codiceFiscale.KeyDown

        Cursor = Cursors.WaitCursor

        If e.KeyCode = Keys.Enter Then
            ' COLLATE NOCASE makes the SQLite comparison ignore case, so a tax code typed in lower
            ' case still matches.
            riempisuautoselect("Select * from fa_cliente  where  codicefiscale = '" & codiceFiscale.Text.Replace("'", "''") & "' COLLATE NOCASE", sender)
        End If

        Cursor = Cursors.Default

    End Sub

    Private Sub denominazione_KeyDown(sender As Object, e As KeyEventArgs) Handles denominazione.KeyDown

        Cursor = Cursors.WaitCursor

        If e.KeyCode = Keys.Enter Then
            riempisuautoselect("select * from fa_cliente  where  Denominazione = '" & denominazione.Text.Replace("'", "''") & "' COLLATE NOCASE", sender)
        End If

        Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Only the first row of the first table is used. On a match, all six identity fields are
    ''' overwritten, with nulls becoming blank text. On no match, the fields are cleared except the
    ''' box that was searched, so the typed text survives. If the dataset is Nothing, nothing
    ''' changes.
    ''' </summary>
    Public Sub riempisuautoselect(sql As String, sender As Object)
        Dim dataset As DataSet = getSqlDataset(sql, Nothing)

        If Not IsNothing(dataset) Then
            If dataset.Tables(0).Rows.Count > 0 Then
                Dim row As DataRow = dataset.Tables(0).Rows(0)
                If Not IsDBNull(row.Item("PartitaIva")) Then
                    idCodiceDatiAnagrafici.Text = row.Item("PartitaIva")
                Else
                    idCodiceDatiAnagrafici.Text = ""
                End If
                If Not IsDBNull(row.Item("PartitaIvaPre")) Then
                    idPaeseDatiAnagrafici.SelectedValue = row.Item("PartitaIvaPre")
                Else
                    ' A null stored prefix selects the first list entry rather than IT.
                    idPaeseDatiAnagrafici.SelectedIndex = 0

                End If
                If Not IsDBNull(row.Item("CodiceFiscale")) Then
                    codiceFiscale.Text = row.Item("CodiceFiscale")
                Else
                    codiceFiscale.Text = ""
                End If

                If Not IsDBNull(row.Item("Denominazione")) Then
                    denominazione.Text = row.Item("Denominazione")
                Else
                    denominazione.Text = ""
                End If
                If Not IsDBNull(row.Item("nome")) Then
                    nome.Text = row.Item("nome")
                Else
                    nome.Text = ""
                End If
                If Not IsDBNull(row.Item("cognome")) Then
                    cognome.Text = row.Item("cognome")
                Else
                    cognome.Text = ""
                End If
            Else
                If Not sender.Equals(idCodiceDatiAnagrafici) Then
                    idCodiceDatiAnagrafici.Text = ""
                End If
                ' With no match, the country goes back to IT, the same default that Load sets.
                idPaeseDatiAnagrafici.SelectedValue = "IT"

                If Not sender.Equals(codiceFiscale) Then
                    codiceFiscale.Text = ""
                End If
                If Not sender.Equals(denominazione) Then
                    denominazione.Text = ""
                End If
                nome.Text = ""
                cognome.Text = ""
            End If
        End If
    End Sub

    ''' <summary>
    ''' Closes without writing anything and returns Cancel to the caller.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

End Class
