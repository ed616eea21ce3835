''' <summary>
''' Intervals offered for the automatic renewal of an invoice: number of months and its text.
''' </summary>
Public Class clsMesiRinnovo
    Public Shared Function getlist() As Dictionary(Of Integer, String)
        Dim mesi As New Dictionary(Of Integer, String)
        mesi.Add(1, "1 mese")
        For m As Integer = 2 To 12
            mesi.Add(m, m & " mesi")
        Next
        Return mesi
    End Function
End Class
