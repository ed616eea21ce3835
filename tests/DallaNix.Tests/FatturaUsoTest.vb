Imports DallaNix

''' <summary>
''' The amount boxes, the number of a new invoice, the end-of-month
''' due dates and the currencies of frmFatturaOrdinaria, made from Crea Fattura of the main window.
''' </summary>
<Collection("archivio")>
Public Class FatturaUsoTest
    Inherits ImpostazioniRipristinate

    <Fact>
    Public Sub UnPrezzoCheNonENumeroTieneQuelloDiPrima()
        Using a As New Archivio(), d As New Dialoghi()
            FatturaTest.Azienda()
            Dim prezzo As Decimal
            FatturaTest.Apri(Of frmFatturaOrdinaria)(d, a.Main.CreaFatturaToolStripMenuItem1, Sub(f)
                ' Only the section is shown, so that Button2 opens the line dialog.
                f.getItemFromTag("pnlDatiFattura").Selected = True
                FatturaTest.Apri(Of frmRigaFatturaOrdinaria)(d, f.Button2, Sub(r)
                    r.txtpu.Text = "12"
                    ' Not a number, so the line keeps the 12 it took from the previous text.
                    r.txtpu.Text = "12,5x"
                    ' Read from the line object while the dialog is still open. It is never saved,
                    ' and Apri closes it.
                    prezzo = r._riga.PrezzoUnitario
                End Sub)
            End Sub)
            Assert.Equal(12D, prezzo)
        End Using
    End Sub

    <Fact>
    Public Sub UnaNuovaFatturaDelTipoPredefinitoHaIlNumero()
        Using a As New Archivio(), d As New Dialoghi()
            FatturaTest.Azienda()
            ' Put back by Dispose of ImpostazioniRipristinate after the test.
            DallaNix.My.Settings.faTipoPredefinito = "TD01"
            Dim numero As String = Nothing
            FatturaTest.Apri(Of frmFatturaOrdinaria)(d, a.Main.CreaFatturaToolStripMenuItem1, Sub(f) numero = f.numeroDocumento.Text)
            Assert.Equal("1", numero)
        End Using
    End Sub

    <Fact>
    Public Sub TrentaGiorniFineMeseDal15Dicembre()
        Using a As New Archivio(), d As New Dialoghi()
            FatturaTest.Azienda()
            Dim rata As FatturaElettronica.Ordinaria.FatturaElettronicaBody.DatiPagamento.DettaglioPagamento = Nothing
            FatturaTest.Apri(Of frmFatturaOrdinaria)(d, a.Main.CreaFatturaToolStripMenuItem1, Sub(f)
                f.getItemFromTag("pnlDatiFattura").Selected = True
                ' 15/12/2025 plus 30 days is 14/01/2026, and the end of that month is 31/01/2026.
                ' From 15 December that is 16 + 31 = 47 days.
                f.dataDocumento.Value = New Date(2025, 12, 15, 10, 30, 0)
                FatturaTest.Apri(Of frmRigaFatturaOrdinaria)(d, f.Button2, Sub(r)
                    r.txtdescrizione.Text = "Consulenza"
                    r.txtpu.Text = "100"
                    r.ddAliquota.SelectedValue = 22D
                    r.btnSalva.PerformClick()
                End Sub)
                f.getItemFromTag("pnlMetodoPagamento").Selected = True
                ' The method is chosen by the id stored for its name.
                f.ddmetodopag.SelectedValue = a.Valore("select id from tbl_metodi_pagamento where nome_pagamento='Bonifico 30 giorni F.M.'")
                ' Single also checks that this method gives one instalment.
                rata = f.dettagliopagamentolist.Single()
            End Sub)
            Assert.Equal("47 31/01/2026", rata.GiorniTerminiPagamento & " " & CDate(rata.DataScadenzaPagamento).ToString("dd/MM/yyyy"))
        End Using
    End Sub

    <Fact>
    Public Sub OgniDivisaIso4217SiPuoScegliere()
        Using a As New Archivio(), d As New Dialoghi()
            FatturaTest.Azienda()
            Dim divisa As String = Nothing
            FatturaTest.Apri(Of frmFatturaOrdinaria)(d, a.Main.CreaFatturaToolStripMenuItem1, Sub(f)
                f.getItemFromTag("pnlDatiFattura").Selected = True
                f.dddivisa.SelectedValue = "VND"
                ' Read from the invoice body, showing that choosing VND in the list reached the
                ' document.
                divisa = f.fbodyitem.DatiGenerali.DatiGeneraliDocumento.Divisa
            End Sub)
            Assert.Equal("VND", divisa)
        End Using
    End Sub

End Class
