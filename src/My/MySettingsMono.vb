Namespace My

    Partial Friend NotInheritable Class MySettings

        ''' <summary>
        ''' Takes over the values that an earlier version of the program saved, as the framework's
        ''' Upgrade does on Windows. Mono's own Upgrade blanks every user setting when there is no
        ''' earlier version, so only the values its provider really returns are copied.
        ''' </summary>
        Public Shadows Sub Upgrade()
            For Each p As System.Configuration.SettingsProperty In Properties
                Dim provider = TryCast(p.Provider, System.Configuration.IApplicationSettingsProvider)
                If IsNothing(provider) Then Continue For
                Dim previous = provider.GetPreviousVersion(Context, p)
                If Not IsNothing(previous) AndAlso Not IsNothing(previous.PropertyValue) Then Me(p.Name) = previous.PropertyValue
            Next
        End Sub

        ''' <summary>
        ''' Saves the user settings. Mono writes an empty value for every setting that was only
        ''' read in this session (its default included), so each one is set to its own value first.
        ''' </summary>
        Public Shadows Sub Save()
            For Each p As System.Configuration.SettingsProperty In Properties
                Me(p.Name) = Me(p.Name)
            Next
            MyBase.Save()
        End Sub
    End Class
End Namespace
