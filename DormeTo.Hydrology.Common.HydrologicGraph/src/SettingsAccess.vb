''' <summary>
''' Returns My.MySettings.Instance through a read-only module property, so callers in the assembly
''' reach the application settings as Settings.
''' </summary>
<Global.Microsoft.VisualBasic.HideModuleNameAttribute(), _
 Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
Friend Module SettingsAccess

    <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")> _
    Friend ReadOnly Property Settings() As My.MySettings
        Get
            Return My.MySettings.Instance
        End Get
    End Property
End Module
