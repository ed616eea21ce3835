Option Compare Text

Imports System.IO
Imports System.Xml
Imports FatturaElettronica.Extensions
Imports FatturaElettronica.Semplificata
Imports FatturaElettronica.Tabelle

Public Class frmFatturaSemplificata
    Public f As FatturaSemplificata
    ''' <summary>
    ''' The one body edited here; frmRigaFatturaSemplificata reads its date and writes its lines.
    ''' </summary>
    Public fbodyitem As FatturaElettronicaBody.FatturaElettronicaBody
    ''' <summary>
    ''' The lines shown in the grid. frmRigaFatturaSemplificata adds new lines to it and copies it
    ''' back into fbodyitem.
    ''' </summary>
    Public benieservizilist As New BindingList(Of FatturaElettronicaBody.DatiBeniServizi.DatiBeniServizi)
    Dim _new As Boolean
    Dim _filesource As String

    Public Sub creaFattura(tipo As FatturaElettronica.Defaults.Instance)
        f = FatturaSemplificata.CreateInstance(tipo)
        loadfattura(True)
    End Sub

    ''' <summary>
    ''' On failure the form shows a message and closes itself, and the caller gets False.
    ''' </summary>
    Public Function caricaFattura(file As String) As Boolean
        _filesource = file
        f = clsmain.readFatturaElettronicaSemplificata(file, False)
        If Not IsNothing(f) Then
            loadfattura(False)
            Return True
        Else
            MessageBox.Show("Impossibile trovare il file " & file)
            Close()
            Return False
        End If
    End Function

    Private Sub loadfattura(ByVal _nuova As Boolean)
        _new = _nuova
        If _nuova Then
            With f.FatturaElettronicaHeader.DatiTrasmissione
                ' As for the ordinary invoice, a new invoice uses up a progressive at once.
                .ProgressivoInvio = getNextInvioFatture()
                .IdTrasmittente.IdCodice = My.Settings.CDFAmministratore
                If My.Settings.CPPREIVA <> "" Then
                    .IdTrasmittente.IdPaese = My.Settings.CPPREIVA
                Else
                    .IdTrasmittente.IdPaese = "IT"
                End If
            End With

            ' The seller is the user, filled from the company settings.
            With f.FatturaElettronicaHeader.CedentePrestatore
                If My.Settings.CPCDF <> "" Then .CodiceFiscale = My.Settings.CPCDF
                If My.Settings.CPPIVA <> "" Then
                    .IdFiscaleIVA.IdCodice = My.Settings.CPPIVA
                    .IdFiscaleIVA.IdPaese = If(My.Settings.CPPREIVA <> "", My.Settings.CPPREIVA, "IT")
                Else
                    .IdFiscaleIVA = Nothing
                End If
                If My.Settings.CPDenominazione <> "" Then .Denominazione = My.Settings.CPDenominazione
                If My.Settings.CPNome <> "" Then .Nome = My.Settings.CPNome
                If My.Settings.CPCognome <> "" Then .Cognome = My.Settings.CPCognome
                .Sede.Indirizzo = My.Settings.CPIndirizzo
                .Sede.NumeroCivico = My.Settings.CPCivico
                .Sede.CAP = My.Settings.CPCap
                .Sede.Comune = My.Settings.CPComune
                .Sede.Provincia = My.Settings.CPProvincia
                .Sede.Nazione = My.Settings.CPNazione
                .RegimeFiscale = My.Settings.CPregimefiscale
            End With

            f.FatturaElettronicaHeader.CessionarioCommittente.IdentificativiFiscali.IdFiscaleIVA.IdPaese = "IT"
            f.FatturaElettronicaHeader.CessionarioCommittente.AltriDatiIdentificativi.Sede.Nazione = "IT"

            fbodyitem = New FatturaElettronicaBody.FatturaElettronicaBody()
            fbodyitem.DatiGenerali.DatiGeneraliDocumento.TipoDocumento = "TD07"
            fbodyitem.DatiGenerali.DatiGeneraliDocumento.Divisa = "EUR"
            fbodyitem.DatiGenerali.DatiGeneraliDocumento.Data = Today
            f.FatturaElettronicaBody.Add(fbodyitem)
        Else
            ' Only the first body is edited.
            fbodyitem = f.FatturaElettronicaBody(0)
            benieservizilist = New BindingList(Of FatturaElettronicaBody.DatiBeniServizi.DatiBeniServizi)(fbodyitem.DatiBeniServizi.ToList)
        End If

        idPaeseDatiAnagrafici.DisplayMember = "Nome"
        idPaeseDatiAnagrafici.ValueMember = "Codice"
        idPaeseDatiAnagrafici.DataSource = clsmain.addEmptyVoiceToList(New IdPaese().List.ToList, New IdPaese With {.Codice = "", .Nome = "..."}, False)
        provinciaSede.DisplayMember = "Nome"
        provinciaSede.ValueMember = "Codice"
        provinciaSede.DataSource = New Provincia().List.ToList
        nazioneSede.DisplayMember = "Nome"
        nazioneSede.ValueMember = "Codice"
        nazioneSede.DataSource = New IdPaese().List.ToList

        ' Every path is relative to f, so validation errors find their control.
        Dim bs As New BindingSource With {.DataSource = f}
        SetDataBindings(bs, codiceDestinatario, "FatturaElettronicaHeader.DatiTrasmissione.CodiceDestinatario")
        SetDataBindings(bs, PECDestinatario, "FatturaElettronicaHeader.DatiTrasmissione.PECDestinatario")
        SetDataBindings(bs, idPaeseDatiAnagrafici, "FatturaElettronicaHeader.CessionarioCommittente.IdentificativiFiscali.IdFiscaleIVA.IdPaese")
        SetDataBindings(bs, idCodiceDatiAnagrafici, "FatturaElettronicaHeader.CessionarioCommittente.IdentificativiFiscali.IdFiscaleIVA.IdCodice")
        SetDataBindings(bs, codiceFiscale, "FatturaElettronicaHeader.CessionarioCommittente.IdentificativiFiscali.CodiceFiscale")
        SetDataBindings(bs, denominazione, "FatturaElettronicaHeader.CessionarioCommittente.AltriDatiIdentificativi.Denominazione")
        SetDataBindings(bs, nome, "FatturaElettronicaHeader.CessionarioCommittente.AltriDatiIdentificativi.Nome")
        SetDataBindings(bs, cognome, "FatturaElettronicaHeader.CessionarioCommittente.AltriDatiIdentificativi.Cognome")
        SetDataBindings(bs, indirizzoSede, "FatturaElettronicaHeader.CessionarioCommittente.AltriDatiIdentificativi.Sede.Indirizzo")
        SetDataBindings(bs, numeroCivicoSede, "FatturaElettronicaHeader.CessionarioCommittente.AltriDatiIdentificativi.Sede.NumeroCivico")
        SetDataBindings(bs, capSede, "FatturaElettronicaHeader.CessionarioCommittente.AltriDatiIdentificativi.Sede.CAP")
        SetDataBindings(bs, comuneSede, "FatturaElettronicaHeader.CessionarioCommittente.AltriDatiIdentificativi.Sede.Comune")
        SetDataBindings(bs, provinciaSede, "FatturaElettronicaHeader.CessionarioCommittente.AltriDatiIdentificativi.Sede.Provincia")
        SetDataBindings(bs, nazioneSede, "FatturaElettronicaHeader.CessionarioCommittente.AltriDatiIdentificativi.Sede.Nazione")
        SetDataBindings(bs, numeroDocumento, "FatturaElettronicaBody.DatiGenerali.DatiGeneraliDocumento.Numero")
        SetDataBindings(bs, dataDocumento, "FatturaElettronicaBody.DatiGenerali.DatiGeneraliDocumento.Data")

        DataGridView1.Columns.Clear()
        DataGridView1.AutoGenerateColumns = False
        clsmain.datagridviewaddcolumn(DataGridView1, "Descrizione", "Descrizione", "")
        clsmain.datagridviewaddcolumn(DataGridView1, "IVA", "", "")
        clsmain.datagridviewaddcolumn(DataGridView1, "Natura", "Natura", "")
        clsmain.datagridviewaddcolumn(DataGridView1, "Importo", "Importo", "c")
        DataGridView1.Columns(0).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        DataGridView1.DataSource = benieservizilist

        setDatiRiepilogo(benieservizilist)
    End Sub

    ''' <summary>
    ''' Copies the lines into the body and shows the document total: each line's amount plus its
    ''' VAT, taken from Imposta when given or else from the rate, rounded to cents away from zero,
    ''' as fatturestoredata sums it.
    ''' </summary>
    Public Sub setDatiRiepilogo(lst As BindingList(Of FatturaElettronicaBody.DatiBeniServizi.DatiBeniServizi))
        fbodyitem.DatiBeniServizi = lst.ToList
        Dim totdoc As Decimal = lst.Sum(Function(riga) riga.Importo + If(riga.DatiIVA.Imposta, Math.Round(riga.Importo / 100 * riga.DatiIVA.Aliquota, 2, MidpointRounding.AwayFromZero)))
        lbltotaledoc.Text = "€ " & Format(totdoc, "#,##0.00")
        ' An edited line changes in place, so the grid is told to redraw every row.
        lst.ResetBindings()
    End Sub

    Private Sub DataGridView1_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles DataGridView1.CellFormatting
        ' The rate sits one level down (DatiIVA.Aliquota), which a grid column cannot bind to.
        If e.ColumnIndex = 1 AndAlso e.RowIndex >= 0 AndAlso e.RowIndex < benieservizilist.Count Then
            e.Value = Format(benieservizilist(e.RowIndex).DatiIVA.Aliquota, "0.##") & "%"
            e.FormattingApplied = True
        End If
    End Sub

    Private Sub btnAggiungi_Click(sender As Object, e As EventArgs) Handles btnAggiungi.Click
        Dim frm As New frmRigaFatturaSemplificata
        frm._frmFatturaSemplificata = Me
        frm._NumeroLinea = benieservizilist.Count + 1
        frm.ShowDialog()
        frm.Dispose()
    End Sub

    Private Sub btnModifica_Click(sender As Object, e As EventArgs) Handles btnModifica.Click
        If IsNothing(DataGridView1.CurrentRow) Then Exit Sub
        Dim frm As New frmRigaFatturaSemplificata
        frm._frmFatturaSemplificata = Me
        frm._riga = benieservizilist(DataGridView1.CurrentRow.Index)
        frm.ShowDialog()
        frm.Dispose()
        setDatiRiepilogo(benieservizilist)
    End Sub

    Private Sub DataGridView1_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        If e.RowIndex >= 0 Then btnModifica_Click(Nothing, Nothing)
    End Sub

    Private Sub btnElimina_Click(sender As Object, e As EventArgs) Handles btnElimina.Click
        If IsNothing(DataGridView1.CurrentRow) Then Exit Sub
        benieservizilist.RemoveAt(DataGridView1.CurrentRow.Index)
        setDatiRiepilogo(benieservizilist)
    End Sub

    Private Sub btnSalva_Click(sender As Object, e As EventArgs) Handles btnSalva.Click
        Me.Cursor = Cursors.WaitCursor
        ' A bound box left empty writes "" into the invoice; it is turned back into no value, so
        ' the optional fields left blank are not written or checked.
        For Each ctl As Control In grpCliente.Controls
            If TypeOf ctl Is TextBox AndAlso ctl.Text = "" AndAlso ctl.DataBindings.Count > 0 Then
                Dim campo As Object = f
                For Each parte As String In ctl.DataBindings(0).BindingMemberInfo.BindingPath.Split("."c)
                    campo = CallByName(campo, parte, CallType.Get)
                Next
                CallByName(campo, ctl.DataBindings(0).BindingMemberInfo.BindingField, CallType.Let, New Object() {Nothing})
            End If
        Next
        ' As in the ordinary invoice: an empty VAT number is cleared together with its country, and
        ' a foreign address has no province.
        With f.FatturaElettronicaHeader.CessionarioCommittente
            If .IdentificativiFiscali.IdFiscaleIVA.IdCodice = "" Then
                .IdentificativiFiscali.IdFiscaleIVA.IdCodice = Nothing
                .IdentificativiFiscali.IdFiscaleIVA.IdPaese = Nothing
            End If
            If .AltriDatiIdentificativi.Sede.Nazione <> "IT" Then .AltriDatiIdentificativi.Sede.Provincia = Nothing
        End With
        fbodyitem.DatiBeniServizi = benieservizilist.ToList

        Dim val = f.Validate()
        showErrorMessages(Me, val)
        If val.IsValid Then
            ' With no VAT number the buyer's IdFiscaleIVA is dropped, leaving the tax code alone.
            If IsNothing(f.FatturaElettronicaHeader.CessionarioCommittente.IdentificativiFiscali.IdFiscaleIVA.IdCodice) Then
                f.FatturaElettronicaHeader.CessionarioCommittente.IdentificativiFiscali.IdFiscaleIVA = Nothing
            End If
            salvaCliente()
            Dim FileDest As String
            Dim FileName As String
            If _new Then
                FileDest = getUserPath(getFolderFromEsito(clsmain.Stati.NotSet)) & getXmlFileName(f.FatturaElettronicaHeader.DatiTrasmissione.ProgressivoInvio)
                FileName = Path.GetFileName(FileDest)
            Else
                ' A signed .p7m keeps its name in the table, and the XML is written beside it
                ' without ".p7m".
                FileName = Path.GetFileName(_filesource)
                FileDest = Replace(_filesource, ".p7m", "")
            End If
            Dim ms As New MemoryStream
            Dim xw As XmlWriter = XmlWriter.Create(ms, New XmlWriterSettings With {.Indent = True, .Encoding = New Text.UTF8Encoding(False)})
            f.WriteXml(xw)
            xw.Close()
            writefile(FileDest, ms)
            fatturestoredata(f, FileName, False, New List(Of Integer), Path.GetFileName(FileDest))

            Me.Cursor = Cursors.Default
            DialogResult = DialogResult.OK
            Me.Close()
        End If
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' As the ordinary invoice does, the buyer is stored in fa_cliente before the invoice: found by
    ''' VAT number and tax code together (a missing one matches only NULL), then updated or added.
    ''' </summary>
    Private Sub salvaCliente()
        Dim cc = f.FatturaElettronicaHeader.CessionarioCommittente
        Dim iva = cc.IdentificativiFiscali.IdFiscaleIVA
        Dim valori As Object()
        With cc.AltriDatiIdentificativi
            valori = {If(IsNothing(iva), Nothing, iva.IdCodice), cc.IdentificativiFiscali.CodiceFiscale, If(IsNothing(iva), Nothing, iva.IdPaese),
                .Denominazione, .Nome, .Cognome, .Sede.Indirizzo, .Sede.NumeroCivico, .Sede.CAP, .Sede.Comune, .Sede.Provincia, .Sede.Nazione,
                f.FatturaElettronicaHeader.DatiTrasmissione.CodiceDestinatario, f.FatturaElettronicaHeader.DatiTrasmissione.PECDestinatario}
        End With
        Dim idcliente As Object = getSqlValueParam("select id from fa_cliente where PartitaIva is @p0 and CodiceFiscale is @p1", Nothing, valori(0), valori(1))
        scriviCliente({"PartitaIva", "CodiceFiscale", "PartitaIvaPre", "Denominazione", "Nome", "Cognome", "Indirizzo", "Civico", "Cap", "Comune", "Provincia", "Nazione", "CodiceDestinatario", "PECDestinatario"}, valori, If(idcliente, 0))
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If MessageBox.Show(Me, "Uscire senza salvare?", "Conferma", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = DialogResult.Yes Then
            Me.Close()
        End If
    End Sub
End Class
