Namespace My

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Friend Module MySettingsProperty

        Friend ReadOnly Property Settings() As Global.BradeTo.D2.Depuracion.Controles.My.MySettings
            Get
                Return Global.BradeTo.D2.Depuracion.Controles.My.MySettings.Default
            End Get
        End Property

    End Module

End Namespace
