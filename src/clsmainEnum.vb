Partial Public Class clsmain

    ''' <summary>
    ''' State of an invoice as stored in tbl_fatture.esito: -1 to send, 0 delivered and waiting for
    ''' the outcome, 1 rejected or refused, 2 accepted, 3 not delivered. The values follow the tree
    ''' nodes of frmMain and the list of frmSposta ("Da inviare", "In Attesa", "Errori",
    ''' "Accettate", "Mancata Consegna"); several names share a value. Received invoices keep a
    ''' NULL esito, which the forms read as ricevute.
    ''' </summary>
    Public Enum Stati
        NotSet = -1
        errore = -1
        consegnate = 0
        ricevute = 0
        inviate = 1
        NonRecapitata = 1
        rifiutate = 2
        Accettate = 2
        mancataconsegna = 3
    End Enum

    ''' <summary>
    ''' Which document types the ordinary invoice form offers: invoices, variation notes (TD04,
    ''' TD05) or self-invoices, where the user is the buyer.
    ''' </summary>
    Public Enum gruppoTipoDocumento
        Fattura = 0
        NotaVariazione = 1
        Autofattura = 2
    End Enum

    ''' <summary>
    ''' Entrata for received invoices (direzione True), Uscita for issued ones.
    ''' </summary>
    Public Enum direzionePagamento
        Entrata = 0
        Uscita = 1
    End Enum

    ''' <summary>
    ''' Format of an invoice file. frmImportFatture converts it to a String and tests for 1 and 0,
    ''' so Semplificata must be 1 and Ordinaria 0.
    ''' </summary>
    Public Enum FatturaVersione
        Ordinaria = 0
        Semplificata = 1
        PubblicaAmministrazione = 2
    End Enum

End Class
