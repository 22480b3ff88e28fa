Option Strict On
Option Explicit On


Namespace My

    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "10.0.0.0"),  _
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
         Global.System.Configuration.DefaultSettingValueAttribute("3")>  _
        Public Property MarginTop() As Single
            Get
                Return CType(Me("MarginTop"),Single)
            End Get
            Set
                Me("MarginTop") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property MarginBottom() As Single
            Get
                Return CType(Me("MarginBottom"),Single)
            End Get
            Set
                Me("MarginBottom") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2.5")>  _
        Public Property MarginLeft() As Single
            Get
                Return CType(Me("MarginLeft"),Single)
            End Get
            Set
                Me("MarginLeft") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property MarginRight() As Single
            Get
                Return CType(Me("MarginRight"),Single)
            End Get
            Set
                Me("MarginRight") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Helvetica")>  _
        Public Property Font() As Global.DormeTo.Common.Report.Enums.FontType
            Get
                Return CType(Me("Font"),Global.DormeTo.Common.Report.Enums.FontType)
            End Get
            Set
                Me("Font") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("8")>  _
        Public Property DimTestoNormale() As Single
            Get
                Return CType(Me("DimTestoNormale"),Single)
            End Get
            Set
                Me("DimTestoNormale") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("14")>  _
        Public Property DimTitolo1() As Single
            Get
                Return CType(Me("DimTitolo1"),Single)
            End Get
            Set
                Me("DimTitolo1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("12")>  _
        Public Property DimTitolo2() As Single
            Get
                Return CType(Me("DimTitolo2"),Single)
            End Get
            Set
                Me("DimTitolo2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("10")>  _
        Public Property DimTitolo3() As Single
            Get
                Return CType(Me("DimTitolo3"),Single)
            End Get
            Set
                Me("DimTitolo3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("8")>  _
        Public Property DimTitolo4() As Single
            Get
                Return CType(Me("DimTitolo4"),Single)
            End Get
            Set
                Me("DimTitolo4") = value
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
        Friend ReadOnly Property Settings() As Global.DormeTo.Common.Report.My.MySettings
            Get
                Return Global.DormeTo.Common.Report.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
