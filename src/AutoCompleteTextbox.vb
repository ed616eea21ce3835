Namespace AutoCompleteTextBoxSample

    ''' <summary>
    ''' A text box that, while it has the focus and at least MinTypedCharacters are typed, shows
    ''' below itself the entries of AutoCompleteList that start with the text (CaseSensitive decides
    ''' how they are compared). Up and Down move through the suggestions, Enter or a click copies the
    ''' selected one into the box, Escape closes them. The KeyDown event is raised after the list has
    ''' handled the key, so a form that looks up the text on Enter sees the chosen entry.
    ''' </summary>
    Public Class AutoCompleteTextbox
        Inherits TextBox

        Private WithEvents lista As New ListBox With {.Visible = False, .TabStop = False}
        Private _autoCompleteList As New List(Of String)
        ' True while the text is set from the list, so that change shows no suggestions.
        Private scelta As Boolean = False

        ''' <summary>
        ''' The entries to suggest. Nothing (a form whose resources have no list) counts as empty.
        ''' </summary>
        Public Property AutoCompleteList As List(Of String)
            Get
                Return _autoCompleteList
            End Get
            Set(value As List(Of String))
                _autoCompleteList = If(value, New List(Of String))
            End Set
        End Property

        Public Property CaseSensitive As Boolean = False

        Public Property MinTypedCharacters As Integer = 2

        ''' <summary>
        ''' Index of the selected suggestion, -1 for none.
        ''' </summary>
        Public Property SelectedIndex As Integer
            Get
                Return lista.SelectedIndex
            End Get
            Set(value As Integer)
                lista.SelectedIndex = value
            End Set
        End Property

        Protected Overrides Sub OnTextChanged(e As EventArgs)
            MyBase.OnTextChanged(e)
            If Not scelta Then mostraSuggerimenti()
        End Sub

        Private Sub mostraSuggerimenti()
            Dim confronto As StringComparison = If(CaseSensitive, StringComparison.CurrentCulture, StringComparison.CurrentCultureIgnoreCase)
            Dim testo As String = Text
            Dim trovati() As String = {}
            If testo.Length >= MinTypedCharacters Then
                trovati = _autoCompleteList.Where(Function(s) Not IsNothing(s) AndAlso s.StartsWith(testo, confronto) AndAlso Not String.Equals(s, testo, confronto)).ToArray
            End If
            Dim form As Form = FindForm()
            If trovati.Length = 0 OrElse Not Focused OrElse IsNothing(form) Then
                lista.Visible = False
                Return
            End If
            If lista.Parent IsNot form Then form.Controls.Add(lista)
            lista.BeginUpdate()
            lista.Items.Clear()
            lista.Items.AddRange(trovati)
            lista.EndUpdate()
            lista.Font = Font
            lista.Width = Width
            lista.Height = lista.ItemHeight * Math.Min(trovati.Length, 8) + 4
            lista.Location = form.PointToClient(Parent.PointToScreen(New Point(Location.X, Location.Y + Height)))
            lista.Visible = True
            lista.BringToFront()
        End Sub

        Protected Overrides Sub OnKeyDown(e As KeyEventArgs)
            If lista.Visible Then
                Select Case e.KeyCode
                    Case Keys.Down
                        If lista.SelectedIndex < lista.Items.Count - 1 Then lista.SelectedIndex += 1
                        e.Handled = True
                    Case Keys.Up
                        If lista.SelectedIndex > 0 Then lista.SelectedIndex -= 1
                        e.Handled = True
                    Case Keys.Enter
                        If lista.SelectedIndex >= 0 Then scegli()
                    Case Keys.Escape
                        lista.Visible = False
                End Select
            End If
            MyBase.OnKeyDown(e)
        End Sub

        Private Sub scegli()
            scelta = True
            Text = lista.SelectedItem.ToString
            SelectionStart = Text.Length
            scelta = False
            lista.Visible = False
        End Sub

        Private Sub lista_MouseClick(sender As Object, e As MouseEventArgs) Handles lista.MouseClick
            If lista.SelectedIndex >= 0 Then
                scegli()
                Focus()
            End If
        End Sub

        Protected Overrides Sub OnLeave(e As EventArgs)
            MyBase.OnLeave(e)
            ' A click on the list moves the focus to it first; the list must stay for the click.
            If Not lista.ClientRectangle.Contains(lista.PointToClient(MousePosition)) Then lista.Visible = False
        End Sub

        Private Sub lista_Leave(sender As Object, e As EventArgs) Handles lista.Leave
            lista.Visible = False
        End Sub

    End Class

End Namespace
