Namespace My

    Partial Friend NotInheritable Class MySettings

        ''' <summary>
        ''' Under Mono a save writes every setting that still holds its default from
        ''' Settings.Designer.vb as an empty value, so the next read of a Boolean or Integer setting
        ''' throws (first start: CALLUPGRADE, Upgrade and Save in frmMain_Load). Assigning each value
        ''' to itself before the save makes the provider write the value it holds, defaults included.
        ''' </summary>
        Private Sub MySettings_SettingsSaving(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.SettingsSaving
            For Each value As System.Configuration.SettingsPropertyValue In Me.PropertyValues
                value.PropertyValue = value.PropertyValue
            Next
        End Sub
    End Class
End Namespace
