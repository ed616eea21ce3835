' Stand-in for AutoUpdater.NET (AutoUpdaterDotNET.AutoUpdater), written for DallaNix from its callers
' (frmMainCarica.vb:62-64). The update server cannot be reached from here: Start returns at once and
' raises nothing, so the program starts as it does offline.
Namespace AutoUpdaterDotNET

    Public Class AutoUpdater

        Public Shared Property ShowSkipButton As Boolean = True

        ''' <summary>Raised by the real library before it quits to run an installer; never raised here.</summary>
        Public Shared Event ApplicationExitEvent()

        Public Shared Sub Start(appCast As String)
        End Sub

    End Class

End Namespace
