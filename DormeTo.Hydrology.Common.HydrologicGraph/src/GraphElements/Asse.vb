' Models one chart axis (the x axis, the first y axis or the second y axis) on a linear,
' logarithmic or Gumbel scale. It keeps its bounds and tick spacings in transformed axis units,
' widens them from data series, measures its labels and title, and draws tick marks, labels and
' title onto a Graphics. Bounds come in through UpdateFromSeries or the rounding Min/Max setters,
' or through SetMin/SetMax, which take display values without rounding; MinValue, MaxValue and the
' tick *Value properties convert back. An attached Impostazioni object is read by the Settings
' setter, and several setters write their new value back into it. UpdateScaleFactor must run
' before DrawTickLabels and DrawTitle, because both multiply positions by the factor it stores.
Imports DormeTo.Hydrology.Common.HydrologicGraph.Common
Imports DormeTo.Hydrology.Common.HydrologicGraph.Enums
Imports System.Drawing
Imports System.Drawing.Drawing2D
Namespace GraphElements
Public Class Asse
    Implements IGraphElement
    ''' <summary>
    ''' Probabilities that carry the primary Gumbel ticks and labels. The first and last entries,
    ''' 0.001 and 0.999, also clamp the Gumbel range in the Min and Max setters and in
    ''' UpdateFromSeries. On the second y axis an entry is drawn only if its return period 1/(1-p)
    ''' rounds to a member of GumbelReturnPeriods; for example 0.9 gives 10.
    ''' </summary>
    Friend Shared GumbelProbs As Single() = {0.001F, 0.01F, 0.1F, 0.2F, 0.3F, _
                                             0.4F, 0.5F, 0.6F, 0.7F, 0.8F, _
                                             0.9F, 0.95F, 0.98F, 0.99F, 0.995F, _
                                             0.998F, 0.999F}

    ''' <summary>
    ''' Denser probability list used only for the secondary Gumbel ticks. DrawTickMarks draws these
    ''' on the first y axis alone, and they never get labels.
    ''' </summary>
    Friend Shared GumbelTickProbs As Single() = {0.001F, 0.002F, 0.004F, 0.006F, 0.008F, _
                                                 0.01F, 0.02F, 0.04F, 0.06F, 0.08F, _
                                                 0.1F, 0.15F, 0.2F, 0.25F, 0.3F, _
                                                 0.35F, 0.4F, 0.45F, 0.5F, 0.55F, _
                                                 0.6F, 0.65F, 0.7F, 0.72F, 0.74F, _
                                                 0.76F, 0.78F, 0.8F, 0.82F, 0.84F, _
                                                 0.86F, 0.88F, 0.9F, 0.91F, 0.92F, _
                                                 0.93F, 0.94F, 0.95F, 0.96F, 0.97F, _
                                                 0.98F, 0.982F, 0.984F, 0.986F, 0.988F, _
                                                 0.99F, 0.991F, 0.992F, 0.993F, 0.994F, _
                                                 0.995F, 0.996F, 0.997F, 0.998F, 0.9982F, _
                                                 0.9984F, 0.9986F, 0.9988F, 0.999F}

    ''' <summary>
    ''' Return periods labelled on the second y axis under a Gumbel scale. The first and last
    ''' entries also set the two ends that LabelSize measures for that axis.
    ''' </summary>
    Friend Shared GumbelReturnPeriods As Integer() = {5, 10, 20, 50, 100, 200, 500, 1000}


#Region "Proprietà private"

    ''' <summary>
    ''' Which axis this is. It selects the settings fields to mirror into, the drawing branch, and
    ''' the sign of the tick direction.
    ''' </summary>
    Private _tipo As Enums.Asse
    Private _titolo As String
    Private _presenteTitolo As Boolean
    Private WithEvents _stileTitolo As StileTesto
    Private _etichettePresenti As Boolean
    Private WithEvents _stileEtichette As StileTesto
    Private _scala As ScalaAsse
    ''' <summary>
    ''' Bounds and spacings are kept in axis units, not display values. On a linear scale they are
    ''' raw numbers; on a logarithmic scale they are base-10 exponents (min 1 and max 3 cover 10 to
    ''' 1000); on a Gumbel scale they are the reduced variate -ln(ln(1/p)).
    ''' </summary>
    Private _min, _max, _tickP, _tickS As Double
    ''' <summary>
    ''' Tick lengths are assigned only through the Friend setters, so they stay 0 until the owning
    ''' code sets them.
    ''' </summary>
    Private _lenTickP, _lenTickS As Single
    Private _colTickP, _colTickS As Color
    Private _tickPpresenti, _tickSpresenti As Boolean
    Private WithEvents _formatoNumAsse As FormatoNumerico
    ''' <summary>
    ''' Output units per axis unit, written by UpdateScaleFactor. It starts at 1, so LimitiOggetto
    ''' and the label positions work in raw axis units until the first update.
    ''' </summary>
    Private _fattoreDiScala As Single
    ''' <summary>
    ''' _invertito only changes which branch the drawing methods take for the second y axis.
    ''' _lockedToZero is set when a histogram series forces a linear y axis to start at zero.
    ''' </summary>
    Private _invertito, _lockedToZero As Boolean
    ''' <summary>
    ''' Optional settings store. While it is Nothing, the setters skip mirroring and the Settings
    ''' setter does nothing beyond storing it.
    ''' </summary>
    Private _impostazioni As Impostazioni
#End Region

#Region "Costruttore"
    ''' <summary>
    ''' Inizializza l'oggetto
    ''' </summary>
    ''' <param name="tipo">Indica se l'asse è l'asse x oppure y</param>
    ''' <param name="tipoScala">Indica il tipo di scala dell'asse (lineare, logaritmica o gumbel)</param>
    Friend Sub New(ByVal tipo As Enums.Asse, ByVal tipoScala As ScalaAsse)
        ' Infinite sentinels mean no data yet: LabelSize, TitleSize, UpdateScaleFactor and
        ' AsseImpostato all test for them. On the first series, the comparisons in
        ' UpdateFromSeries against +Infinity replace the linear minimum. The NaN tick spacings
        ' keep AsseImpostato False until the ticks are computed.
        _min = Double.PositiveInfinity
        _max = Double.NegativeInfinity
        _tickP = Double.NaN
        _tickS = Double.NaN
        _tipo = tipo
        ' Text styles, tick colours and tick visibility come from the shared application settings,
        ' so each new axis starts with the same look. The style fields are declared WithEvents so
        ' that PropertyChanged can forward their RescaleGraph events.
        _stileTitolo = New StileTesto(SettingsAccess.Settings.AsseStileTitolo.Name, SettingsAccess.Settings.AsseStileTitolo.Size, SettingsAccess.Settings.AsseStileTitolo.Style)
        _stileTitolo.Colore = SettingsAccess.Settings.AsseColoreTitolo
        _stileEtichette = New StileTesto(SettingsAccess.Settings.AsseStileEtichette.Name, SettingsAccess.Settings.AsseStileEtichette.Size, SettingsAccess.Settings.AsseStileEtichette.Style)
        _stileEtichette.Colore = SettingsAccess.Settings.AsseColoreEtichette
        _colTickP = SettingsAccess.Settings.AsseColoreTickP
        _colTickS = SettingsAccess.Settings.AsseColoreTickS
        _tickPpresenti = SettingsAccess.Settings.AsseTickP_presenti
        _tickSpresenti = SettingsAccess.Settings.AsseTickS_presenti
        _scala = tipoScala
        ' The formatter is built once from the axis kind and scale, and neither is reassigned in
        ' this class. The scale passed to the constructor therefore fixes label formatting for the
        ' life of the axis.
        _formatoNumAsse = New FormatoNumerico(_tipo, _scala)
        _fattoreDiScala = 1
        _invertito = False
        _lockedToZero = False
    End Sub
