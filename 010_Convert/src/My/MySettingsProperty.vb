Namespace My

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module MySettingsProperty

        Friend ReadOnly Property Settings() As Global.Convert.My.MySettings
            Get
                Return Global.Convert.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
