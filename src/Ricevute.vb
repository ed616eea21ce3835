Namespace Ricevute

    ''' <summary>
    ''' Notifica di scarto (NS) of the SDI, as DeserializeScarti reads it.
    ''' </summary>
    Public Class RicevutaScarto
        Public Property IdentificativoSdI As String
        Public Property NomeFile As String
        Public Property DataOraRicezione As String
        Public Property ListaErrori As List(Of Errore)
    End Class

    Public Class Errore
        Public Property Codice As String
        Public Property Descrizione As String
        Public Property Suggerimento As String
    End Class

    ''' <summary>
    ''' Ricevuta di consegna (RC) of the SDI.
    ''' </summary>
    Public Class RicevutaConsegna
        Public Property NomeFile As String
        Public Property DataOraRicezione As String
    End Class

    ''' <summary>
    ''' Notifica di mancata consegna (MC) of the SDI: the same data as a delivery receipt.
    ''' </summary>
    Public Class NotificaMancataConsegna
        Inherits RicevutaConsegna
    End Class

    ''' <summary>
    ''' Notifica esito (NE) of the SDI: Esito is the EsitoCommittente code, EC01 accepted or EC02
    ''' refused.
    ''' </summary>
    Public Class NotificaEsito
        Public Property NomeFile As String
        Public Property Esito As String
    End Class

End Namespace
