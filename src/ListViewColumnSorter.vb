''' <summary>
''' Sorts ListView items by the text of column SortColumn in the direction Order. Two texts that
''' both read as numbers are compared as numbers, two that both read as dates as dates, anything
''' else as text ignoring case. With Order None the items keep their order.
''' </summary>
Public Class ListViewColumnSorter
    Implements IComparer

    Public Property SortColumn As Integer = 0
    Public Property Order As SortOrder = SortOrder.None

    Public Function Compare(x As Object, y As Object) As Integer Implements IComparer.Compare
        If Order = SortOrder.None Then Return 0
        Dim a As String = CType(x, ListViewItem).SubItems(SortColumn).Text
        Dim b As String = CType(y, ListViewItem).SubItems(SortColumn).Text
        Dim risultato As Integer
        Dim na, nb As Decimal
        Dim da, db As Date
        If Decimal.TryParse(a, na) AndAlso Decimal.TryParse(b, nb) Then
            risultato = na.CompareTo(nb)
        ElseIf Date.TryParse(a, da) AndAlso Date.TryParse(b, db) Then
            risultato = da.CompareTo(db)
        Else
            risultato = String.Compare(a, b, True)
        End If
        If Order = SortOrder.Descending Then Return -risultato
        Return risultato
    End Function
End Class
