''' <summary>
''' Result of clsmain.duplicaFattura: the full path of the copy and its tbl_fatture id, its number
''' as a SQL literal ("'43'", or "NULL" when the type has no numbering), its document type and
''' sending progressive, and the payment method of the source (0 for none).
''' </summary>
Public Class duplicaRes
    Public Property file As String
    Public Property id_fattura As Long
    Public Property lastnum As String
    Public Property tipo As String
    Public Property progid As String
    Public Property id_pag As Long
End Class
