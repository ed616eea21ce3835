''' <summary>
''' One archive: a name, the folder (or https address) that holds its database and invoice
''' folders, and whether it is the default one.
''' </summary>
Public Class clsArchivio
    Public Property nome As String
    Public Property path As String
    Public Property predefino As Boolean
End Class

''' <summary>
''' The archives known to the program, kept as JSON in My.Settings.NODBArchivi.
''' </summary>
Public Class clsArchivioList
    Public Property list As New List(Of clsArchivio)
End Class
