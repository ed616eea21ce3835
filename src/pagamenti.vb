''' <summary>
''' A payment waiting to be written by clsmain.addPagamento. numerorigadettaglio is the 1-based
''' instalment it settles, 0 when it settles the whole document.
''' </summary>
Public Class pagamenti
    Public Property id_fattura As Long
    Public Property Importo As Decimal
    Public Property DataRiferimento As Date
    Public Property DataEsecuzione As Date
    Public Property nbody As Short
    Public Property numerorigadettaglio As Integer
    Public Property Riferimento As String
End Class
