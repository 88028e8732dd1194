Namespace My

    'My.Settings, which MySettings.Designer.vb reads on shut-down.
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()> _
    Friend Module MySettingsProperty

        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")> _
        Friend ReadOnly Property Settings() As Global.MTAVersionChecker.My.MySettings
            Get
                Return Global.MTAVersionChecker.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