#End Region

#Region "Proprietà pubbliche"

    ''' <summary>
    ''' Indica se l'asse è l'asse x oppure l'asse y
    ''' </summary>
    Public ReadOnly Property TipoAsse As Enums.Asse
        Get
            Return _tipo
        End Get
    End Property

    ''' <summary>
    ''' Fornisce una breve descrizione dell'oggetto 
    ''' </summary>
    Public ReadOnly Property DescrizioneTipo As String
        Get
            ' Returns a fixed key for each axis kind, and an empty string for any other value.
            ' Descrizione returns this same text.
            Select Case _tipo
                Case Enums.Asse.Assex
                    Return "axisX"
                Case Enums.Asse.Assey
                    Return "axisY1"
                Case Enums.Asse.Assey2
                    Return "axisY2"
            End Select
            Return String.Empty
        End Get
    End Property

    ''' <summary>
    ''' Ottiene o imposta il titolo dell'asse
    ''' </summary>
    Public Property Titolo As String
        Get
            Return _titolo
        End Get
        Set(ByVal value As String)
            _titolo = value
            ' The event is raised before the settings are updated, so a handler that reads the
            ' settings during the event still sees the previous title.
            RaiseEvent RescaleGraph(Me, EventArgs.Empty)
            ' Without attached settings the change stays local. Otherwise it is copied into the
            ' title field that matches this axis kind.
            If _impostazioni Is Nothing Then Exit Property
            Select Case _tipo
                Case Enums.Asse.Assex
                    _impostazioni.TitoloAsseX = value
                Case Enums.Asse.Assey
                    _impostazioni.TitoloAsseY = value
                Case Enums.Asse.Assey2
                    _impostazioni.TitoloAsseY2 = value
            End Select
        End Set
    End Property

    ''' <summary>
    ''' Indica se il titolo è presente
    ''' </summary>
    Public Property TitoloPresente As Boolean
        Get
            Return _presenteTitolo
        End Get
        Set(ByVal value As Boolean)
            _presenteTitolo = value
            ' Mirrored into the title-visibility field for this axis kind. TitleSize returns
            ' SizeF.Empty while the flag is False, and DrawTitle draws nothing.
            RaiseEvent RescaleGraph(Me, EventArgs.Empty)
            If _impostazioni Is Nothing Then Exit Property
            Select Case _tipo
                Case Enums.Asse.Assex
                    _impostazioni.TracciaTitoloX = value
                Case Enums.Asse.Assey
                    _impostazioni.TracciaTitoloY = value
                Case Enums.Asse.Assey2
                    _impostazioni.TracciaTitoloY2 = value
            End Select
        End Set
    End Property

    ''' <summary>
    ''' Ottiene lo stile (il font del testo, ecc.) con cui verrà rappresentato il titolo
    ''' dell'asse
    ''' </summary>
    Public ReadOnly Property StileTitolo As StileTesto
        Get
            Return _stileTitolo
        End Get
    End Property

    ''' <summary>
    ''' Indica se le etichette sono presenti
    ''' </summary>
    Public Property EtichettePresenti As Boolean
        Get
            Return _etichettePresenti
        End Get
        Set(ByVal value As Boolean)
            ' While this flag is False, LabelSize returns SizeF.Empty and DrawTickLabels exits
            ' without drawing.
            _etichettePresenti = value
            RaiseEvent RescaleGraph(Me, EventArgs.Empty)
            If _impostazioni Is Nothing Then Exit Property
            Select Case _tipo
                Case Enums.Asse.Assex
                    _impostazioni.TracciaEtichetteX = value
                Case Enums.Asse.Assey
                    _impostazioni.TracciaEtichetteY = value
                Case Enums.Asse.Assey2
                    _impostazioni.TracciaEtichetteY2 = value
            End Select
        End Set
    End Property

    ''' <summary>
    ''' Ottiene lo stile (il font del testo, ecc.) con cui verranno rappresentate le etichette
    ''' dell'asse
    ''' </summary>
    Public ReadOnly Property StileEtichette As StileTesto
        Get
            Return _stileEtichette
        End Get
    End Property

    ''' <summary>
    ''' Ottiene il tipo di scala utilizzata dall'asse (Lineare, logaritmica o gumbel)
    ''' </summary>
    Public ReadOnly Property Scala As ScalaAsse
        Get
            Return _scala
        End Get
    End Property

    ''' <summary>
    ''' Indica il valore min dell'asse
    ''' </summary>
    Public Property Min As Double
        Get
            Return _min

        End Get
        Friend Set(ByVal value As Double)
            ' A linear bound is widened to a round value. 10^floor(log10|v|) gives the order of
            ' magnitude, and the bound is floored to a multiple of it: 37 gives order 10 and
            ' becomes 30, and -37 becomes floor(-3.7)·10 = -40. Zero is left as is, because its
            ' logarithm is undefined.
            Select Case Scala
                Case ScalaAsse.Lineare
                    _min = value
                    If value <> 0 Then
                        ' potenza is an Integer, so orders below 1 round to 0 (10^-1 = 0.1 becomes
                        ' 0) and the next line turns them into 1. A value such as 0.05 is
                        ' therefore floored to 0, not to a multiple of 0.01.
                        Dim potenza As Integer = 10 ^ Math.Floor(Math.Log10(Math.Abs(value)))
                        If potenza = 0 Then potenza = 1
                        _min = Math.Floor(_min / potenza) * potenza
                    End If
                    ' Both spacings follow the current range, with 10 primary and 50 secondary
                    ' intervals: for 30..500 that gives 47 and 9.4. While _max still holds its
                    ' -Infinity sentinel, the results are non-finite until Max is also set.
                    _tickP = (_max - _min) / 10
                    _tickS = (_max - _min) / 50
                Case ScalaAsse.Logaritmica
                    ' Stored as the whole decade at or below the value: 37 gives 1 (that is, 10)
                    ' and 0.05 gives -2 (0.01). Primary ticks then fall one decade apart. The
                    ' logarithmic drawing loops do not read _tickS, but it must not be NaN for
                    ' AsseImpostato.
                    _min = Math.Floor(Math.Log10(value))
                    _tickP = 1
                    _tickS = 0.1
                Case ScalaAsse.Gumbel
                    ' Here the value is a probability, and anything below the first table entry is
                    ' clamped to it. The minimum therefore never drops below -ln(ln(1/0.001)) ≈
                    ' -1.933, while 0.5 gives -ln(ln 2) ≈ 0.367.
                    If value < GumbelProbs(0) Then
                        _min = -Math.Log(Math.Log(1 / GumbelProbs(0)))
                    Else
                        _min = -Math.Log(Math.Log(1 / value))
                    End If
            End Select
            RaiseEvent RescaleGraph(Me, EventArgs.Empty)
        End Set
    End Property

    ''' <summary>
    ''' Indica il valore max dell'asse
    ''' </summary>
    Public Property Max As Double
        Get
            Return _max
        End Get
        Set(ByVal value As Double)
            ' Same rules as the Min setter, but with Ceiling instead of Floor: 437 has order 100
            ' and becomes 500. 0.37 has order 0.1, which the Integer turns into 0 and then 1, so
            ' the bound becomes 1.
            Select Case Scala
                Case ScalaAsse.Lineare
                    _max = value
                    If value <> 0 Then
                        Dim potenza As Integer = 10 ^ Math.Floor(Math.Log10(Math.Abs(value)))
                        If potenza = 0 Then potenza = 1
                        _max = Math.Ceiling(_max / potenza) * potenza
                    End If
                    _tickP = (_max - _min) / 10
                    _tickS = (_max - _min) / 50
                Case ScalaAsse.Logaritmica
                    ' 437 gives ceiling(2.64) = 3, so the range reaches 1000.
                    _max = Math.Ceiling(Math.Log10(value))
                    _tickP = 1
                    _tickS = 0.1
                Case ScalaAsse.Gumbel
                    ' Probabilities above 0.999 are clamped, which caps the bound at about 6.907
                    ' in reduced-variate units.
                    If value > GumbelProbs(GumbelProbs.Length - 1) Then
                        _max = -Math.Log(Math.Log(1 / GumbelProbs(GumbelProbs.Length - 1)))
                    Else
                        _max = -Math.Log(Math.Log(1 / value))
                    End If
            End Select
            RaiseEvent RescaleGraph(Me, EventArgs.Empty)
        End Set
    End Property

    ''' <summary>
    ''' Ottiene il valore min dell'asse convertito nel valore corrispondente
    ''' </summary>
    Public ReadOnly Property MinValue As Double
        Get
            ' Inverts the stored transform: 10^_min on a logarithmic scale, and exp(-exp(-_min))
            ' on a Gumbel scale, which returns the probability, e.g. 0.367 becomes 0.5.
            Select Case Scala
                Case ScalaAsse.Lineare
                    Return _min
                Case ScalaAsse.Logaritmica
                    Return 10 ^ _min
                Case ScalaAsse.Gumbel
                    Return Math.Exp(-Math.Exp(-_min))
            End Select
        End Get
    End Property

    ''' <summary>
    ''' Ottiene il valore max dell'asse convertito nel valore corrispondente
    ''' </summary>
    Public ReadOnly Property MaxValue As Double
        Get
            Select Case Scala
                Case ScalaAsse.Lineare
                    Return _max
                Case ScalaAsse.Logaritmica
                    Return 10 ^ _max
                Case ScalaAsse.Gumbel
                    Return Math.Exp(-Math.Exp(-_max))
            End Select
        End Get
    End Property

    ''' <summary>
    ''' Consente di modificare il valore massimo dell'asse agendo direttamente sui valori da
    ''' visualizzare
    ''' </summary>
    ''' <param name="value">Rappresenta il valore max dell'asse. Potrà essere il periodo di ritorno compreso tra 0 e 1 o il 
    ''' relativo logaritmo in base 10</param>
    Public Sub SetMax(ByVal value As Double)
        ' Unlike the Max setter, the value is stored without rounding and the tick spacings are
        ' not recomputed. A logarithmic value ≤ 0, or a Gumbel probability outside (0, 1), leaves
        ' the bound unchanged. The settings still receive the value exactly as passed, in display
        ' units: 1000, not 3, on a logarithmic axis.
        Select Case Scala
            Case ScalaAsse.Lineare
                _max = value
            Case ScalaAsse.Logaritmica
                If value > 0 Then
                    _max = Math.Log10(value)
                End If
            Case ScalaAsse.Gumbel
                If value < 1 AndAlso value > 0 Then
                    _max = -Math.Log(Math.Log(1 / value))
                End If
        End Select
        RaiseEvent RescaleGraph(Me, EventArgs.Empty)
        If _impostazioni Is Nothing Then Exit Sub
        If _tipo = Enums.Asse.Assex Then
            _impostazioni.MaxX = value
        ElseIf _tipo = Enums.Asse.Assey Then
            _impostazioni.MaxY = value
        ElseIf _tipo = Enums.Asse.Assey2 Then
            _impostazioni.MaxY2 = value
        End If
    End Sub

    ''' <summary>
    ''' Consente di modificare il valore minimo dell'asse agendo direttamente sui valori da
    ''' visualizzare
    ''' </summary>
    ''' <param name="value">Rappresenta il valore min dell'asse. Potrà essere il periodo di ritorno compreso tra 0 e 1 o il 
    ''' relativo logaritmo in base 10</param>
    Public Sub SetMin(ByVal value As Double)
        ' Same rules as SetMax for the lower bound. The display value written to the settings is
        ' what the Settings setter later passes back through SetMin.
        Select Case Scala
            Case ScalaAsse.Lineare
                _min = value
            Case ScalaAsse.Logaritmica
                If value > 0 Then
                    _min = Math.Log10(value)
                End If
            Case ScalaAsse.Gumbel
                If value < 1 AndAlso value > 0 Then
                    _min = -Math.Log(Math.Log(1 / value))
                End If
        End Select
        RaiseEvent RescaleGraph(Me, EventArgs.Empty)
        If _impostazioni Is Nothing Then Exit Sub
        If _tipo = Enums.Asse.Assex Then
            _impostazioni.MinX = value
        ElseIf _tipo = Enums.Asse.Assey Then
            _impostazioni.MinY = value
        ElseIf _tipo = Enums.Asse.Assey2 Then
            _impostazioni.MinY2 = value
        End If
    End Sub

    ''' <summary>
    ''' Indica la spaziatura di default dei tick principali
    ''' </summary>
    Public Property TickP As Double
        Get
            Return _tickP
        End Get
        Set(ByVal value As Double)
            ' Taken in axis units: on a logarithmic axis 1 means one decade. UpdateFromSeries also
            ' sets it for histograms on the x axis.
            _tickP = value
            RaiseEvent RescaleGraph(Me, EventArgs.Empty)
            If _impostazioni Is Nothing Then Exit Property
            If _tipo = Enums.Asse.Assex Then
                _impostazioni.TickPx = value
            ElseIf _tipo = Enums.Asse.Assey Then
                _impostazioni.TickPy = value
            ElseIf _tipo = Enums.Asse.Assey2 Then
                _impostazioni.TickPy2 = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Indica la spaziatura dei tick principali depurata dell'eventuale
    ''' scala logaritmica
    ''' </summary>
    Public ReadOnly Property TickPValue As Double
        Get
            ' Uses the same transforms as MinValue. On a logarithmic axis a spacing of 1 reads as
            ' 10, the ratio between neighbouring primary ticks.
            Select Case Scala
                Case ScalaAsse.Lineare
                    Return _tickP
                Case ScalaAsse.Logaritmica
                    Return 10 ^ _tickP
                Case ScalaAsse.Gumbel
                    Return Math.Exp(-Math.Exp(-_tickP))
            End Select
        End Get
    End Property

    ''' <summary>
    ''' Ottiene o imposta la spaziatura dei tick secondari
    ''' </summary>
    Public Property TickS As Double
        Get
            Return _tickS
        End Get
        Set(ByVal value As Double)
            ' DrawTickMarks divides TickP by this spacing and rounds the result, so 10 and 2.5
            ' give round(4) - 1 = 3 secondary ticks per interval.
            _tickS = value
            RaiseEvent RescaleGraph(Me, EventArgs.Empty)
            If _impostazioni Is Nothing Then Exit Property
            If _tipo = Enums.Asse.Assex Then
                _impostazioni.TickSx = value
            ElseIf _tipo = Enums.Asse.Assey Then
                _impostazioni.TickSy = value
            ElseIf _tipo = Enums.Asse.Assey2 Then
                _impostazioni.TickSy2 = value
            End If

        End Set
    End Property

    ''' <summary>
    ''' Indica la spaziatura dei tick secondari depurata dell'eventuale
    ''' scala logaritmica
    ''' </summary>
    Public ReadOnly Property TickSValue As Double
        Get
            Select Case Scala
                Case ScalaAsse.Lineare
                    Return _tickS
                Case ScalaAsse.Logaritmica
                    Return 10 ^ _tickS
                Case ScalaAsse.Gumbel
                    Return Math.Exp(-Math.Exp(-_tickS))
            End Select
        End Get
    End Property

    ''' <summary>
    ''' Corrisponde alla lunghezza in punti di stampa
    ''' dei tick principali
    ''' </summary>
    Public Property LenTickP As Single
        Get
            Return _lenTickP
        End Get
        Friend Set(ByVal value As Single)
            _lenTickP = value
        End Set
    End Property

    ''' <summary>
    ''' Corrisponde alla lunghezza in punti di stampa
    ''' dei tick secondari
    ''' </summary>
    Public Property LenTickS As Single
        Get
            Return _lenTickS
        End Get
        Friend Set(ByVal value As Single)
            _lenTickS = value
        End Set
    End Property

    ''' <summary>
    ''' Indica il colore dei tick principali
    ''' </summary>
    Public Property ColTickP As Color
        Get
            Return _colTickP
        End Get
        Set(ByVal value As Color)
            ' Colour changes raise RescaleGraph but are not mirrored into the settings.
            _colTickP = value
            RaiseEvent RescaleGraph(Me, EventArgs.Empty)
        End Set
    End Property

    ''' <summary>
    ''' Indica il colore dei tick secondari
    ''' </summary>
    Public Property ColTickS As Color
        Get
            Return _colTickS
        End Get
        Set(ByVal value As Color)
            _colTickS = value
            RaiseEvent RescaleGraph(Me, EventArgs.Empty)
        End Set
    End Property

    ''' <summary>
    ''' Indica se i tick principali sono presenti
    ''' </summary>
    Public Property TickPPresenti As Boolean
        Get
            Return _tickPpresenti
        End Get
        Set(ByVal value As Boolean)
            _tickPpresenti = value
            ' Turning primary ticks off also clears the secondary flag, and turning them back on
            ' does not restore it. DrawTickMarks draws nothing at all while primary ticks are off.
            If Not _tickPpresenti Then _tickSpresenti = False
            RaiseEvent RescaleGraph(Me, EventArgs.Empty)
        End Set
    End Property

    ''' <summary>
    ''' Indica se i tick secondari sono presenti
    ''' </summary>
    Public Property TickSPresenti As Boolean
        Get
            Return _tickSpresenti
        End Get
        Set(ByVal value As Boolean)
            _tickSpresenti = value
            RaiseEvent RescaleGraph(Me, EventArgs.Empty)
        End Set
    End Property

    ''' <summary>
    ''' Fornisce la dimensione in punti di stampa del testo dell'asse 
    ''' </summary>
    Default Public ReadOnly Property LabelSize(ByVal gr As Graphics) As SizeF
        Get
            ' Only the two end values are formatted and measured, and whichever is wider is
            ' returned. Empty is returned while the bounds still hold their sentinels or labels
            ' are hidden.
            If Double.IsPositiveInfinity(Min) OrElse Double.IsNegativeInfinity(Max) OrElse Not EtichettePresenti Then
                Return SizeF.Empty
            End If
            Dim minimo, massimo As Double
            ' The stored bounds are exponents here, so 10^ converts them back to the values the
            ' labels show.
            If Scala = ScalaAsse.Logaritmica Then
                minimo = 10 ^ Min
                massimo = 10 ^ Max
            ElseIf Scala = ScalaAsse.Gumbel Then
                ' Gumbel labels come from fixed tables: probabilities 0.001 and 0.999 on the y
                ' axis, and return periods 5 and 1000 on the second y axis. For an x axis neither
                ' branch assigns, so both values are measured as 0.
                If _tipo = Enums.Asse.Assey Then
                    minimo = GumbelProbs(0)
                    massimo = GumbelProbs(GumbelProbs.Length - 1)
                ElseIf _tipo = Enums.Asse.Assey2 Then
                    minimo = GumbelReturnPeriods(0)
                    massimo = GumbelReturnPeriods(GumbelReturnPeriods.Length - 1)
                End If
            Else
                minimo = Min
                massimo = Max
            End If
            Dim size1 As SizeF = gr.MeasureString(_formatoNumAsse.GetFormato(minimo), StileEtichette.Carattere)
            Dim size2 As SizeF = gr.MeasureString(_formatoNumAsse.GetFormato(massimo), StileEtichette.Carattere)
            If size1.Width > size2.Width Then
                Return size1
            Else
                Return size2
            End If
        End Get
    End Property

    ''' <summary>
    ''' Tramite questa proprietà è possibile conoscere dimensioni occupate dal testo del titolo
    ''' dell'asse
    ''' </summary>
    ''' <param name="gr">Tramite questo parametro vengono fornite le informazioni sull'ambiente grafico in cui verrà rappresentato l'oggetto</param>
    Public ReadOnly Property TitleSize(ByVal gr As Graphics) As SizeF
        Get
            ' Measures the whole title string with the title font. Empty is returned while the
            ' bounds are unset or the title is hidden.
            If Double.IsPositiveInfinity(Min) OrElse Double.IsNegativeInfinity(Max) OrElse Not TitoloPresente Then
                Return SizeF.Empty
            End If
            Return gr.MeasureString(_titolo, StileTitolo.Carattere)
        End Get
    End Property

    ''' <summary>
    ''' Fornisce le informazioni relative al formato dei caratteri utilizzato per le
    ''' etichette dell'asse
    ''' </summary>
    Public ReadOnly Property FormatoNumAsse As FormatoNumerico
        Get
            Return _formatoNumAsse
        End Get
    End Property

    ''' <summary>
    ''' Specifica il fattore di scala dell'asse
    ''' </summary>
    Public ReadOnly Property ScaleFactor As Single
        Get
            Return _fattoreDiScala
        End Get
    End Property

    ''' <summary>
    ''' Ottiene o imposta se il verso di crescita dell'asse dei valori è invertito
    ''' </summary>
    Public Property ReverseOrder As Boolean
        Get
            Return _invertito
        End Get
        Set(ByVal value As Boolean)
            _invertito = value
            RaiseEvent RescaleGraph(Me, EventArgs.Empty)
        End Set
    End Property

    ''' <summary>
    ''' Specifica se l'asse è stato impostato con valori validi
    ''' </summary>
    Public ReadOnly Property AsseImpostato As Boolean
        Get
            ' Each drawing method exits early while this returns False.
            If Double.IsPositiveInfinity(_min) OrElse Double.IsNaN(_min) OrElse _
               Double.IsNegativeInfinity(_max) OrElse Double.IsNaN(_max) Then
                'gli assi non sono stati inizializzati
                Return False
            End If
            ' Gumbel drawing walks the fixed probability tables, so only linear and logarithmic
            ' axes need spacings. A zero TickP is rejected because the linear tick loops divide
            ' the range by it.
            If _scala <> ScalaAsse.Gumbel Then
                If Double.IsNaN(_tickP) OrElse Double.IsNaN(_tickS) OrElse _tickP = 0 Then
                    'manca la spaziatura dei tick principali o secondari
                    Return False
                End If
            End If
            Return True
        End Get
    End Property

    ''' <summary>
    ''' Fornisce informazioni sull'impossibilità di modificare il valore del tick
    ''' principale ed il valore min dell'asse, se impostati precedentemente a zero
    ''' </summary>
    Public ReadOnly Property LockedToZero As Boolean
        Get
            Return _lockedToZero
        End Get
    End Property

    ''' <summary>
    ''' Ottiene l'area che delimita i dati rispetto all'asse
    ''' </summary>
    Friend ReadOnly Property LimitiOggetto(ByVal area As DrawArea) As Region Implements IGraphElement.LimitiOggetto
        Get
            ' Builds a band 14 units wide that straddles the axis line by 7 on each side and runs
            ' for (Max - Min) × ScaleFactor; a range of 0..400 with factor 1.25 gives 500. The y
            ' band sits on the left edge of the graph area, the second y band on the right edge,
            ' and the x band along the bottom. Any other axis kind returns Nothing.
            Dim result As Region = Nothing

            If Me.TipoAsse = Enums.Asse.Assey Then
                Dim ar As RectangleF = area.GraphArea

                Dim x, lato, altezza, y As Single

                lato = 14
                altezza = (Max - Min) * ScaleFactor
                y = ar.Y
                x = ar.X

                ar = New RectangleF(x - 7, y, lato, altezza)
                result = New Region(ar)
            ElseIf Me.TipoAsse = Enums.Asse.Assey2 Then
                Dim ar As RectangleF = area.GraphArea


                Dim x, lato, altezza, y As Single

                lato = 14
                altezza = (Max - Min) * ScaleFactor
                y = ar.Y
                x = ar.X + area.GraphArea.Width

                ar = New RectangleF(x - 7, y, lato, altezza)
                result = New Region(ar)

            ElseIf Me.TipoAsse = Enums.Asse.Assex Then
                Dim ar As RectangleF = area.GraphArea


                Dim x, lato, altezza, y As Single

                lato = (Max - Min) * ScaleFactor
                altezza = 14
                y = ar.Y + area.GraphArea.Height
                x = ar.X

                ar = New RectangleF(x, y - 7, lato, altezza)
                result = New Region(ar)
            End If

            Return result


        End Get
    End Property
