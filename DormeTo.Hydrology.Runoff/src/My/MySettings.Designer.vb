Namespace My

    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "10.0.0.0"), _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()> _
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        <Global.System.Configuration.DefaultSettingValueAttribute("2")> _
        Public Property nbDecA() As Integer
            Get
                Return CType(Me("nbDecA"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("nbDecA") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()> _
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        <Global.System.Configuration.DefaultSettingValueAttribute("3")> _
        Public Property nbDecN() As Integer
            Get
                Return CType(Me("nbDecN"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("nbDecN") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()> _
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        <Global.System.Configuration.DefaultSettingValueAttribute("3")> _
        Public Property nbDecR() As Integer
            Get
                Return CType(Me("nbDecR"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("nbDecR") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()> _
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        <Global.System.Configuration.DefaultSettingValueAttribute("3")> _
        Public Property nbDecTempi() As Integer
            Get
                Return CType(Me("nbDecTempi"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("nbDecTempi") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()> _
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        <Global.System.Configuration.DefaultSettingValueAttribute("3")> _
        Public Property nbDecPiogge() As Integer
            Get
                Return CType(Me("nbDecPiogge"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("nbDecPiogge") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()> _
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        <Global.System.Configuration.DefaultSettingValueAttribute("1")> _
        Public Property nbDecSuperfici() As Integer
            Get
                Return CType(Me("nbDecSuperfici"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("nbDecSuperfici") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()> _
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        <Global.System.Configuration.DefaultSettingValueAttribute("1")> _
        Public Property nbDecPortate() As Integer
            Get
                Return CType(Me("nbDecPortate"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("nbDecPortate") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()> _
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        <Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property nbDecVolumi() As Integer
            Get
                Return CType(Me("nbDecVolumi"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("nbDecVolumi") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()> _
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        <Global.System.Configuration.DefaultSettingValueAttribute("2")> _
        Public Property nbDecCoeffDeflusso() As Integer
            Get
                Return CType(Me("nbDecCoeffDeflusso"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("nbDecCoeffDeflusso") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()> _
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        <Global.System.Configuration.DefaultSettingValueAttribute("2")> _
        Public Property nbDecCoeffUdometrico() As Integer
            Get
                Return CType(Me("nbDecCoeffUdometrico"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("nbDecCoeffUdometrico") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()> _
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        <Global.System.Configuration.DefaultSettingValueAttribute("20")> _
        Public Property minDimSerieDati() As Integer
            Get
                Return CType(Me("minDimSerieDati"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("minDimSerieDati") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()> _
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        <Global.System.Configuration.DefaultSettingValueAttribute("5")> _
        Public Property nbDecParProbab() As Integer
            Get
                Return CType(Me("nbDecParProbab"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("nbDecParProbab") = value
            End Set
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute()> _
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        <Global.System.Configuration.DefaultSettingValueAttribute("10")> _
        Public ReadOnly Property maxCurvePioggia() As Integer
            Get
                Return CType(Me("maxCurvePioggia"), Integer)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute()> _
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        <Global.System.Configuration.DefaultSettingValueAttribute("800")> _
        Public ReadOnly Property LarghGraficoReport() As Integer
            Get
                Return CType(Me("LarghGraficoReport"), Integer)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute()> _
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        <Global.System.Configuration.DefaultSettingValueAttribute("500")> _
        Public ReadOnly Property AltGraficoReport() As Integer
            Get
                Return CType(Me("AltGraficoReport"), Integer)
            End Get
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()> _
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        <Global.System.Configuration.DefaultSettingValueAttribute("0.9")> _
        Public Property TableGrayLevel() As Single
            Get
                Return CType(Me("TableGrayLevel"), Single)
            End Get
            Set(ByVal value As Single)
                Me("TableGrayLevel") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()> _
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        <Global.System.Configuration.DefaultSettingValueAttribute("Serie osservazioni")> _
        Public Property gr_stz_titolo() As String
            Get
                Return CType(Me("gr_stz_titolo"), String)
            End Get
            Set(ByVal value As String)
                Me("gr_stz_titolo") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()> _
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        <Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property gr_stz_titolo_presente() As Boolean
            Get
                Return CType(Me("gr_stz_titolo_presente"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("gr_stz_titolo_presente") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()> _
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        <Global.System.Configuration.DefaultSettingValueAttribute("Massimi annuali")> _
        Public Property gr_stz_titolo_assex() As String
            Get
                Return CType(Me("gr_stz_titolo_assex"), String)
            End Get
            Set(ByVal value As String)
                Me("gr_stz_titolo_assex") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()> _
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        <Global.System.Configuration.DefaultSettingValueAttribute("Altezza di pioggia (mm)")> _
        Public Property gr_stz_titolo_assey() As String
            Get
                Return CType(Me("gr_stz_titolo_assey"), String)
            End Get
            Set(ByVal value As String)
                Me("gr_stz_titolo_assey") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()> _
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        <Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property gr_stz_titolo_presente_assex() As Boolean
            Get
                Return CType(Me("gr_stz_titolo_presente_assex"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("gr_stz_titolo_presente_assex") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()> _
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        <Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property gr_stz_titolo_presente_assey() As Boolean
            Get
                Return CType(Me("gr_stz_titolo_presente_assey"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("gr_stz_titolo_presente_assey") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()> _
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        <Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property gr_stz_etichette_presenti_assex() As Boolean
            Get
                Return CType(Me("gr_stz_etichette_presenti_assex"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("gr_stz_etichette_presenti_assex") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()> _
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        <Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property gr_stz_etichette_presenti_assey() As Boolean
            Get
                Return CType(Me("gr_stz_etichette_presenti_assey"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("gr_stz_etichette_presenti_assey") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()> _
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        <Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property gr_stz_grigliaxP() As Boolean
            Get
                Return CType(Me("gr_stz_grigliaxP"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("gr_stz_grigliaxP") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()> _
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        <Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property gr_stz_grigliaxS() As Boolean
            Get
                Return CType(Me("gr_stz_grigliaxS"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("gr_stz_grigliaxS") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()> _
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        <Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property gr_stz_grigliayP() As Boolean
            Get
                Return CType(Me("gr_stz_grigliayP"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("gr_stz_grigliayP") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()> _
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        <Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property gr_stz_grigliayS() As Boolean
            Get
                Return CType(Me("gr_stz_grigliayS"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("gr_stz_grigliayS") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()> _
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        <Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property gr_stz_draw_legenda() As Boolean
            Get
                Return CType(Me("gr_stz_draw_legenda"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("gr_stz_draw_legenda") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()> _
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        <Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property gr_stz_draw_titolo_legenda() As Boolean
            Get
                Return CType(Me("gr_stz_draw_titolo_legenda"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("gr_stz_draw_titolo_legenda") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()> _
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        <Global.System.Configuration.DefaultSettingValueAttribute("Legenda")> _
        Public Property gr_stz_legenda_titolo() As String
            Get
                Return CType(Me("gr_stz_legenda_titolo"), String)
            End Get
            Set(ByVal value As String)
                Me("gr_stz_legenda_titolo") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()> _
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        <Global.System.Configuration.DefaultSettingValueAttribute("Cartogramma probabilistico")> _
        Public Property gr_prb_titolo() As String
            Get
                Return CType(Me("gr_prb_titolo"), String)
            End Get
            Set(ByVal value As String)
                Me("gr_prb_titolo") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()> _
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        <Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property gr_prb_titolo_presente() As Boolean
            Get
                Return CType(Me("gr_prb_titolo_presente"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("gr_prb_titolo_presente") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()> _
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        <Global.System.Configuration.DefaultSettingValueAttribute("Altezza di pioggia (mm)")> _
        Public Property gr_prb_titolo_assex() As String
            Get
                Return CType(Me("gr_prb_titolo_assex"), String)
            End Get
            Set(ByVal value As String)
                Me("gr_prb_titolo_assex") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()> _
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        <Global.System.Configuration.DefaultSettingValueAttribute("Probabilità")> _
        Public Property gr_prb_titolo_assey() As String
            Get
                Return CType(Me("gr_prb_titolo_assey"), String)
            End Get
            Set(ByVal value As String)
                Me("gr_prb_titolo_assey") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()> _
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        <Global.System.Configuration.DefaultSettingValueAttribute("Tempo di ritorno")> _
        Public Property gr_prb_titolo_assey2() As String
            Get
                Return CType(Me("gr_prb_titolo_assey2"), String)
            End Get
            Set(ByVal value As String)
                Me("gr_prb_titolo_assey2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()> _
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        <Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property gr_prb_titolo_presente_assex() As Boolean
            Get
                Return CType(Me("gr_prb_titolo_presente_assex"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("gr_prb_titolo_presente_assex") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()> _
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        <Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property gr_prb_titolo_presente_assey() As Boolean
            Get
                Return CType(Me("gr_prb_titolo_presente_assey"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("gr_prb_titolo_presente_assey") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()> _
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        <Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property gr_prb_titolo_presente_assey2() As Boolean
            Get
                Return CType(Me("gr_prb_titolo_presente_assey2"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("gr_prb_titolo_presente_assey2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()> _
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        <Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property gr_prb_etichette_presenti_assex() As Boolean
            Get
                Return CType(Me("gr_prb_etichette_presenti_assex"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("gr_prb_etichette_presenti_assex") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()> _
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        <Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property gr_prb_etichette_presenti_assey() As Boolean
            Get
                Return CType(Me("gr_prb_etichette_presenti_assey"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("gr_prb_etichette_presenti_assey") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()> _
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        <Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property gr_prb_etichette_presenti_assey2() As Boolean
            Get
                Return CType(Me("gr_prb_etichette_presenti_assey2"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("gr_prb_etichette_presenti_assey2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()> _
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        <Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property gr_prb_grigliaxP() As Boolean
            Get
                Return CType(Me("gr_prb_grigliaxP"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("gr_prb_grigliaxP") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()> _
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        <Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property gr_prb_grigliaxS() As Boolean
            Get
                Return CType(Me("gr_prb_grigliaxS"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("gr_prb_grigliaxS") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()> _
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        <Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property gr_prb_grigliayP() As Boolean
            Get
                Return CType(Me("gr_prb_grigliayP"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("gr_prb_grigliayP") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()> _
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        <Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property gr_prb_grigliayS() As Boolean
            Get
                Return CType(Me("gr_prb_grigliayS"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("gr_prb_grigliayS") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()> _
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        <Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property gr_prb_draw_legenda() As Boolean
            Get
                Return CType(Me("gr_prb_draw_legenda"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("gr_prb_draw_legenda") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()> _
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        <Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property gr_prb_draw_titolo_legenda() As Boolean
            Get
                Return CType(Me("gr_prb_draw_titolo_legenda"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("gr_prb_draw_titolo_legenda") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()> _
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        <Global.System.Configuration.DefaultSettingValueAttribute("Legenda")> _
        Public Property gr_prb_legenda_titolo() As String
            Get
                Return CType(Me("gr_prb_legenda_titolo"), String)
            End Get
            Set(ByVal value As String)
                Me("gr_prb_legenda_titolo") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()> _
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        <Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property gr_stz_serie1_label() As Boolean
            Get
                Return CType(Me("gr_stz_serie1_label"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("gr_stz_serie1_label") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()> _
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        <Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property gr_prb_serie1_label() As Boolean
            Get
                Return CType(Me("gr_prb_serie1_label"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("gr_prb_serie1_label") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()> _
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        <Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property gr_prb_serie2_label() As Boolean
            Get
                Return CType(Me("gr_prb_serie2_label"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("gr_prb_serie2_label") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()> _
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        <Global.System.Configuration.DefaultSettingValueAttribute("Curva di probabilità pluviometrica")> _
        Public Property gr_cur_titolo() As String
            Get
                Return CType(Me("gr_cur_titolo"), String)
            End Get
            Set(ByVal value As String)
                Me("gr_cur_titolo") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()> _
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        <Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property gr_cur_titolo_presente() As Boolean
            Get
                Return CType(Me("gr_cur_titolo_presente"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("gr_cur_titolo_presente") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()> _
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        <Global.System.Configuration.DefaultSettingValueAttribute("Tempo (ore)")> _
        Public Property gr_cur_titolo_assex() As String
            Get
                Return CType(Me("gr_cur_titolo_assex"), String)
            End Get
            Set(ByVal value As String)
                Me("gr_cur_titolo_assex") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()> _
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        <Global.System.Configuration.DefaultSettingValueAttribute("Altezza di pioggia (mm)")> _
        Public Property gr_cur_titolo_assey() As String
            Get
                Return CType(Me("gr_cur_titolo_assey"), String)
            End Get
            Set(ByVal value As String)
                Me("gr_cur_titolo_assey") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()> _
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        <Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property gr_cur_titolo_presente_assex() As Boolean
            Get
                Return CType(Me("gr_cur_titolo_presente_assex"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("gr_cur_titolo_presente_assex") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()> _
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        <Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property gr_cur_titolo_presente_assey() As Boolean
            Get
                Return CType(Me("gr_cur_titolo_presente_assey"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("gr_cur_titolo_presente_assey") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()> _
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        <Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property gr_cur_etichette_presenti_assex() As Boolean
            Get
                Return CType(Me("gr_cur_etichette_presenti_assex"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("gr_cur_etichette_presenti_assex") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()> _
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        <Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property gr_cur_etichette_presenti_assey() As Boolean
            Get
                Return CType(Me("gr_cur_etichette_presenti_assey"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("gr_cur_etichette_presenti_assey") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()> _
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        <Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property gr_cur_grigliaxP() As Boolean
            Get
                Return CType(Me("gr_cur_grigliaxP"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("gr_cur_grigliaxP") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()> _
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        <Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property gr_cur_grigliaxS() As Boolean
            Get
                Return CType(Me("gr_cur_grigliaxS"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("gr_cur_grigliaxS") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()> _
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        <Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property gr_cur_grigliayP() As Boolean
            Get
                Return CType(Me("gr_cur_grigliayP"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("gr_cur_grigliayP") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()> _
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        <Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property gr_cur_grigliayS() As Boolean
            Get
                Return CType(Me("gr_cur_grigliayS"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("gr_cur_grigliayS") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()> _
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        <Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property gr_cur_draw_legenda() As Boolean
            Get
                Return CType(Me("gr_cur_draw_legenda"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("gr_cur_draw_legenda") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()> _
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        <Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property gr_cur_draw_titolo_legenda() As Boolean
            Get
                Return CType(Me("gr_cur_draw_titolo_legenda"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("gr_cur_draw_titolo_legenda") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()> _
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        <Global.System.Configuration.DefaultSettingValueAttribute("Legenda")> _
        Public Property gr_cur_legenda_titolo() As String
            Get
                Return CType(Me("gr_cur_legenda_titolo"), String)
            End Get
            Set(ByVal value As String)
                Me("gr_cur_legenda_titolo") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()> _
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        <Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property gr_cur_serie1_label() As Boolean
            Get
                Return CType(Me("gr_cur_serie1_label"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("gr_cur_serie1_label") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()> _
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        <Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property gr_cur_serie2_label() As Boolean
            Get
                Return CType(Me("gr_cur_serie2_label"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("gr_cur_serie2_label") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()> _
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        <Global.System.Configuration.DefaultSettingValueAttribute("Pluviogramma")> _
        Public Property gr_plu_titolo() As String
            Get
                Return CType(Me("gr_plu_titolo"), String)
            End Get
            Set(ByVal value As String)
                Me("gr_plu_titolo") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()> _
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        <Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property gr_plu_titolo_presente() As Boolean
            Get
                Return CType(Me("gr_plu_titolo_presente"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("gr_plu_titolo_presente") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()> _
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        <Global.System.Configuration.DefaultSettingValueAttribute("Tempo (ore)")> _
        Public Property gr_plu_titolo_assex() As String
            Get
                Return CType(Me("gr_plu_titolo_assex"), String)
            End Get
            Set(ByVal value As String)
                Me("gr_plu_titolo_assex") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()> _
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        <Global.System.Configuration.DefaultSettingValueAttribute("Altezza di pioggia (mm)")> _
        Public Property gr_plu_titolo_assey() As String
            Get
                Return CType(Me("gr_plu_titolo_assey"), String)
            End Get
            Set(ByVal value As String)
                Me("gr_plu_titolo_assey") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()> _
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        <Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property gr_plu_titolo_presente_assex() As Boolean
            Get
                Return CType(Me("gr_plu_titolo_presente_assex"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("gr_plu_titolo_presente_assex") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()> _
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        <Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property gr_plu_titolo_presente_assey() As Boolean
            Get
                Return CType(Me("gr_plu_titolo_presente_assey"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("gr_plu_titolo_presente_assey") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()> _
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        <Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property gr_plu_etichette_presenti_assex() As Boolean
            Get
                Return CType(Me("gr_plu_etichette_presenti_assex"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("gr_plu_etichette_presenti_assex") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()> _
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        <Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property gr_plu_etichette_presenti_assey() As Boolean
            Get
                Return CType(Me("gr_plu_etichette_presenti_assey"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("gr_plu_etichette_presenti_assey") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()> _
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        <Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property gr_plu_grigliaxP() As Boolean
            Get
                Return CType(Me("gr_plu_grigliaxP"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("gr_plu_grigliaxP") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()> _
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        <Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property gr_plu_grigliaxS() As Boolean
            Get
                Return CType(Me("gr_plu_grigliaxS"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("gr_plu_grigliaxS") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()> _
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        <Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property gr_plu_grigliayP() As Boolean
            Get
                Return CType(Me("gr_plu_grigliayP"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("gr_plu_grigliayP") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()> _
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        <Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property gr_plu_grigliayS() As Boolean
            Get
                Return CType(Me("gr_plu_grigliayS"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("gr_plu_grigliayS") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()> _
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        <Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property gr_plu_draw_legenda() As Boolean
            Get
                Return CType(Me("gr_plu_draw_legenda"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("gr_plu_draw_legenda") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()> _
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        <Global.System.Configuration.DefaultSettingValueAttribute("Legenda")> _
        Public Property gr_plu_legenda_titolo() As String
            Get
                Return CType(Me("gr_plu_legenda_titolo"), String)
            End Get
            Set(ByVal value As String)
                Me("gr_plu_legenda_titolo") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()> _
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        <Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property gr_plu_serie1_label() As Boolean
            Get
                Return CType(Me("gr_plu_serie1_label"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("gr_plu_serie1_label") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()> _
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        <Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property gr_plu_draw_titolo_legenda() As Boolean
            Get
                Return CType(Me("gr_plu_draw_titolo_legenda"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("gr_plu_draw_titolo_legenda") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()> _
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        <Global.System.Configuration.DefaultSettingValueAttribute("Idrogramma")> _
        Public Property gr_idr_titolo() As String
            Get
                Return CType(Me("gr_idr_titolo"), String)
            End Get
            Set(ByVal value As String)
                Me("gr_idr_titolo") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()> _
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        <Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property gr_idr_titolo_presente() As Boolean
            Get
                Return CType(Me("gr_idr_titolo_presente"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("gr_idr_titolo_presente") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()> _
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        <Global.System.Configuration.DefaultSettingValueAttribute("Tempo (ore)")> _
        Public Property gr_idr_titolo_assex() As String
            Get
                Return CType(Me("gr_idr_titolo_assex"), String)
            End Get
            Set(ByVal value As String)
                Me("gr_idr_titolo_assex") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()> _
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        <Global.System.Configuration.DefaultSettingValueAttribute("Portata (mc/s)")> _
        Public Property gr_idr_titolo_assey() As String
            Get
                Return CType(Me("gr_idr_titolo_assey"), String)
            End Get
            Set(ByVal value As String)
                Me("gr_idr_titolo_assey") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()> _
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        <Global.System.Configuration.DefaultSettingValueAttribute("Altezza di pioggia (mm)")> _
        Public Property gr_idr_titolo_assey2() As String
            Get
                Return CType(Me("gr_idr_titolo_assey2"), String)
            End Get
            Set(ByVal value As String)
                Me("gr_idr_titolo_assey2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()> _
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        <Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property gr_idr_etichette_presenti_assex() As Boolean
            Get
                Return CType(Me("gr_idr_etichette_presenti_assex"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("gr_idr_etichette_presenti_assex") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()> _
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        <Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property gr_idr_etichette_presenti_assey() As Boolean
            Get
                Return CType(Me("gr_idr_etichette_presenti_assey"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("gr_idr_etichette_presenti_assey") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()> _
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        <Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property gr_idr_etichette_presenti_assey2() As Boolean
            Get
                Return CType(Me("gr_idr_etichette_presenti_assey2"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("gr_idr_etichette_presenti_assey2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()> _
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        <Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property gr_idr_grigliaxP() As Boolean
            Get
                Return CType(Me("gr_idr_grigliaxP"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("gr_idr_grigliaxP") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()> _
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        <Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property gr_idr_grigliaxS() As Boolean
            Get
                Return CType(Me("gr_idr_grigliaxS"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("gr_idr_grigliaxS") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()> _
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        <Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property gr_idr_grigliayP() As Boolean
            Get
                Return CType(Me("gr_idr_grigliayP"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("gr_idr_grigliayP") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()> _
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        <Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property gr_idr_grigliayS() As Boolean
            Get
                Return CType(Me("gr_idr_grigliayS"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("gr_idr_grigliayS") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()> _
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        <Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property gr_idr_draw_legenda() As Boolean
            Get
                Return CType(Me("gr_idr_draw_legenda"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("gr_idr_draw_legenda") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()> _
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        <Global.System.Configuration.DefaultSettingValueAttribute("Legenda")> _
        Public Property gr_idr_legenda_titolo() As String
            Get
                Return CType(Me("gr_idr_legenda_titolo"), String)
            End Get
            Set(ByVal value As String)
                Me("gr_idr_legenda_titolo") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()> _
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        <Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property gr_idr_draw_titolo_legenda() As Boolean
            Get
                Return CType(Me("gr_idr_draw_titolo_legenda"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("gr_idr_draw_titolo_legenda") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()> _
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        <Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property gr_idr_serie1_label() As Boolean
            Get
                Return CType(Me("gr_idr_serie1_label"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("gr_idr_serie1_label") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()> _
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        <Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property gr_idr_serie2_label() As Boolean
            Get
                Return CType(Me("gr_idr_serie2_label"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("gr_idr_serie2_label") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()> _
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        <Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property gr_idr_serie3_label() As Boolean
            Get
                Return CType(Me("gr_idr_serie3_label"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("gr_idr_serie3_label") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()> _
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        <Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property gr_idr_titolo_presente_assex() As Boolean
            Get
                Return CType(Me("gr_idr_titolo_presente_assex"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("gr_idr_titolo_presente_assex") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()> _
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        <Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property gr_idr_titolo_presente_assey() As Boolean
            Get
                Return CType(Me("gr_idr_titolo_presente_assey"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("gr_idr_titolo_presente_assey") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()> _
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        <Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property gr_idr_titolo_presente_assey2() As Boolean
            Get
                Return CType(Me("gr_idr_titolo_presente_assey2"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("gr_idr_titolo_presente_assey2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()> _
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        <Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property MostraAvvisoRipristinoGrafico() As Boolean
            Get
                Return CType(Me("MostraAvvisoRipristinoGrafico"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("MostraAvvisoRipristinoGrafico") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()> _
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        <Global.System.Configuration.DefaultSettingValueAttribute("MassimaVerosimiglianza")> _
        Public Property default_stimaEV1() As DormeTo.HydrologicRisk.Tcev.Enums.TipoStima
            Get
                Return CType(Me("default_stimaEV1"), DormeTo.HydrologicRisk.Tcev.Enums.TipoStima)
            End Get
            Set(ByVal value As DormeTo.HydrologicRisk.Tcev.Enums.TipoStima)
                Me("default_stimaEV1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()> _
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        <Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property default_tipoPluviogramma() As Integer
            Get
                Return CType(Me("default_tipoPluviogramma"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("default_tipoPluviogramma") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()> _
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        <Global.System.Configuration.DefaultSettingValueAttribute("0.5")> _
        Public Property default_r_Chicago() As Double
            Get
                Return CType(Me("default_r_Chicago"), Double)
            End Get
            Set(ByVal value As Double)
                Me("default_r_Chicago") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()> _
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        <Global.System.Configuration.DefaultSettingValueAttribute("15")> _
        Public Property default_intPluviogramma() As Integer
            Get
                Return CType(Me("default_intPluviogramma"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("default_intPluviogramma") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()> _
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        <Global.System.Configuration.DefaultSettingValueAttribute("3")> _
        Public Property default_SCS_Ia() As Double
            Get
                Return CType(Me("default_SCS_Ia"), Double)
            End Get
            Set(ByVal value As Double)
                Me("default_SCS_Ia") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()> _
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        <Global.System.Configuration.DefaultSettingValueAttribute("75")> _
        Public Property default_SCS_CN() As Double
            Get
                Return CType(Me("default_SCS_CN"), Double)
            End Get
            Set(ByVal value As Double)
                Me("default_SCS_CN") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()> _
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        <Global.System.Configuration.DefaultSettingValueAttribute("5")> _
        Public Property default_Idr_dt() As Integer
            Get
                Return CType(Me("default_Idr_dt"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("default_Idr_dt") = value
            End Set
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute()> _
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        <Global.System.Configuration.DefaultSettingValueAttribute("Runoff.chm")> _
        Public ReadOnly Property helpFile() As String
            Get
                Return CType(Me("helpFile"), String)
            End Get
        End Property
    End Class
End Namespace
