<Global.Microsoft.VisualBasic.HideModuleNameAttribute(), _
 Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
Friend Module SettingsAccessor

    <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")> _
    Friend ReadOnly Property Settings() As Global.DormeTo.Stat.My.MySettings
        Get
            Return Global.DormeTo.Stat.My.MySettings.Instance
        End Get
    End Property
End Module
