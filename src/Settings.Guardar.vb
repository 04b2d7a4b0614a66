Partial Friend NotInheritable Class Settings

    ''' <summary>
    ''' Mono writes a user setting that was never assigned as an empty value, so the next start would read
    ''' "" instead of its default (for example UsuarioPerfilID, whose permissions then disable every tab).
    ''' Assigning each user setting its own value first makes Mono write what it holds.
    ''' </summary>
    Public Overrides Sub Save()
        For Each propiedad As Global.System.Configuration.SettingsProperty In Properties
            If propiedad.Attributes.ContainsKey(GetType(Global.System.Configuration.UserScopedSettingAttribute)) Then
                Me(propiedad.Name) = Me(propiedad.Name)
            End If
        Next
        MyBase.Save()
    End Sub
End Class
