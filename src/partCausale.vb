' Lets the user edit the causale lines of the invoice's first body in a one-column DataTable bound
' to dgvcausale. carica binds the invoice and builds the table once, filling it from the document
' and, for a new invoice, from up to four saved defaults under the settings keys faCausaleVal0 to
' faCausaleVal3. salva writes the rows back, cut to 200 characters, and rewrites those defaults.
' disable empties the document's causale list and turns the control off.
Option Compare Text

Imports FatturaElettronica.Ordinaria
Imports System.Xml.Serialization
Imports FatturaElettronica

Public Class partCausale
    Dim tblCausali As New DataTable
    Dim _set As Boolean = False
    Public daticonvenzionelist As New System.ComponentModel.BindingList(Of FatturaElettronica.Ordinaria.FatturaElettronicaBody.DatiGenerali.DatiConvenzione)
    Dim f As FatturaOrdinaria
    Public frmfatt As frmFatturaOrdinaria

    Public Sub disable()
        If IsNothing(f) = False Then
            'remove loaded causale
            f.FatturaElettronicaBody(0).DatiGenerali.DatiGeneraliDocumento.Causale.Clear()
            ' Runs only after carica has stored an invoice; before that, disable does nothing.
            Me.Enabled = False
        End If
    End Sub

    Public Sub carica(_f As FatturaOrdinaria, bs As BindingSource, _nuova As Boolean, frm As frmFatturaOrdinaria)
        frmfatt = frm
        Enabled = True
        f = _f
        ' Nothing sets _set back to False, so later calls only rebind f and frmfatt, and the table
        ' keeps the rows from the first call.
        If _set = False Then
            ' The table is a field that outlives calls, so the column is added only once.
            If tblCausali.Columns.Count = 0 Then
                Dim col As DataColumn
                col = New DataColumn()
                col.ColumnName = "Causale"
                col.DataType = GetType(String)
                tblCausali.Columns.Add(col)
            End If
            tblCausali.Rows.Clear()
            dgvcausale.DataSource = tblCausali
            dgvcausale.Columns(0).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

            ' A Nothing causale list leaves the table empty.
            If IsNothing(f.FatturaElettronicaBody(0).DatiGenerali.DatiGeneraliDocumento.Causale) = False Then

                For Each itm As String In f.FatturaElettronicaBody(0).DatiGenerali.DatiGeneraliDocumento.Causale
                    Dim row As DataRow = tblCausali.NewRow()
                    row(0) = itm
                    tblCausali.Rows.Add(row)
                Next
            End If

            _set = True

            Dim causali As New List(Of String)

            ' Blank values are skipped after trimming, so the settings "A", "", " B ", "" give the
            ' defaults {"A", "B"}.
            For i = 0 To 3
                If Trim(My.Settings("faCausaleVal" & i)) <> String.Empty Then
                    causali.Add(Trim(My.Settings("faCausaleVal" & i)))
                End If
            Next

            If _nuova = True Then
                If causali.Count > 0 Then
                    ' The defaults replace the document's list, and the rows already added above
                    ' stay in the table.
                    f.FatturaElettronicaBody(0).DatiGenerali.DatiGeneraliDocumento.Causale = causali
                    For Each itm As String In f.FatturaElettronicaBody(0).DatiGenerali.DatiGeneraliDocumento.Causale
                        Dim row As DataRow = tblCausali.NewRow()
                        row(0) = itm
                        tblCausali.Rows.Add(row)
                    Next
                End If
            End If
            ' The box is ticked whenever defaults exist, also for existing invoices, and is never
            ' unticked here.
            If causali.Count > 0 Then
                chkStoreCausali.Checked = True
            End If
        End If
    End Sub

    Public Sub salva(_f As FatturaOrdinaria)
        Dim _causali As New List(Of String)

        For Each r As DataRow In tblCausali.Rows
            ' Rows whose cell was left empty hold DBNull and are dropped.
            If IsDBNull(r.Item(0)) = False Then
                ' A 250-character entry keeps only its first 200 characters.
                _causali.Add(Microsoft.VisualBasic.Left(r.Item(0), 200))
            End If
        Next

        ' The list goes to the invoice held since carica.
        f.FatturaElettronicaBody(0).DatiGenerali.DatiGeneraliDocumento.Causale = _causali


        ' All four keys are cleared first, so leaving the box unticked erases the stored defaults.
        For i = 0 To 3
            My.Settings("faCausaleVal" & i) = Nothing
        Next

        If chkStoreCausali.Checked = True Then
            Dim _i As Int16 = 0
            For Each item In _causali
                My.Settings("faCausaleVal" & _i) = Trim(item)
                _i += 1
                ' At most four entries are stored; with six rows, only the first four go to keys 0
                ' to 3.
                If _i > 3 Then Exit For
            Next
            My.Settings.Save()
        End If
    End Sub

    Private Sub partCausale_Load(sender As Object, e As EventArgs) Handles Me.Load

    End Sub

    Private Sub partCausale_Resize(sender As Object, e As EventArgs) Handles Me.Resize

    End Sub

End Class