#End Region

#Region "Proprietà implementate"

    Public ReadOnly Property Descrizione As String Implements IGraphElement.Descrizione
        Get
            Return DescrizioneTipo
        End Get
    End Property
#End Region

#Region "Eventi pubblici"

    ''' <summary>
    ''' Evento da cui dipendono tutti gli eventi che possono causare ridimensionamenti della grafica
    ''' </summary>
    Public Event RescaleGraph(ByVal sender As Object, ByVal e As EventArgs)
#End Region

#Region "Proprietà con visibilità Friend"
    ''' <summary>
    ''' Reading the settings copies title, title-flag and label-flag values straight into the
    ''' fields, bypassing the public setters. No RescaleGraph is raised for them and nothing is
    ''' written back.
    ''' </summary>
    Friend Property Settings As Impostazioni
        Get
            Return _impostazioni
        End Get
        Set(ByVal value As Impostazioni)
            ' Detaching (Nothing) only clears the reference; the axis keeps its current values.
            _impostazioni = value
            If _impostazioni Is Nothing Then Exit Property
            Select Case _tipo
                Case Enums.Asse.Assex
                    _titolo = _impostazioni.TitoloAsseX
                    _etichettePresenti = _impostazioni.TracciaEtichetteX
                    _presenteTitolo = _impostazioni.TracciaTitoloX
                    ' When the settings hold no bounds yet, the axis seeds them from its current
                    ' range converted to display units; otherwise the stored values win. For the x
                    ' axis only MaxX and MinX are tested, and a Gumbel x axis is not seeded.
                    If Double.IsNaN(_impostazioni.MaxX) AndAlso Double.IsNaN(_impostazioni.MinX) Then
                        Select Case Scala
                            Case ScalaAsse.Lineare
                                _impostazioni.SetAxisXScale(_min, _max, _tickP, _tickS)
                            Case ScalaAsse.Logaritmica
                                _impostazioni.SetAxisXScale(10 ^ _min, 10 ^ _max, _tickP, _tickS)
                        End Select
                    Else
                        ' SetMax runs before SetMin. Each raises RescaleGraph and writes the same
                        ' value back to the settings. The spacings are then copied in axis units,
                        ' replacing whatever UpdateFromSeries or the Max/Min setters computed.
                        SetMax(_impostazioni.MaxX)
                        SetMin(_impostazioni.MinX)
                        _tickP = _impostazioni.TickPx
                        _tickS = _impostazioni.TickSx
                    End If
                Case Enums.Asse.Assey
                    _titolo = _impostazioni.TitoloAsseY
                    _presenteTitolo = _impostazioni.TracciaTitoloY
                    _etichettePresenti = _impostazioni.TracciaEtichetteY
                    ' For both y axes the tick fields must also be NaN for the settings to count
                    ' as unseeded.
                    If Double.IsNaN(_impostazioni.MaxY) AndAlso Double.IsNaN(_impostazioni.MinY) AndAlso _
                       Double.IsNaN(_impostazioni.TickPy) AndAlso Double.IsNaN(_impostazioni.TickSy) Then
                        Select Case Scala
                            Case ScalaAsse.Lineare
                                _impostazioni.SetAxisYScale(_min, _max, _tickP, _tickS)
                            Case ScalaAsse.Logaritmica
                                _impostazioni.SetAxisYScale(10 ^ _min, 10 ^ _max, _tickP, _tickS)
                            Case ScalaAsse.Gumbel
                                ' Reduced variates are converted back to probabilities, so the
                                ' settings hold values such as 0.001 and 0.999, not -1.933 and
                                ' 6.907.
                                _impostazioni.SetAxisYScale(Math.Exp(-Math.Exp(-_min)), Math.Exp(-Math.Exp(-_max)), _tickP, _tickS)
                        End Select
                    Else
                        SetMax(_impostazioni.MaxY)
                        SetMin(_impostazioni.MinY)
                        _tickP = _impostazioni.TickPy
                        _tickS = _impostazioni.TickSy
                    End If
                Case Enums.Asse.Assey2
                    _titolo = _impostazioni.TitoloAsseY2
                    _presenteTitolo = _impostazioni.TracciaTitoloY2
                    _etichettePresenti = _impostazioni.TracciaEtichetteY2
                    If Double.IsNaN(_impostazioni.MaxY2) AndAlso Double.IsNaN(_impostazioni.MinY2) AndAlso _
                       Double.IsNaN(_impostazioni.TickPy2) AndAlso Double.IsNaN(_impostazioni.TickSy2) Then
                        Select Case Scala
                            Case ScalaAsse.Lineare
                                _impostazioni.SetAxisY2Scale(_min, _max, _tickP, _tickS)
                            Case ScalaAsse.Logaritmica
                                _impostazioni.SetAxisY2Scale(10 ^ _min, 10 ^ _max, _tickP, _tickS)
                            Case ScalaAsse.Gumbel
                                _impostazioni.SetAxisY2Scale(Math.Exp(-Math.Exp(-_min)), Math.Exp(-Math.Exp(-_max)), _tickP, _tickS)
                        End Select
                    Else
                        SetMax(_impostazioni.MaxY2)
                        SetMin(_impostazioni.MinY2)
                        _tickP = _impostazioni.TickPy2
                        _tickS = _impostazioni.TickSy2
                    End If
            End Select
        End Set
    End Property


