Namespace My

    ' Hands out MySettings.Default as My.Settings, which MySettings.AutoSaveSettings calls.
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module MySettingsProperty

        Friend ReadOnly Property Settings() As MySettings
            Get
                Return MySettings.Default
            End Get
        End Property
    End Module
End Namespace
