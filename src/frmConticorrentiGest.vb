' Edits one row of tbl_banche, holding the bank name, IBAN and BIC, chosen by _id, where 0 means a
' new row. On load, carica fills the three text boxes from that row. On save, the form clears old
' highlights, checks the required boxes and the IBAN pattern, and rejects an IBAN another row
' already uses. It then builds SQL literals and inserts or updates the row. When the table then
' holds exactly one bank, it links that bank to the MP05 payment method.
Option Compare Text

Imports System.Data.SQLite
Imports System.Text.RegularExpressions

Public Class frmConticorrentiGest
    ''' <summary>
    ''' The id is put straight into each SQL string, and the value 0 makes the save perform an
    ''' INSERT.
    ''' </summary>
    Public _id As Long

    Private Sub frmClientigest_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        carica()
    End Sub
    Public Sub carica()
        ' When no row is found, for example with _id 0, the boxes keep their current text; DBNull
        ' columns become empty strings.
        Dim rw As DataRow = getSqlRow("select * from tbl_banche where id=" & _id, Nothing)
        If Not IsNothing(rw) Then

            If Not IsDBNull(rw("banca")) Then txtbanca.Text = rw("banca") Else txtbanca.Text = ""
            If Not IsDBNull(rw("iban")) Then txtIban.Text = rw("iban") Else txtIban.Text = ""
            If Not IsDBNull(rw("bic")) Then txtBicSwift.Text = rw("bic") Else txtBicSwift.Text = ""
        End If
    End Sub

    Private Sub btnSalva_Click(sender As Object, e As EventArgs) Handles btnSalva.Click

        ' Every box is reset first so that only the field failing on this click stays red.
        Dim ctrls As IEnumerable(Of Control) = GetAll(Me)
        For Each ctl As Control In ctrls
            Select Case ctl.GetType().Name.ToLower
                Case "textbox", "autocompletetextbox"
                    ctl.BackColor = SystemColors.Window
                Case "dropdownlist"
                    ctl.BackColor = SystemColors.Window
            End Select
        Next

        For Each ctl As Control In ctrls
            ' Boxes tagged "1" are required, and only the first empty one is marked before the
            ' method exits.
            If ctl.Tag = "1" Then
                Select Case ctl.GetType().Name.ToLower
                    Case "textbox", "autocompletetextbox"
                        If DirectCast(ctl, TextBox).Text = "" Then
                            DirectCast(ctl, TextBox).BackColor = Color.LightCoral
                            Exit Sub
                        End If
                End Select
            End If
        Next

        ' This accepts 2 letters, 2 digits, 4 alphanumerics, 7 digits and up to 19 more, so 15 to
        ' 34 characters; \z also rejects a trailing newline.
        Dim rx As New Regex("^[a-zA-Z]{2}[0-9]{2}[a-zA-Z0-9]{4}[0-9]{7}[a-zA-Z0-9]{0,19}\z")
        Dim ibanok As Match = rx.Match(txtIban.Text)
        If Not ibanok.Success Then
            MessageBox.Show("Formato iban non valido")
            Exit Sub
        End If
        ' The clause id <> _id skips the row being edited, so saving its own IBAN again passes.
        Dim chkanag = getSqlValue("select banca from tbl_banche where iban='" & txtIban.Text.Replace("'", "''") & "' and id <> " & _id, Nothing)
        If Not IsNothing(chkanag) Then
            MessageBox.Show("l'iban inserito è già associato alla banca " & chkanag)
            Exit Sub
        End If

        ' An empty box becomes an unquoted NULL; any other text is quoted with its apostrophes
        ' doubled.
        Dim Banca As String = "NULL"
        Dim iban As String = "NULL"
        Dim bic As String = "NULL"
        If txtbanca.Text <> "" Then Banca = "'" & txtbanca.Text.Replace("'", "''") & "'"
        If txtIban.Text <> "" Then iban = "'" & txtIban.Text.Replace("'", "''") & "'"
        If txtBicSwift.Text <> "" Then bic = "'" & txtBicSwift.Text.Replace("'", "''") & "'"

        If _id = 0 Then
            execsql("INSERT INTO tbl_banche (banca, iban, bic) values (" & Banca & "," & iban & "," & bic & ")", Nothing)
        Else
            execsql("UPDATE tbl_banche Set banca = " & Banca & ", iban = " & iban & ", bic = " & bic & " where id=" & _id, Nothing)
        End If

        ' The count equals 1 only when this save left a single bank in the table.
        Dim codice As DataRow = getSqlRow("select count(id) as cnt from tbl_banche", Nothing)
        If Not IsNothing(codice) AndAlso codice(0) = 1 Then

            Dim idbanca = getSqlRow("select id from tbl_banche where iban=" & iban, Nothing)
            If Not IsNothing(codice) Then
                execsql("UPDATE tbl_metodi_pagamento Set id_banca = " & idbanca("id") & " where fa_modalita_pagamento='MP05'")
            End If
        End If

        Me.Close()
        Me.DialogResult = DialogResult.OK

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub txtIban_TextChanged(sender As Object, e As EventArgs)

    End Sub
End Class
