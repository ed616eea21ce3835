Imports System.Xml

''' <summary>
''' Resolves the namespaces or addresses listed in UriMap to files under the base folder given to
''' the constructor, so schemas are read from local copies. Any other address whose file name
''' exists in the base folder (as the signature schema that the FatturaPA schema imports from the
''' web) is read from there too; the rest resolves as usual.
''' </summary>
Public Class MyXmlResolver
    Inherits XmlUrlResolver

    Public UriMap As New Dictionary(Of String, String)
    Private _base As Uri

    Public Sub New(base As Uri)
        _base = base
    End Sub

    Public Overrides Function ResolveUri(baseUri As Uri, relativeUri As String) As Uri
        If Not IsNothing(relativeUri) AndAlso UriMap.ContainsKey(relativeUri) Then
            Return locale(UriMap(relativeUri))
        End If
        Dim uri As Uri = MyBase.ResolveUri(baseUri, relativeUri)
        If Not uri.IsFile AndAlso IO.File.Exists(locale(IO.Path.GetFileName(uri.LocalPath)).LocalPath) Then
            Return locale(IO.Path.GetFileName(uri.LocalPath))
        End If
        Return uri
    End Function

    Private Function locale(nome As String) As Uri
        Return New Uri(_base.AbsoluteUri.TrimEnd("/"c) & "/" & nome)
    End Function
End Class
