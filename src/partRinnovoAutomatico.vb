''' <summary>
''' Loads and saves an invoice's automatic-renewal settings in tbl_fatture. The invoice can renew in
''' one of two exclusive modes: every N months (ddtrail index 0, with an end-of-month flag) or on a
''' fixed date (index 1). Carica reads the RinnovaOgni, rinnovofinemese and RinnovaIl columns into
''' the controls. Salva writes the chosen mode back and nulls the other mode's columns, or nulls all
''' three when renewal is unchecked. The event handlers keep the controls in step: the mode selects
''' which inputs are visible, and the checkbox enables or disables them all.
''' </summary>
Public Class partRinnovoAutomatico
    Private Sub partRinnovoAutomatico_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The month list is bound only when the combo holds exactly two items. Each entry shows
        ' its Value and stores its Key, and 12 is preselected.
        If ddmesi.Items.Count = 2 Then
            ddmesi.DataSource = New BindingSource(clsMesiRinnovo.getlist(), Nothing)
            ddmesi.DisplayMember = "Value"
            ddmesi.ValueMember = "Key"
            ddmesi.SelectedValue = 12
        End If

    End Sub
    Public Function Carica(ByVal id_fattura As Long)

        ' Repeats the Load binding so the list is ready whenever Carica runs.
        If ddmesi.Items.Count = 2 Then
            ddmesi.DataSource = New BindingSource(clsMesiRinnovo.getlist(), Nothing)
            ddmesi.DisplayMember = "Value"
            ddmesi.ValueMember = "Key"
            ddmesi.SelectedValue = 12
        End If
        ' Renewal starts unchecked, so a missing row or a row where both columns are null leaves
        ' renewal off.
        chkRinnovaTra.Checked = False

        Dim myrow As DataRow = getSqlRow("select RinnovaIl,rinnovofinemese,RinnovaOgni from tbl_fatture where id=" & id_fattura, Nothing)
        If Not IsNothing(myrow) Then
            If Not IsDBNull(myrow("RinnovaOgni")) Then
                chkRinnovaTra.Checked = True
                ddtrail.SelectedIndex = 0
                ddmesi.SelectedValue = myrow("RinnovaOgni")
                ' rinnovofinemese is read only in interval mode, matching Salva, which nulls it in
                ' date mode.
                chkFineMese.Checked = myrow("rinnovofinemese")
            End If
            If Not IsDBNull(myrow("rinnovail")) Then
                ' Checking the box raises CheckedChanged, which forces index 0. Setting index 1
                ' afterwards keeps date mode, and if both columns are non-null this block
                ' overrides the interval one.
                chkRinnovaTra.Checked = True
                ddtrail.SelectedIndex = 1
                dtil.Value = myrow("rinnovail")
            End If
        End If
    End Function
    ''' <summary>
    ''' Returns False only when validation fails, after a message and with the control made visible
    ''' again. Nothing is written in that case.
    ''' </summary>
    Function Salva(ByVal id_fattura As Long) As Boolean
        Salva = True

        If chkRinnovaTra.Checked Then
            If ddtrail.SelectedIndex = 0 Then
                If Not IsNothing(ddmesi.SelectedValue) Then
                    clsmain.execsql("update tbl_fatture set RinnovaIl=null,RinnovaOgni=" & ddmesi.SelectedValue & ",rinnovofinemese=" & chkFineMese.Checked & " where id=" & id_fattura)
                Else
                    MessageBox.Show(Me, "Indicare l'intervallo di mesi", "Rinnovo Automatico", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Me.Visible = True
                    Return False
                End If
            Else
                ' The date must be strictly after today: today's date is rejected and tomorrow's
                ' is accepted.
                If dtil.Value.Date <= Now.Date Then
                    MessageBox.Show(Me, "La data di rinnovo non puo essere minore o uaguale alla data di oggi", "Rinnovo Automatico", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Me.Visible = True
                    Return False
                Else
                    ' Writes the date as a yyyy-MM-dd literal and clears the interval columns.
                    clsmain.execsql("update tbl_fatture set RinnovaIl='" & Format(dtil.Value, "yyyy-MM-dd") & "',rinnovofinemese=null,RinnovaOgni=null where id=" & id_fattura, Nothing)
                End If
            End If
        Else
            clsmain.execsql("update tbl_fatture set RinnovaIl=null,rinnovofinemese=null,RinnovaOgni=null where id=" & id_fattura, Nothing)
        End If
        Return True
    End Function


    ''' <summary>
    ''' Index 0 shows the interval inputs; any other index shows only the date picker.
    ''' </summary>
    Private Sub ddtrail_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ddtrail.SelectedIndexChanged
        If CType(sender, ComboBox).SelectedIndex = 0 Then
            'Se ogni
            ddmesi.Visible = True
            chkFineMese.Visible = True
            dtil.Visible = False
        Else
            ddmesi.Visible = False
            chkFineMese.Visible = False
            dtil.Visible = True
        End If
    End Sub
    Private Sub chkRinnovaTra_CheckedChanged(sender As Object, e As EventArgs) Handles chkRinnovaTra.CheckedChanged

        ' Checking always resets the mode to interval, which is why Carica selects date mode only
        ' after checking.
        If CType(sender, CheckBox).Checked Then
            ddmesi.Enabled = True
            chkFineMese.Enabled = True
            dtil.Enabled = True
            ddtrail.Enabled = True
            ddtrail.SelectedIndex = 0
        Else
            ddmesi.Enabled = False
            chkFineMese.Enabled = False
            dtil.Enabled = False
            ddtrail.Enabled = False
        End If
    End Sub

End Class
