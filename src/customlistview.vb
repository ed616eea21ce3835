''' <summary>
''' The list of optional sections in frmFatturaOrdinaria.
''' </summary>
Public Class customlistview
    Inherits ListView
End Class
