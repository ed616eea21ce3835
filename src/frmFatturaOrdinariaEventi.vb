' Event handlers on the invoice form that keep the document number and the summary totals in step
' with user edits. Changing the document type proposes the next number for that type's numbering
' group and year, and saves the type as the default. The VAT checkbox and the discount part both
' rerun calcDatiRiepilogo(True).
Imports FatturaElettronica.Common
Imports FatturaElettronica.Ordinaria
Imports FatturaElettronica.Wrappers
Imports FatturaElettronica.Ordinaria.FatturaElettronicaBody.DatiBeniServizi
Imports FatturaElettronica.Ordinaria.FatturaElettronicaBody.DatiBeniServizi.DettaglioLinee
Imports FatturaElettronica.Ordinaria.FatturaElettronicaBody.DatiGenerali
Imports System.Net.Http
Imports DallaNix.frmFind
Imports System.Windows.Forms.DataVisualization.Charting

Partial Public Class frmFatturaOrdinaria
    Inherits System.Windows.Forms.Form


    Public Sub ddtipodocumento_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles ddtipodocumento.SelectionChangeCommitted
        ' While _load is set, the change is ignored, so filling the form neither renumbers nor
        ' overwrites the saved default.
        If Not _load Then
            Dim chk As Boolean
            chk = False
            If Not IsNothing(ddtipodocumento.SelectedValue) Then
                ' A new invoice always renumbers; an invoice shown for editing renumbers only
                ' after the user confirms; any other mode renumbers without asking.
                If _new Then
                    chk = True
                ElseIf _show Then
                    If MessageBox.Show(Me, "Modificare la numerazione della fattura corrente?", "Modifica numerazione", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                        chk = True
                    End If
                Else
                    chk = True
                End If


                If chk Then
                    ' Quotes in the type code are doubled so the SQL string literal stays intact.
                    Dim tipodoc As Short = clsmain.getSqlValue("select grpNumerazione from tbl_segno_tipo_doc where tipo='" & Replace(CStr(ddtipodocumento.SelectedValue), "'", "''") & "'", Nothing)
                    ' A group of zero or less means no automatic numbering, so the number is
                    ' cleared.
                    If tipodoc > 0 Then
                        ' Numbers are stored as text, so the cast sorts numerically: with "9" and
                        ' "10" on file, "10" is returned. Only rows from the same year with
                        ' direzione=0 count.
                        Dim num As String = clsmain.getSqlValue("Select numero from tbl_fatture inner join tbl_segno_tipo_doc on tbl_fatture.tipo=tbl_segno_tipo_doc.tipo  where anno=" & dataDocumento.Value.Year & " And grpNumerazione=" & tipodoc & " and direzione=0 order by CAST(numero AS INT) desc limit 1", Nothing)
                        If Not IsNothing(num) Then
                            Dim lnum As Long
                            Integer.TryParse(num, lnum)
                            ' The highest number plus one: 10 gives 11.
                            fbodyitem.DatiGenerali.DatiGeneraliDocumento.Numero = (lnum + 1)
                            numeroDocumento.Text = fbodyitem.DatiGenerali.DatiGeneraliDocumento.Numero
                        Else
                            ' There is no invoice yet in this year and group, so numbering starts
                            ' at 1.
                            numeroDocumento.Text = 1
                            fbodyitem.DatiGenerali.DatiGeneraliDocumento.Numero = 1
                        End If
                    Else
                        fbodyitem.DatiGenerali.DatiGeneraliDocumento.Numero = Nothing
                        numeroDocumento.Text = ""
                    End If
                    My.Settings.faTipoPredefinito = ddtipodocumento.SelectedValue
                    My.Settings.Save()
                End If
            End If
        End If
    End Sub

    Private Sub chkSPaggiungiIva_CheckedChanged(sender As Object, e As EventArgs) Handles chkSPaggiungiIva.CheckedChanged
        If Not _load Then calcDatiRiepilogo(True)

    End Sub
        Private Sub PartSconto1_Load() Handles PartSconto1.changed
            ' Unlike the checkbox handler, this recalculation is not gated on _load.
            calcDatiRiepilogo(True)
        End Sub

        Private Sub pnlMetodoPagamento_Paint(sender As Object, e As PaintEventArgs) Handles pnlMetodoPagamento.Paint

        End Sub


    End Class
