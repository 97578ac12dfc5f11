''' <summary>
''' What every settings class of the suite inherits. Under Mono ApplicationSettingsBase.Save writes a setting that the
''' process has not set as an empty value, which the next start reads back as "" instead of its default: so each
''' setting is set to its own value before the save.
''' </summary>
Public MustInherit Class Impostazioni
    Inherits Global.System.Configuration.ApplicationSettingsBase

    Protected Overrides Sub OnSettingsSaving(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        For Each p As Global.System.Configuration.SettingsProperty In Properties
            Me(p.Name) = Me(p.Name)
        Next
        MyBase.OnSettingsSaving(sender, e)
    End Sub
End Class
