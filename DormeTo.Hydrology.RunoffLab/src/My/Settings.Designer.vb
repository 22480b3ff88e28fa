Namespace My

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "14.0.0.0"),  _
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
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property DeleteUnusedObjects() As Boolean
            Get
                Return CType(Me("DeleteUnusedObjects"),Boolean)
            End Get
            Set
                Me("DeleteUnusedObjects") = value
            End Set
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Desktop")>  _
        Public ReadOnly Property RootNodeName() As String
            Get
                Return CType(Me("RootNodeName"),String)
            End Get
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Details")>  _
        Public Property ListViewMode() As Global.System.Windows.Forms.View
            Get
                Return CType(Me("ListViewMode"),Global.System.Windows.Forms.View)
            End Get
            Set
                Me("ListViewMode") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property ShowListViewGridLines() As Boolean
            Get
                Return CType(Me("ShowListViewGridLines"),Boolean)
            End Get
            Set
                Me("ShowListViewGridLines") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property AddImageToReport() As Boolean
            Get
                Return CType(Me("AddImageToReport"),Boolean)
            End Get
            Set
                Me("AddImageToReport") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property AddReferenceReport() As Boolean
            Get
                Return CType(Me("AddReferenceReport"),Boolean)
            End Get
            Set
                Me("AddReferenceReport") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property AddTheoryCalls() As Boolean
            Get
                Return CType(Me("AddTheoryCalls"),Boolean)
            End Get
            Set
                Me("AddTheoryCalls") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Stazioni di misura")>  _
        Public Property NomeGruppoStz() As String
            Get
                Return CType(Me("NomeGruppoStz"),String)
            End Get
            Set
                Me("NomeGruppoStz") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Elaborazioni probabilstiche")>  _
        Public Property NomeGruppoPrb() As String
            Get
                Return CType(Me("NomeGruppoPrb"),String)
            End Get
            Set
                Me("NomeGruppoPrb") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Curve di pioggia")>  _
        Public Property NomeGruppoCur() As String
            Get
                Return CType(Me("NomeGruppoCur"),String)
            End Get
            Set
                Me("NomeGruppoCur") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Pluviogrammi")>  _
        Public Property NomeGruppoPlu() As String
            Get
                Return CType(Me("NomeGruppoPlu"),String)
            End Get
            Set
                Me("NomeGruppoPlu") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Idrogrammi")>  _
        Public Property NomeGruppoIdr() As String
            Get
                Return CType(Me("NomeGruppoIdr"),String)
            End Get
            Set
                Me("NomeGruppoIdr") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property LastFile() As String
            Get
                Return CType(Me("LastFile"),String)
            End Get
            Set
                Me("LastFile") = value
            End Set
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Runoff.chm")>  _
        Public ReadOnly Property helpFile() As String
            Get
                Return CType(Me("helpFile"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("http://www.runoff-lab.example/pages/runoff.aspx")>  _
        Public ReadOnly Property UrlWebPage() As String
            Get
                Return CType(Me("UrlWebPage"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("AlroNix Runoff Lab")>  _
        Public ReadOnly Property MessageboxCaption() As String
            Get
                Return CType(Me("MessageboxCaption"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Runoff Lab")>  _
        Public ReadOnly Property NomeProgramma() As String
            Get
                Return CType(Me("NomeProgramma"),String)
            End Get
        End Property
    End Class
End Namespace

Namespace My
    
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Module MySettingsProperty
        
        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")>  _
        Friend ReadOnly Property Settings() As Global.DormeTo.Hydrology.RunoffLab.My.MySettings
            Get
                Return Global.DormeTo.Hydrology.RunoffLab.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
