Option Strict On
Option Explicit On

Namespace My.Resources
    
    '''<summary>
    '''  Classe di risorse fortemente tipizzata per la ricerca di stringhe localizzate e così via.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Private resourceCulture As Global.System.Globalization.CultureInfo

        '''<summary>
        '''  Restituisce l'istanza di ResourceManager nella cache utilizzata da questa classe.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager(StringTable.Lookup(18556), GetType(Resources).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property

        '''<summary>
        '''  Esegue l'override della proprietà CurrentUICulture del thread corrente per tutte le
        '''  ricerche di risorse eseguite utilizzando questa classe di risorse fortemente tipizzata.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set(ByVal value As Global.System.Globalization.CultureInfo)
                resourceCulture = value
            End Set
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property _1_DownArrow() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.Lookup(18591), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property _1_UpArrow() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.Lookup(18598), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property _3D_2_point() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.Lookup(18605), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property _3D_glasses() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.Lookup(18611), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property _3D_background() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.Lookup(18625), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property _3D_boxes() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.Lookup(18639), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property _3D_color_palette() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.Lookup(18649), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property _3D_eye() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.Lookup(18660), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property _3D_num() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.Lookup(18677), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property _3D_perspective_projection() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.Lookup(18694), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property _3D_xyz() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.Lookup(18711), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ab_模式_g() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.Lookup(18721), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property abarbeitung() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.Lookup(18731), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property add_comment() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.Lookup(18744), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property add_replace() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.Lookup(18757), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property align_center() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.Lookup(18773), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property align_left() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.Lookup(18789), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property align_right() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.Lookup(18805), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property arrow_410() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.Lookup(18814), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property arrow_95() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.Lookup(18824), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property arrow_down() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.Lookup(18834), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property arrow_up() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.Lookup(18844), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property bookmarkspng() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.Lookup(18854), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property border_icon() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.Lookup(18864), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property bpOrange() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.Lookup(18874), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property bpRed() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.Lookup(18884), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property bullets() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.Lookup(18893), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property calculate() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.Lookup(18902), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property CharUnderlineToolStripButtonImage() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.Lookup(18911), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property chartBig() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.Lookup(18920), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property chartsmall() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.Lookup(18929), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property chartStyle() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.Lookup(18938), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property close__1_() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.Lookup(18948), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property close__2_() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.Lookup(18958), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property close__3_() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.Lookup(18968), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property close__4_() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.Lookup(18978), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property close__5_() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.Lookup(18988), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property comment() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.Lookup(18998), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property config32x32() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.Lookup(19008), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property configure() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.Lookup(19018), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property content() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.Lookup(19028), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property copy() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.Lookup(19038), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property copyall() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.Lookup(19048), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property copyword() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.Lookup(19058), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property correct() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.Lookup(19068), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Copy1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.Lookup(19078), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Cut() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.Lookup(19088), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property decrease_indentation() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.Lookup(19098), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property double_checkmark() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.Lookup(19107), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property down() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.Lookup(19122), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property edit_text() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.Lookup(19131), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property encode() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.Lookup(19140), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property favicon() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.Lookup(19148), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property fit_screen___1_() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.Lookup(19162), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property fit_screen_2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.Lookup(19176), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Cerca una stringa localizzata.
        '''</summary>
        Friend ReadOnly Property FontSize() As String
            Get
                Return ResourceManager.GetString(StringTable.Lookup(19190), resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Cerca una stringa localizzata.
        '''</summary>
        Friend ReadOnly Property FontVer() As String
            Get
                Return ResourceManager.GetString(StringTable.Lookup(19221), resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Cerca una stringa localizzata.
        '''</summary>
        Friend ReadOnly Property FontVersion() As String
            Get
                Return ResourceManager.GetString(StringTable.Lookup(19252), resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property golden_ratio() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.Lookup(19287), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property golden_ratio1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.Lookup(19303), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property golden_ratio2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.Lookup(19319), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Cerca una stringa localizzata.
        '''</summary>
        Friend ReadOnly Property GSVersion() As String
            Get
                Return ResourceManager.GetString(StringTable.Lookup(19335), resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Cerca una stringa localizzata.
        '''</summary>
        Friend ReadOnly Property GSVerti() As String
            Get
                Return ResourceManager.GetString(StringTable.Lookup(19365), resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Cerca una stringa localizzata.
        '''</summary>
        Friend ReadOnly Property Ico() As String
            Get
                Return ResourceManager.GetString(StringTable.Lookup(19394), resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Cerca una stringa localizzata.
        '''</summary>
        Friend ReadOnly Property Mycopy() As String
            Get
                Return ResourceManager.GetString(StringTable.Lookup(19427), resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Cerca una stringa localizzata.
        '''</summary>
        Friend ReadOnly Property MyLic() As String
            Get
                Return ResourceManager.GetString(StringTable.Lookup(19455), resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ne() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.Lookup(19487), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property new_document() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.Lookup(19498), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property open() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.Lookup(19513), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property paper() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.Lookup(19523), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property password() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.Lookup(19542), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property password1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.Lookup(19561), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property password2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.Lookup(19580), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property paste() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.Lookup(19598), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Print() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.Lookup(19614), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property small_cut() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.Lookup(19633), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property study() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.Lookup(19641), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property view_button() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(StringTable.Lookup(19653), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        ' Risorse aggiunte (testi vuoti e immagini vuote, vedi README, "Hidden texts").

        Friend ReadOnly Property bcf() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("bcf", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property bcg() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("bcg", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property bch() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("bch", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property bci() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("bci", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property bcj() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("bcj", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property bck() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("bck", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property bcl() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("bcl", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property bcs() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("bcs", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property bct() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("bct", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property bcu() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("bcu", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property bcv() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("bcv", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property bcw() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("bcw", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property bcx() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("bcx", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property bcy() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("bcy", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property bcz() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("bcz", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property bda() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("bda", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property bdb() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("bdb", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property bdc() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("bdc", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property bdd() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("bdd", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property bde() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("bde", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property bdf() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("bdf", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property bdg() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("bdg", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property bdh() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("bdh", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property bdq() As String
            Get
                Return ResourceManager.GetString("bdq", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property bdr() As String
            Get
                Return ResourceManager.GetString("bdr", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property bdr3() As String
            Get
                Return ResourceManager.GetString("bdr3", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property bdr4() As String
            Get
                Return ResourceManager.GetString("bdr4", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property bdr5() As String
            Get
                Return ResourceManager.GetString("bdr5", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property bdr6() As String
            Get
                Return ResourceManager.GetString("bdr6", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property bds() As String
            Get
                Return ResourceManager.GetString("bds", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property bdx() As String
            Get
                Return ResourceManager.GetString("bdx", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property bdy() As String
            Get
                Return ResourceManager.GetString("bdy", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property bea() As String
            Get
                Return ResourceManager.GetString("bea", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property caratteritsici() As String
            Get
                Return ResourceManager.GetString("caratteritsici", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CN() As String
            Get
                Return ResourceManager.GetString("CN", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property contr() As String
            Get
                Return ResourceManager.GetString("contr", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CurveNumber() As String
            Get
                Return ResourceManager.GetString("CurveNumber", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property descrizione() As String
            Get
                Return ResourceManager.GetString("descrizione", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property discharge() As String
            Get
                Return ResourceManager.GetString("discharge", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property enameA() As String
            Get
                Return ResourceManager.GetString("enameA", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property enameN() As String
            Get
                Return ResourceManager.GetString("enameN", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FluxCoeff() As String
            Get
                Return ResourceManager.GetString("FluxCoeff", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property IA() As String
            Get
                Return ResourceManager.GetString("IA", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property IDROERR1() As String
            Get
                Return ResourceManager.GetString("IDROERR1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property IdrogrammaUnit() As String
            Get
                Return ResourceManager.GetString("IdrogrammaUnit", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property km2() As String
            Get
                Return ResourceManager.GetString("km2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property lagTime() As String
            Get
                Return ResourceManager.GetString("lagTime", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property lit00101() As String
            Get
                Return ResourceManager.GetString("lit00101", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property lit00102() As String
            Get
                Return ResourceManager.GetString("lit00102", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property lit00103() As String
            Get
                Return ResourceManager.GetString("lit00103", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property LossInitial() As String
            Get
                Return ResourceManager.GetString("LossInitial", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property min() As String
            Get
                Return ResourceManager.GetString("min", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property mm() As String
            Get
                Return ResourceManager.GetString("mm", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Nu() As String
            Get
                Return ResourceManager.GetString("Nu", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ParametersIncomplete() As String
            Get
                Return ResourceManager.GetString("ParametersIncomplete", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property parametriuni() As String
            Get
                Return ResourceManager.GetString("parametriuni", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PeakDischarge() As String
            Get
                Return ResourceManager.GetString("PeakDischarge", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PluviogrammaProv() As String
            Get
                Return ResourceManager.GetString("PluviogrammaProv", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ReportAra() As String
            Get
                Return ResourceManager.GetString("ReportAra", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ReportColumn1() As String
            Get
                Return ResourceManager.GetString("ReportColumn1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ReportColumn2() As String
            Get
                Return ResourceManager.GetString("ReportColumn2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ReportColumn3() As String
            Get
                Return ResourceManager.GetString("ReportColumn3", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ReportDescription() As String
            Get
                Return ResourceManager.GetString("ReportDescription", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ReportHeaderCell1() As String
            Get
                Return ResourceManager.GetString("ReportHeaderCell1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ReportHeaderCell2() As String
            Get
                Return ResourceManager.GetString("ReportHeaderCell2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ReportPhraseLabel() As String
            Get
                Return ResourceManager.GetString("ReportPhraseLabel", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ReportPhraseText() As String
            Get
                Return ResourceManager.GetString("ReportPhraseText", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ReportSectionBoxTitle() As String
            Get
                Return ResourceManager.GetString("ReportSectionBoxTitle", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ReportSectionTitle() As String
            Get
                Return ResourceManager.GetString("ReportSectionTitle", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ReportTable2Title() As String
            Get
                Return ResourceManager.GetString("ReportTable2Title", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ReportTableTitle() As String
            Get
                Return ResourceManager.GetString("ReportTableTitle", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ReportTitleCurvePioggia() As String
            Get
                Return ResourceManager.GetString("ReportTitleCurvePioggia", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RunoffDepth() As String
            Get
                Return ResourceManager.GetString("RunoffDepth", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SCS_Formula1() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("SCS_Formula1", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property SCS_Formula2() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("SCS_Formula2", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property SCS_Formula3() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("SCS_Formula3", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property SCS_Formula4() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("SCS_Formula4", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property SCS_Formula5() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("SCS_Formula5", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property SCS_Formula6() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("SCS_Formula6", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property SCS_IdrogrammaAdimensionale() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("SCS_IdrogrammaAdimensionale", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property SCSCNReport() As String
            Get
                Return ResourceManager.GetString("SCSCNReport", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Time() As String
            Get
                Return ResourceManager.GetString("Time", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property TimeToPeak() As String
            Get
                Return ResourceManager.GetString("TimeToPeak", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Tlag() As String
            Get
                Return ResourceManager.GetString("Tlag", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property UndoSetParameterA() As String
            Get
                Return ResourceManager.GetString("UndoSetParameterA", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property UndoSetParameterN() As String
            Get
                Return ResourceManager.GetString("UndoSetParameterN", resourceCulture)
            End Get
        End Property
    End Module

    '''<summary>
    '''  Testi dei messaggi di undo di nome e descrizione (stesse risorse del modulo Resources).
    '''</summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module ModifiedData

        Friend ReadOnly Property NomeModificato() As String
            Get
                Return ResourceManager.GetString("NomeModificato", Culture)
            End Get
        End Property

        Friend ReadOnly Property Rinomina() As String
            Get
                Return ResourceManager.GetString("Rinomina", Culture)
            End Get
        End Property

        Friend ReadOnly Property DescrOggModificata() As String
            Get
                Return ResourceManager.GetString("DescrOggModificata", Culture)
            End Get
        End Property

        Friend ReadOnly Property ModificaDescrizione() As String
            Get
                Return ResourceManager.GetString("ModificaDescrizione", Culture)
            End Get
        End Property
    End Module
End Namespace
