Imports System.IO
Imports System.Net

Partial Public Class clsmain

    ''' <summary>
    ''' Sends body to uri with the given method and content type and returns the text of the
    ''' response. Errors (no connection, HTTP error status) are thrown to the caller.
    ''' </summary>
    Public Shared Function SendRequest(uri As Uri, body As Byte(), contentType As String, method As String) As String
        Dim req As HttpWebRequest = WebRequest.Create(uri)
        req.Method = method
        req.ContentType = contentType
        req.ContentLength = body.Length
        Using s As Stream = req.GetRequestStream()
            s.Write(body, 0, body.Length)
        End Using
        Using resp As WebResponse = req.GetResponse(), sr As New StreamReader(resp.GetResponseStream())
            Return sr.ReadToEnd()
        End Using
    End Function

    ''' <summary>
    ''' Base address of the cloud archive (NODBCurDirectory is then an https:// address), ending
    ''' with "/" so that a service name can follow, e.g. https://host/getFileName.
    ''' </summary>
    Public Shared Function getDomain() As String
        Return New Uri(My.Settings.NODBCurDirectory).GetLeftPart(UriPartial.Authority) & "/"
    End Function
End Class
