Namespace My
    Partial Friend NotInheritable Class MySettings
        ''' <summary>
        ''' Mono writes a setting that still holds its default value as empty, and reads it back
        ''' blank; so every setting is set to its own value before it is saved.
        ''' </summary>
        Public Overrides Sub Save()
            For Each propiedad As Global.System.Configuration.SettingsProperty In Properties
                Me(propiedad.Name) = Me(propiedad.Name)
            Next
            MyBase.Save()
        End Sub
    End Class
End Namespace
