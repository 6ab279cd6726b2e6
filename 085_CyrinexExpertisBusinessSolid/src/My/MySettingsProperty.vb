Namespace My

    ''' <summary>My.Settings: the project's settings (MySettings.Default).</summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()> _
    Friend Module MySettingsProperty

        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")> _
        Friend ReadOnly Property Settings() As Global.Cyrinex.Expertis.Business.Solid.My.MySettings
            Get
                Return Global.Cyrinex.Expertis.Business.Solid.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
