Namespace My

    ''' <summary>
    ''' With the module name hidden, the default MySettings instance can be reached as My.Settings.
    ''' </summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module MySettingsProperty

        Friend ReadOnly Property Settings() As Global.BeltaDor.My.MySettings
            Get
                Return Global.BeltaDor.My.MySettings.Default
            End Get
        End Property

    End Module

End Namespace
