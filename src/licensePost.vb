''' <summary>
''' Body of the licence request of clsmain.checkVer, sent as JSON.
''' </summary>
Public Class licensePost
    Public id As String
    Public key As String
End Class
