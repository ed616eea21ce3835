''' <summary>
''' An invoice file to sign and send: its full path, its content, and whether it was sent (a
''' plugin that fails to send sets it to False).
''' </summary>
Public Class filesperfirma
    Public Property nome As String
    Public Property contenuto As IO.MemoryStream
    Public Property inviato As Boolean = True
End Class
