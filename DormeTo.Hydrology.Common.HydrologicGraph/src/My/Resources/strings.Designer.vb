Namespace My.Resources

    '''<summary>
    '''  Classe di risorse fortemente tipizzata per le descrizioni delle modifiche annullabili.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()>  _
    Friend Class strings

        Private Shared resourceMan As Global.System.Resources.ResourceManager

        Private Shared resourceCulture As Global.System.Globalization.CultureInfo

        Friend Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("DormeTo.Hydrology.Common.HydrologicGraph.strings", GetType(strings).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend Shared ReadOnly Property DisegnaLegenda() As String
            Get
                Return ResourceManager.GetString("DisegnaLegenda", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property DisegnaTitoloGrafico() As String
            Get
                Return ResourceManager.GetString("DisegnaTitoloGrafico", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property DisegnaTitoloLegenda() As String
            Get
                Return ResourceManager.GetString("DisegnaTitoloLegenda", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property GrigliaXP() As String
            Get
                Return ResourceManager.GetString("GrigliaXP", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property GrigliaXS() As String
            Get
                Return ResourceManager.GetString("GrigliaXS", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property GrigliaYP() As String
            Get
                Return ResourceManager.GetString("GrigliaYP", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property GrigliaYS() As String
            Get
                Return ResourceManager.GetString("GrigliaYS", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Legenda_posX() As String
            Get
                Return ResourceManager.GetString("Legenda_posX", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Legenda_posY() As String
            Get
                Return ResourceManager.GetString("Legenda_posY", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property maxX() As String
            Get
                Return ResourceManager.GetString("maxX", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property maxY() As String
            Get
                Return ResourceManager.GetString("maxY", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property maxY2() As String
            Get
                Return ResourceManager.GetString("maxY2", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property minX() As String
            Get
                Return ResourceManager.GetString("minX", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property minY() As String
            Get
                Return ResourceManager.GetString("minY", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property minY2() As String
            Get
                Return ResourceManager.GetString("minY2", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property reset_grafico() As String
            Get
                Return ResourceManager.GetString("reset_grafico", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property tickPx() As String
            Get
                Return ResourceManager.GetString("tickPx", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property tickPy() As String
            Get
                Return ResourceManager.GetString("tickPy", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property tickPy2() As String
            Get
                Return ResourceManager.GetString("tickPy2", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property tickSx() As String
            Get
                Return ResourceManager.GetString("tickSx", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property tickSy() As String
            Get
                Return ResourceManager.GetString("tickSy", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property tickSy2() As String
            Get
                Return ResourceManager.GetString("tickSy2", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property titoloAsseX() As String
            Get
                Return ResourceManager.GetString("titoloAsseX", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property titoloAsseY() As String
            Get
                Return ResourceManager.GetString("titoloAsseY", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property titoloAsseY2() As String
            Get
                Return ResourceManager.GetString("titoloAsseY2", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TitoloLegenda() As String
            Get
                Return ResourceManager.GetString("TitoloLegenda", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property tracciaEtichetteX() As String
            Get
                Return ResourceManager.GetString("tracciaEtichetteX", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property tracciaEtichetteY() As String
            Get
                Return ResourceManager.GetString("tracciaEtichetteY", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property tracciaEtichetteY2() As String
            Get
                Return ResourceManager.GetString("tracciaEtichetteY2", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property tracciaTitoloX() As String
            Get
                Return ResourceManager.GetString("tracciaTitoloX", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property tracciaTitoloY() As String
            Get
                Return ResourceManager.GetString("tracciaTitoloY", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property tracciaTitoloY2() As String
            Get
                Return ResourceManager.GetString("tracciaTitoloY2", resourceCulture)
            End Get
        End Property
    End Class
End Namespace