#End Region

#Region "Metodi"


    ''' <summary>
    ''' Output units per axis unit, e.g. a length of 500 over the range 0..400 gives 1.25. Skipped
    ''' while the bounds still hold their unset sentinels or are equal.
    ''' </summary>
    Friend Sub UpdateScaleFactor(ByVal dimensione As Single)
        If Not Double.IsNegativeInfinity(Max) AndAlso Not Double.IsPositiveInfinity(Min) AndAlso _max <> _min Then
            _fattoreDiScala = dimensione / (_max - _min)
        End If
    End Sub

    ''' <summary>
    ''' Fits the axis to one series. The x axis reads the series' X extent and every other axis its
    ''' Y extent. Bounds pass through the rounding Min/Max setters, so each call can both widen and
    ''' round the range, and it recomputes the linear spacings.
    ''' </summary>
    Friend Sub UpdateFromSeries(ByVal datiSerie As Serie)
        If _tipo = Enums.Asse.Assex Then
            If Scala = ScalaAsse.Lineare Then
                ' Pulls a positive lower bound down to zero when the series asks for it and its
                ' data are all positive.
                If datiSerie.MinXToZero AndAlso datiSerie.MinX > 0 AndAlso _min > 0 Then
                    Min = 0
                ElseIf _min > datiSerie.MinX Then
                    Min = datiSerie.MinX
                End If

                If _max < datiSerie.MaxX Then
                    Max = datiSerie.MaxX
                End If

                ' A histogram that drives the x axis sets both spacings to its bin interval.
                ' Primary and secondary ticks then coincide, and DrawTickMarks draws no secondary
                ' ticks between them, since round(1) - 1 = 0.
                If datiSerie.Tipo = TipoSerie.Istogramma AndAlso datiSerie.UsaPerAsseX Then
                    TickP = datiSerie.IntervalloIstogramma
                    TickS = datiSerie.IntervalloIstogramma
                End If
            ElseIf Scala = ScalaAsse.Logaritmica Then
                ' The comparison is made in display units by raising the stored exponent. On the
                ' first call the +Infinity sentinel gives 10^+∞ = +∞, so the minimum is always
                ' taken from the series.
                If 10 ^ _min > datiSerie.MinX Then Min = datiSerie.MinX
                If 10 ^ _max < datiSerie.MaxX Then Max = datiSerie.MaxX
            End If
        ElseIf Scala = ScalaAsse.Lineare Then
            If datiSerie.MinYToZero AndAlso datiSerie.MinY > 0 AndAlso _min > 0 Then
                Min = 0
            ElseIf _min > datiSerie.MinY Then
                Min = datiSerie.MinY
            End If
            If _max < datiSerie.MaxY Then
                Max = datiSerie.MaxY
            End If
            ' A histogram on a linear y axis starts at zero even if an earlier step chose a
            ' negative minimum, and LockedToZero then reports True.
            If datiSerie.Tipo = TipoSerie.Istogramma Then
                'impostato a zero
                Min = 0
                _lockedToZero = True
            End If
        ElseIf Scala = ScalaAsse.Logaritmica Then
            If 10 ^ _min > datiSerie.MinY Then Min = datiSerie.MinY
            If 10 ^ _max < datiSerie.MaxY Then Max = datiSerie.MaxY
        ElseIf Scala = ScalaAsse.Gumbel Then
            ' Gumbel y axes ignore the series data and take the full table range, 0.001 to 0.999.
            Max = GumbelProbs(GumbelProbs.Length - 1)
            Min = GumbelProbs(0)
        End If
    End Sub

    ''' <summary>
    ''' On a linear axis both stored bounds are doubled and the setters round them again: 30..500
    ''' becomes 60..1000 with primary spacing 94. A negative minimum moves further down, while a
    ''' positive one moves up. On a logarithmic axis only the top exponent doubles (3 to 6, so 1000
    ''' becomes 10^6); Gumbel axes are unchanged.
    ''' </summary>
    Friend Sub ExpandRange()

        If Scala = ScalaAsse.Lineare Then
            Min = 2 * _min
            Max = 2 * _max
        ElseIf Scala = ScalaAsse.Logaritmica Then
            Max = 10 ^ (2 * _max)
        End If

    End Sub

    ''' <summary>
    ''' Tick positions are the stored axis-unit values themselves, not multiplied by
    ''' _fattoreDiScala, unlike DrawTickLabels and DrawTitle. posxy is the fixed coordinate of the
    ''' axis line, and tick lengths extend from it. Both pens are 0.1/DpiX wide and are disposed at
    ''' the end.
    ''' </summary>
    Friend Sub DrawTickMarks(ByVal g As Graphics, ByVal posxy As Single)
        If Not (AsseImpostato AndAlso _tickPpresenti) Then Exit Sub
        Dim pennaP As New Pen(_colTickP, 0.1 / g.DpiX)
        Dim pennaS As New Pen(_colTickS, 0.1 / g.DpiX)
        If _scala = ScalaAsse.Lineare Then
            If _tipo = Enums.Asse.Assex Then
                Dim val As Double
                ' Primary count is the number of whole spacings plus one: 30..500 with spacing 47
                ' gives 11 ticks, at 30, 77, …, 500. Between each pair, round(tickP/tickS) - 1
                ' secondary ticks are drawn (4 with the default 10/50 split), and any beyond _max
                ' are skipped.
                For index As Integer = 1 To Math.Round((_max - _min) / _tickP) + 1
                    val = _min + (index - 1) * _tickP
                    If val <= _max Then
                        g.DrawLine(pennaP, CSng(val), posxy, CSng(val), posxy + _lenTickP)
                    End If
                    If Not _tickSpresenti Then Continue For
                    For i As Integer = 1 To Math.Round(_tickP / _tickS, 0) - 1
                        If CSng(val + i * _tickS) <= _max Then
                            g.DrawLine(pennaS, CSng(val + i * _tickS), posxy, CSng(val + i * _tickS), posxy + _lenTickS)
                        End If
                    Next
                Next
            ElseIf _tipo = Enums.Asse.Assey OrElse (_tipo = Enums.Asse.Assey2 AndAlso Not _invertito) Then
                ' The y axis and a non-reversed second y axis are drawn at negated values, so
                ' larger numbers lie higher. Tick length is multiplied by -1 on y and +1 on the
                ' second y axis. The strict < test leaves out the tick that falls exactly on _max.
                Dim val As Double
                For index As Integer = 1 To Math.Round((_max - _min) / _tickP) + 1
                    val = -(_min + (index - 1) * _tickP)
                    If -val < _max Then
                        g.DrawLine(pennaP, posxy, CSng(val), posxy + _lenTickP * CInt(IIf(_tipo = Enums.Asse.Assey, -1, 1)), CSng(val))
                    End If
                    If Not _tickSpresenti Then Continue For
                    For i As Integer = 1 To Math.Round(_tickP / _tickS, 0) - 1
                        If -CSng(val - i * _tickS) < _max Then
                            g.DrawLine(pennaS, posxy, CSng(val - i * _tickS), posxy + _lenTickS * CInt(IIf(_tipo = Enums.Asse.Assey, -1, 1)), CSng(val - i * _tickS))
                        End If
                    Next
                Next
            Else
                ' Reached for a reversed second y axis. Here positions stay positive, so values
                ' grow downward.
                Dim val As Double
                For index As Integer = 1 To Math.Round((_max - _min) / _tickP) + 1
                    val = _min + (index - 1) * _tickP
                    If val < _max Then
                        g.DrawLine(pennaP, posxy, CSng(val), posxy + _lenTickP * CInt(IIf(_tipo = Enums.Asse.Assey, -1, 1)), CSng(val))
                    End If
                    If Not _tickSpresenti Then Continue For
                    For i As Integer = 1 To Math.Round(_tickP / _tickS, 0) - 1
                        If CSng(val + i * _tickS) < _max Then
                            g.DrawLine(pennaS, posxy, CSng(val + i * _tickS), posxy + _lenTickS * CInt(IIf(_tipo = Enums.Asse.Assey, -1, 1)), CSng(val + i * _tickS))
                        End If
                    Next
                Next
            End If
        ElseIf Scala = ScalaAsse.Logaritmica Then
            If _tipo = Enums.Asse.Assex Then
                ' One primary tick is drawn per _tickP step. The secondary loop runs from 2·10^val
                ' in steps of 10^val, and each tick is placed at its log10. For val = 1 and _tickP
                ' = 1 it covers 20, 30, …, 90, since the end 10^(val+1) - 10^val is 90. No
                ' secondary ticks follow the last primary tick.
                For val As Double = _min To _max Step _tickP
                    g.DrawLine(pennaP, CSng(val), posxy, CSng(val), posxy + _lenTickP)
                    If Not (val < _max) Then Continue For
                    Dim val2 As Double = 10 ^ val * 2
                    Dim step2 As Double = 10 ^ (val + _tickP) - 10 ^ val
                    If Not _tickSpresenti Then Continue For
                    ' log10 maps each multiple back to axis units: 20 lands at about 1.301,
                    ' between the decade ticks at 1 and 2.
                    For start As Double = val2 To step2 Step 10 ^ val
                        g.DrawLine(pennaS, CSng(Math.Log10(start)), posxy, CSng(Math.Log10(start)), posxy + _lenTickS)
                    Next
                Next
            ElseIf _tipo = Enums.Asse.Assey OrElse (_tipo = Enums.Asse.Assey2 AndAlso Not _invertito) Then
                ' Same decade logic as the x branch, with every position negated so larger values
                ' lie higher.
                For val As Double = -_min To -_max Step -_tickP
                    g.DrawLine(pennaP, posxy, CSng(val), posxy + _lenTickP * CInt(IIf(_tipo = Enums.Asse.Assey, -1, 1)), CSng(val))
                    If Not _tickSpresenti Then Continue For
                    If Not (-val < _max) Then Continue For
                    Dim val2 As Double = 10 ^ -val * 2
                    Dim step2 As Double = 10 ^ (-val + _tickP) - 10 ^ -val
                    For start As Double = val2 To step2 Step 10 ^ -val
                        g.DrawLine(pennaS, posxy, -CSng(Math.Log10(start)), posxy + _lenTickS * CInt(IIf(_tipo = Enums.Asse.Assey, -1, 1)), -CSng(Math.Log10(start)))
                    Next
                Next
            Else
                For val As Double = _min To _max Step _tickP
                    g.DrawLine(pennaP, posxy, CSng(val), posxy + _lenTickP * CInt(IIf(_tipo = Enums.Asse.Assey, -1, 1)), CSng(val))
                    If Not (val < _max) Then Continue For
                    Dim val2 As Double = 10 ^ val * 2
                    Dim step2 As Double = 10 ^ (val + _tickP) - 10 ^ val
                    If Not _tickSpresenti Then Continue For
                    For start As Double = val2 To step2 Step 10 ^ val
                        g.DrawLine(pennaS, posxy, CSng(Math.Log10(start)), posxy + _lenTickS * CInt(IIf(_tipo = Enums.Asse.Assey, -1, 1)), CSng(Math.Log10(start)))
                    Next
                Next
            End If
        ElseIf Scala = ScalaAsse.Gumbel Then
            ' Gumbel positions are ln(ln(1/p)), the negated reduced variate, matching the negated
            ' coordinates of the other y branches. The 0.0001 tolerance keeps ticks exactly at the
            ' clamped ends, 0.001 and 0.999, despite Single rounding.
            If _tipo = Enums.Asse.Assey AndAlso _tickSpresenti Then
                For Each val As Single In GumbelTickProbs
                    If -Math.Log(Math.Log(1 / val)) + 0.0001 >= Min And -Math.Log(Math.Log(1 / val)) - 0.0001 <= Max Then
                        g.DrawLine(pennaS, posxy, CSng(Math.Log(Math.Log(1 / val))), posxy + _lenTickS * CInt(IIf(_tipo = Enums.Asse.Assey, -1, 1)), CSng(Math.Log(Math.Log(1 / val))))
                    End If
                Next
            End If
            For Each val As Single In GumbelProbs
                ' On the second y axis only probabilities whose return period 1/(1-p) rounds to a
                ' listed period are drawn: 0.8 gives 5, 0.99 gives 100 and 0.999 gives 1000, while
                ' 0.5 gives 2 and is skipped. An x axis draws no Gumbel ticks.
                If Not (_tipo = Enums.Asse.Assey OrElse (_tipo = Enums.Asse.Assey2 AndAlso Array.IndexOf(GumbelReturnPeriods, CInt(1 / (1 - val))) <> -1)) Then Continue For
                If -Math.Log(Math.Log(1 / val)) + 0.0001 >= Min And -Math.Log(Math.Log(1 / val)) - 0.0001 <= Max Then
                    g.DrawLine(pennaP, posxy, CSng(Math.Log(Math.Log(1 / val))), posxy + _lenTickP * CInt(IIf(_tipo = Enums.Asse.Assey, -1, 1)), CSng(Math.Log(Math.Log(1 / val))))
                End If
            Next
        End If
        pennaP.Dispose()
        pennaS.Dispose()

    End Sub

    ''' <summary>
    ''' Walks the same positions as DrawTickMarks, but multiplies each by _fattoreDiScala and
    ''' offsets it by the measured text size. The text shows display values, such as 10^val on
    ''' logarithmic axes, formatted by the axis formatter.
    ''' </summary>
    Friend Sub DrawTickLabels(ByVal g As Graphics, ByVal posxy As Single)
        If Not (AsseImpostato And _etichettePresenti) Then Exit Sub
        If Scala = ScalaAsse.Lineare Then
            Dim testo As String
            Dim size As SizeF
            If _tipo = Enums.Asse.Assex Then
                Dim val As Double
                For index As Integer = 1 To Math.Round((_max - _min) / _tickP) + 1
                    val = _min + (index - 1) * _tickP
                    testo = _formatoNumAsse.GetFormato(val)
                    size = g.MeasureString(testo, _stileEtichette.Carattere)
                    If val <= _max Then
                        ' The label ends half a text height before posxy and is shifted by 0.4 of
                        ' its height along the value coordinate. For example, a label 40 wide and
                        ' 10 high at posxy 100 starts at 55.
                        g.DrawString(testo, _stileEtichette.Carattere, _stileEtichette.Brush, CSng(posxy - size.Width - 0.5 * size.Height), CSng(val * _fattoreDiScala - 0.4 * size.Height))
                    End If
                Next
            ElseIf _tipo = Enums.Asse.Assey OrElse (_tipo = Enums.Asse.Assey2 AndAlso Not _invertito) Then
                Dim val As Double
                For index As Integer = 1 To Math.Round((_max - _min) / _tickP) + 1
                    val = -(_min + (index - 1) * _tickP)
                    testo = _formatoNumAsse.GetFormato(-val)
                    size = g.MeasureString(testo, _stileEtichette.Carattere)
                    ' y labels end at posxy (x = posxy - width), and second y labels start at
                    ' posxy; both are centred on their tick. Unlike the marks, the label exactly
                    ' at _max is kept, because the test is <=.
                    If _tipo = Enums.Asse.Assey Then
                        If -val <= _max Then
                            g.DrawString(testo, _stileEtichette.Carattere, _stileEtichette.Brush, CSng(posxy - size.Width), CSng(val * _fattoreDiScala - size.Height / 2))
                        End If
                    Else
                        If -val <= _max Then
                            g.DrawString(testo, _stileEtichette.Carattere, _stileEtichette.Brush, CSng(posxy), CSng(val * _fattoreDiScala - size.Height / 2))
                        End If
                    End If
                Next
            Else
                Dim val As Double
                For index As Integer = 1 To Math.Round((_max - _min) / _tickP) + 1
                    val = _min + (index - 1) * _tickP
                    testo = _formatoNumAsse.GetFormato(val)
                    size = g.MeasureString(testo, _stileEtichette.Carattere)
                    If val <= _max Then
                        g.DrawString(testo, _stileEtichette.Carattere, _stileEtichette.Brush, CSng(posxy), CSng(val * _fattoreDiScala - size.Height / 2))
                    End If
                Next
            End If
        ElseIf Scala = ScalaAsse.Logaritmica Then
            If _tipo = Enums.Asse.Assex Then
                For val As Double = _min To _max Step _tickP
                    Dim testo As String = _formatoNumAsse.GetFormato(10 ^ val)
                    Dim size As SizeF = g.MeasureString(testo, _stileEtichette.Carattere)
                    g.DrawString(testo, _stileEtichette.Carattere, _stileEtichette.Brush, CSng(posxy - size.Width - 0.5 * size.Height), CSng(val * _fattoreDiScala - 0.4 * size.Height))
                Next
            ElseIf _tipo = Enums.Asse.Assey OrElse (_tipo = Enums.Asse.Assey2 AndAlso Not _invertito) Then
                For val As Double = -_min To -_max Step -_tickP
                    Dim testo As String = _formatoNumAsse.GetFormato(10 ^ -val)
                    Dim size As SizeF = g.MeasureString(testo, _stileEtichette.Carattere)
                    If _tipo = Enums.Asse.Assey Then
                        g.DrawString(testo, _stileEtichette.Carattere, _stileEtichette.Brush, CSng(posxy - size.Width), CSng(val * _fattoreDiScala - size.Height / 2))
                    Else
                        g.DrawString(testo, _stileEtichette.Carattere, _stileEtichette.Brush, CSng(posxy), CSng(val * _fattoreDiScala - size.Height / 2))
                    End If
                Next
            Else
                For val As Double = _min To _max Step _tickP
                    Dim testo As String = _formatoNumAsse.GetFormato(10 ^ val)
                    Dim size As SizeF = g.MeasureString(testo, _stileEtichette.Carattere)
                    g.DrawString(testo, _stileEtichette.Carattere, _stileEtichette.Brush, CSng(posxy), CSng(val * _fattoreDiScala - size.Height / 2))
                Next
            End If
        ElseIf Scala = ScalaAsse.Gumbel Then
            ' Gumbel labels use the same selection as the marks. The y axis prints the probability
            ' through Single.ToString rather than the axis formatter.
            For Each val As Single In GumbelProbs
                If Not (_tipo = Enums.Asse.Assey OrElse (_tipo = Enums.Asse.Assey2 AndAlso Array.IndexOf(GumbelReturnPeriods, CInt(1 / (1 - val))) <> -1)) Then Continue For
                If -Math.Log(Math.Log(1 / val)) + 0.0001 >= Min And -Math.Log(Math.Log(1 / val)) - 0.0001 <= Max Then
                    If _tipo = Enums.Asse.Assey Then
                        Dim testo As String = val.ToString
                        Dim size As SizeF = g.MeasureString(testo, _stileEtichette.Carattere)
                        g.DrawString(testo, _stileEtichette.Carattere, _stileEtichette.Brush, CSng(posxy - size.Width), CSng(Math.Log(Math.Log(1 / val)) * _fattoreDiScala - size.Height / 2))
                    Else
                        ' The second y axis prints the rounded return period, e.g. 0.98 gives 50.
                        Dim valoreIndice As Integer = CInt(1 / (1 - val))
                        Dim testo As String = valoreIndice.ToString
                        Dim size As SizeF = g.MeasureString(testo, _stileEtichette.Carattere)
                        g.DrawString(testo, _stileEtichette.Carattere, _stileEtichette.Brush, CSng(posxy), CSng(Math.Log(Math.Log(1 / val)) * _fattoreDiScala - size.Height / 2))
                    End If
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Centres the title on the middle of the range in output units. For 0..400 with factor 1.25
    ''' the centre is 250, so a title 60 wide starts at 220. The y title sits one text height before
    ''' posxy, and the second y title uses negated coordinates on both axes.
    ''' </summary>
    Friend Sub DrawTitle(ByVal g As Graphics, ByVal posxy As Single)
        If Not (AsseImpostato And _presenteTitolo) Then Exit Sub
        Dim size As SizeF = g.MeasureString(_titolo, _stileTitolo.Carattere)
        If _tipo = Enums.Asse.Assex Then
            g.DrawString(_titolo, _stileTitolo.Carattere, _stileTitolo.Brush, CSng((_min + (_max - _min) / 2) * _fattoreDiScala - size.Width / 2), posxy)
        ElseIf _tipo = Enums.Asse.Assey Then
            g.DrawString(_titolo, _stileTitolo.Carattere, _stileTitolo.Brush, CSng((_min + (_max - _min) / 2) * _fattoreDiScala - size.Width / 2), posxy - size.Height)
        ElseIf _tipo = Enums.Asse.Assey2 Then
            g.DrawString(_titolo, _stileTitolo.Carattere, _stileTitolo.Brush, CSng(-(_min + (_max - _min) / 2) * _fattoreDiScala - size.Width / 2), CSng(-(posxy + size.Height)))
        End If
    End Sub

    ''' <summary>
    ''' Same effect as setting ReverseOrder: only the flag changes, and the settings are not
    ''' updated.
    ''' </summary>
    Public Sub SetReverseOrder(ByVal value As Boolean)
        _invertito = value
        RaiseEvent RescaleGraph(Me, EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' Re-raises the RescaleGraph events of the two text styles and the number format with this
    ''' axis as sender, so listeners need to subscribe only to the axis.
    ''' </summary>
    Private Sub PropertyChanged(ByVal sender As Object, ByVal e As EventArgs) Handles _stileTitolo.RescaleGraph, _stileEtichette.RescaleGraph, _formatoNumAsse.RescaleGraph
        RaiseEvent RescaleGraph(Me, EventArgs.Empty)
    End Sub
#End Region

End Class
End Namespace
