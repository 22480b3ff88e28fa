Option Strict On
Option Explicit On


Namespace My
    
    ''' <summary>
    ''' Cifre decimali mostrate per dati e statistiche della serie (da 0 a 8, il limite di Decimali).
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "10.0.0.0"),  _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase
        
        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings),MySettings)
        
        Public Shared ReadOnly Property Instance() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property nbDecDato() As Integer
            Get
                Return CType(Me("nbDecDato"),Integer)
            End Get
            Set
                Me("nbDecDato") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property nbDecMin() As Integer
            Get
                Return CType(Me("nbDecMin"),Integer)
            End Get
            Set
                Me("nbDecMin") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property nbDecMax() As Integer
            Get
                Return CType(Me("nbDecMax"),Integer)
            End Get
            Set
                Me("nbDecMax") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property nbDecMedia() As Integer
            Get
                Return CType(Me("nbDecMedia"),Integer)
            End Get
            Set
                Me("nbDecMedia") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property nbDecDevStd() As Integer
            Get
                Return CType(Me("nbDecDevStd"),Integer)
            End Get
            Set
                Me("nbDecDevStd") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property nbDecCoeffVariazione() As Integer
            Get
                Return CType(Me("nbDecCoeffVariazione"),Integer)
            End Get
            Set
                Me("nbDecCoeffVariazione") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property nbDecAsimmetria() As Integer
            Get
                Return CType(Me("nbDecAsimmetria"),Integer)
            End Get
            Set
                Me("nbDecAsimmetria") = value
            End Set
        End Property
    End Class
End Namespace
