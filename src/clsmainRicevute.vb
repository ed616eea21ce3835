Imports System.Data.SQLite
Imports System.Xml
Imports DallaNix.Ricevute

Partial Public Class clsmain
    Public Shared Function DeserializeConsegna(xml As String) As RicevutaConsegna
        Return leggiRicevuta(Of RicevutaConsegna)(xml)
    End Function

    Public Shared Function DeserializeMancatiRecapiti(xml As String) As NotificaMancataConsegna
        Return leggiRicevuta(Of NotificaMancataConsegna)(xml)
    End Function

    ''' <summary>The file name and reception time that a delivery or non-delivery receipt carries.</summary>
    Private Shared Function leggiRicevuta(Of T As {RicevutaConsegna, New})(xml As String) As T
        Dim doc As New XmlDocument
        doc.LoadXml(xml)
        Dim resp As New T
        For Each node As XmlNode In doc.DocumentElement.ChildNodes
            Select Case node.Name
                Case "NomeFile" : resp.NomeFile = node.InnerText
                Case "DataOraRicezione" : resp.DataOraRicezione = node.InnerText
            End Select
        Next
        Return resp
    End Function

    Public Shared Function DeserializeNotificaEsito(xml As String) As NotificaEsito
        Dim doc As New XmlDocument
        doc.LoadXml(xml)
        Dim resp As New NotificaEsito
        For Each node As XmlNode In doc.DocumentElement.ChildNodes
            Select Case node.Name
                Case "NomeFile" : resp.NomeFile = node.InnerText
                Case "EsitoCommittente"
                    For Each esito_node As XmlNode In node.ChildNodes
                        If esito_node.Name = "Esito" Then resp.Esito = esito_node.InnerText
                    Next
            End Select
        Next
        Return resp
    End Function

    ''' <summary>
    ''' Each memorizza* records a notice on the issued invoice whose file name is the NomeFile of
    ''' the notice: esito (the tree states: 2 Accettate after a delivery receipt, 1 Errori after a
    ''' rejection, 3 Mancata Consegna), the notice file (in "notifiche") and, from the date-time
    ''' the SDI received the invoice, DataRicezioneInvio (the "Data Invio" column). The date is
    ''' taken as written, e.g. 2019-01-10 from 2019-01-10T10:23:45.000+01:00. Every sent state
    ''' keeps its file in "inviate" (getFolderFromEsito), so no file is moved.
    ''' </summary>
    Public Shared Sub memorizzaRicetutaConsegne(ricevuta As RicevutaConsegna, fileName As String, conn As SQLiteConnection)
        memorizzaEsito(Stati.Accettate, fileName, ricevuta.DataOraRicezione, ricevuta.NomeFile, conn)
    End Sub

    Private Shared Sub memorizzaEsito(esito As Stati, fileName As String, dataOraRicezione As String, nomeFile As String, conn As SQLiteConnection)
        execsqlParam("update tbl_fatture set esito=@p0,esitomsg=@p1,DataRicezioneInvio=@p2 where file=@p3", conn,
                  CInt(esito), fileName, dataOraRicezione.Substring(0, 10), nomeFile)
    End Sub

    ''' <summary>
    ''' A rejected zip (NomeFile is the name of the sent batch) also marks its tbl_invii row, which
    ''' the "Storico Invii" errors node lists.
    ''' </summary>
    Public Shared Sub memorizzascarti(ricevuta As RicevutaScarto, fileName As String, conn As SQLiteConnection)
        memorizzaEsito(Stati.NonRecapitata, fileName, ricevuta.DataOraRicezione, ricevuta.NomeFile, conn)
        execsqlParam("update tbl_invii set esitomsg=@p0 where file=@p1", conn, fileName, ricevuta.NomeFile)
    End Sub

    Public Shared Sub memorizzamancataconsegna(ricevuta As NotificaMancataConsegna, fileName As String, conn As SQLiteConnection)
        memorizzaEsito(Stati.mancataconsegna, fileName, ricevuta.DataOraRicezione, ricevuta.NomeFile, conn)
    End Sub

    ''' <summary>
    ''' The notice goes into NotificaEsito, not esitomsg, which keeps the delivery receipt. EC01
    ''' (accepted by the public administration) gives Accettate, EC02 (refused) gives NonRecapitata, the Errori node, where the invoice can be corrected.
    ''' </summary>
    Public Shared Sub memorizzanotificaesito(ricevuta As NotificaEsito, fileName As String, conn As SQLiteConnection)
        Dim esito As Stati = Stati.Accettate
        If ricevuta.Esito = "EC02" Then esito = Stati.NonRecapitata
        execsqlParam("update tbl_fatture set esito=@p0,NotificaEsito=@p1 where file=@p2", conn, CInt(esito), fileName, ricevuta.NomeFile)
    End Sub

End Class
