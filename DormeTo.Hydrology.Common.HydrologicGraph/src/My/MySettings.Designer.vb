Namespace My

    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGene"& _ 
        "rator", "10.0.0.0"),  _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase
        
        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()),MySettings)
        
        Public Shared ReadOnly Property Instance() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property colGrigliePx() As Global.System.Drawing.Color
            Get
                Return CType(Me("colGrigliePx"),Global.System.Drawing.Color)
            End Get
            Set
                Me("colGrigliePx") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("LightGray")>  _
        Public Property colGriglieSx() As Global.System.Drawing.Color
            Get
                Return CType(Me("colGriglieSx"),Global.System.Drawing.Color)
            End Get
            Set
                Me("colGriglieSx") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property colGrigliePy() As Global.System.Drawing.Color
            Get
                Return CType(Me("colGrigliePy"),Global.System.Drawing.Color)
            End Get
            Set
                Me("colGrigliePy") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("LightGray")>  _
        Public Property colGriglieSy() As Global.System.Drawing.Color
            Get
                Return CType(Me("colGriglieSy"),Global.System.Drawing.Color)
            End Get
            Set
                Me("colGriglieSy") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 12pt, style=Bold")>  _
        Public Property fontTitoloGrafico() As Global.System.Drawing.Font
            Get
                Return CType(Me("fontTitoloGrafico"),Global.System.Drawing.Font)
            End Get
            Set
                Me("fontTitoloGrafico") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("DarkBlue")>  _
        Public Property coloreTitoloGrafico() As Global.System.Drawing.Color
            Get
                Return CType(Me("coloreTitoloGrafico"),Global.System.Drawing.Color)
            End Get
            Set
                Me("coloreTitoloGrafico") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property rendiPersistentiModifiche() As Boolean
            Get
                Return CType(Me("rendiPersistentiModifiche"),Boolean)
            End Get
            Set
                Me("rendiPersistentiModifiche") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 9pt, style=Bold")>  _
        Public Property legendaStileTitolo() As Global.System.Drawing.Font
            Get
                Return CType(Me("legendaStileTitolo"),Global.System.Drawing.Font)
            End Get
            Set
                Me("legendaStileTitolo") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property legendaColoreTitolo() As Global.System.Drawing.Color
            Get
                Return CType(Me("legendaColoreTitolo"),Global.System.Drawing.Color)
            End Get
            Set
                Me("legendaColoreTitolo") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 8.25pt")>  _
        Public Property legendaStileVoce() As Global.System.Drawing.Font
            Get
                Return CType(Me("legendaStileVoce"),Global.System.Drawing.Font)
            End Get
            Set
                Me("legendaStileVoce") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property legendaColoreVoce() As Global.System.Drawing.Color
            Get
                Return CType(Me("legendaColoreVoce"),Global.System.Drawing.Color)
            End Get
            Set
                Me("legendaColoreVoce") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("15")>  _
        Public Property legendaInterasseVoci() As Integer
            Get
                Return CType(Me("legendaInterasseVoci"),Integer)
            End Get
            Set
                Me("legendaInterasseVoci") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("40")>  _
        Public Property legendaLarghezzaSimboli() As Integer
            Get
                Return CType(Me("legendaLarghezzaSimboli"),Integer)
            End Get
            Set
                Me("legendaLarghezzaSimboli") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 9.75pt, style=Bold")>  _
        Public Property AsseStileTitolo() As Global.System.Drawing.Font
            Get
                Return CType(Me("AsseStileTitolo"),Global.System.Drawing.Font)
            End Get
            Set
                Me("AsseStileTitolo") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 8.25pt")>  _
        Public Property AsseStileEtichette() As Global.System.Drawing.Font
            Get
                Return CType(Me("AsseStileEtichette"),Global.System.Drawing.Font)
            End Get
            Set
                Me("AsseStileEtichette") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property AsseColoreTickP() As Global.System.Drawing.Color
            Get
                Return CType(Me("AsseColoreTickP"),Global.System.Drawing.Color)
            End Get
            Set
                Me("AsseColoreTickP") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property AsseColoreTickS() As Global.System.Drawing.Color
            Get
                Return CType(Me("AsseColoreTickS"),Global.System.Drawing.Color)
            End Get
            Set
                Me("AsseColoreTickS") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property AsseTickP_presenti() As Boolean
            Get
                Return CType(Me("AsseTickP_presenti"),Boolean)
            End Get
            Set
                Me("AsseTickP_presenti") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property AsseTickS_presenti() As Boolean
            Get
                Return CType(Me("AsseTickS_presenti"),Boolean)
            End Get
            Set
                Me("AsseTickS_presenti") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property AsseNumDecimali() As Integer
            Get
                Return CType(Me("AsseNumDecimali"),Integer)
            End Get
            Set
                Me("AsseNumDecimali") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property AsseColoreTitolo() As Global.System.Drawing.Color
            Get
                Return CType(Me("AsseColoreTitolo"),Global.System.Drawing.Color)
            End Get
            Set
                Me("AsseColoreTitolo") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property AsseColoreEtichette() As Global.System.Drawing.Color
            Get
                Return CType(Me("AsseColoreEtichette"),Global.System.Drawing.Color)
            End Get
            Set
                Me("AsseColoreEtichette") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("BackwardDiagonal")>  _
        Public Property SerieStileTratteggio() As Global.System.Drawing.Drawing2D.HatchStyle
            Get
                Return CType(Me("SerieStileTratteggio"),Global.System.Drawing.Drawing2D.HatchStyle)
            End Get
            Set
                Me("SerieStileTratteggio") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Cerchio")>  _
        Public Property SerieSimboloIndicatore() As Global.DormeTo.Hydrology.Common.HydrologicGraph.Enums.TipoSimbolo
            Get
                Return CType(Me("SerieSimboloIndicatore"),Global.DormeTo.Hydrology.Common.HydrologicGraph.Enums.TipoSimbolo)
            End Get
            Set
                Me("SerieSimboloIndicatore") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("6")>  _
        Public Property SerieDimIndicatore() As Integer
            Get
                Return CType(Me("SerieDimIndicatore"),Integer)
            End Get
            Set
                Me("SerieDimIndicatore") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property SerieSpessoreLinea() As Integer
            Get
                Return CType(Me("SerieSpessoreLinea"),Integer)
            End Get
            Set
                Me("SerieSpessoreLinea") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("100")>  _
        Public Property SerieLarghezzaIstogramma() As Integer
            Get
                Return CType(Me("SerieLarghezzaIstogramma"),Integer)
            End Get
            Set
                Me("SerieLarghezzaIstogramma") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 8.25pt")>  _
        Public Property SerieStileEtichette() As Global.System.Drawing.Font
            Get
                Return CType(Me("SerieStileEtichette"),Global.System.Drawing.Font)
            End Get
            Set
                Me("SerieStileEtichette") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property SerieColoreEtichette() As Global.System.Drawing.Color
            Get
                Return CType(Me("SerieColoreEtichette"),Global.System.Drawing.Color)
            End Get
            Set
                Me("SerieColoreEtichette") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property SerieNumeroDecimaliEtichette() As Integer
            Get
                Return CType(Me("SerieNumeroDecimaliEtichette"),Integer)
            End Get
            Set
                Me("SerieNumeroDecimaliEtichette") = value
            End Set
        End Property
    End Class
End Namespace

Namespace My

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()> _
    Friend Module MySettingsProperty

        ''' <summary>
        ''' The same shared instance as SettingsAccess.Settings and MySettings.Instance.
        ''' </summary>
        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")> _
        Friend ReadOnly Property Settings() As Global.DormeTo.Hydrology.Common.HydrologicGraph.My.MySettings
            Get
                Return Global.DormeTo.Hydrology.Common.HydrologicGraph.My.MySettings.Instance
            End Get
        End Property
    End Module
End Namespace
