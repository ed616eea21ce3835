''' <summary>
''' Body of the getFileName request of the cloud archive (clsmain.getFileName), sent as JSON.
''' </summary>
Public Class gestXml
    Public f As String
End Class
