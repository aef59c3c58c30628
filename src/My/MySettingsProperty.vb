Namespace My

    ''' <summary>
    ''' Gives My.Settings: the shared MySettings instance.
    ''' </summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module MySettingsProperty

        Friend ReadOnly Property Settings() As Global.CommPort.My.MySettings
            Get
                Return Global.CommPort.My.MySettings.Default
            End Get
        End Property

    End Module
End Namespace
