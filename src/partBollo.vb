' Manages the virtual stamp duty of an electronic invoice by setting DatiBollo.BolloVirtuale and
' ImportoBollo on the first body, and can add a matching detail line whose first article code is
' CI/BOLLO. carica must run first, because it stores the invoice and the owning form that every
' handler reads. After that, the stamp checkbox, keystrokes in the amount box and the "add to
' total" checkbox all go through chkbollo_CheckedChanged. That handler uses getrow to find or
' create the stamp line and keeps the form's benieservizilist and the invoice's DettaglioLinee in
' step. With Option Compare Text, string tests such as "SI", "CI" and "BOLLO" ignore case.
Option Compare Text
Imports FatturaElettronica.Ordinaria
Imports FatturaElettronica.Ordinaria.FatturaElettronicaBody.DatiBeniServizi

Public Class partBollo
    Private f As FatturaOrdinaria
    Private nuova As Boolean
    ''' <summary>
    ''' Makes the binding and the initial checkbox setup happen only on the first carica call; later
    ''' calls only swap the invoice, form and flag.
    ''' </summary>
    Private _set As Boolean = False
    Public frmfatt As frmFatturaOrdinaria
    ''' <summary>
    ''' True while carica sets the checkboxes, so the CheckedChanged handlers fired by those
    ''' assignments do not change the invoice.
    ''' </summary>
    Private _load As Boolean = False
    ''' <summary>
    ''' Raised whenever the stamp line is priced, created or removed, so the host can refresh its
    ''' totals.
    ''' </summary>
    Public Event changed()
    ''' <summary>
    ''' Clears both stamp fields and disables the control, but leaves any stamp detail line in
    ''' place; it does nothing before carica has supplied an invoice.
    ''' </summary>
    Public Sub disable()
        If Not IsNothing(f) Then
            f.FatturaElettronicaBody(0).DatiGenerali.DatiGeneraliDocumento.DatiBollo.BolloVirtuale = Nothing
            f.FatturaElettronicaBody(0).DatiGenerali.DatiGeneraliDocumento.DatiBollo.ImportoBollo = Nothing
            Me.Enabled = False
        End If
    End Sub

    Public Sub carica(ByVal _f As FatturaOrdinaria, ByVal bs As BindingSource, ByVal _nuova As Boolean, ByVal frm As frmFatturaOrdinaria)
        _load = True
        frmfatt = frm
        Me.Enabled = True
        f = _f
        nuova = _nuova
        If _set = False Then
            _set = True

            setdatabindings(bs, txtImportoBollo, "FatturaElettronicaBody.DatiGenerali.DatiGeneraliDocumento.DatiBollo.ImportoBollo", True)

            If Not IsNothing(_f.FatturaElettronicaBody(0).DatiGenerali.DatiGeneraliDocumento.DatiBollo.BolloVirtuale) Then
                If _f.FatturaElettronicaBody(0).DatiGenerali.DatiGeneraliDocumento.DatiBollo.BolloVirtuale = "SI" Then
                    chkbollo.Checked = True
                    txtImportoBollo.Enabled = True
                    Dim trovato As Boolean = False
                    ' The "add to total" box is enabled and checked only if the form's lines
                    ' already contain a stamp line.
                    For Each row In frmfatt.benieservizilist
                        If row.CodiceArticolo.Count > 0 AndAlso row.CodiceArticolo(0).CodiceTipo = "CI" AndAlso row.CodiceArticolo(0).CodiceValore = "BOLLO" Then
                            trovato = True
                            Exit For
                        End If
                    Next
                    If trovato = True Then
                        chkAggiungi.Enabled = True
                        chkAggiungi.Checked = True
                    End If
                Else
                    chkbollo.Checked = False
                End If
            Else
                chkbollo.Checked = False
            End If
            ' This assignment runs after the scan above, so the saved setting decides the final
            ' check state; the Enabled state from the scan is kept.
            chkAggiungi.Checked = My.Settings.faAggiungiBolloATotale
        End If
        _load = False
    End Sub
    Public Sub salva(ByVal _f As FatturaOrdinaria)

    End Sub


    Private Sub chkbollo_CheckedChanged(sender As Object, e As EventArgs) Handles chkbollo.CheckedChanged
        If _load = False Then
            Dim _remove As Boolean = False
            If chkbollo.Checked Then
                txtImportoBollo.Enabled = True
                chkAggiungi.Enabled = True
                f.FatturaElettronicaBody(0).DatiGenerali.DatiGeneraliDocumento.DatiBollo.BolloVirtuale = "SI"
                ' With adding enabled, the amount box and the line price follow each other. For
                ' example, with a line price of 2 and an empty box, the box becomes 2 and both
                ' prices on the line become 2. With a zero price and non-numeric text, the line is
                ' removed instead.
                If My.Settings.faAggiungiBolloATotale Then
                    Dim row As DettaglioLinee = getrow(False)
                    If row.PrezzoUnitario > 0 Then
                        If txtImportoBollo.Text = "" Then txtImportoBollo.Text = row.PrezzoUnitario
                        If IsNumeric(txtImportoBollo.Text) Then
                            row.PrezzoTotale = CDbl(txtImportoBollo.Text)
                            row.PrezzoUnitario = row.PrezzoTotale
                        End If
                    Else
                        If IsNumeric(txtImportoBollo.Text) Then
                            row.PrezzoTotale = CDbl(txtImportoBollo.Text)
                            row.PrezzoUnitario = row.PrezzoTotale
                        Else
                            _remove = True
                        End If
                    End If

                    RaiseEvent changed()
                Else
                    _remove = True
                End If
            Else
                txtImportoBollo.Enabled = False
                chkAggiungi.Enabled = False
                f.FatturaElettronicaBody(0).DatiGenerali.DatiGeneraliDocumento.DatiBollo.BolloVirtuale = Nothing
                f.FatturaElettronicaBody(0).DatiGenerali.DatiGeneraliDocumento.DatiBollo.ImportoBollo = Nothing
                _remove = True
            End If
            ' The row is removed from the form list and from the invoice, so both collections stay
            ' in step.
            If _remove Then
                Dim row As DettaglioLinee = getrow(True)
                If Not IsNothing(row) Then
                    frmfatt.benieservizilist.Remove(row)
                    f.FatturaElettronicaBody(0).DatiBeniServizi.DettaglioLinee.Remove(row)
                    RaiseEvent changed()
                End If
            End If
        End If

    End Sub

    Private Sub txtImportoBollo_TextChanged(sender As Object, e As EventArgs) Handles txtImportoBollo.TextChanged
    End Sub

    Private Sub txtImportoBollo_KeyUp(sender As Object, e As KeyEventArgs) Handles txtImportoBollo.KeyUp
        If _load = False Then
            ' Each key release re-runs the stamp logic, so the line price follows the amount as it
            ' is typed.
            chkbollo_CheckedChanged(chkbollo, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Returns the last line whose first code is CI/BOLLO. With _rem True it only looks the line up
    ''' and may return Nothing. Otherwise, when no line exists, it builds one from the BOLLO product
    ''' in price list 1, or from built-in N1 defaults at 0% VAT when the query finds no row.
    ''' </summary>
    Public Function getrow(ByVal _rem As Boolean) As DettaglioLinee
        Dim row As DettaglioLinee
        Dim CassaPrev As Boolean = False
        For Each row1 In frmfatt.benieservizilist
            If row1.CodiceArticolo.Count > 0 AndAlso row1.CodiceArticolo(0).CodiceTipo = "CI" AndAlso row1.CodiceArticolo(0).CodiceValore = "BOLLO" Then
                row = row1
            End If
        Next
        If IsNothing(row) AndAlso _rem = False Then
            Dim dr As DataRow = getSqlRow("select codice,descrizione,prezzo,aliquotaiva,ritenuta,cassaprev,unitadimisura,natura from fa_prodotti left join fa_prezzi on fa_prodotti.id=fa_prezzi.id_prodotto where codice = 'BOLLO' COLLATE NOCASE and fa_prezzi.listino=1", Nothing)
            row = New DettaglioLinee
            Dim Codice As New FatturaElettronicaBody.DatiBeniServizi.CodiceArticolo
            Codice.CodiceTipo = "CI"
            If Not IsNothing(dr) Then
                If Not IsDBNull(dr("codice")) Then Codice.CodiceValore = dr("codice")
                row.CodiceArticolo.Add(Codice)
                row.Descrizione = dr("descrizione")
                If Not IsDBNull(dr("prezzo")) Then
                    row.PrezzoTotale = dr("prezzo")
                    row.PrezzoUnitario = dr("prezzo")
                    ' A database price also fills the amount box, which is why
                    ' chkbollo_CheckedChanged finds the box non-empty after creating the line.
                    txtImportoBollo.Text = dr("Prezzo")
                End If
                If Not IsDBNull(dr("aliquotaiva")) Then
                    row.AliquotaIVA = dr("aliquotaiva")
                End If
                If Not IsDBNull(dr("natura")) Then
                    row.Natura = dr("natura")
                End If
                If Not IsDBNull(dr("ritenuta")) AndAlso CBool(dr("ritenuta")) Then
                    row.Ritenuta = "SI"
                End If
                If Not IsDBNull(dr("cassaprev")) Then
                    CassaPrev = dr("cassaprev")
                End If
            Else
                Codice.CodiceValore = "BOLLO"
                row.CodiceArticolo.Add(Codice)
                row.Descrizione = "Imposta di bollo assolta in modo virtuale ai sensi del D.M. 17.6.2014"
                row.Natura = "N1"
                row.AliquotaIVA = 0
            End If
            row.NumeroLinea = f.FatturaElettronicaBody(0).DatiBeniServizi.DettaglioLinee.Select(Function(x) x.NumeroLinea).DefaultIfEmpty(0).Max() + 1
            frmfatt.benieservizilist.Add(row)
            f.FatturaElettronicaBody(0).DatiBeniServizi.DettaglioLinee.Add(row)
            ' A product flagged cassaprev registers the new line number with the form's list of
            ' lines subject to the pension fund.
            If CassaPrev Then _
                frmfatt.DettagliLineeSoggetteACassa.Add(row.NumeroLinea)
        End If
        Return row
    End Function

    Private Sub chkAggiungi_CheckedChanged(sender As Object, e As EventArgs) Handles chkAggiungi.CheckedChanged
        If _load = False Then
            ' Saves the choice in the user settings and then re-applies the stamp logic, so the
            ' line is added or removed right away.
            My.Settings.faAggiungiBolloATotale = CType(sender, CheckBox).Checked
            My.Settings.Save()
            chkbollo_CheckedChanged(chkbollo, Nothing)
        End If
    End Sub

    Private Sub partBollo_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub
End Class
