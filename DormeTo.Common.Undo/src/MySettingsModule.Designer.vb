<Global.Microsoft.VisualBasic.HideModuleNameAttribute(), _
 Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
Friend Module MySettingsModule

    <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")> _
    Friend ReadOnly Property Settings() As Global.DormeTo.Common.Undo.My.MySettings
        Get
            Return Global.DormeTo.Common.Undo.My.MySettings.Instance
        End Get
    End Property
End Module
