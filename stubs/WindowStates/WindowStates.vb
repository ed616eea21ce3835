' Stand-in for LeaxDev.WindowStates, written for DallaNix from its callers (frmMainCarica.vb:335-337,
' frmMainFatture.vb:48, frmViewer.vb, frmProdottiList.vb, frmFatturaOrdinariaPagamenti.vb:440). It is the type of
' the user setting NODBwindowsstate, so it is kept as plain public properties the XmlSerializer
' can write into user.config: one entry per form name with its position, size and window state.
Namespace LeaxDev.WindowStates

    Public Class WindowStates

        Public Property Forms As New List(Of FormState)

        ''' <summary>
        ''' Remembers the form's window state and, when asked, its position and size. For a
        ''' maximized or minimized form the normal-state bounds are kept.
        ''' </summary>
        Public Sub Save(form As Form, location As Boolean, size As Boolean)
            Dim entry As FormState = Forms.FirstOrDefault(Function(x) x.Name = form.Name)
            If entry Is Nothing Then
                entry = New FormState With {.Name = form.Name}
                Forms.Add(entry)
            End If
            Dim bounds As Rectangle = If(form.WindowState = FormWindowState.Normal, form.Bounds, form.RestoreBounds)
            entry.State = form.WindowState
            If location Then
                entry.X = bounds.X
                entry.Y = bounds.Y
            End If
            If size Then
                entry.Width = bounds.Width
                entry.Height = bounds.Height
            End If
        End Sub

        ''' <summary>
        ''' Puts back what Save kept for this form; a form never saved is left as it is. A form
        ''' saved minimized comes back minimized only when minimized is True, otherwise normal.
        ''' </summary>
        Public Sub Restore(form As Form, minimized As Boolean, location As Boolean, size As Boolean)
            Dim entry As FormState = Forms.FirstOrDefault(Function(x) x.Name = form.Name)
            If entry Is Nothing Then Return
            form.WindowState = FormWindowState.Normal
            If location Then
                form.StartPosition = FormStartPosition.Manual
                form.Location = New Point(entry.X, entry.Y)
            End If
            If size AndAlso entry.Width > 0 Then
                form.Size = New Size(entry.Width, entry.Height)
            End If
            If entry.State <> FormWindowState.Minimized OrElse minimized Then
                form.WindowState = entry.State
            End If
        End Sub

    End Class

    Public Class FormState
        Public Property Name As String
        Public Property X As Integer
        Public Property Y As Integer
        Public Property Width As Integer
        Public Property Height As Integer
        Public Property State As FormWindowState
    End Class

End Namespace
