Option Compare Text

Public Class frmProdottiGest
    ''' <summary>
    ''' Identifies the product being edited. Zero means a new product. After the first save it holds
    ''' the id read back with max(id).
    ''' </summary>
    Public _id As Long

    ''' <summary>
    ''' Runs once when the form opens. It wires the context-menu entries, binds both dropdowns, then
    ''' either loads the product or proposes a code for a new one.
    ''' </summary>
    Private Sub frmClientigest_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Walks two levels of the context menu, and both levels are cast to ToolStripMenuItem.
        ' Every second-level entry inserts its Tag into the description.
        For Each x As ToolStripMenuItem In ContextMenuStrip1.Items
            For Each o As ToolStripMenuItem In x.DropDown.Items
                AddHandler o.Click, Sub(s, ev) AnnoDataFatturaToolStripMenuItem_Click(s)
            Next
        Next

        ' These settings only enable or disable the checkboxes. Their checked state is still
        ' loaded and saved either way.
        chkRitenuta.Enabled = My.Settings.faRitenuta
        chkCassaPrev.Enabled = My.Settings.faCassaPrev

        ddAliquota.DisplayMember = "Nome"
        ddAliquota.ValueMember = "Codice"
        ddAliquota.DataSource = New FatturaElettronica.Tabelle.Aliquote().List.ToList

        ddNatura.DisplayMember = "Nome"
        ddNatura.ValueMember = "Codice"
        ' Adds an entry with an empty Codice and "..." as its text. btnSalva_Click treats index 0
        ' as no nature chosen.
        ddNatura.DataSource = clsmain.addEmptyVoiceToList(New FatturaElettronica.Tabelle.Natura().List.ToList, New FatturaElettronica.Tabelle.Natura With {.Codice = "", .Nome = "..."}, False)

        If _id > 0 Then
            carica()
        Else
            ' Proposes the next numeric code, so a max of 41 gives "42". A text code leaves the
            ' box unchanged, as does DBNull. Nothing gives "1".
            Dim i = clsmain.getSqlValue("select max(codice) as codice from fa_prodotti", Nothing)
            If Not IsNothing(i) Then
                If Not IsDBNull(i) Then
                    If IsNumeric(i) Then
                        txtcodice.Text = CDbl(i) + 1
                    ElseIf i = "" Then
                        txtcodice.Text = "1"
                    End If
                End If
            Else
                txtcodice.Text = "1"
            End If
        End If
    End Sub

    Sub carica()
        ' Loads the product together with its price for list 1. A product with no price row still
        ' comes back, because a null listino counts as 1. Only the first row is read.
        Dim r = clsmain.getSqlDataset("select codice,descrizione,prezzo,aliquotaiva,ritenuta,cassaprev,unitadimisura,natura from fa_prodotti left join fa_prezzi on fa_prodotti.id=fa_prezzi.id_prodotto where fa_prodotti.id = '" & _id & "' and case when fa_prezzi.listino is null then 1 else fa_prezzi.listino end = 1", Nothing)
        If Not IsNothing(r) Then
            If r.Tables(0).Rows.Count > 0 Then
                If Not IsDBNull(r.Tables(0).Rows(0)("unitadimisura")) Then
                    txtum.Text = r.Tables(0).Rows(0)("unitadimisura")
                End If
                If Not IsDBNull(r.Tables(0).Rows(0)("codice")) Then
                    txtcodice.Text = r.Tables(0).Rows(0)("codice")
                End If
                txtdescrizione.Text = r.Tables(0).Rows(0)("descrizione")
                If Not IsDBNull(r.Tables(0).Rows(0)("prezzo")) Then
                    txtpu.Text = r.Tables(0).Rows(0)("prezzo")

                End If
                If Not IsDBNull(r.Tables(0).Rows(0)("aliquotaiva")) Then
                    clsmain.ddselectvalue(ddAliquota, r.Tables(0).Rows(0)("aliquotaiva"))
                End If


                If Not IsDBNull(r.Tables(0).Rows(0)("natura")) Then
                    clsmain.ddselectvalue(ddNatura, r.Tables(0).Rows(0)("natura"))
                End If

                ' A NULL flag shows as unchecked rather than keeping the previous state.
                If Not IsDBNull(r.Tables(0).Rows(0)("ritenuta")) Then
                    chkRitenuta.Checked = r.Tables(0).Rows(0)("ritenuta")
                Else
                    chkRitenuta.Checked = False
                End If

                If Not IsDBNull(r.Tables(0).Rows(0)("cassaprev")) Then
                    chkCassaPrev.Checked = r.Tables(0).Rows(0)("cassaprev")
                Else
                    chkCassaPrev.Checked = False
                End If

            End If

        End If
    End Sub
    Private Sub btnSalva_Click(sender As Object, e As EventArgs) Handles btnSalva.Click
        ' The first pass clears earlier red highlights, so only the current failure is shown.
        Dim l = clsmain.GetAll(Me)
        For Each c In l
            Select Case c.GetType.Name.ToLower
                Case "textbox", "autocompletetextbox"
                    c.BackColor = SystemColors.Window
                Case "dropdownlist", "customcombobox"
                    c.BackColor = SystemColors.Window
            End Select
        Next
        ' Controls tagged "1" are required. The first empty one is marked LightCoral and the save
        ' stops there.
        For Each c In l
            If c.Tag = "1" Then
                Select Case c.GetType.Name.ToLower
                    Case "textbox", "autocompletetextbox"
                        If DirectCast(c, TextBox).Text = "" Then
                            DirectCast(c, TextBox).BackColor = Color.LightCoral
                            Exit Sub
                        End If
                    Case "customcombobox"
                        If IsNothing(DirectCast(c, customcombobox).SelectedValue) Then
                            DirectCast(c, customcombobox).BackColor = Color.LightCoral
                            Exit Sub
                        End If
                End Select
            End If
        Next
        If Not IsNumeric(txtpu.Text) Then
            txtpu.BackColor = Color.LightCoral
            Exit Sub
        End If
        ' An aliquota whose value is 0 needs a Natura other than the entry at index 0.
        If ddAliquota.SelectedValue = 0 And ddNatura.SelectedIndex = 0 Then
            ddNatura.BackColor = Color.LightCoral
            Exit Sub
        End If
        ' The code check and all the writes below share this connection. It is closed on the
        ' duplicate-code exit and at the end.
        Dim c1 As SQLite.SQLiteConnection = clsmain.openConn

        If txtcodice.Text <> "" Then
            ' Looks for the same code on a different id, so the row being edited does not count
            ' against itself.
            If clsmain.getSqlValue("select count(id)  as cnt from fa_prodotti where codice='" & txtcodice.Text.Replace("'", "''") & "' and id <> " & _id, c1) >= 1 Then
                MessageBox.Show("Attenzione, il codice inserito è già esistente")
                txtcodice.BackColor = Color.LightCoral
                c1.Close()
                Exit Sub
            End If
        End If

        ' Each value is built as a SQL literal: either unquoted NULL or a quoted string with
        ' single quotes doubled.
        Dim codice As String = "NULL"
        ' Cuts the text to 1000 characters, drops CR and turns LF into a space, so "a" CR LF "b"
        ' becomes "a b".
        Dim descrizione As String = "'" & Strings.Left(txtdescrizione.Text, 1000).Replace("'", "''").Replace(vbCr, "").Replace(vbLf, " ") & "'"
        Dim prezzoivato As String = "NULL"
        ' Boolean to String conversion gives "True" or "False", which go into the SQL unquoted.
        Dim cassaprev As String = chkCassaPrev.Checked
        Dim ritenuta As String = chkRitenuta.Checked

        Dim codiceiva As String = ddAliquota.SelectedValue.ToString.Replace(",", ".")
        ' Parses the price with the current culture and writes it with a dot. Under an Italian
        ' culture, "12,50" becomes "12.5".
        Dim pu As String = CDec(txtpu.Text).ToString(Globalization.CultureInfo.InvariantCulture)
        If txtcodice.Text <> "" Then
            codice = "'" & txtcodice.Text.Replace("'", "''") & "'"
        End If

        If txtum.Text <> "" Then
            ' Despite its name, prezzoivato carries the unit of measure and is written to
            ' UnitaDiMisura.
            prezzoivato = "'" & txtum.Text.Replace("'", "''") & "'"
        End If

        Dim codicenatura = "NULL"
        ' ddNatura is enabled only while the aliquota value is 0. In every other case natura is
        ' stored as NULL.
        If ddNatura.Enabled Then
            codicenatura = "'" & ddNatura.SelectedValue.Replace("'", "''") & "'"
        End If
        If _id = 0 Then
            clsmain.execsql("insert into fa_prodotti (codice,descrizione,ritenuta,cassaprev,UnitaDiMisura) values (" & codice & "," & descrizione & "," & ritenuta & "," & cassaprev & "," & prezzoivato & ")", c1)
            ' Reads the new id back as max(id) on the same connection that did the insert.
            _id = clsmain.getSqlValue("select max(id) from fa_prodotti", c1)

        Else
            clsmain.execsql("update fa_prodotti set codice=" & codice & ",descrizione=" & descrizione & ",ritenuta=" & ritenuta & ",cassaprev=" & cassaprev & ",UnitaDiMisura =" & prezzoivato & " where id=" & _id, c1)

        End If

        ' Finds the list-1 price row for the product. An id of 0 leads to inserting a new price
        ' row; any other id updates that row.
        Dim id_p As Long = clsmain.getSqlValue("select id from fa_prezzi where id_prodotto=" & _id & " and listino=1", Nothing)

        If id_p = 0 Then
            clsmain.execsql("insert into fa_prezzi (id_prodotto,prezzo,aliquotaiva,listino,natura) values (" & _id & "," & pu & "," & codiceiva & ",1," & codicenatura & ")", c1)
        Else
            clsmain.execsql("update fa_prezzi set prezzo=" & pu & ",aliquotaiva=" & codiceiva & ",natura=" & codicenatura & " where id=" & id_p, c1)
        End If

        If Not IsNothing(c1) Then
            c1.Close()
        End If
        ' OK tells the caller that the product was saved.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub AnnoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AnnoToolStripMenuItem.Click

    End Sub

    ''' <summary>
    ''' Replaces the selection in the description, or inserts at the caret, with the Tag of the
    ''' clicked menu entry.
    ''' </summary>
    Public Function AnnoDataFatturaToolStripMenuItem_Click(sender) As Boolean
        txtdescrizione.SelectedText = sender.tag
    End Function


    ''' <summary>
    ''' An aliquota with value 0 enables Natura. Any other value resets Natura to the empty code and
    ''' disables it. The gross-price box is enabled only for a positive aliquota.
    ''' </summary>
    Private Sub ddAliquota_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ddAliquota.SelectedIndexChanged
        If ddAliquota.SelectedValue = 0 Then
            ddNatura.Enabled = True
        Else
            clsmain.ddselectvalue(ddNatura, "")
            ddNatura.Enabled = False
        End If
        If ddAliquota.SelectedValue > 0 Then
            txtPrezzoconIva.Enabled = True
        Else
            txtPrezzoconIva.Enabled = False
        End If
    End Sub

    Private Sub txtPrezzoconIva_KeyUp(sender As Object, e As KeyEventArgs) Handles txtPrezzoconIva.KeyUp
        If IsNumeric(txtPrezzoconIva.Text) Then
            ' Derives the net price as gross / (1 + aliquota/100), rounded to fadecimali digits
            ' with midpoints rounded away from zero. With an aliquota of 22, 122 gives 100, and 10
            ' with 2 decimals gives 8.20.
            txtpu.Text = Math.Round(txtPrezzoconIva.Text / (1 + (ddAliquota.SelectedValue / 100)), CInt(My.Settings.fadecimali), MidpointRounding.AwayFromZero)
        End If
    End Sub
End Class
