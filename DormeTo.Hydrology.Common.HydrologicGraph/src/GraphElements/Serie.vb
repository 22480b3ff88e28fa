' Holds one data series of a hydrologic graph and draws it as bars, markers, lines, or lines with
' markers onto a GDI+ Graphics, plus its legend entry and a hit-test region. Points live in
' _datiSerie and are mapped to pixels through the two axes assigned via AsseX_Serie and
' AsseY_Serie, which must both be set before drawing or calling LimitiOggetto. Colours and hatch
' come from shared palettes indexed by IndiceSerie and depend on TipoStampa. Setters that change
' appearance raise RescaleGraph, and the same event from the label style and number format is
' forwarded with this series as sender. Line segments pass through ClipSegmento so only the part
' inside the axis ranges is drawn.
Imports DormeTo.Hydrology.Common.HydrologicGraph.Common
Imports DormeTo.Hydrology.Common.HydrologicGraph.Enums
Imports System.Drawing.Drawing2D

Namespace GraphElements
Public Class Serie
    Implements IGraphElement
    Private _indiceSerie As Integer
    ''' <summary>
    ''' Colour or black-and-white mode; it decides whether IndiceSerie and ResetColors pick palette
    ''' colours or black on white.
    ''' </summary>
    Private _tipoStampa As ModoStampa
    Private _zOrder As Integer
    Private _tipo As TipoSerie
    ''' <summary>
    ''' Points in insertion order; histogram width and line segments both rely on this order, since
    ''' consecutive items are paired.
    ''' </summary>
    Private _datiSerie As Collections.Generic.List(Of Punto)
    Private _nomeSerie As String
    Private _asseY2 As Boolean
    Private _usaPerAsseX As Boolean
    Private _minXToZero As Boolean
    Private _minYToZero As Boolean
    Private _motivo As HatchStyle
    Private _colSfondo As System.Drawing.Color
    Private _colPrimoPiano As System.Drawing.Color
    Private _drawLabels As Boolean
    ''' <summary>
    ''' WithEvents so their RescaleGraph events reach Elemento_RescaleGraph and are re-raised by
    ''' this series.
    ''' </summary>
    Private WithEvents _stileEtichette As StileTesto
    Private WithEvents _formatoNumEtichette As FormatoNumerico
    ''' <summary>
    ''' Percentage of the histogram interval that each bar actually fills, centred in its interval.
    ''' </summary>
    Private _fattoreLarghIstogramma As Integer
    Private _simboloIndicatore As TipoSimbolo
    Private _dimIndicatore As Integer
    Private _spessoreLinea As Integer

    ''' <summary>
    ''' Shared palettes filled once by the shared constructor: 12 colours and 14 hatch styles.
    ''' </summary>
    Private Shared _colori() As System.Drawing.Color
    Private Shared _motivi() As HatchStyle

    ''' <summary>
    ''' Takes most defaults from SettingsAccess.Settings. Index and print mode keep their default
    ''' values here, so colours and hatch stay unset until IndiceSerie or TipoStampa is assigned.
    ''' </summary>
    Sub New(ByVal tipo As TipoSerie, ByVal asseY2 As Boolean, ByVal usaPerAscisse As Boolean, ByVal setMinXToZero As Boolean, ByVal setMinYToZero As Boolean)
        _tipo = tipo
        _datiSerie = New List(Of Punto)
        _fattoreLarghIstogramma = SettingsAccess.Settings.SerieLarghezzaIstogramma
        _dimIndicatore = SettingsAccess.Settings.SerieDimIndicatore
        _asseY2 = asseY2
        _stileEtichette = New StileTesto(SettingsAccess.Settings.SerieStileEtichette.Name, SettingsAccess.Settings.SerieStileEtichette.Size, SettingsAccess.Settings.SerieStileEtichette.Style)
        _usaPerAsseX = usaPerAscisse
        _drawLabels = False
        ' Labels are formatted for the secondary Y axis when asseY2 is True, otherwise for the
        ' primary one, always on a linear scale.
        _formatoNumEtichette = New FormatoNumerico(CType(IIf(Not asseY2, Enums.Asse.Assey, Enums.Asse.Assey2), Enums.Asse), ScalaAsse.Lineare)
        _formatoNumEtichette.NumDecimali = SettingsAccess.Settings.SerieNumeroDecimaliEtichette
        _stileEtichette.Colore = SettingsAccess.Settings.SerieColoreEtichette
        _simboloIndicatore = SettingsAccess.Settings.SerieSimboloIndicatore
        _minXToZero = setMinXToZero
        _nomeSerie = String.Empty
        _spessoreLinea = SettingsAccess.Settings.SerieSpessoreLinea
        _minYToZero = setMinYToZero
    End Sub

    Shared Sub New()
        _colori = New System.Drawing.Color() {System.Drawing.Color.Fuchsia, System.Drawing.Color.LightGreen, System.Drawing.Color.Red, System.Drawing.Color.Yellow, System.Drawing.Color.Maroon, System.Drawing.Color.LightBlue, System.Drawing.Color.MediumBlue, System.Drawing.Color.Olive, System.Drawing.Color.YellowGreen, System.Drawing.Color.Black, System.Drawing.Color.BlueViolet, System.Drawing.Color.DarkGreen}
        _motivi = New HatchStyle() {HatchStyle.BackwardDiagonal, HatchStyle.Cross, HatchStyle.DarkDownwardDiagonal, HatchStyle.DarkHorizontal, HatchStyle.DarkUpwardDiagonal, HatchStyle.DarkVertical, HatchStyle.DashedDownwardDiagonal, HatchStyle.DashedHorizontal, HatchStyle.DashedUpwardDiagonal, HatchStyle.DashedVertical, HatchStyle.DiagonalBrick, HatchStyle.DiagonalCross, HatchStyle.Divot, HatchStyle.DottedDiamond}
    End Sub
    ''' <summary>
    ''' Equals the colour palette size, 12, because colour mode indexes _colori directly with the
    ''' series index.
    ''' </summary>
    Public Shared ReadOnly Property MaxNumSerie As Integer
        Get
            Return _colori.Length
        End Get
    End Property
    Public ReadOnly Property Tipo As TipoSerie
        Get
            Return _tipo
        End Get
    End Property

    ''' <summary>
    ''' In colour mode the index must be below MaxNumSerie, and in black-and-white mode below 14, or
    ''' the array lookups throw.
    ''' </summary>
    Public Property IndiceSerie As Integer
        Get
            Return _indiceSerie
        End Get

        Friend Set(ByVal value As Integer)
            _indiceSerie = value
            ' The default name is applied only while the name is still empty, so an explicit name
            ' survives later index changes; index 2 gives Descrizioni.DescrizioneIt0003 followed
            ' by "2".
            If _nomeSerie = String.Empty Then
                _nomeSerie = Descrizioni.DescrizioneIt0003 + _indiceSerie.ToString()
            End If

            ' In colour mode the background is the next palette colour, wrapping to the first
            ' for the last series. In black-and-white mode value indexes _motivi, which has 14
            ' entries.
            If _tipoStampa = ModoStampa.Colore Then
                _colPrimoPiano = _colori(value)
                ' Colour mode takes the hatch from settings rather than from _motivi.
                _motivo = SettingsAccess.Settings.SerieStileTratteggio
                _colSfondo = _colori((value + 1) Mod _colori.Length)
            ElseIf _tipoStampa = ModoStampa.BiancoNero Then
                _colPrimoPiano = System.Drawing.Color.Black
                _colSfondo = System.Drawing.Color.White
                _motivo = _motivi(value)
            End If
        End Set
    End Property

    Public Property TipoStampa As ModoStampa
        Get
            Return _tipoStampa
        End Get
        Set(ByVal value As ModoStampa)
            _tipoStampa = value
            ' ResetColors sets only the two colours, so the hatch chosen earlier by IndiceSerie is
            ' kept when the mode changes.
            ResetColors()
        End Set
    End Property

    Public Property ZOrder As Integer
        Get
            Return _zOrder
        End Get
        Set(ByVal value As Integer)
            _zOrder = value
        End Set
    End Property
    ''' <summary>
    ''' The live list is returned, so callers add or remove points directly; that raises no
    ''' RescaleGraph.
    ''' </summary>
    Public ReadOnly Property DatiSerie As Collections.Generic.List(Of Punto)
        Get
            Return _datiSerie
        End Get
    End Property
    Public Property NomeSerie As String
        Get
            Return _nomeSerie
        End Get
        Set(ByVal value As String)
            _nomeSerie = value
            ' Every appearance setter raises RescaleGraph so listeners learn the series changed.
            RaiseEvent RescaleGraph(Me, EventArgs.Empty)
        End Set
    End Property
    Public ReadOnly Property AsseY2 As Boolean
        Get
            Return _asseY2
        End Get
    End Property
    Public Property UsaPerAsseX As Boolean
        Get
            Return _usaPerAsseX
        End Get
        Friend Set(ByVal value As Boolean)
            _usaPerAsseX = value
        End Set
    End Property
    Public ReadOnly Property MinXToZero As Boolean
        Get
            Return _minXToZero
        End Get
    End Property

    Public ReadOnly Property MinYToZero As Boolean
        Get
            Return _minYToZero
        End Get
    End Property

    ''' <summary>
    ''' The bar width in X units is the gap between the first two points, so all points are assumed
    ''' evenly spaced and sorted; X values 0 and 10 give 10. It is NaN for non-histograms or fewer
    ''' than two points.
    ''' </summary>
    Public ReadOnly Property IntervalloIstogramma As Double
        Get
            If _tipo = TipoSerie.Istogramma Then
                If _datiSerie.Count > 1 Then
                    Dim primoPunto As Punto = _datiSerie(1)
                    Return primoPunto.X - _datiSerie(0).X
                Else
                    Return Double.NaN
                End If
            End If
            Return Double.NaN
        End Get
    End Property

    ''' <summary>
    ''' MinX, MaxX, MinY and MaxY scan every point and return NaN for an empty series, so callers
    ''' must handle NaN before using them as axis limits.
    ''' </summary>
    Public ReadOnly Property MinX As Double
        Get
            If _datiSerie.Count = 0 Then
                Return Double.NaN
            End If
            Dim valoreMinimo As Double = Double.PositiveInfinity
            For Each punto As Punto In _datiSerie
                If punto.X < valoreMinimo Then
                    valoreMinimo = punto.X
                End If
            Next
            Return valoreMinimo
        End Get
    End Property

    Public ReadOnly Property MaxX As Double
        Get
            If _datiSerie.Count = 0 Then
                Return Double.NaN
            End If
            Dim valoreMassimo As Double = Double.NegativeInfinity
            For Each punto As Punto In _datiSerie
                If punto.X > valoreMassimo Then
                    valoreMassimo = punto.X
                End If
            Next
            Return valoreMassimo
        End Get
    End Property

    Public ReadOnly Property MinY As Double
        Get
            If _datiSerie.Count = 0 Then
                Return Double.NaN
            End If
            Dim valoreMinimo As Double = Double.PositiveInfinity
            For Each punto As Punto In _datiSerie
                If punto.Y < valoreMinimo Then
                    valoreMinimo = punto.Y
                End If
            Next
            Return valoreMinimo
        End Get
    End Property

    Public ReadOnly Property MaxY As Double
        Get
            If _datiSerie.Count = 0 Then
                Return Double.NaN
            End If
            Dim valoreMassimo As Double = Double.NegativeInfinity
            For Each punto As Punto In _datiSerie
                If punto.Y > valoreMassimo Then
                    valoreMassimo = punto.Y
                End If
            Next
            Return valoreMassimo
        End Get
    End Property

    Public Property Motivo As HatchStyle
        Get
            Return _motivo
        End Get
        Set(ByVal value As HatchStyle)
            _motivo = value
            RaiseEvent RescaleGraph(Me, EventArgs.Empty)
        End Set
    End Property

    Public Property ColSfondo As System.Drawing.Color
        Get
            Return _colSfondo
        End Get
        Set(ByVal value As System.Drawing.Color)
            _colSfondo = value
            RaiseEvent RescaleGraph(Me, EventArgs.Empty)
        End Set
    End Property

    Public Property ColPrimoPiano As System.Drawing.Color
        Get
            Return _colPrimoPiano
        End Get
        Set(ByVal value As System.Drawing.Color)
            _colPrimoPiano = value
            RaiseEvent RescaleGraph(Me, EventArgs.Empty)
        End Set
    End Property

    Public Property SimboloIndicatore As TipoSimbolo
        Get
            Return _simboloIndicatore
        End Get
        Set(ByVal value As TipoSimbolo)
            _simboloIndicatore = value
            RaiseEvent RescaleGraph(Me, EventArgs.Empty)
        End Set
    End Property

    Public Property DimIndicatore As Integer
        Get
            Return _dimIndicatore
        End Get
        Set(ByVal value As Integer)
            _dimIndicatore = value
            RaiseEvent RescaleGraph(Me, EventArgs.Empty)
        End Set
    End Property


    Public Property SpessoreLinea As Integer
        Get
            Return _spessoreLinea
        End Get
        Set(ByVal value As Integer)
            _spessoreLinea = value
            RaiseEvent RescaleGraph(Me, EventArgs.Empty)
        End Set
    End Property

    Public Property DrawLabels As Boolean
        Get
            Return _drawLabels
        End Get
        Set(ByVal value As Boolean)
            _drawLabels = value
            RaiseEvent RescaleGraph(Me, EventArgs.Empty)

            ' Only indices 0 to 2 have a stored label flag; other series change _drawLabels
            ' without persisting it.
            If _impostazioni IsNot Nothing Then
                Select Case IndiceSerie
                    Case 0
                        _impostazioni.Serie1Label = _drawLabels
                    Case 1
                        _impostazioni.Serie2Label = _drawLabels
                    Case 2
                        _impostazioni.Serie3Label = _drawLabels
                End Select
            End If
        End Set
    End Property


    Public ReadOnly Property StileEtichette As StileTesto
        Get
            Return _stileEtichette
        End Get
    End Property

    Public ReadOnly Property FormatoNumEtichette As FormatoNumerico
        Get
            Return _formatoNumEtichette
        End Get
    End Property

    Public Property FattoreLarghIstogramma As Integer
        Get
            Return _fattoreLarghIstogramma
        End Get
        Set(ByVal value As Integer)
            _fattoreLarghIstogramma = value
            RaiseEvent RescaleGraph(Me, EventArgs.Empty)
        End Set
    End Property


    Private _asseX As Asse
    Public Property AsseX_Serie As Asse
        Get
            Return _asseX
        End Get
        Set(ByVal value As Asse)
            _asseX = value
        End Set
    End Property

    Private _asseY As Asse
    ''' <summary>
    ''' +1 when the Y axis is reversed, -1 otherwise, so larger Y values get smaller, higher screen
    ''' offsets on a normal axis.
    ''' </summary>
    Private _segnoY As Integer
    Public Property AsseY_Serie As Asse
        Get
            Return _asseY
        End Get
        Set(ByVal value As Asse)
            _asseY = value
            ' The assigned axis must not be Nothing, since ReverseOrder is read at once.
            _segnoY = CInt(IIf(_asseY.ReverseOrder, 1, -1))
        End Set
    End Property

    ''' <summary>
    ''' Builds a region in drawing-area pixels for hit testing: rectangles for bars, or a band
    ''' around the polyline for line series.
    ''' </summary>
    Public ReadOnly Property LimitiOggetto(ByVal area As DrawArea) As Region Implements IGraphElement.LimitiOggetto
        Get
            Dim y0 As Single
            ' x0 and y0 turn axis-relative offsets into area pixels. With GraphArea.X 50, axis Min
            ' 2 and ScaleFactor 10, x0 is 30, so X=2 lands at 30+20=50, the left edge.
            Dim x0 As Single = area.GraphArea.X - CSng(_asseX.Min) * _asseX.ScaleFactor
            If Not _asseY.ReverseOrder Then
                ' On a normal axis the offsets are -y*ScaleFactor, so y=Min maps to the bottom
                ' edge of the graph area.
                y0 = area.GraphArea.Y + area.GraphArea.Height + CSng(_asseY.Min) * _asseY.ScaleFactor
            Else
                y0 = area.GraphArea.Y - CSng(_asseY.Min) * _asseY.ScaleFactor
            End If
            Dim points As New Collections.Generic.List(Of PointF)

            ' Half thickness in pixels of the clickable band around a line.
            Const semispessoreLinee As Integer = 3

            If _tipo = TipoSerie.Istogramma Then
                Dim gp As New GraphicsPath()
                For Each punto As Punto In _datiSerie
                    ' Bars use the full interval width here, not the narrower width scaled by
                    ' FattoreLarghIstogramma, and heights are clamped to the axis Max.
                    If punto.X >= AsseX_Serie.MinValue AndAlso punto.X + IntervalloIstogramma <= AsseX_Serie.MaxValue Then
                        Dim y As Double = punto(AsseY_Serie.Scala)
                        If y > AsseY_Serie.Max Then
                            y = AsseY_Serie.Max
                        End If
                        Dim larghezza As Single = CSng(IntervalloIstogramma)

                        If Not AsseY_Serie.ReverseOrder Then
                            gp.AddRectangle(New RectangleF(x0 + CSng(punto.X * AsseX_Serie.ScaleFactor), _
                                                                y0 + CSng(-y * AsseY_Serie.ScaleFactor), _
                                                                larghezza * AsseX_Serie.ScaleFactor, _
                                                                CSng(y * AsseY_Serie.ScaleFactor)))
                        Else
                            gp.AddRectangle(New RectangleF(x0 + CSng(punto.X * AsseX_Serie.ScaleFactor), _
                                                                y0, _
                                                                larghezza * AsseX_Serie.ScaleFactor, _
                                                                CSng(y * AsseY_Serie.ScaleFactor)))
                        End If
                    End If
                Next
                Return New Region(gp)
            End If

            ' The forward pass shifts each clipped vertex up by semispessoreLinee, and the
            ' backward pass below shifts them down, so the two passes form one closed outline 6
            ' pixels tall around the line.
            Dim x1, y1, x2, y2 As Single
            For i As Integer = 0 To _datiSerie.Count - 2
                Dim punto1 As Punto = _datiSerie(i)
                Dim punto2 As Punto = _datiSerie(i + 1)
                ClipSegmento(punto1, punto2, x1, y1, x2, y2)
                If i = 0 Then
                    points.Add(New PointF(x0 + x1, y0 + y1 - semispessoreLinee))
                End If
                points.Add(New PointF(x0 + x2, y0 + y2 - semispessoreLinee))
            Next

            Dim xRitorno1, yRitorno1, xRitorno2, yRitorno2 As Single
            ' Walking the segments in reverse closes the outline back to the first point; with
            ' fewer than two points neither loop runs and the region is empty.
            For i As Integer = _datiSerie.Count - 2 To 0 Step -1
                Dim punto1 As Punto = _datiSerie(i)
                Dim punto2 As Punto = _datiSerie(i + 1)
                ClipSegmento(punto1, punto2, xRitorno1, yRitorno1, xRitorno2, yRitorno2)
                If i = _datiSerie.Count - 2 Then
                    points.Add(New PointF(x0 + xRitorno2, y0 + yRitorno2 + semispessoreLinee))
                End If
                points.Add(New PointF(x0 + xRitorno1, y0 + yRitorno1 + semispessoreLinee))
            Next

            Dim contorno As New GraphicsPath()
            If points.Count > 0 Then
                contorno.AddLines(points.ToArray())
            End If
            Return New Region(contorno)
        End Get
    End Property

    Public ReadOnly Property Descrizione As String Implements IGraphElement.Descrizione
        Get
            Return Common.Descrizioni.DescrizioneIt0002 + NomeSerie
        End Get
    End Property

    ''' <summary>
    ''' Selection source; when it is Nothing the series is never drawn as selected.
    ''' </summary>
    Friend _graphContext As GraphSelection

    Private _impostazioni As Impostazioni
    ''' <summary>
    ''' Assigning settings loads the stored label flag for indices 0 to 2 without raising
    ''' RescaleGraph.
    ''' </summary>
    Friend Property Settings As Impostazioni
        Get
            Return _impostazioni
        End Get
        Set(ByVal value As Impostazioni)
            _impostazioni = value
            If _impostazioni IsNot Nothing Then
                Select Case IndiceSerie
                    Case 0
                        _drawLabels = _impostazioni.Serie1Label
                    Case 1
                        _drawLabels = _impostazioni.Serie2Label
                    Case 2
                        _drawLabels = _impostazioni.Serie3Label
                End Select
            End If
        End Set
    End Property

    Public Event RescaleGraph(ByVal sender As Object, ByVal e As EventArgs)

    ''' <summary>
    ''' Draws nothing until both axes are assigned.
    ''' </summary>
    Friend Sub DrawSerie(ByVal f As Graphics)
        If Me.AsseX_Serie IsNot Nothing AndAlso Me.AsseY_Serie IsNot Nothing Then
            If _tipo = TipoSerie.Istogramma Then
                DisegnaIstogramma(f)
            ElseIf _tipo = TipoSerie.Punti Then
                DisegnaPunti(f)

            ElseIf _tipo = TipoSerie.Linee Then
                DisegnaLinee(f)

            ElseIf _tipo = TipoSerie.LineeConIndicatori Then
                ' Lines come first so the markers are painted over them.
                DisegnaLinee(f)
                DisegnaPunti(f)
            End If
        End If
    End Sub

#Region "DrawData"

    ''' <summary>
    ''' Draws the name beside a sample symbol that is sized from the entry height and the legend
    ''' symbol space.
    ''' </summary>
    Friend Sub DrawLegendEntry(ByVal f As Graphics, ByVal legendaGrafico As Legenda, ByVal x As Single, ByVal y As Single)
        ' The symbol is 70% of the entry height with a 15% top offset, leaving 15% below, so it is
        ' centred vertically.
        Dim altezzaSimbolo As Single = legendaGrafico.AltezzaVoceLegenda(f) * 0.7F
        Dim semialtezza As Single = 0.15F * legendaGrafico.AltezzaVoceLegenda(f)
        Dim larghezzaSimbolo As Single = legendaGrafico.SpazioSimboli * 0.8F
        ' About 10% of the symbol space on the left, with an 80% symbol width, centres the symbol
        ' horizontally within that space.
        Dim marginGap As Single = 0.099999994F * legendaGrafico.SpazioSimboli

        ' The text starts at x + SpazioSimboli and is centred on the entry's middle line using its
        ' measured height.
        Dim dimTesto As SizeF = f.MeasureString(_nomeSerie, legendaGrafico.StileVoceLegenda.Carattere)
        f.DrawString(_nomeSerie, legendaGrafico.StileVoceLegenda.Carattere, legendaGrafico.StileVoceLegenda.Brush, x + legendaGrafico.SpazioSimboli, y + (legendaGrafico.AltezzaVoceLegenda(f) / 2.0F) - (dimTesto.Height / 2.0F))
        Select Case _tipo
            Case TipoSerie.Istogramma
                Using pennello As New HatchBrush(_motivo, _colPrimoPiano, _colSfondo), bordo As New Pen(Color.Black, CSng((0.1 / f.DpiX)))
                    f.FillRectangle(pennello, x + marginGap, y + semialtezza, larghezzaSimbolo, altezzaSimbolo)
                    f.DrawRectangle(bordo, x + marginGap, y + semialtezza, larghezzaSimbolo, altezzaSimbolo)
                End Using
            Case TipoSerie.Punti
                DisegnaSimbolo(f, CSng(x + (legendaGrafico.SpazioSimboli / 2.0)), y + (legendaGrafico.AltezzaVoceLegenda(f) / 2.0F))
            Case TipoSerie.Linee
                Using penna As New Pen(_colPrimoPiano, _spessoreLinea)
                    f.DrawLine(penna, x + marginGap, y + (legendaGrafico.AltezzaVoceLegenda(f) / 2.0F), x + marginGap + larghezzaSimbolo, y + (legendaGrafico.AltezzaVoceLegenda(f) / 2.0F))
                End Using
            Case TipoSerie.LineeConIndicatori
                Using penna As New Pen(_colPrimoPiano, _spessoreLinea)
                    f.DrawLine(penna, x + marginGap, y + (legendaGrafico.AltezzaVoceLegenda(f) / 2.0F), x + marginGap + larghezzaSimbolo, y + (legendaGrafico.AltezzaVoceLegenda(f) / 2.0F))
                End Using
                DisegnaSimbolo(f, CSng(x + (legendaGrafico.SpazioSimboli / 2.0)), y + (legendaGrafico.AltezzaVoceLegenda(f) / 2.0F))
        End Select

    End Sub

    ''' <summary>
    ''' Draws one bar per point that fits in the X range, starting at the point's X and spanning
    ''' IntervalloIstogramma, then adds the value label.
    ''' </summary>
    Private Sub DisegnaIstogramma(ByVal f As Graphics)
        Dim ass As Asse = AsseX_Serie

        Dim assY As Asse = AsseY_Serie

        Dim pennello As HatchBrush

        Dim primoPianoSerie As System.Drawing.Color
        ' A selected series is drawn with a red-on-white hatch and red borders, ignoring its own
        ' colours.
        If _graphContext IsNot Nothing AndAlso _graphContext.IsSelected(Me) Then
            pennello = New HatchBrush(_motivo, System.Drawing.Color.Red, System.Drawing.Color.White)
            primoPianoSerie = System.Drawing.Color.Red
        Else
            pennello = New HatchBrush(_motivo, _colPrimoPiano, _colSfondo)
            primoPianoSerie = System.Drawing.Color.Black
        End If

        Dim pennaBordo As New Pen(primoPianoSerie, CSng(0.1 / f.DpiX))

        Dim larghezzaIstogramma As Single = CSng(IntervalloIstogramma)

        ' Drawn bar width: interval 10 with factor 80 gives 8, so the bar is offset by (10-8)/2=1
        ' and spans X+1 to X+9, with its label centred at X+5.
        Dim scala As Single = CSng(larghezzaIstogramma * _fattoreLarghIstogramma / 100.0F)
        For Each punto As Punto In _datiSerie
            ' A bar is skipped unless its whole interval lies within the axis range; with a NaN
            ' interval, as for a single point, this test is false and nothing is drawn.
            If punto.X >= ass.MinValue AndAlso punto.X + IntervalloIstogramma <= ass.MaxValue Then
                ' The label shows the raw Y value even on a logarithmic axis, where the bar height
                ' uses the transformed value.
                Dim testoValore As String = _formatoNumEtichette.GetFormato(punto.Y)
                ' Bars within the axis are drawn whole; taller bars take the clipped branch below.
                If punto.Y <= assY.MaxValue Then
                    Dim value As Double = punto(assY.Scala)
                    If Not assY.ReverseOrder Then
                        f.FillRectangle(pennello, CSng(punto.X + (larghezzaIstogramma - scala) / 2.0F) * ass.ScaleFactor, CSng(-value) * assY.ScaleFactor, scala * ass.ScaleFactor, CSng(value * assY.ScaleFactor))
                        f.DrawRectangle(pennaBordo, CSng(punto.X + (larghezzaIstogramma - scala) / 2.0F) * ass.ScaleFactor, CSng(-value) * assY.ScaleFactor, scala * ass.ScaleFactor, CSng(value) * assY.ScaleFactor)
                        Dim dimensioniValore As SizeF = f.MeasureString(testoValore, _stileEtichette.Carattere)
                        ' True when a label centred on the bar top would reach past MaxValue,
                        ' measured in axis units; the label is then moved down inside the bar.
                        Dim algViolata As Boolean = -punto.Y - dimensioniValore.Height / assY.ScaleFactor < -assY.MaxValue
                        DisegnaEtichetta(f, testoValore, CSng(punto.X + larghezzaIstogramma / 2.0F) * ass.ScaleFactor, CSng(-value * assY.ScaleFactor), CType(IIf(algViolata, Direzione.Down, Direzione.Center), Direzione))
                    Else
                        f.FillRectangle(pennello, CSng(punto.X + (larghezzaIstogramma - scala) / 2.0F) * ass.ScaleFactor, CSng(0), scala * ass.ScaleFactor, CSng(value) * assY.ScaleFactor)
                        f.DrawRectangle(pennaBordo, CSng(punto.X + (larghezzaIstogramma - scala) / 2.0F) * ass.ScaleFactor, CSng(0), scala * ass.ScaleFactor, CSng(value) * assY.ScaleFactor)
                        Dim dimensioniValore As SizeF = f.MeasureString(testoValore, _stileEtichette.Carattere)
                        Dim algViolata As Boolean = punto.Y + dimensioniValore.Height / assY.ScaleFactor > assY.MaxValue
                        DisegnaEtichetta(f, testoValore, CSng(punto.X + larghezzaIstogramma / 2.0F) * ass.ScaleFactor, CSng(value * assY.ScaleFactor), CType(IIf(algViolata, Direzione.Down, Direzione.Center), Direzione))
                    End If
                ElseIf assY.Max <> Double.NegativeInfinity Then
                    Dim valore As Double
                    ' On a logarithmic axis the top is log10 of MaxValue, matching the transformed
                    ' values that punto(...) supplies for this scale.
                    valore = If(assY.Scala = ScalaAsse.Lineare, assY.MaxValue, Math.Log10(assY.MaxValue))

                    ' Two extra pixels beyond the axis limit: dividing by ScaleFactor and
                    ' multiplying back yields exactly 2 pixels.
                    Dim spessoreBordo As Integer = 2
                    If Not assY.ReverseOrder Then
                        f.FillRectangle(pennello, CSng(punto.X + (larghezzaIstogramma - scala) / 2.0F) * ass.ScaleFactor, CSng(-valore - spessoreBordo / assY.ScaleFactor) * assY.ScaleFactor, scala * ass.ScaleFactor, CSng(valore + spessoreBordo / assY.ScaleFactor) * assY.ScaleFactor)
                        ' Clipped bars get only their two side lines, with no edge at the cut end,
                        ' so they read as continuing past the axis.
                        f.DrawLine(pennaBordo, CSng(punto.X + (larghezzaIstogramma - scala) / 2.0F) * ass.ScaleFactor, CSng(-valore - spessoreBordo / assY.ScaleFactor) * assY.ScaleFactor, CSng(punto.X + (larghezzaIstogramma - scala) / 2.0F) * ass.ScaleFactor, CSng(assY.Min * assY.ScaleFactor))
                        f.DrawLine(pennaBordo, CSng(punto.X + (larghezzaIstogramma - scala) / 2.0F + scala) * ass.ScaleFactor, CSng(-valore - spessoreBordo / assY.ScaleFactor) * assY.ScaleFactor, CSng(punto.X + (larghezzaIstogramma - scala) / 2.0F + scala) * ass.ScaleFactor, CSng(assY.Min * assY.ScaleFactor))

                        DisegnaEtichetta(f, testoValore, CSng(punto.X + larghezzaIstogramma / 2.0F) * ass.ScaleFactor, CSng(-valore * assY.ScaleFactor), Direzione.Down)
                    Else
                        ' On a reversed axis the bar grows downward from Min, so a bottom edge is
                        ' drawn at Min and the label goes above the cut end.
                        f.FillRectangle(pennello, CSng(punto.X + (larghezzaIstogramma - scala) / 2.0F) * ass.ScaleFactor, CSng(assY.Min * assY.ScaleFactor), scala * ass.ScaleFactor, CSng(valore + spessoreBordo / assY.ScaleFactor) * assY.ScaleFactor)
                        f.DrawLine(pennaBordo, CSng(punto.X + (larghezzaIstogramma - scala) / 2.0F) * ass.ScaleFactor, CSng(assY.Min * assY.ScaleFactor), CSng(punto.X + (larghezzaIstogramma - scala) / 2.0F) * ass.ScaleFactor, CSng(valore + spessoreBordo / assY.ScaleFactor) * assY.ScaleFactor)
                        f.DrawLine(pennaBordo, CSng(punto.X + (larghezzaIstogramma - scala) / 2.0F + scala) * ass.ScaleFactor, CSng(assY.Min * assY.ScaleFactor), CSng(punto.X + (larghezzaIstogramma - scala) / 2.0F + scala) * ass.ScaleFactor, CSng(valore + spessoreBordo / assY.ScaleFactor) * assY.ScaleFactor)
                        f.DrawLine(pennaBordo, CSng(punto.X + (larghezzaIstogramma - scala) / 2.0F) * ass.ScaleFactor, CSng(assY.Min * assY.ScaleFactor), CSng(punto.X + (larghezzaIstogramma - scala) / 2.0F + scala) * ass.ScaleFactor, CSng(assY.Min * assY.ScaleFactor))
                        DisegnaEtichetta(f, testoValore, CSng(punto.X + larghezzaIstogramma / 2.0F) * ass.ScaleFactor, CSng(valore * assY.ScaleFactor), Direzione.Up)
                    End If

                End If
            End If
        Next
        pennaBordo.Dispose()
        pennello.Dispose()
    End Sub

    ''' <summary>
    ''' Draws a marker and a label, placed to the right, for each point inside both axis ranges.
    ''' </summary>
    Private Sub DisegnaPunti(ByVal f As Graphics)

        For Each punto As Punto In _datiSerie
            If punto.X >= AsseX_Serie.MinValue AndAlso punto.X <= AsseX_Serie.MaxValue AndAlso punto.Y >= AsseY_Serie.MinValue AndAlso punto.Y <= AsseY_Serie.MaxValue Then
                Dim testoValore As String = _formatoNumEtichette.GetFormato(punto.Y)
                Dim x As Double = punto.TransfX(AsseX_Serie.Scala)
                Dim y As Double = punto(AsseY_Serie.Scala)
                DisegnaSimbolo(f, CSng((x * AsseX_Serie.ScaleFactor)), CSng((_segnoY * y * AsseY_Serie.ScaleFactor)))
                ' The label is shifted right by one and a half marker sizes so it clears the
                ' symbol.
                DisegnaEtichetta(f, testoValore, CSng(((x * AsseX_Serie.ScaleFactor) + (1.5 * _dimIndicatore))), CSng((_segnoY * y * AsseY_Serie.ScaleFactor)), Direzione.Right)
            End If
        Next

        ' For a selected series the points are also joined by lines, which DisegnaLinee draws in
        ' red.
        If _graphContext IsNot Nothing AndAlso _graphContext.IsSelected(Me) Then
            DisegnaLinee(f)
        End If
    End Sub

    Private Sub DisegnaLinee(ByVal f As Graphics)
        Dim punto2 As Punto
        Dim x1, y1, x2, y2 As Single
        ' A selected series is drawn in red. One pen serves every segment.
        Using penna As Pen = If(_graphContext IsNot Nothing AndAlso _graphContext.IsSelected(Me), New Pen(System.Drawing.Color.Red, 1.0F), New Pen(_colPrimoPiano, _spessoreLinea))
            ' Consecutive points are paired, so a series with fewer than two points draws no line.
            For i As Integer = 0 To _datiSerie.Count - 2
                Dim punto1 As Punto = _datiSerie(i)
                punto2 = _datiSerie(i + 1)
                ClipSegmento(punto1, punto2, x1, y1, x2, y2)
                f.DrawLine(penna, x1, y1, x2, y2)
            Next
        End Using
    End Sub

    ''' <summary>
    ''' The outputs are pixel offsets from the axis origin, with Y multiplied by _segnoY. When both
    ''' ends lie outside and the segment misses the axis rectangle, nothing is assigned, so the
    ''' ByRef variables keep the values the caller passed in.
    ''' </summary>
    Private Sub ClipSegmento(ByVal punto1 As Punto, ByVal punto2 As Punto, ByRef x1 As Single, ByRef y1 As Single, ByRef x2 As Single, ByRef y2 As Single)
        ' Coordinates are taken in axis scale units, so clipping happens before conversion to
        ' pixels.
        Dim px1 As Double = punto1.TransfX(AsseX_Serie.Scala)
        Dim py1 As Double = punto1(AsseY_Serie.Scala)
        Dim px2 As Double = punto2.TransfX(AsseX_Serie.Scala)
        Dim py2 As Double = punto2(AsseY_Serie.Scala)
        Dim xMin As Double = AsseX_Serie.Min
        Dim yMin As Double = AsseY_Serie.Min
        Dim xMax As Double = AsseX_Serie.Max
        Dim yMax As Double = AsseY_Serie.Max
        ' Line equation y = pendenza*x + intercetta, used to find where the segment meets each
        ' axis edge when exactly one end is inside.
        Dim pendenza As Double = (py2 - py1) / (px2 - px1)
        Dim intercetta As Double = py1 - (pendenza * px1)
        Dim xSuYMin As Double = (yMin - intercetta) / pendenza
        Dim xSuYMax As Double = (yMax - intercetta) / pendenza
        Dim ySuXMin As Double = pendenza * xMin + intercetta
        Dim ySuXMax As Double = pendenza * xMax + intercetta

        ' The four cases are: both ends inside, only the first inside, only the second inside, or
        ' neither inside.
        If PuntoInterno(px1, py1, xMin, xMax, yMin, yMax) AndAlso PuntoInterno(px2, py2, xMin, xMax, yMin, yMax) Then
            x1 = CSng((px1 * AsseX_Serie.ScaleFactor))
            y1 = CSng((_segnoY * py1 * AsseY_Serie.ScaleFactor))
            x2 = CSng((px2 * AsseX_Serie.ScaleFactor))
            y2 = CSng((_segnoY * py2 * AsseY_Serie.ScaleFactor))
        ElseIf PuntoInterno(px1, py1, xMin, xMax, yMin, yMax) AndAlso Not PuntoInterno(px2, py2, xMin, xMax, yMin, yMax) Then
            x1 = CSng((px1 * AsseX_Serie.ScaleFactor))
            y1 = CSng((_segnoY * py1 * AsseY_Serie.ScaleFactor))
            ' Crossing points are tried in order: the right edge, then the top edge, then the
            ' bottom edge. With both axes 0..10, (5,5) to (15,10) has slope 0.5 and intercept 2.5;
            ' at x=10 y is 7.5, so the end becomes (10, 7.5).
            If ySuXMax >= yMin AndAlso ySuXMax <= yMax Then
                x2 = CSng((xMax * AsseX_Serie.ScaleFactor))
                y2 = CSng((_segnoY * ySuXMax * AsseY_Serie.ScaleFactor))
            ElseIf py2 > yMax AndAlso xSuYMax >= xMin AndAlso xSuYMax <= xMax Then
                x2 = CSng((xSuYMax * AsseX_Serie.ScaleFactor))
                y2 = CSng((_segnoY * yMax * AsseY_Serie.ScaleFactor))
            ElseIf py2 < yMin AndAlso xSuYMin >= xMin AndAlso xSuYMin <= xMax Then
                x2 = CSng((xSuYMin * AsseX_Serie.ScaleFactor))
                y2 = CSng((_segnoY * yMin * AsseY_Serie.ScaleFactor))
            End If
        ElseIf Not PuntoInterno(px1, py1, xMin, xMax, yMin, yMax) AndAlso PuntoInterno(px2, py2, xMin, xMax, yMin, yMax) Then
            x2 = CSng((px2 * AsseX_Serie.ScaleFactor))
            y2 = CSng((_segnoY * py2 * AsseY_Serie.ScaleFactor))
            ' Mirror of the case above, trying the left edge first.
            If ySuXMin >= yMin AndAlso ySuXMin <= yMax Then
                x1 = CSng((xMin * AsseX_Serie.ScaleFactor))
                y1 = CSng((_segnoY * ySuXMin * AsseY_Serie.ScaleFactor))
            ElseIf py1 > yMax AndAlso xSuYMax >= xMin AndAlso xSuYMax <= xMax Then
                x1 = CSng((xSuYMax * AsseX_Serie.ScaleFactor))
                y1 = CSng((_segnoY * yMax * AsseY_Serie.ScaleFactor))
            ElseIf py1 < yMin AndAlso xSuYMin >= xMin AndAlso xSuYMin <= xMax Then
                x1 = CSng((xSuYMin * AsseX_Serie.ScaleFactor))
                y1 = CSng((_segnoY * yMin * AsseY_Serie.ScaleFactor))
            End If
        Else
            ' Both ends are outside: Liang-Barsky clipping on the parameter t in [0,1]. Each edge
            ' either narrows t0 (entering) or t1 (leaving), and the segment is visible only if t0
            ' < t1 at the end.
            Dim dx As Double = px2 - px1
            Dim dy As Double = py2 - py1
            ' Example with both axes 0..10 and segment (-5,5) to (15,5): dx=20, so p={-20,20,0,0}
            ' and q={-5,15,5,5}; t0=max(0,0.25)=0.25 and t1=min(1,0.75)=0.75, giving x from 0 to
            ' 10.
            Dim p() As Double = {-dx, dx, -dy, dy}
            Dim q() As Double = {px1 - xMin, xMax - px1, py1 - yMin, yMax - py1}
            Dim t0 As Double = 0.0
            Dim t1 As Double = 1.0
            Dim visibile As Boolean = True
            For k As Integer = 0 To 3
                ' A zero p means the segment runs parallel to that edge; a negative q puts it
                ' wholly outside, so it is hidden.
                If p(k) = 0 Then
                    If q(k) < 0 Then visibile = False
                ElseIf p(k) < 0 Then
                    t0 = Math.Max(t0, q(k) / p(k))
                Else
                    t1 = Math.Min(t1, q(k) / p(k))
                End If
            Next
            If visibile AndAlso t0 < t1 Then
                x1 = CSng(((px1 + t0 * dx) * AsseX_Serie.ScaleFactor))
                y1 = CSng((_segnoY * (py1 + t0 * dy) * AsseY_Serie.ScaleFactor))
                x2 = CSng(((px1 + t1 * dx) * AsseX_Serie.ScaleFactor))
                y2 = CSng((_segnoY * (py1 + t1 * dy) * AsseY_Serie.ScaleFactor))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Bounds are inclusive, so a point lying on an edge counts as inside.
    ''' </summary>
    Private Function PuntoInterno(ByVal x As Double, ByVal y As Double, ByVal xMin As Double, ByVal xMax As Double, ByVal yMin As Double, ByVal yMax As Double) As Boolean
        If x >= xMin AndAlso x <= xMax AndAlso y >= yMin AndAlso y <= yMax Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Draws the marker centred on (x, y) as a square box whose side is DimIndicatore, using the
    ''' series hatch with a black outline.
    ''' </summary>
    Private Sub DisegnaSimbolo(ByVal f As Graphics, ByVal x As Single, ByVal y As Single)
        Dim pennello As New HatchBrush(_motivo, _colPrimoPiano, _colSfondo)
        ' The Decimal division keeps odd sizes exact, so size 7 gives a half-size offset of 3.5.
        Dim rect As RectangleF = New RectangleF(x - Convert.ToSingle(System.Decimal.Divide(_dimIndicatore, New Decimal(2))), y - Convert.ToSingle(System.Decimal.Divide(_dimIndicatore, New Decimal(2))), _dimIndicatore, _dimIndicatore)
        ' Only circle and square are drawn; any other symbol value draws nothing.
        Select Case _simboloIndicatore
            Case TipoSimbolo.Cerchio
                f.FillEllipse(pennello, rect)
                f.DrawEllipse(Pens.Black, rect.X, rect.Y, rect.Width, rect.Height)
            Case TipoSimbolo.Quadrato
                f.FillRectangle(pennello, rect)
                f.DrawRectangle(Pens.Black, rect.X, rect.Y, rect.Width, rect.Height)
        End Select
        pennello.Dispose()
    End Sub

    ''' <summary>
    ''' Draws a white boxed label around an anchor point, shifted according to align, and only when
    ''' DrawLabels is on.
    ''' </summary>
    Private Sub DisegnaEtichetta(ByVal f As Graphics, ByVal testoValore As String, ByVal x As Single, ByVal y As Single, ByVal align As Direzione)

        If Not _drawLabels Then
            Return
        End If

        Dim dimDatoNumerico As SizeF = f.MeasureString(testoValore, _stileEtichette.Carattere)

        Const distanzaDaSimbolo As Single = 4.0F

        Dim x0, y0 As Single

        Select Case align
            Case Direzione.Center
                x0 = x
                y0 = y
            Case Direzione.Up
                x0 = x
                y0 = (y - (0.5F * dimDatoNumerico.Height)) - distanzaDaSimbolo
            Case Direzione.Down
                x0 = x
                y0 = (y + (0.5F * dimDatoNumerico.Height)) + distanzaDaSimbolo
            Case Direzione.Right
                ' With text width 20, x0 = x+10+4, so the text's left edge sits 4 pixels right of
                ' the anchor.
                x0 = (x + (0.5F * dimDatoNumerico.Width)) + distanzaDaSimbolo
                y0 = y
            Case Direzione.Left
                x0 = (x - (0.5F * dimDatoNumerico.Width)) - distanzaDaSimbolo
                y0 = y
        End Select

        ' The box is 30% wider and 10% taller than the text and centred on (x0, y0), giving
        ' padding around the centred string.
        Dim larghezzaLabel As Single = dimDatoNumerico.Width * 1.3F

        Dim altezzaLabel As Single = dimDatoNumerico.Height * 1.1F

        Dim rect As RectangleF = New RectangleF(x0 - (larghezzaLabel / 2.0F), y0 - (altezzaLabel / 2.0F), larghezzaLabel, altezzaLabel)
        f.FillRectangle(Brushes.White, rect)
        f.DrawRectangle(Pens.Black, rect.X, rect.Y, rect.Width, rect.Height)
        f.DrawString(testoValore, _stileEtichette.Carattere, _stileEtichette.Brush, (x0 - (0.5F * dimDatoNumerico.Width)), (y0 - (0.5F * dimDatoNumerico.Height)))
    End Sub

    ''' <summary>
    ''' Re-raises changes from the label style or number format with this series as sender.
    ''' </summary>
    Private Sub Elemento_RescaleGraph(ByVal sender As Object, ByVal e As EventArgs) Handles _formatoNumEtichette.RescaleGraph, _stileEtichette.RescaleGraph
        RaiseEvent RescaleGraph(Me, EventArgs.Empty)
    End Sub

#End Region

    ''' <summary>
    ''' The only way to change the series type after construction, since Tipo is read-only.
    ''' </summary>
    Public Sub CambiaTipo(ByVal destTipo As TipoSerie)
        Me._tipo = destTipo
        RaiseEvent RescaleGraph(Me, EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' Uses the same wrapping rule as IndiceSerie; any mode other than colour falls back to black
    ''' on white, and the hatch is left unchanged.
    ''' </summary>
    Public Sub ResetColors()
        If _tipoStampa = ModoStampa.Colore Then
            _colPrimoPiano = _colori(_indiceSerie)
            _colSfondo = _colori((_indiceSerie + 1) Mod _colori.Length)
        Else
            _colPrimoPiano = System.Drawing.Color.Black
            _colSfondo = System.Drawing.Color.White
        End If
    End Sub
End Class
End Namespace
