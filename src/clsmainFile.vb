Imports System.IO
Imports System.Text
Imports System.Xml

Partial Public Class clsmain

    ''' <summary>
    ''' Folder of the current archive (My.Settings.NODBCurDirectory) with the given subfolder, for
    ''' example "database", "temp", "notifiche" or a folder from getFolderFromEsito. Leading and
    ''' trailing separators of the name are dropped. A local folder is created when missing. The
    ''' result always ends with a separator, so callers append file names to it.
    ''' </summary>
    Public Shared Function getUserPath(folder As String) As String
        Dim remoto As Boolean = My.Settings.NODBCurDirectory.StartsWith("https://")
        Dim separatore As String = If(remoto, "/", Path.DirectorySeparatorChar.ToString)
        Dim percorso As String = My.Settings.NODBCurDirectory
        If Not percorso.EndsWith("\") AndAlso Not percorso.EndsWith("/") Then percorso &= separatore
        percorso &= folder.Trim("\"c, "/"c) & separatore
        If Not remoto AndAlso Not Directory.Exists(percorso) Then Directory.CreateDirectory(percorso)
        Return percorso
    End Function

    ''' <summary>
    ''' Subfolder that holds an invoice: "ricevute" for received invoices (direzione True), "da
    ''' inviare" for issued invoices not yet sent, "inviate" for issued invoices in any later state.
    ''' </summary>
    Public Shared Function getFolderFromEsito(esito As Stati, Optional direzione As Boolean = False) As String
        If direzione Then Return "ricevute"
        If esito = Stati.NotSet Then Return "da inviare"
        Return "inviate"
    End Function

    ''' <summary>
    ''' Only issued invoices that are still to send, or that came back rejected, can be changed.
    ''' direzione is the column read as text ("True"/"False").
    ''' </summary>
    Public Shared Function canEdit(stato As Stati, direzione As String) As Boolean
        Return direzione.ToLower = "false" AndAlso (stato = Stati.NotSet OrElse stato = Stati.NonRecapitata)
    End Function

    ''' <summary>
    ''' Whole content of a file at position 0, or Nothing when the file does not exist.
    ''' </summary>
    Public Shared Function readfile(percorso As String) As MemoryStream
        If Not File.Exists(percorso) Then Return Nothing
        Return New MemoryStream(File.ReadAllBytes(percorso))
    End Function

    ''' <summary>
    ''' Writes the whole stream, whatever its position, and leaves it at position 0 so the caller
    ''' can read it again.
    ''' </summary>
    Public Shared Sub writefile(percorso As String, contenuto As MemoryStream)
        File.WriteAllBytes(percorso, contenuto.ToArray())
        contenuto.Position = 0
    End Sub

    Public Shared Sub writefile(percorso As String, contenuto As String)
        File.WriteAllText(percorso, contenuto)
    End Sub

    ''' <summary>
    ''' Writes the invoice as indented UTF-8 XML without a byte order mark.
    ''' </summary>
    Public Shared Sub writefile(percorso As String, f As FatturaElettronica.Ordinaria.FatturaOrdinaria)
        Using w As XmlWriter = XmlWriter.Create(percorso, New XmlWriterSettings With {.Indent = True, .Encoding = New UTF8Encoding(False)})
            f.WriteXml(w)
        End Using
    End Sub

    ''' <summary>
    ''' Moves a file; nothing happens when source and destination are the same path.
    ''' </summary>
    Public Shared Sub filemove(sorgente As String, destinazione As String)
        If String.Compare(Path.GetFullPath(sorgente), Path.GetFullPath(destinazione), True) <> 0 Then
            File.Move(sorgente, destinazione)
        End If
    End Sub

End Class
