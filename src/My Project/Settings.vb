Namespace My

    Partial Friend NotInheritable Class MySettings

        ''' <summary>
        ''' Mono's settings provider writes every setting, and writes one still at its default as an
        ''' empty value, which the next start reads back as Color.Empty for Highlight. Assigning each
        ''' value before a save makes it written out.
        ''' </summary>
        Protected Overrides Sub OnSettingsSaving(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
            For Each Value As System.Configuration.SettingsPropertyValue In PropertyValues
                Value.PropertyValue = Value.PropertyValue
            Next
            MyBase.OnSettingsSaving(sender, e)
        End Sub

    End Class

End Namespace
