Namespace My

    Partial Friend NotInheritable Class MySettings

        ''' <summary>
        ''' Mono writes a setting that was not changed during this run as an empty value; setting each
        ''' one to its own value before saving keeps its stored or default value.
        ''' </summary>
        Public Overrides Sub Save()
            For Each p As System.Configuration.SettingsProperty In Properties
                Me(p.Name) = Me(p.Name)
            Next
            MyBase.Save()
        End Sub
    End Class
End Namespace
