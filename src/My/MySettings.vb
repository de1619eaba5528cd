Namespace My

    Partial Friend NotInheritable Class MySettings

        ''' <summary>
        ''' Mono's settings provider saves every setting that was not read yet as an empty value,
        ''' which would turn the "NotSet" defaults into blanks. Each value is read once first.
        ''' </summary>
        Public Overrides Sub Save()
            For Each prop As Global.System.Configuration.SettingsProperty In Me.Properties
                Dim value As Object = Me(prop.Name)
            Next
            MyBase.Save()
        End Sub
    End Class
End Namespace
