' Handles the invoice form's commands. Items in lstmoduli act as sections: selecting or ticking
' one shows the matching control in SplitContainer1.Panel2 and has each ticked or selected section
' load the invoice object f. Invoice lines in fbodyitem.DatiBeniServizi.DettaglioLinee are added,
' edited and removed through frmRigaFatturaOrdinaria dialogs and the benieservizilist copy.
' Pressing Enter in a VAT number, tax code or name box fills the unprefixed or the cp-prefixed
' party fields from the first fa_cliente row that matches. Payment details are gathered in
' dettagliopagamentolist through frmDettaglioPagamento, and gestDettaglioPag copies them into
' fbodyitem.DatiPagamento. Option Compare Text makes every = between strings in this file ignore
' letter case.
Option Compare Text

Imports FatturaElettronica.Ordinaria

Partial Public Class frmFatturaOrdinaria
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True as soon as an item whose Tag equals name is ticked. It returns False when no
    ''' such item is ticked or the list is empty, and it skips items that are Nothing.
    ''' </summary>
    Function moduleischeked(name As String) As Boolean
        For Each xItem As ListViewItem In lstmoduli.Items
            If Not IsNothing(xItem) Then
                If xItem.Tag = name And xItem.Checked Then
                    Return True
                End If
            End If
        Next
        Return False
    End Function
    ''' <summary>
    ''' Selects the first item whose Tag matches name and then calls the section handler directly,
    ''' so panels are shown and loaded before this returns. It returns False and changes nothing
    ''' when no tag matches.
    ''' </summary>
    Private Function selModuleByName(ByVal name As String) As Boolean
        For Each xItem As ListViewItem In lstmoduli.Items
            If xItem.Tag = name Then
                xItem.Selected = True
                ListView1_SelectedIndexChanged(lstmoduli, Nothing)

                Return True
            End If
        Next
        Return False
    End Function
    ''' <summary>
    ''' Shows only the panel of the selected section and loads (carica) the part of every ticked or
    ''' selected section, so each ticked part holds the invoice before Avanti saves it. Ticking a
    ''' section runs it too, and colours the item as checkmodulo does.
    ''' </summary>
    Private Sub ListView1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstmoduli.SelectedIndexChanged, lstmoduli.ItemChecked
        ' Without an invoice in f there is nothing to load, so panels keep their current
        ' visibility and item colours are left unchanged.
        If IsNothing(f) Then Exit Sub
        For Each c As Control In SplitContainer1.Panel2.Controls
            ' Each Panel2 control is paired with a list item through the control's Name. A control
            ' with no matching item is hidden on the next line and never loaded.
            Dim item As ListViewItem = getItemFromTag(c.Name)
            c.Visible = Not IsNothing(item) AndAlso item.Selected
            If Not IsNothing(item) Then
                item.ForeColor = If(item.Checked, Color.Black, Color.Gray)
                ' Controls named with a "pnl" prefix are only shown or hidden. Every other control
                ' is called late-bound through CObj, so it must expose a public carica taking the
                ' invoice, bindingSource, _new and this form, or the call throws at run time.
                If (item.Checked Or item.Selected) AndAlso Not c.Name.StartsWith("pnl") Then CObj(c).carica(f, bindingSource, _new, Me)
            End If
        Next
    End Sub
    ''' <summary>
    ''' Climbs the parent chain until a named container matches a list tag, then selects that
    ''' section. The search starts at the parent, so the control's own Name is never tried, and
    ''' _control is untyped, so .parent is resolved at run time. The control must sit inside a
    ''' container named after a section tag.
    ''' </summary>
    Private Sub controlselectmodule(ByVal _control)
        Dim xctl As Control = _control.parent

        Dim found As Boolean = False
        ' Containers with an empty Name are passed over without a lookup, and the climb goes on
        ' from them.
        If Not xctl.Name = "" Then
            found = selModuleByName(xctl.Name)
        End If
        If Not found Then
            controlselectmodule(xctl)
        End If


    End Sub
    Private Sub Button2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button2.Click

        ' The new line number follows the highest existing one. Example: lines 1, 2 and 4
        ' give 5.
        Dim nriga = 1
        ' With no lines yet the loop does nothing, so the first line gets number 1.
        For Each linea In fbodyitem.DatiBeniServizi.DettaglioLinee
            If linea.NumeroLinea >= nriga Then nriga = linea.NumeroLinea + 1
        Next
        ' The dialog receives only the new number and this form. Nothing here adds a line, so the
        ' grid refresh after the dialog closes shows whatever the dialog changed.
        Dim f As frmRigaFatturaOrdinaria = New frmRigaFatturaOrdinaria
        f._NumeroLinea = nriga
        f._frmFatturaOrdinaria = Me
        f.ShowDialog()
        f.Dispose()
        DataGridView1.Refresh()

    End Sub

    Private Sub DataGridView1_CellMouseDoubleClick(ByVal sender As Object, ByVal e As DataGridViewCellMouseEventArgs) Handles DataGridView1.CellMouseDoubleClick
        ' Header cells give a row or column index of -1, so double-clicking them opens nothing.
        If e.RowIndex >= 0 AndAlso e.ColumnIndex >= 0 Then
            Dim ListRow As DataGridViewRow = DataGridView1.Rows(e.RowIndex)

            Dim f As New frmRigaFatturaOrdinaria
            f._frmFatturaOrdinaria = Me
            ' The grid row index is used directly as an index into DettaglioLinee, so grid rows
            ' must stay in the same order as that list. The dialog edits the existing line object
            ' rather than a new one.
            f._riga = fbodyitem.DatiBeniServizi.DettaglioLinee(e.RowIndex)
            f.ShowDialog()
            f.Dispose()
            DataGridView1.Refresh()
        End If
    End Sub
    Private Sub Button3_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button3.Click
        If Not IsNothing(DataGridView1.CurrentCell) Then
            DettagliLineeSoggetteACassa.Remove(fbodyitem.DatiBeniServizi.DettaglioLinee(DataGridView1.CurrentCell.RowIndex).NumeroLinea)
            benieservizilist.Remove(fbodyitem.DatiBeniServizi.DettaglioLinee(DataGridView1.CurrentCell.RowIndex))
            ' DettaglioLinee becomes a fresh copy of benieservizilist, so the two lists agree
            ' again. The summary totals are then recalculated from the remaining lines.
            fbodyitem.DatiBeniServizi.DettaglioLinee = benieservizilist.ToList
            calcDatiRiepilogo(True)

        End If

    End Sub

    ''' <summary>
    ''' Fills column 3 of each new totals row with column 1 plus column 2. For example, 100 and 22
    ''' give 122. Empty cells convert to 0. A value that cannot become a Decimal is caught, and
    ''' column 3 is then left as it was.
    ''' </summary>
    Private Sub dgtotali_RowsAdded(ByVal sender As Object, ByVal e As DataGridViewRowsAddedEventArgs) Handles dgtotali.RowsAdded
        Try
            If e.RowIndex > -1 Then
                Dim row As DataGridViewRow = dgtotali.Rows(e.RowIndex)
                Dim impo As Decimal = row.Cells(1).Value
                Dim imposta As Decimal
                imposta = row.Cells(2).Value
                row.Cells(3).Value = impo + imposta
            End If
		Catch ex As Exception


		End Try


    End Sub
    Private Sub idCodiceDatiAnagrafici_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles idCodiceDatiAnagrafici.KeyDown
		Me.Cursor = Cursors.WaitCursor
		If e.KeyCode = Keys.Enter Then

			' Doubling single quotes keeps the typed text inside the SQL literal. This lookup
			' compares PartitaIva exactly, without the NOCASE collation used for tax code and
			' name.
			riempisuautoselect("select * from fa_cliente  where  PartitaIva = '" & idCodiceDatiAnagrafici.Text.Replace("'", "''") & "'", sender)
		End If
		Me.Cursor = Cursors.Default

	End Sub

    Private Sub cpidCodiceDatiAnagrafici_KeyDown(sender As Object, e As KeyEventArgs) Handles cpidCodiceDatiAnagrafici.KeyDown
        Me.Cursor = Cursors.WaitCursor
        If e.KeyCode = Keys.Enter Then
            Me.riempisuautoselectFornitore("select * from fa_cliente  where  PartitaIva = '" & cpidCodiceDatiAnagrafici.Text.Replace("'", "''") & "'", sender)
        End If
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Copies the first matching fa_cliente row into the cp-prefixed fields. A DBNull column clears
    ''' its text box or resets its combo: to index 0, or to "IT" for the nation. When the query
    ''' returns Nothing, no field changes.
    ''' </summary>
    Sub riempisuautoselectFornitore(sql As String, sender As Object)
        Dim ds As DataSet = clsmain.getSqlDataset(sql, Nothing)

        If IsNothing(ds) = False Then
            If ds.Tables(0).Rows.Count > 0 Then
                Dim row As DataRow = ds.Tables(0).Rows(0)

                If Not IsDBNull(row("PartitaIva")) Then
                    cpidCodiceDatiAnagrafici.Text = row("PartitaIva")
                Else
                    cpidCodiceDatiAnagrafici.Text = ""
                End If
                If Not IsDBNull(row("PartitaIvaPre")) Then
                    cpidPaeseDatiAnagrafici.SelectedValue = row("PartitaIvaPre")
                Else
                    cpidPaeseDatiAnagrafici.SelectedIndex = 0
                End If
                If Not IsDBNull(row("CodiceFiscale")) Then
                    cpcodiceFiscale.Text = UCase(row("CodiceFiscale"))
                Else
                    cpcodiceFiscale.Text = ""
                End If
                If Not IsDBNull(row("Denominazione")) Then
                    cptxtdenominazione.Text = row("Denominazione")
                Else
                    cptxtdenominazione.Text = ""
                End If
                If Not IsDBNull(row("nome")) Then
                    cptxtnome.Text = row("nome")
                Else
                    cptxtnome.Text = ""
                End If
                If Not IsDBNull(row("cognome")) Then
                    cptxtcognome.Text = row("cognome")
                Else
                    cptxtcognome.Text = ""
                End If
                If Not IsDBNull(row("Indirizzo")) Then
                    cpindirizzoSede.Text = row("Indirizzo")
                Else
                    cpindirizzoSede.Text = ""
                End If
                If Not IsDBNull(row("Civico")) Then
                    cpnumeroCivicoSede.Text = row("Civico")
                Else
                    cpnumeroCivicoSede.Text = ""
                End If
                If Not IsDBNull(row("Cap")) Then
                    cpcapSede.Text = row("Cap")
                Else
                    cpcapSede.Text = ""
                End If
                If Not IsDBNull(row("comune")) Then
                    cpcomuneSede.Text = row("comune")
                Else
                    cpcomuneSede.Text = ""
                End If
                If Not IsDBNull(row("Provincia")) Then
                    cpprovinciaSede.SelectedValue = row("Provincia")
                Else
                    cpprovinciaSede.SelectedIndex = 0
                End If
                If Not IsDBNull(row("Nazione")) Then
                    cpnazioneSede.SelectedValue = row("Nazione")
                Else
                    cpnazioneSede.SelectedValue = "IT"
                End If
                If Not IsDBNull(row("rifAmm")) Then
                    cpriferimentoAmministrazione.Text = row("rifAmm")
                Else
                    cpriferimentoAmministrazione.Text = ""
                End If


                ' A null regimefiscale leaves the current selection as it is, and the no-match
                ' branch below does not reset it either.
                If Not IsDBNull(row("regimefiscale")) Then
                    cpddregimefiscale.SelectedValue = row("regimefiscale")
                End If


            Else
                ' When no row matches, every field is cleared except the box that started the
                ' search, so the user's typed key stays in place for correction.
                If Not sender.Equals(cpidCodiceDatiAnagrafici) Then
                    cpidCodiceDatiAnagrafici.Text = ""
                End If
                cpidPaeseDatiAnagrafici.SelectedValue = "IT"
                If Not sender.Equals(cpcodiceFiscale) Then
                    cpcodiceFiscale.Text = ""
                End If
                If Not sender.Equals(cptxtdenominazione) Then
                    cptxtdenominazione.Text = ""
                End If
                cptxtnome.Text = ""
                cptxtcognome.Text = ""
                cpindirizzoSede.Text = ""
                cpnumeroCivicoSede.Text = ""
                cpcapSede.Text = ""
                cpcomuneSede.Text = ""
                cpprovinciaSede.SelectedIndex = 0
                cpnazioneSede.SelectedValue = "IT"
                cpriferimentoAmministrazione.Text = ""

            End If
        End If

    End Sub
    ''' <summary>
    ''' Does the same as riempisuautoselectFornitore for the unprefixed fields. It also fills or
    ''' clears codiceDestinatario, PECDestinatario and txtemailamm, and it has no tax-regime field.
    ''' </summary>
    Sub riempisuautoselect(sql As String, sender As Object)
		Dim ds As DataSet = clsmain.getSqlDataset(sql, Nothing)

		If IsNothing(ds) = False Then
			If ds.Tables(0).Rows.Count > 0 Then
				Dim row As DataRow = ds.Tables(0).Rows(0)

				If Not IsDBNull(row("PartitaIva")) Then
					idCodiceDatiAnagrafici.Text = row("PartitaIva")
				Else
					idCodiceDatiAnagrafici.Text = ""
				End If
				If Not IsDBNull(row("PartitaIvaPre")) Then
					idPaeseDatiAnagrafici.SelectedValue = row("PartitaIvaPre")
				Else
					idPaeseDatiAnagrafici.SelectedIndex = 0
				End If
				If Not IsDBNull(row("CodiceFiscale")) Then
					codiceFiscale.Text = UCase(row("CodiceFiscale"))
				Else
					codiceFiscale.Text = ""
				End If
				If Not IsDBNull(row("Denominazione")) Then
					denominazione.Text = row("Denominazione")
				Else
					denominazione.Text = ""
				End If
				If Not IsDBNull(row("nome")) Then
					nome.Text = row("nome")
				Else
					nome.Text = ""
				End If
				If Not IsDBNull(row("cognome")) Then
					cognome.Text = row("cognome")
				Else
					cognome.Text = ""
				End If
				If Not IsDBNull(row("Indirizzo")) Then
					indirizzoSede.Text = row("Indirizzo")
				Else
					indirizzoSede.Text = ""
				End If
				If Not IsDBNull(row("Civico")) Then
					numeroCivicoSede.Text = row("Civico")
				Else
					numeroCivicoSede.Text = ""
				End If
				If Not IsDBNull(row("Cap")) Then
					capSede.Text = row("Cap")
				Else
					capSede.Text = ""
				End If
				If Not IsDBNull(row("comune")) Then
					comuneSede.Text = row("comune")
				Else
					comuneSede.Text = ""
				End If
				If Not IsDBNull(row("Provincia")) Then
					provinciaSede.SelectedValue = row("Provincia")
				Else
					provinciaSede.SelectedIndex = 0
				End If
				If Not IsDBNull(row("Nazione")) Then
					nazioneSede.SelectedValue = row("Nazione")
				Else
					nazioneSede.SelectedValue = "IT"
				End If
				' The recipient code is upper-cased as loaded, just as the tax code is above.
				If Not IsDBNull(row("CodiceDestinatario")) Then
					codiceDestinatario.Text = UCase(row("CodiceDestinatario"))
				Else
					codiceDestinatario.Text = ""
				End If

				If Not IsDBNull(row("PECDestinatario")) Then
					PECDestinatario.Text = row("PECDestinatario")
				Else
					PECDestinatario.Text = ""
				End If
				If Not IsDBNull(row("rifAmm")) Then
					riferimentoAmministrazione.Text = row("rifAmm")
				Else
					riferimentoAmministrazione.Text = ""
				End If
                If Not IsDBNull(row("emailamministrazione")) Then
                    txtemailamm.Text = row("emailamministrazione")
                Else
                    txtemailamm.Text = ""
                End If
            Else
                ' As in the supplier version, the box that raised the lookup keeps its text while
                ' the other fields are cleared.
                If Not sender.Equals(idCodiceDatiAnagrafici) Then
                    idCodiceDatiAnagrafici.Text = ""
                End If
                idPaeseDatiAnagrafici.SelectedValue = "IT"
                If Not sender.Equals(codiceFiscale) Then
                    codiceFiscale.Text = ""
                End If
                If Not sender.Equals(denominazione) Then
                    denominazione.Text = ""
                End If
                nome.Text = ""
                cognome.Text = ""
                indirizzoSede.Text = ""
                numeroCivicoSede.Text = ""
                capSede.Text = ""
                comuneSede.Text = ""
                provinciaSede.SelectedIndex = 0
                nazioneSede.SelectedValue = "IT"
                codiceDestinatario.Text = ""
                PECDestinatario.Text = ""
                riferimentoAmministrazione.Text = ""
                txtemailamm.Text = ""
            End If
        End If

    End Sub

    Private Sub cpcodiceFiscale_KeyDown(sender As Object, e As KeyEventArgs) Handles cpcodiceFiscale.KeyDown
		Me.Cursor = Cursors.WaitCursor
		If e.KeyCode = Keys.Enter Then
			' COLLATE NOCASE makes this equality ignore letter case in the database as well, so
			' "rssmra" and "RSSMRA" find the same row.
			riempisuautoselectFornitore("Select * from fa_cliente  where  codicefiscale = '" & cpcodiceFiscale.Text.Replace("'", "''") & "' COLLATE NOCASE", sender)
        End If
		Me.Cursor = Cursors.Default
	End Sub

    Private Sub cptxtdenominazione_KeyDown(sender As Object, e As KeyEventArgs) Handles cptxtdenominazione.KeyDown
        Me.Cursor = Cursors.WaitCursor
        If e.KeyCode = Keys.Enter Then
            Me.riempisuautoselectFornitore("select * from fa_cliente  where  Denominazione = '" & cptxtdenominazione.Text.Replace("'", "''") & "' COLLATE NOCASE", sender)
        End If
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub codiceFiscale_KeyDown(sender As Object, e As KeyEventArgs) Handles codiceFiscale.KeyDown
        Me.Cursor = Cursors.WaitCursor
        If e.KeyCode = Keys.Enter Then
            riempisuautoselect("Select * from fa_cliente  where  codicefiscale = '" & codiceFiscale.Text.Replace("'", "''") & "' COLLATE NOCASE", sender)
        End If
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub denominazione_KeyDown(sender As Object, e As KeyEventArgs) Handles denominazione.KeyDown
        Me.Cursor = Cursors.WaitCursor
        If e.KeyCode = Keys.Enter Then
            riempisuautoselect("select * from fa_cliente  where  Denominazione = '" & denominazione.Text.Replace("'", "''") & "' COLLATE NOCASE", sender)
        End If
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' The form closes only on Yes. No keeps the form open with everything unchanged.
        If MessageBox.Show(Me, "Uscire senza salvare?", "Conferma", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Yes Then
            Me.Close()
        End If
    End Sub
    Private Sub btnerrori_Click(sender As Object, e As EventArgs) Handles btnerrori.Click
        Dim xfrm As New frmViewer
        xfrm._file = _filesource

        ' The viewer opens on _filesource with the tab stored in _selectedtab already selected.
        xfrm.TabControl1.SelectedIndex = _selectedtab
        xfrm.ShowDialog()
        xfrm.Dispose()

    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        Dim f As New frmDettaglioPagamento
        f._frmpadre = Me
        f._dettagliopagamento = New FatturaElettronicaBody.DatiPagamento.DettaglioPagamento

        ' Sums column 4 of the payment grid, so the new detail is proposed for the unpaid
        ' remainder. For example, a total of 1000 with rows of 300 and 200 proposes 500.
        Dim totpag As Decimal = 0

        For Each row As DataGridViewRow In dgDettagliPagamenti.Rows
            totpag += row.Cells(4).Value
        Next
        f._dettagliopagamento.DataRiferimentoTerminiPagamento = fbodyitem.DatiGenerali.DatiGeneraliDocumento.Data
        ' Without a document total, ImportoPagamento keeps the new object's default value.
        If Not IsNothing(fbodyitem.DatiGenerali.DatiGeneraliDocumento.ImportoTotaleDocumento) Then
            f._dettagliopagamento.ImportoPagamento = (fbodyitem.DatiGenerali.DatiGeneraliDocumento.ImportoTotaleDocumento - totpag)
        End If

        f.bind()
        ' The detail joins dettagliopagamentolist only on OK, and gestDettaglioPag then pushes the
        ' updated list into the invoice. On cancel the list and the invoice stay unchanged.
        If f.ShowDialog = DialogResult.OK Then
            Dim imp As Decimal

            imp = f._dettagliopagamento.ImportoPagamento
            dettagliopagamentolist.Add(f._dettagliopagamento)
            gestDettaglioPag()

        End If
        f.Dispose()
    End Sub

    ''' <summary>
    ''' Runs in two stages. First, when the chosen payment method is "MP05" and an account is
    ''' selected, it reads bank name, IBAN and BIC from tbl_banche and writes them into every detail
    ''' whose ModalitaPagamento is "MP05". Then it brings fbodyitem.DatiPagamento in line with
    ''' dettagliopagamentolist.
    ''' </summary>
    Public Function gestDettaglioPag()
        Dim istitutofinanziario As String
        Dim IBAN As String
        Dim BIC As String

        If Not IsNothing(ddmetodopag.SelectedItem) Then
            If Not IsDBNull(ddmetodopag.SelectedItem("fa_modalita_pagamento")) Then
                If ddmetodopag.SelectedItem("fa_modalita_pagamento") = "MP05" Then
                    If Not IsDBNull(ddConto.SelectedValue) Then
                        ' ddConto.SelectedValue is placed directly into the SQL text as the id. A
                        ' null BIC column leaves BIC unset, while the bank name and IBAN are read
                        ' without a null check.
                        Dim ds As DataSet = clsmain.getSqlDataset("select Banca,IBAN,BIC from tbl_banche where id=" & ddConto.SelectedValue, Nothing)
                        If ds.Tables.Count > 0 Then
                            If ds.Tables(0).Rows.Count > 0 Then
                                Dim row As DataRow = ds.Tables(0).Rows(0)
                                istitutofinanziario = row("banca")
                                IBAN = row("IBAN")
                                If Not IsDBNull(row("BIC")) Then
                                    BIC = row("BIC")
                                End If

                            End If

                        End If
                    End If
                End If
            End If
        End If
        'valorizzare Banca e iban in tutti i dettagli
        For Each dd In dettagliopagamentolist
            If dd.ModalitaPagamento = "MP05" Then
                dd.IstitutoFinanziario = istitutofinanziario
                dd.IBAN = IBAN
                dd.BIC = BIC
            End If
        Next
        ' Only one payment block is kept. With no block yet, one is created from the current
        ' conditions and details. With an existing block, only the first is overwritten. An empty
        ' detail list removes every block.
        If fbodyitem.DatiPagamento.Count = 0 Then
            If dettagliopagamentolist.Count > 0 Then
                Dim daatpag As New FatturaElettronicaBody.DatiPagamento.DatiPagamento
                daatpag.CondizioniPagamento = ddcondpag.SelectedValue
                ' ToList puts a copy of the list into the invoice, so details added to or removed
                ' from dettagliopagamentolist later reach the invoice only after another call
                ' here.
                daatpag.DettaglioPagamento = dettagliopagamentolist.ToList
                fbodyitem.DatiPagamento.Add(daatpag)

            End If
        Else
            If dettagliopagamentolist.Count > 0 Then
                fbodyitem.DatiPagamento(0).CondizioniPagamento = ddcondpag.SelectedValue
                fbodyitem.DatiPagamento(0).DettaglioPagamento = dettagliopagamentolist.ToList
            Else
                fbodyitem.DatiPagamento.Clear()
            End If

        End If

    End Function

End Class
