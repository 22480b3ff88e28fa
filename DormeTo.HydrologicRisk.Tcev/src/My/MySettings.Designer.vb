Option Strict On
Option Explicit On


Namespace My

    ''' <summary>
    ''' Impostazioni del risolutore di massima verosimiglianza: limite delle iterazioni e
    ''' tolleranza relativa di arresto. Si modificano nella pagina UserControls.OpzioniCalcolo.
    ''' </summary>
    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()),MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("10000")>  _
        Public Property MaxIterazioni() As Integer
            Get
                Return CType(Me("MaxIterazioni"),Integer)
            End Get
            Set
                Me("MaxIterazioni") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1E-10")>  _
        Public Property Tolleranza() As Double
            Get
                Return CType(Me("Tolleranza"),Double)
            End Get
            Set
                Me("Tolleranza") = value
            End Set
        End Property
    End Class
End Namespace

Namespace My

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()>  _
    Friend Module MySettingsProperty

        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")>  _
        Friend ReadOnly Property Settings() As Global.DormeTo.HydrologicRisk.Tcev.My.MySettings
            Get
                Return Global.DormeTo.HydrologicRisk.Tcev.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
