' Grafico builds and draws a hydrologic chart: an X axis, a left and a right Y axis, grids, a
' title, a legend and a list of series. It can draw to a DrawArea surface, a printed page, an EMF
' metafile or a bitmap. The constructor picks each axis scale from the chart type. It then
' registers the chart, its axes and its legend with a GraphSelection, which handles hover
' hit-testing, highlighting and editing. AddSerie checks each series against the axis scales and
' widens the axis ranges. Every RescaleGraph event goes through Grafico_RescaleGraph, which calls
' CalcolaAreaGrafico to recompute margins, scale factors and GraphArea, then repaints. The
' surface's RedrawGraph event runs DisegnaAssiCartesiani, which uses MettiInTraslazione to map
' data units to pixels, so CalcolaAreaGrafico must have run for the current target before any
' drawing.
Imports System.CodeDom.Compiler
Imports System.Drawing
Imports System.Drawing.Imaging
Imports System.Drawing.Printing
Imports System.Windows.Forms
Imports DormeTo.Common.Undo
Imports DormeTo.Hydrology.Common.HydrologicGraph.Common
Imports DormeTo.Hydrology.Common.HydrologicGraph.GraphElements
Imports DormeTo.Hydrology.Common.HydrologicGraph.GraphEventArgs
Imports DormeTo.Hydrology.Common.HydrologicGraph.UserControls
''' <summary>
''' The chart is also an IGraphElement, so it sits in its own selection list. Its hit region is the
''' thin border ring from LimitiOggetto, and Dispose releases the drawing surface it owns.
''' </summary>
Public Class Grafico
    Implements Common.IGraphElement, IDisposable

#Region "Enumerazioni"
    ''' <summary>
    ''' One value shared by every Grafico instance; it is read and written only through the shared
    ''' HelpFileName property.
    ''' </summary>
    Private Shared _helpFileName As String = String.Empty
#End Region

#Region "Variabili"

#Region "Identificazione"
    ''' <summary>
    ''' Declared WithEvents so the Handles clauses below receive the surface's mouse, redraw and
    ''' rescale events. The chart owns this object and disposes it.
    ''' </summary>
    Private WithEvents _supDisegno As DrawArea
    ''' <summary>
    ''' The area the drawing code lays out on. It is normally the same object as _supDisegno.
    ''' PrintPage swaps in a PrintArea for the duration of a print, and recupera_maxy_serie checks
    ''' this identity to skip a screen refresh while printing.
    ''' </summary>
    Private MyBaseArea As BaseArea

    ''' <summary>
    ''' The hit-test list. The constructor adds the chart, its three axes and the legend, and
    ''' AddSerie adds each series. SelectedElement drives the red highlights, the context menu and
    ''' the double-click editor.
    ''' </summary>
    Private WithEvents Selection As New GraphSelection
    ''' <summary>
    ''' Its PrintPage handler renders the chart once per page request. PrintedPage exposes it so
    ''' callers can start a print or a preview.
    ''' </summary>
    Private WithEvents _printedPage As PrintDocument
    ''' <summary>
    ''' Makes a second Dispose call a no-op for the surface.
    ''' </summary>
    Private IsDisposed As Boolean = False
#End Region

#Region "Dati Grafico"

    ''' <summary>
    ''' Fixed at construction; Trattamento_DatiDefault reads it through Tipologia to choose the
    ''' scale of each axis.
    ''' </summary>
    Private _Tipo As Enums.TipoGrafico
    ''' <summary>
    ''' The legend is given this same instance, so series added later show up there without a
    ''' further call. The list position also becomes each series' IndiceSerie.
    ''' </summary>
    Private _ElencoSerie As Generic.List(Of Serie)
    Private _DisegnaTitolo As Boolean
    Private _Titolo As String
    ''' <summary>
    ''' WithEvents so a font or colour change on the title style raises RescaleGraph, which
    ''' recomputes the top margin.
    ''' </summary>
    Private WithEvents _stileTitolo As StileTesto

    Public ReadOnly Property NumeroSeriePresenti As Integer
        Get
            Return _ElencoSerie.Count
        End Get
    End Property

#End Region

#Region "Elementi del grafico"

    'Assi cartesiani
    Private WithEvents _asseX As Asse
    ''' <summary>
    ''' The right-hand axis, used by series whose AsseY2 flag is set. For Gumbel charts its range is
    ''' kept equal to _asseY.
    ''' </summary>
    Private WithEvents _asseY As Asse
    Private WithEvents _asseY2 As Asse

    ''' <summary>
    ''' The grid switches. The primary setters also clear the matching secondary flag, because
    ''' secondary lines are only drawn inside the primary loops of DisegnaGriglie.
    ''' </summary>
    Private _PresentaGrigliaXPrimario As Boolean
    Private _PresentaGrigliaXSecondario As Boolean
    Private _PresentaGrigliaYPrimario As Boolean
    Private _PresentaGrigliaYSecondario As Boolean

    ''' <summary>
    ''' The grid colours start from the application settings; DisegnaGriglie reads them on every
    ''' paint.
    ''' </summary>
    Private _ColGrigliePx, _ColGriglieSx As Color
    Private _ColGrigliePy, _ColGriglieSy As Color

    Private WithEvents _legendaGrafico As Legenda

    ''' <summary>
    ''' The print mode; TipoStampa pushes it to existing series and AddSerie copies it to new ones.
    ''' </summary>
    Private TipoStampaGrafico As Enums.ModoStampa
#End Region

#Region "Impostazioni"

    ''' <summary>
    ''' Optional persisted settings. The property setters write back to it only when it is not
    ''' Nothing.
    ''' </summary>
    Private MyImpostazioni As Impostazioni

#End Region

#End Region

#Region "Costruttori"

    ''' <summary>
    ''' The order matters here. Trattamento_DatiDefault must create the axes before they are added
    ''' to Selection; otherwise Nothing would be registered.
    ''' </summary>
    Public Sub New(ByVal tipo As Enums.TipoGrafico, ByVal sup As DrawArea)
        Me._printedPage = New PrintDocument
        Me._Tipo = tipo
        Me._supDisegno = sup
        Me.MyBaseArea = sup
        Me._ElencoSerie = New Generic.List(Of Serie)
        ' The legend receives the live series list and the base area. Its overlap checker is the
        ' same Selection used for hit testing.
        Me._legendaGrafico = New Legenda(Me._ElencoSerie, Me.MyBaseArea)
        Me._legendaGrafico._overlapChecker = Me.Selection

        Me.Trattamento_DatiDefault()

        Me._DisegnaTitolo = True
        ' The default title text comes from the string table; TitleSize measures it for the top
        ' margin.
        Me._Titolo = StringLookup.yu(70)

        Me._stileTitolo = New StileTesto(SettingsAccess.Settings.fontTitoloGrafico.Name, SettingsAccess.Settings.fontTitoloGrafico.Size, SettingsAccess.Settings.fontTitoloGrafico.Style)
        Me._stileTitolo.Colore = SettingsAccess.Settings.coloreTitoloGrafico

        _PresentaGrigliaXPrimario = True
        _PresentaGrigliaXSecondario = False
        _PresentaGrigliaYPrimario = True
        _PresentaGrigliaYSecondario = False

        _ColGrigliePx = SettingsAccess.Settings.colGrigliePx
        _ColGriglieSx = SettingsAccess.Settings.colGriglieSx
        _ColGrigliePy = SettingsAccess.Settings.colGrigliePy
        _ColGriglieSy = SettingsAccess.Settings.colGriglieSy

        Me.TipoStampaGrafico = Enums.ModoStampa.Colore

        ' The chart and its fixed parts are registered first; series are appended later by
        ' AddSerie.
        Me.Selection.DrawArea = Me._supDisegno
        Me.Selection.Elements.Add(Me)
        Me.Selection.Elements.Add(Me.AsseX)
        Me.Selection.Elements.Add(Me.AsseY)
        Me.Selection.Elements.Add(Me.AsseY2)
        Me.Selection.Elements.Add(Me.LegendaGrafico)
    End Sub

    ''' <summary>
    ''' Wraps the panel in a new DrawArea and delegates to the main constructor, so the chart owns
    ''' that DrawArea and disposes it.
    ''' </summary>
    Public Sub New(ByVal tipo As Enums.TipoGrafico, ByVal p As Panel)
        MyClass.New(tipo, New DrawArea(CType(p, Control)))
    End Sub

#End Region

#Region "Operatori e Proprietà Base"

    ''' <summary>
    ''' Only the drawing surface is released. IsDisposed is set whatever the branch, so later calls
    ''' do nothing.
    ''' </summary>
    Protected Overridable Overloads Sub Dispose(ByVal disposing As Boolean)
        If Not Me.IsDisposed Then
            If disposing Then

                Me._supDisegno.Dispose()
            End If
        End If
        Me.IsDisposed = True
    End Sub
    ''' <summary>
    ''' The public Dispose runs the managed cleanup path and skips finalization.
    ''' </summary>
    Overloads Sub Dispose() Implements System.IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub

#Region "Altre Proprietà Base"

    Public ReadOnly Property SupDisegno() As DrawArea
        Get
            Return Me._supDisegno
        End Get
    End Property

    Public ReadOnly Property PrintedPage() As PrintDocument
        Get
            Return Me._printedPage
        End Get
    End Property

    Public ReadOnly Property ElencoSerie() As Generic.List(Of Serie)
        Get
            Return Me._ElencoSerie
        End Get
    End Property

    Public ReadOnly Property Tipologia() As Enums.TipoGrafico
        Get
            Return Me._Tipo
        End Get
    End Property

    ''' <summary>
    ''' DisegnaAssiCartesiani draws nothing, not even a background, while this is False.
    ''' </summary>
    Public ReadOnly Property HasData() As Boolean
        Get
            Return Me._ElencoSerie.Count > 0
        End Get
    End Property

    ''' <summary>
    ''' The setter triggers a full rescale rather than a plain Refresh, because whether the title is
    ''' drawn changes the top margin through TitleSize.
    ''' </summary>
    Public Property DisegnaTitolo() As Boolean
        Get
            Return Me._DisegnaTitolo
        End Get
        Set(ByVal value As Boolean)
            Me._DisegnaTitolo = value
            Grafico_RescaleGraph(Me, EventArgs.Empty)
            If Me.MyImpostazioni IsNot Nothing Then
                Me.MyImpostazioni.DisegnaTitoloGrafico = value
            End If

        End Set
    End Property

    ''' <summary>
    ''' A new title changes the measured height and so the top margin, which is why it rescales.
    ''' Unlike DisegnaTitolo, the text is not written to the settings.
    ''' </summary>
    Public Property Titolo() As String
        Get
            Return Me._Titolo
        End Get
        Set(ByVal value As String)
            Me._Titolo = value

            Grafico_RescaleGraph(Me, EventArgs.Empty)
        End Set
    End Property

    Public ReadOnly Property StileTitolo() As StileTesto
        Get
            Return Me._stileTitolo
        End Get
    End Property

    ''' <summary>
    ''' The default property is indexed by a Graphics so the text can be measured for that target.
    ''' It returns Empty when the title is off or blank, so CalcolaAreaGrafico falls back to its
    ''' 15-pixel minimum. Example: a height of 0 gives Max(0 * 2.4, 15) = 15, while a height of 20
    ''' gives 48.
    ''' </summary>
    Default Public ReadOnly Property TitleSize(ByVal gr As Graphics) As SizeF
        Get
            If Me._DisegnaTitolo Then
                If String.IsNullOrEmpty(Me._Titolo) Then
                    Return SizeF.Empty
                Else
                    Return gr.MeasureString(Me._Titolo, Me._stileTitolo.Carattere)
                End If
            Else
                Return SizeF.Empty
            End If
        End Get
    End Property

    Public ReadOnly Property AsseX() As Asse
        Get
            Return Me._asseX
        End Get
    End Property

    Public ReadOnly Property AsseY() As Asse
        Get
            Return Me._asseY
        End Get
    End Property

    Public ReadOnly Property AsseY2() As Asse
        Get
            Return Me._asseY2
        End Get
    End Property

    ''' <summary>
    ''' Turning the primary X grid off also clears the secondary flag. That cleared flag is not
    ''' written to the settings. Grids do not affect the margins, so only a repaint is needed.
    ''' </summary>
    Public Property Grigliax() As Boolean
        Get
            Return Me._PresentaGrigliaXPrimario
        End Get
        Set(ByVal value As Boolean)
            Me._PresentaGrigliaXPrimario = value
            If Me._PresentaGrigliaXPrimario = False Then Me._PresentaGrigliaXSecondario = False
            Me.Refresh()
            If Me.MyImpostazioni IsNot Nothing Then
                Me.MyImpostazioni.GrigliaXP = value
            End If

        End Set
    End Property

    ''' <summary>
    ''' This flag can be set while the primary grid is off, but nothing shows until Grigliax is
    ''' True, because the secondary lines are drawn inside the primary loop.
    ''' </summary>
    Public Property GrigliaxSec() As Boolean
        Get
            Return Me._PresentaGrigliaXSecondario
        End Get
        Set(ByVal value As Boolean)
            Me._PresentaGrigliaXSecondario = value
            Me.Refresh()
            If Me.MyImpostazioni IsNot Nothing Then
                Me.MyImpostazioni.GrigliaXS = value
            End If

        End Set
    End Property

    Public Property Grigliay() As Boolean
        Get
            Return Me._PresentaGrigliaYPrimario
        End Get
        Set(ByVal value As Boolean)
            Me._PresentaGrigliaYPrimario = value
            If Me._PresentaGrigliaYPrimario = False Then Me._PresentaGrigliaYSecondario = False
            Me.Refresh()
            If Me.MyImpostazioni IsNot Nothing Then
                Me.MyImpostazioni.GrigliaYP = value
            End If

        End Set
    End Property

    Public Property GrigliaySec() As Boolean
        Get
            Return Me._PresentaGrigliaYSecondario
        End Get
        Set(value As Boolean)
            Me._PresentaGrigliaYSecondario = value
            Me.Refresh()
            If Me.MyImpostazioni IsNot Nothing Then
                Me.MyImpostazioni.GrigliaYS = value
            End If

        End Set
    End Property

    ''' <summary>
    ''' The colour setters only repaint, and they do not store the colour in the settings.
    ''' </summary>
    Public Property ColGrigliePx() As Color
        Get
            Return Me._ColGrigliePx
        End Get
        Set(value As Color)
            Me._ColGrigliePx = value
            Me.Refresh()
        End Set
    End Property

    Public Property ColGriglieSx() As Color
        Get
            Return _ColGriglieSx
        End Get
        Set(ByVal value As Color)
            _ColGriglieSx = value
            Me.Refresh()
        End Set
    End Property

    Public Property ColGrigliePy() As Color
        Get
            Return Me._ColGrigliePy
        End Get
        Set(value As Color)
            Me._ColGrigliePy = value
            Me.Refresh()
        End Set
    End Property

    Public Property ColGriglieSy() As Color
        Get
            Return Me._ColGriglieSy
        End Get
        Set(value As Color)
            Me._ColGriglieSy = value
            Me.Refresh()
        End Set
    End Property


    Public ReadOnly Property LegendaGrafico() As Legenda
        Get
            Return Me._legendaGrafico
        End Get
    End Property

    ''' <summary>
    ''' The mode is pushed to every series already present before the repaint; AddSerie applies it
    ''' to series added later.
    ''' </summary>
    Public Property TipoStampa() As Enums.ModoStampa
        Get
            Return Me.TipoStampaGrafico
        End Get
        Set(value As Enums.ModoStampa)
            Me.TipoStampaGrafico = value
            For Each ser As Serie In Me._ElencoSerie
                ser.TipoStampa = value
            Next
            Me.Refresh()
        End Set
    End Property


    ''' <summary>
    ''' Builds the chart's hit region as an 8-pixel ring inside the client rectangle, using the XOR
    ''' of the outer and the shrunken rectangle. Example: margins at (10,10) and a client size of
    ''' 400x300 give an outer box of 10..410 by 10..310 and an inner box of 18..402 by 18..302,
    ''' leaving only the frame band. MouseLeave also invalidates this region.
    ''' </summary>
    Public ReadOnly Property LimitiOggetto(ByVal area As DrawArea) As Region Implements Common.IGraphElement.LimitiOggetto
        Get
            Dim rettangolo As New RectangleF(area.LeftMargin, area.TopMargin, area.ClientWidth, area.ClientHeight)
            Dim outGraph As Region = New Region(rettangolo)
            rettangolo.Inflate(-8, -8)
            Dim inGraph As Region = New Region(rettangolo)
            outGraph.Xor(inGraph)
            Return outGraph
        End Get
    End Property

    Public ReadOnly Property Descrizione() As String Implements Common.IGraphElement.Descrizione
        Get
            Return StringLookup.yu(89)
        End Get
    End Property

    ''' <summary>
    ''' True as soon as any series is plotted on the right axis; False for an empty list.
    ''' </summary>
    Public ReadOnly Property AsseY2Abilitato() As Boolean
        Get
            For Each ser As Serie In Me._ElencoSerie
                If ser.AsseY2 = True Then
                    Return True
                End If
            Next
            Return False
        End Get
    End Property

    ''' <summary>
    ''' The settings object is passed to the axes, the legend and each series. The title and grid
    ''' flags are then read from it without being written back, and a rescale follows because the
    ''' title flag changes the margins.
    ''' </summary>
    Public Property Settings() As Impostazioni
        Get
            Return Me.MyImpostazioni
        End Get
        Set(value As Impostazioni)
            Me.MyImpostazioni = value
            Me._asseX.Settings = value
            Me._asseY.Settings = value
            Me._asseY2.Settings = value
            Me._legendaGrafico.Settings = value
            Me._DisegnaTitolo = Me.MyImpostazioni.DisegnaTitoloGrafico
            Me._PresentaGrigliaXPrimario = Me.MyImpostazioni.GrigliaXP
            Me._PresentaGrigliaXSecondario = Me.MyImpostazioni.GrigliaXS
            Me._PresentaGrigliaYPrimario = Me.MyImpostazioni.GrigliaYP
            Me._PresentaGrigliaYSecondario = Me.MyImpostazioni.GrigliaYS
            For Each S As Serie In Me._ElencoSerie
                S.Settings = value
            Next
            Grafico_RescaleGraph(Me, System.EventArgs.Empty)
        End Set
    End Property


    ''' <summary>
    ''' A shared property, so assigning it affects all charts.
    ''' </summary>
    Public Shared Property HelpFileName As String
        Get
            Return _helpFileName
        End Get
        Set(value As String)
            Grafico._helpFileName = value
        End Set
    End Property

#End Region

#End Region

#Region "Proprietà e Metodi speciali"

    ''' <summary>
    ''' Maps the chart type to axis scales. Every type except Gumbel and LogX_Gumbel sets
    ''' ReverseOrder on Y2. That flag changes the Y2 origin in MettiInTraslazione, the Y2 readout in
    ''' MouseMove, and whether recupera_maxy_serie() does any work.
    ''' </summary>
    Private Sub Trattamento_DatiDefault()
        Select Case Tipologia
            Case Enums.TipoGrafico.Lineare
                Me._asseX = New Asse(Enums.Asse.Assex, Enums.ScalaAsse.Lineare)
                Me._asseY = New Asse(Enums.Asse.Assey, Enums.ScalaAsse.Lineare)
                Me._asseY2 = New Asse(Enums.Asse.Assey2, Enums.ScalaAsse.Lineare)
                Me._asseY2.ReverseOrder = True

            ' Both Y axes are Gumbel, and recupera_maxy_serie(Asse) keeps their limits in step.
            Case Enums.TipoGrafico.Gumbel

                'Assi solo Gumbel
                Me._asseX = New Asse(Enums.Asse.Assex, Enums.ScalaAsse.Lineare)
                Me._asseY = New Asse(Enums.Asse.Assey, Enums.ScalaAsse.Gumbel)
                Me._asseY2 = New Asse(Enums.Asse.Assey2, Enums.ScalaAsse.Gumbel)

            Case Enums.TipoGrafico.LogX_Gumbel

                'Assi Log x e gumbel
                Me._asseX = New Asse(Enums.Asse.Assex, Enums.ScalaAsse.Logaritmica)
                Me._asseY = New Asse(Enums.Asse.Assey, Enums.ScalaAsse.Gumbel)
                Me._asseY2 = New Asse(Enums.Asse.Assey2, Enums.ScalaAsse.Gumbel)

            Case Enums.TipoGrafico.LogX
                Me._asseX = New Asse(Enums.Asse.Assex, Enums.ScalaAsse.Logaritmica)
                Me._asseY = New Asse(Enums.Asse.Assey, Enums.ScalaAsse.Lineare)
                Me._asseY2 = New Asse(Enums.Asse.Assey2, Enums.ScalaAsse.Lineare)
                Me._asseY2.ReverseOrder = True

            Case Enums.TipoGrafico.LogY
                Me._asseX = New Asse(Enums.Asse.Assex, Enums.ScalaAsse.Lineare)
                Me._asseY = New Asse(Enums.Asse.Assey, Enums.ScalaAsse.Logaritmica)
                Me._asseY2 = New Asse(Enums.Asse.Assey2, Enums.ScalaAsse.Lineare)
                Me._asseY2.ReverseOrder = True

            Case Enums.TipoGrafico.LogY2

                'Grafico scala asse y logaritmica X=lineare y=lineare y2=logaritmica
                Me._asseX = New Asse(Enums.Asse.Assex, Enums.ScalaAsse.Lineare)
                Me._asseY = New Asse(Enums.Asse.Assey, Enums.ScalaAsse.Lineare)
                Me._asseY2 = New Asse(Enums.Asse.Assey2, Enums.ScalaAsse.Logaritmica)
                Me._asseY2.ReverseOrder = True

            Case Enums.TipoGrafico.LogX_LogY

                'Grafico scala asse x logaritmica X=logaritmica y=logaritmica y2=lineare
                Me._asseX = New Asse(Enums.Asse.Assex, Enums.ScalaAsse.Logaritmica)
                Me._asseY = New Asse(Enums.Asse.Assey, Enums.ScalaAsse.Logaritmica)
                Me._asseY2 = New Asse(Enums.Asse.Assey2, Enums.ScalaAsse.Lineare)
                Me._asseY2.ReverseOrder = True
            Case Enums.TipoGrafico.LogX_LogY2
                Me._asseX = New Asse(Enums.Asse.Assex, Enums.ScalaAsse.Logaritmica)
                Me._asseY = New Asse(Enums.Asse.Assey, Enums.ScalaAsse.Lineare)
                Me._asseY2 = New Asse(Enums.Asse.Assey2, Enums.ScalaAsse.Logaritmica)
                Me._asseY2.ReverseOrder = True
            Case Enums.TipoGrafico.LogY_LogY2
                Me._asseX = New Asse(Enums.Asse.Assex, Enums.ScalaAsse.Lineare)
                Me._asseY = New Asse(Enums.Asse.Assey, Enums.ScalaAsse.Logaritmica)
                Me._asseY2 = New Asse(Enums.Asse.Assey2, Enums.ScalaAsse.Logaritmica)
                Me._asseY2.ReverseOrder = True
            Case Enums.TipoGrafico.LogX_LogY_LogY2
                Me._asseX = New Asse(Enums.Asse.Assex, Enums.ScalaAsse.Logaritmica)
                Me._asseY = New Asse(Enums.Asse.Assey, Enums.ScalaAsse.Logaritmica)
                Me._asseY2 = New Asse(Enums.Asse.Assey2, Enums.ScalaAsse.Logaritmica)
                Me._asseY2.ReverseOrder = True
            ' Other chart types create no axes, so _asseX, _asseY and _asseY2 stay Nothing.
            Case Else


        End Select
    End Sub

#End Region

#Region "Eventi"

    ''' <summary>
    ''' CoordinateGrafico is raised on every mouse move, with the cursor position formatted for each
    ''' axis.
    ''' </summary>
    Public Event CoordinateGrafico(sender As Object, e As CoordinateGraficoEventArgs)
    Public Event LeaveGraph(sender As Object, e As EventArgs)
    ''' <summary>
    ''' SelectionChanged is Shared, so a handler attached once receives selection changes from every
    ''' chart instance.
    ''' </summary>
    Public Shared Event SelectionChanged(ByVal sender As Object, e As SelectionChangedEventArgs)

#End Region

#Region "Metodi Pubblici"

    ''' <summary>
    ''' If Trattamento_Serie rejects the series, it is dropped without any error or return value.
    ''' Only one series may drive the X axis, so adding one with UsaPerAsseX clears that flag on the
    ''' others. IndiceSerie is the zero-based list position after the Add; for example, the third
    ''' series gets 2.
    ''' </summary>
    Public Sub AddSerie(ByVal s As Serie)
        If Me.Trattamento_Serie(s) Then
            If s.UsaPerAsseX = True Then
                For Each serie As Serie In Me._ElencoSerie
                    serie.UsaPerAsseX = False
                Next
            End If
            Me._ElencoSerie.Add(s)

            s.TipoStampa = Me.TipoStampaGrafico
            s.IndiceSerie = Me.NumeroSeriePresenti - 1
            ' The RescaleGraph handler is attached before the axis update, so later range changes
            ' on this series re-run the layout.
            AddHandler s.RescaleGraph, AddressOf Grafico_RescaleGraph
            Me.UpdateSerie(s)
            s.AsseX_Serie = Me._asseX
            ' The series gets the axis its points are scaled against: the right axis when its
            ' AsseY2 flag is set, otherwise the left one.
            s.AsseY_Serie = IIf(s.AsseY2 = True, Me._asseY2, Me._asseY)
            Me.Selection.Elements.Add(s)
            ' The series is added to the hit-test list and keeps a reference to the same
            ' Selection.
            s._graphContext = Me.Selection

        End If
    End Sub

    ''' <summary>
    ''' Widens X for every series, and widens the left or right Y axis according to the series flag.
    ''' On Gumbel charts a left-axis series also widens Y2, so both probability axes cover it. The
    ''' parameterless recupera_maxy_serie then adjusts the ranges.
    ''' </summary>
    Public Sub UpdateSerie(ByVal s As Serie)
        Me._asseX.UpdateFromSeries(s)


        If s.AsseY2 = False Then
            Me._asseY.UpdateFromSeries(s)
            If Me._asseY.Scala = Enums.ScalaAsse.Gumbel Then
                Me._asseY2.UpdateFromSeries(s)
            End If
        Else
            Me._asseY2.UpdateFromSeries(s)
        End If

        recupera_maxy_serie()

    End Sub

#End Region

#Region "Metodi Privati e funzioni"

    ''' <summary>
    ''' Returns False when the data cannot be placed on the current scales. Log axes need positive
    ''' values, and Gumbel needs 0 &lt; MinY and MaxY &lt; 1, because -ln(ln(1/p)) is undefined at 0
    ''' and 1. Example: MinY 0.5 and MaxY 0.99 pass, while MaxY 1 fails. The Gumbel test applies to
    ''' either Y axis.
    ''' </summary>
    Private Function Trattamento_Serie(ByVal e As Serie) As Boolean


        Dim scala As Enums.ScalaAsse = Me._asseX.Scala
        Select Case scala
            Case Enums.ScalaAsse.Logaritmica
                If e.MinX <= 0.0 Then Return False
        End Select

        Dim sc As Enums.ScalaAsse = _asseY.Scala
        Select Case sc
            Case Enums.ScalaAsse.Logaritmica
                If e.AsseY2 = False AndAlso e.MinY <= 0.0 Then Return False
        End Select
        If _asseY2.Scala = Enums.ScalaAsse.Logaritmica Then
            If e.AsseY2 = True AndAlso e.MinY <= 0.0 Then Return False
        End If
        If _asseY.Scala = Enums.ScalaAsse.Gumbel Then
            If e.MinY <= 0 OrElse e.MaxY >= 1 Then Return False

        End If

        ' Histograms are refused unless X is linear and Y is not Gumbel.
        If e.Tipo = Enums.TipoSerie.Istogramma AndAlso _asseX.Scala <> Enums.ScalaAsse.Lineare Then Return False


        If e.Tipo = Enums.TipoSerie.Istogramma AndAlso _asseY.Scala = Enums.ScalaAsse.Gumbel Then Return False

        Return True

    End Function

    'Seleziona l'Y massima della serie

    Private Sub recupera_maxy_serie()
        ' Works only when Y2 is reversed, and only once at least one series uses Y2. It takes the
        ' largest MaxY on each axis and calls ExpandRange on an axis whose data pass half of its
        ' Max. Example: a left Max of 100 and series reaching 60 trigger an expand, since 60 > 50.
        ' Log axes hold Min and Max as decimal exponents (see Grafico_MouseMove). So 500 becomes
        ' 2.7 and is compared with Max 4 / 2 = 2.
        Dim maxy As Double = Double.NegativeInfinity
        Dim intmin As Boolean = False
        If _asseY2.ReverseOrder = True Then
            Dim maxy2 As Double = Double.NegativeInfinity
            For Each s As Serie In Me._ElencoSerie
                Select Case s.AsseY2
                    Case False
                        If s.MaxY > maxy Then maxy = s.MaxY
                    Case True
                        intmin = True
                        If s.MaxY > maxy2 Then maxy2 = s.MaxY
                End Select
            Next
            If intmin = True Then
                If Me._asseY.Scala = Enums.ScalaAsse.Lineare Then

                    If maxy > Me._asseY.Max / 2.0 Then
                        Me._asseY.ExpandRange()
                    End If

                ElseIf Me._asseY.Scala = Enums.ScalaAsse.Logaritmica Then
                    If Math.Log10(maxy) > Me._asseY.Max / 2.0 Then
                        Me._asseY.ExpandRange()
                    End If
                End If

                If Me._asseY2.Scala = Enums.ScalaAsse.Lineare Then
                    If maxy2 > Me._asseY2.Max / 2.0 Then
                        Me._asseY2.ExpandRange()
                    End If
                Else
                    If Math.Log10(maxy2) > Me._asseY2.Max / 2.0 Then
                        Me._asseY2.ExpandRange()
                    End If
                End If
            End If

            ' During printing MyBaseArea is the PrintArea, so the screen surface is left alone.
            If Not Me.MyBaseArea Is Me._supDisegno Then Exit Sub

            Me._supDisegno.Surface.Refresh()
        End If
    End Sub

    ''' <summary>
    ''' When the changed axis is Gumbel, its MinValue and MaxValue are copied to the other Y axis so
    ''' both probability scales line up. Undo history is switched off and then restored, so the copy
    ''' is not recorded as a separate step. The inequality tests skip the calls when the values
    ''' already match, which also ends any echo back through RescaleGraph.
    ''' </summary>
    Private Sub recupera_maxy_serie(ByVal Ay As Asse)
        Dim altroAsse As Asse = Me._asseY
        If Ay Is altroAsse Then altroAsse = Me._asseY2
        Dim scala As Enums.ScalaAsse = Ay.Scala
        Select Case scala
            Case Enums.ScalaAsse.Gumbel
                Dim oldState As Boolean = MainUndoRedo.AddToHistory
                MainUndoRedo.AddToHistory = False
                If Ay.MinValue <> altroAsse.MinValue Then
                    altroAsse.SetMin(Ay.MinValue)
                End If
                If Ay.MaxValue <> altroAsse.MaxValue Then
                    altroAsse.SetMax(Ay.MaxValue)
                End If
                MainUndoRedo.AddToHistory = oldState
        End Select
    End Sub

    ''' <summary>
    ''' refresh
    ''' </summary>
    Public Sub Refresh()
        ' Repaints only; margins and scale factors are not recomputed. Callers that change sizes
        ' go through Grafico_RescaleGraph.
        Me._supDisegno.Surface.Refresh()
    End Sub

#Region "Metodi per il disegno"

    ''' <summary>
    ''' Sets the world transform so data units map to pixels: X is translated by GraphArea.X -
    ''' Min*sf, and Y data are drawn negated. Example: GraphArea at Y=40 with height 200, and a Y
    ''' Min of 5 with sf 4, give a translation of 260. Data 5, drawn at -5, lands at 240, the bottom
    ''' edge; a Max of 55 lands at 40. With standAlone, Y2's limits are used, and a reversed Y2 puts
    ''' its origin offset on the top edge instead.
    ''' </summary>
    Private Sub MettiInTraslazione(ByVal e As Graphics, ByVal standAlone As Boolean, ByVal area As BaseArea)
        Try
            e.ResetTransform()
            If Not standAlone Then
                e.TranslateTransform(CSng(area.GraphArea.X - Me._asseX.Min * Me._asseX.ScaleFactor), CSng(area.GraphArea.Y + area.GraphArea.Height + Me._asseY.Min * Me._asseY.ScaleFactor))
            Else
                If _asseY2.ReverseOrder = False Then
                    e.TranslateTransform(CSng(area.GraphArea.X - Me._asseX.Min * Me._asseX.ScaleFactor), CSng(area.GraphArea.Y + area.GraphArea.Height + Me._asseY2.Min * Me._asseY2.ScaleFactor))
                Else
                    e.TranslateTransform(CSng(area.GraphArea.X - Me._asseX.Min * Me._asseX.ScaleFactor), CSng(area.GraphArea.Y - Me._asseY2.Min * Me._asseY2.ScaleFactor))
                End If
            End If
            If standAlone = False Then
                e.ScaleTransform(Me._asseX.ScaleFactor, Me._asseY.ScaleFactor)
            Else
                e.ScaleTransform(Me._asseX.ScaleFactor, Me._asseY2.ScaleFactor)
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Applies the same origin but no ScaleTransform, only a rotation. Callers therefore pass pixel
    ''' offsets, multiplying by ScaleFactor themselves, and text keeps its font size; 270 gives
    ''' vertical text.
    ''' </summary>
    Private Sub MettiInTraslazione(ByVal e As Graphics, RotationAngle As Integer, ByVal standAlone As Boolean, ByVal area As BaseArea)
        Try
            e.ResetTransform()
            If Not standAlone Then
                e.TranslateTransform(CSng(area.GraphArea.X - Me._asseX.Min * Me._asseX.ScaleFactor), CSng(area.GraphArea.Y + area.GraphArea.Height + Me._asseY.Min * Me._asseY.ScaleFactor))
            Else
                If _asseY2.ReverseOrder = False Then
                    e.TranslateTransform(CSng(area.GraphArea.X - Me._asseX.Min * Me._asseX.ScaleFactor), CSng(area.GraphArea.Y + area.GraphArea.Height + Me._asseY2.Min * Me._asseY2.ScaleFactor))
                Else
                    e.TranslateTransform(CSng(area.GraphArea.X - Me._asseX.Min * Me._asseX.ScaleFactor), CSng(area.GraphArea.Y - Me._asseY2.Min * Me._asseY2.ScaleFactor))
                End If
            End If
            e.RotateTransform(RotationAngle)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Centres the title over the middle of the X range in pixels, placed 1.6 text heights above
    ''' the top edge; CalcolaAreaGrafico reserves 2.4 heights there. Example: X 0..10 with sf 30 and
    ''' text 80 wide gives x = 150 - 40 = 110.
    ''' </summary>
    Private Sub ScriviTitolo(ByVal e As Graphics)
        If Me._DisegnaTitolo Then
            Me.MettiInTraslazione(e, 0, False, Me.MyBaseArea)
            Dim sizeOfText As System.Drawing.SizeF = e.MeasureString(Titolo, Me._stileTitolo.Carattere)
            e.DrawString(Titolo, Me._stileTitolo.Carattere, Me._stileTitolo.Brush, CSng((Me._asseX.Min + (Me._asseX.Max - Me._asseX.Min) / 2.0) * Me._asseX.ScaleFactor) - sizeOfText.Width / 2, CSng(-Me._asseY.Max * Me._asseY.ScaleFactor - 1.6 * sizeOfText.Height))

        End If
    End Sub

    ''' <summary>
    ''' Runs under the scaled transform, so coordinates are in data units and Y values are negated.
    ''' Pen widths are given in world units because the scale applies to them too. The pens are
    ''' disposed at the end.
    ''' </summary>
    Private Sub DisegnaGriglie(ByVal e As Graphics)
        Dim pennaPx As New Pen(Me._ColGrigliePx, CSng(0.1 / e.DpiX))
        Dim pennaSx As New Pen(Me._ColGriglieSx, CSng(0.1 / e.DpiX))
        Dim pennaPy As New Pen(Me._ColGrigliePy, CSng(0.1 / e.DpiX))
        Dim pennaSy As New Pen(Me._ColGriglieSy, CSng(0.1 / e.DpiX))
        If Grigliax Then
            If Me._asseX.Scala = Enums.ScalaAsse.Lineare Then
                Dim gridx As Double
                Dim gridsx, ntacsx As Integer
                ' For a linear axis the line count is the number of TickP steps plus one. Example:
                ' 0..10 with TickP 2 gives 6 lines, at 0, 2, ..., 10.
                Dim nTacX As Integer = CInt(Math.Round((Me._asseX.Max - Me._asseX.Min) / Me._asseX.TickP)) + 1
                For ntacsx = 1 To nTacX
                    gridx = Me._asseX.Min + (ntacsx - 1) * Me._asseX.TickP
                    If gridx <= Me._asseX.Max Then
                        e.DrawLine(pennaPx, CSng(gridx), CSng(-Me._asseY.Min), CSng(gridx), CSng(-Me._asseY.Max))
                    End If
                    'SECONDARIA asseX
                    If GrigliaxSec AndAlso (gridx < Me._asseX.Max) Then
                        ' Draws TickP/TickS - 1 minor lines between each pair of majors. Example:
                        ' TickP 2 and TickS 0.5 give 3 lines, at +0.5, +1 and +1.5.
                        For gridsx = 1 To CInt(Math.Round(Me._asseX.TickP / Me._asseX.TickS, 0)) - 1
                            If (gridx + gridsx * Me._asseX.TickS) < Me._asseX.Max Then
                                e.DrawLine(pennaSx, CSng(gridx + gridsx * Me._asseX.TickS), CSng(-Me._asseY.Min), CSng(gridx + gridsx * Me._asseX.TickS), CSng(-Me._asseY.Max))
                            End If
                        Next
                    End If
                Next

            ElseIf Me._asseX.Scala = Enums.ScalaAsse.Logaritmica Then
                Dim xi As Double
                Dim gridsx As Double
                ' On a log axis xi runs over exponents. Minor lines sit at 2, 3, ... times 10^xi,
                ' up to the next decade minus one step, and are placed at their Log10. Example:
                ' with xi = 1 and TickP 1, the lines are at 20 through 90.
                For xi = Me._asseX.Min To Me._asseX.Max Step Me._asseX.TickP
                    e.DrawLine(pennaPx, CSng(xi), CSng(-Me._asseY.Min), CSng(xi), CSng(-Me._asseY.Max))
                    'SECONDARIA asseX
                    If GrigliaxSec AndAlso (xi < Me._asseX.Max) Then
                        For gridsx = Math.Pow(10.0, xi) * 2.0 To Math.Pow(10.0, xi + Me._asseX.TickP) - Math.Pow(10.0, xi) Step Math.Pow(10.0, xi)
                            e.DrawLine(pennaSx, CSng(Math.Log10(gridsx)), CSng(-Me._asseY.Min), CSng(Math.Log10(gridsx)), CSng(-Me._asseY.Max))
                        Next
                    End If
                Next
            End If
        End If

        If Me._PresentaGrigliaYPrimario Then
            If Me._asseY.Scala = Enums.ScalaAsse.Lineare Then
                Dim gridy As Double
                Dim gridsy, localsy As Integer
                Dim nTacY As Integer = CInt(Math.Round(Math.Abs(Me._asseY.Max - Me._asseY.Min) / Me._asseY.TickP)) + 1
                For gridsy = 1 To nTacY
                    ' gridy is the negated data value, matching the negated Y used by the
                    ' transform. Example: Min 0, Max 100 and TickP 20 give 6 lines.
                    gridy = -Me._asseY.Min - (gridsy - 1) * Me._asseY.TickP
                    If -gridy <= Me._asseY.Max Then
                        e.DrawLine(pennaPy, CSng(Me._asseX.Min), CSng(gridy), CSng(Me._asseX.Max), CSng(gridy))
                    End If
                    'SECONDARIA asseY
                    If GrigliaySec AndAlso gridy < Me._asseY.Max Then
                        For localsy = 1 To CInt(Math.Round(Me._asseY.TickP / Me._asseY.TickS, 0)) - 1
                            If -CSng(gridy - localsy * Me._asseY.TickS) <= Me._asseY.Max Then
                                e.DrawLine(pennaSy, CSng(Me._asseX.Min), CSng(gridy - localsy * Me._asseY.TickS), CSng(Me._asseX.Max), CSng(gridy - localsy * Me._asseY.TickS))
                            End If
                        Next
                    End If
                Next
            ElseIf Me._asseY.Scala = Enums.ScalaAsse.Logaritmica Then
                Dim xi As Double
                ' Steps down from -Min to -Max by exponent ticks. Minor lines follow the same 2..9
                ' times 10^n pattern as the log X grid.
                For xi = -Me._asseY.Min To -Me._asseY.Max Step -Me._asseY.TickP

                    e.DrawLine(pennaPy, CSng(Me._asseX.Min), CSng(xi), CSng(Me._asseX.Max), CSng(xi))
                    'SECONDARIA asseY
                    If GrigliaySec AndAlso -xi < Me._asseY.Max Then
                        For gridsy As Double = Math.Pow(10.0, -xi) * 2.0 To Math.Pow(10.0, -xi + Me._asseY.TickP) - Math.Pow(10.0, -xi) Step Math.Pow(10.0, -xi)
                            e.DrawLine(pennaSy, CSng(Me._asseX.Min), -CSng(Math.Log10(gridsy)), CSng(Me._asseX.Max), -CSng(Math.Log10(gridsy)))
                        Next
                    End If

                Next
            ElseIf Me._asseY.Scala = Enums.ScalaAsse.Gumbel Then

                ' Gumbel lines sit at the reduced variate -ln(ln(1/p)), drawn negated. Example: p
                ' = 0.5 gives 0.3665, drawn at y = -0.3665. The ±0.0001 tolerance keeps
                ' probabilities lying on the axis limits despite Single rounding. Minor lines are
                ' drawn first so the major lines cover them.
                If GrigliaySec Then
                    For Each y As Single In Asse.GumbelTickProbs
                        If -Math.Log(Math.Log(1 / y)) + 0.0001 >= Me._asseY.Min And -Math.Log(Math.Log(1 / y)) - 0.0001 <= Me._asseY.Max Then
                            e.DrawLine(pennaSy, CSng(Me._asseX.Min), CSng(Math.Log(Math.Log(1 / y))), CSng(Me._asseX.Max), CSng(Math.Log(Math.Log(1 / y))))
                        End If

                    Next
                End If

                For Each y As Single In Asse.GumbelProbs
                    If -Math.Log(Math.Log(1 / y)) + 0.0001 >= Me._asseY.Min And -Math.Log(Math.Log(1 / y)) - 0.0001 <= Me._asseY.Max Then
                        e.DrawLine(pennaPy, CSng(Me._asseX.Min), CSng(Math.Log(Math.Log(1 / y))), CSng(Me._asseX.Max), CSng(Math.Log(Math.Log(1 / y))))
                    End If

                Next
            End If
        End If
        pennaPx.Dispose()
        pennaSx.Dispose()
        pennaPy.Dispose()
        pennaSy.Dispose()
    End Sub

    ''' <summary>
    ''' Each side margin is 1.4 times the sum of that axis's title width and height, with a minimum
    ''' of 15. Example: a Y title of 100x20 gives 168. The top margin is 2.4 title heights. Both Y
    ''' axes share one height, so their scale factors follow the same pixel length.
    ''' </summary>
    Private Sub CalcolaAreaGrafico(ByVal e As Graphics, ByVal area As BaseArea)
        Dim margineBasso, altezza, larghezza, margineSinistro, margineMax, lenTickP, lenTickS, margineDestro, margineAlto As Single
        Dim dimTitolo As SizeF
        Dim fattore As Single = 1.4F

        dimTitolo = Me._asseY.TitleSize(e)
        margineSinistro = Math.Max((dimTitolo.Width + Me._asseY.TitleSize(e).Height) * fattore, 15.0F)
        dimTitolo = Me._asseY2.TitleSize(e)
        margineDestro = Math.Max((dimTitolo.Width + Me._asseY2.TitleSize(e).Height) * fattore, 15.0F)
        dimTitolo = Me.TitleSize(e)
        margineAlto = Math.Max(dimTitolo.Height * (fattore + 1.0F), 15.0F)
        dimTitolo = Me._asseX.TitleSize(e)
        margineBasso = Math.Max((dimTitolo.Width + Me._asseX.TitleSize(e).Height) * fattore, 15.0F)

        larghezza = area.ClientWidth - margineSinistro - margineDestro
        Me._asseX.UpdateScaleFactor(larghezza)
        altezza = area.ClientHeight - margineBasso - margineAlto
        Me._asseY.UpdateScaleFactor(altezza)
        Me._asseY2.UpdateScaleFactor(altezza)

        ' Tick lengths are 8% and 3% of the largest margin, converted into data units of the
        ' perpendicular axis. Example: a margin of 168 with a Y sf of 4 gives an X major tick of
        ' 3.36 units, which is 13.44 pixels.
        margineMax = Math.Max(margineBasso, Math.Max(margineSinistro, margineDestro))
        lenTickP = 0.08F
        lenTickS = 0.03F
        Me._asseX.LenTickP = lenTickP * margineMax / Me._asseY.ScaleFactor
        Me._asseX.LenTickS = lenTickS * margineMax / Me._asseY.ScaleFactor
        Me._asseY.LenTickP = lenTickP * margineMax / Me._asseX.ScaleFactor
        Me._asseY.LenTickS = lenTickS * margineMax / Me._asseX.ScaleFactor
        Me._asseY2.LenTickP = lenTickP * margineMax / Me._asseX.ScaleFactor
        Me._asseY2.LenTickS = lenTickS * margineMax / Me._asseX.ScaleFactor

        ' GraphArea is set last. MettiInTraslazione and MouseMove read it together with the scale
        ' factors computed above.
        area.GraphArea = New RectangleF(area.LeftMargin + margineSinistro, area.TopMargin + margineAlto, larghezza, altezza)
    End Sub

    Private Sub DisegnaAssiCartesiani(ByVal e As Graphics)
        Dim setpen As Color
        ' Nothing is drawn until there is a series and both X and Y report AsseImpostato.
        If Me.HasData = True Then
            If Me._asseX.AsseImpostato = True AndAlso Me._asseY.AsseImpostato = True Then
                e.Clear(Color.White)

                Me.MettiInTraslazione(e, False, Me.MyBaseArea)
                Me.DisegnaGriglie(e)

                Using pennaBordo As New Pen(Color.Black, CSng(0.1 / e.DpiX))
                    e.DrawRectangle(pennaBordo, CSng(Me._asseX.Min), CSng(-1 * Me.AsseY.Max), CSng(Me._asseX.Max - Me.AsseX.Min), CSng(Me._asseY.Max - Me._asseY.Min))
                End Using
                ' A red line marks the selected axis on its edge. Y2 is drawn with left-axis
                ' coordinates because the left-axis transform is active here.
                Dim pennaSelezione As New Pen(Color.Red, CSng(1 / e.DpiX))
                If Me.Selection.SelectedElement Is Me.AsseY Then
                    e.DrawLine(pennaSelezione, CSng(Me._asseX.Min), CSng(-Me._asseY.Min), CSng(Me._asseX.Min), CSng(-Me._asseY.Max))
                ElseIf Me.Selection.SelectedElement Is Me.AsseY2 Then
                    e.DrawLine(pennaSelezione, CSng(Me._asseX.Max), CSng(-Me._asseY.Min), CSng(Me._asseX.Max), CSng(-Me._asseY.Max))
                ElseIf Me.Selection.SelectedElement Is Me.AsseX Then
                    e.DrawLine(pennaSelezione, CSng(Me._asseX.Min), CSng(-Me._asseY.Min), CSng(Me._asseX.Max), CSng(-Me._asseY.Min))
                End If
                pennaSelezione.Dispose()

                'tacche degli assi
                Me._asseX.DrawTickMarks(e, CSng(-Me._asseY.Min))
                Me._asseY.DrawTickMarks(e, CSng(Me._asseX.Min))
                ' The transform switches to Y2 so its ticks land on the right edge, then goes back
                ' to the left axis.
                Me.MettiInTraslazione(e, True, Me.MyBaseArea)
                Me._asseY2.DrawTickMarks(e, CSng(Me._asseX.Max))
                Me.MettiInTraslazione(e, False, Me.MyBaseArea)

                'etichette degli assi
                Me.MettiInTraslazione(e, 270, False, Me.MyBaseArea)
                Me._asseX.DrawTickLabels(e, CSng(Me._asseY.Min * Me._asseY.ScaleFactor))
                Me.MettiInTraslazione(e, 0, False, Me.MyBaseArea)
                Me._asseY.DrawTickLabels(e, CSng(Me._asseX.Min * Me._asseX.ScaleFactor - Me._asseX.LenTickP * Me._asseY.ScaleFactor))
                Me.MettiInTraslazione(e, 0, True, Me.MyBaseArea)
                Me._asseY2.DrawTickLabels(e, CSng(Me._asseX.Max * Me._asseX.ScaleFactor + Me._asseX.LenTickP * Me._asseY.ScaleFactor))

                'titoli degli assi
                Me.MettiInTraslazione(e, 0, False, Me.MyBaseArea)
                Me._asseX.DrawTitle(e, CSng(-Me._asseY.Min * Me._asseY.ScaleFactor + 1.2 * Me._asseX.TitleSize(e).Width + Me._asseX.LenTickP * Me._asseY.ScaleFactor))
                Me.MettiInTraslazione(e, 270, False, Me.MyBaseArea)
                Me._asseY.DrawTitle(e, CSng(Me._asseX.Min * Me._asseX.ScaleFactor - Me._asseX.LenTickP * Me._asseY.ScaleFactor - 1.1 * Me._asseY.TitleSize(e).Width))
                ' Adding 180 to the existing 270 turns the Y2 title to 90 degrees, so it reads in
                ' the opposite direction to the left title.
                e.RotateTransform(180)
                Me._asseY2.DrawTitle(e, CSng(Me._asseX.Max * Me._asseX.ScaleFactor + Me._asseX.LenTickP * Me._asseY.ScaleFactor + Me._asseY2.TitleSize(e).Width))

                'titolo del grafico
                Me.ScriviTitolo(e)

                ' The transform is cleared so the frame border is drawn in device pixels; it turns
                ' red when the chart itself is selected.
                e.ResetTransform()

                setpen = Color.Black
                If Me.Selection.SelectedElement Is Me Then
                    setpen = Color.Red
                End If
                Me.MyBaseArea.DrawBorder(e, setpen)

                'disegna le serie con i loro assi relativi
                For Each S As Serie In Me._ElencoSerie
                    ' Each series gets the origin of its own Y axis without scaling, so the series
                    ' does its own data-to-pixel scaling.
                    Me.MettiInTraslazione(e, 0, S.AsseY2, Me.MyBaseArea)
                    S.DrawSerie(e)
                Next
                Me.MettiInTraslazione(e, 0, False, Me.MyBaseArea)

                'disegna legenda
                Me._legendaGrafico.AreaDisegno = Me.MyBaseArea
                Me._legendaGrafico.Draw(e, Me._asseX, Me._asseY)
            End If
        End If
    End Sub

#End Region

#End Region

#Region "Eventi Privati"

    Private Sub Grafico_MouseClick(ByVal sender As Object, ByVal e As MouseEventArgs) Handles _supDisegno.MouseClick
    End Sub

    Private Sub Grafico_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles _supDisegno.MouseMove


        ' Inverts the transform: X = Min + (e.X - GraphArea.Left)/sf, and Y is measured down from
        ' the top as Max - offset/sf. Example: Left 50, sf 10, Min 0 and e.X 120 give 7. Log axes
        ' raise 10 to that result.
        Dim numeroX As Double
        Dim numeroY, numeroY2 As Double
        Dim r As String = StringLookup.yu(106)

        If Me._asseX.Scala = Enums.ScalaAsse.Lineare Then
            numeroX = Me._asseX.Min + (-Me._supDisegno.GraphArea.Left + e.X) / Me._asseX.ScaleFactor
        ElseIf Me._asseX.Scala = Enums.ScalaAsse.Logaritmica Then
            numeroX = Math.Pow(10.0, Me._asseX.Min + (-Me._supDisegno.GraphArea.Left + e.X) / Me._asseX.ScaleFactor)
        End If


        Dim stringaNum As String = (r & Me._asseX.FormatoNumAsse.GetFormatoNoExp(numeroX))
        r = StringLookup.yu(110)
        If Me._asseY.Scala = Enums.ScalaAsse.Lineare Then
            numeroY = Me._asseY.Max - (-Me._supDisegno.GraphArea.Top + e.Y) / Me._asseY.ScaleFactor
        ElseIf Me._asseY.Scala = Enums.ScalaAsse.Logaritmica Then

            numeroY = Math.Pow(10.0, Me._asseY.Max - (-Me._supDisegno.GraphArea.Top + e.Y) / Me._asseY.ScaleFactor)
        ElseIf Me._asseY.Scala = Enums.ScalaAsse.Gumbel Then

            ' Converts the reduced variate back into a non-exceedance probability, p =
            ' exp(-exp(-u)). Example: u = 0.3665 gives p = 0.5.
            numeroY = Math.Exp(-Math.Exp(-(Me._asseY.Max - (-Me._supDisegno.GraphArea.Top + e.Y) / Me._asseY.ScaleFactor)))
            r = StringLookup.yu(117)

        End If


        Dim stringaNumY As String = (r & Me._asseY.FormatoNumAsse.GetFormatoNoExp(numeroY))

        Dim stringaNumY2 As String
        If Me._asseY2.AsseImpostato = True Then
            r = StringLookup.yu(124)
            If Me._asseY2.Scala = Enums.ScalaAsse.Lineare Then

                If Me._asseY2.ReverseOrder = False Then
                    numeroY2 = Me._asseY2.Max - (-Me._supDisegno.GraphArea.Top + e.Y) / Me._asseY2.ScaleFactor
                Else
                    ' A reversed Y2 counts up from Min at the top edge, matching the top-edge
                    ' origin in MettiInTraslazione.
                    numeroY2 = Me._asseY2.Min + (-Me._supDisegno.GraphArea.Top + e.Y) / Me._asseY2.ScaleFactor
                End If
            ElseIf Me._asseY2.Scala = Enums.ScalaAsse.Logaritmica Then
                If Me._asseY2.ReverseOrder = False Then
                    numeroY2 = Math.Pow(10.0, Me._asseY2.Max - (-Me._supDisegno.GraphArea.Top + e.Y) / Me._asseY2.ScaleFactor)
                Else
                    numeroY2 = Math.Pow(10.0, Me._asseY2.Min + (-Me._supDisegno.GraphArea.Top + e.Y) / Me._asseY2.ScaleFactor)
                End If
            ElseIf Me._asseY2.Scala = Enums.ScalaAsse.Gumbel Then
                ' This uses the left axis's range and scale, which recupera_maxy_serie(Asse) keeps
                ' equal to Y2 on Gumbel charts. Y2 then shows the return period T = 1/(1-p).
                ' Example: p = 0.99 gives T = 100.
                Dim ap As Double = Math.Exp(-Math.Exp(-(Me._asseY.Max - (-Me._supDisegno.GraphArea.Top + e.Y) / Me._asseY.ScaleFactor)))

                numeroY2 = 1 / (1 - ap)
                r = StringLookup.yu(132)

            End If

            stringaNumY2 = (r & Me._asseY2.FormatoNumAsse.GetFormatoNoExp(numeroY2))
        Else
            stringaNumY2 = ""
        End If

        RaiseEvent CoordinateGrafico(Me, New CoordinateGraficoEventArgs(stringaNum & stringaNumY & stringaNumY2))

        ' Selection follows the pointer on every move, so hovering decides which element is
        ' highlighted, targeted by the context menu and edited on double-click. A left-button move
        ' over the legend starts a drag that carries the pointer location.
        Me.Selection.SelectAt(CType(e.Location, PointF))
        If e.Button = MouseButtons.Left AndAlso Me.Selection.SelectedElement Is Me._legendaGrafico Then
            Me._supDisegno.Surface.DoDragDrop(e.Location, DragDropEffects.Move)
        End If
    End Sub

    ''' <summary>
    ''' Opens a modal editor for the element under the pointer and disposes it when it closes.
    ''' Nothing opens when the pointer is over no element.
    ''' </summary>
    Private Sub Grafico_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles _supDisegno.MouseDoubleClick
        Dim form As FormContainer = Nothing

        If Me.Selection.SelectedElement IsNot Nothing Then
            form = New FormContainer(Me.Selection.SelectedElement)
        End If

        If form IsNot Nothing Then
            form.ShowDialog()
            form.Dispose()
        End If

    End Sub

    ''' <summary>
    ''' Clears the hover selection. It then invalidates only the border ring and updates at once, so
    ''' a red chart frame reverts to black.
    ''' </summary>
    Private Sub Grafico_LeaveGraph(sender As Object, e As EventArgs) Handles _supDisegno.MouseLeave


        RaiseEvent LeaveGraph(Me, EventArgs.Empty)
        Me.Selection.SelectedElement = Nothing


        Me._supDisegno.Surface.Invalidate(Me.LimitiOggetto(Me._supDisegno))
        Me._supDisegno.Surface.Update()

    End Sub

    ''' <summary>
    ''' Paints the whole chart onto the Graphics supplied by the surface's paint event.
    ''' </summary>
    Private Sub Selection_RedrawGraph(ByVal sender As Object, ByVal e As PaintEventArgs) Handles _supDisegno.RedrawGraph
        Me.DisegnaAssiCartesiani(e.Graphics)
    End Sub

    ''' <summary>
    ''' Update paints only regions that are already invalid; this handler invalidates nothing
    ''' itself.
    ''' </summary>
    Private Sub Grafico_RedrawGraph(ByVal sender As Object, ByVal e As EventArgs) Handles _legendaGrafico.RedrawGraph
        Me._supDisegno.Surface.Update()
    End Sub
    ''' <summary>
    ''' Rescala grafico
    ''' </summary>
    ''' <param name="sender">Object sender</param>
    ''' <param name="e">Arguments</param>
    ''' <remarks></remarks>
    Private Sub Grafico_RescaleGraph(ByVal sender As Object, ByVal e As EventArgs) Handles _supDisegno.RescaleGraph, _stileTitolo.RescaleGraph, _asseX.RescaleGraph, _asseY.RescaleGraph, _asseY2.RescaleGraph, _legendaGrafico.RescaleGraph

        ' When a Y axis that is already set changes, Gumbel limits are synced to the other Y axis
        ' first. A screen Graphics is then made just for text measurement in CalcolaAreaGrafico
        ' and disposed, and Refresh repaints. Setters and PrintPage also call this directly with
        ' sender Me.
        If sender Is Me._asseY OrElse sender Is Me.AsseY2 Then
            If CType(sender, Asse).AsseImpostato = True Then
                recupera_maxy_serie(CType(sender, Asse))
            End If
        End If


        Dim gr As Graphics
        gr = Me._supDisegno.Surface.CreateGraphics()

        Me.CalcolaAreaGrafico(gr, Me._supDisegno)
        gr.Dispose()

        Refresh()
    End Sub

    Private Sub _printedPage_PrintPage(ByVal sender As Object, ByVal e As PrintPageEventArgs) Handles _printedPage.PrintPage
        ' A PrintArea built from the page and margin bounds replaces the screen area, and the
        ' layout is recomputed for the printer Graphics. HasMorePages is left False, so one page
        ' is printed.
        Dim area As New PrintArea(e.PageBounds, e.MarginBounds)
        Me.MyBaseArea = area
        Me.CalcolaAreaGrafico(e.Graphics, area)
        Me.DisegnaAssiCartesiani(e.Graphics)

        ' The screen area is restored, then rescaled, because CalcolaAreaGrafico overwrote the
        ' scale factors, tick lengths and GraphArea for the page.
        Me.MyBaseArea = Me._supDisegno
        Grafico_RescaleGraph(Me, EventArgs.Empty)

    End Sub

    ''' <summary>
    ''' A new context menu is built for each selection change and placed on the surface. The shared
    ''' event is then re-raised with the original sender.
    ''' </summary>
    Private Sub Selection_SelectionChanged(ByVal sender As Object, e As SelectionChangedEventArgs) Handles Selection.SelectionChanged
        Dim cm As UserControls.ContextMenu = New UserControls.ContextMenu(Me, e.SelectedObject)
        Me.SupDisegno.Surface.ContextMenuStrip = cm.Menu
        RaiseEvent SelectionChanged(sender, e)
    End Sub

#End Region

#Region "Altri Metodi Pubblici"

    ''' <summary>
    ''' Records into an EMF referenced to the screen device context, whose handle is released as
    ''' soon as the metafile exists. The current screen layout and pixel page units are used as they
    ''' are. A cancelled dialog writes nothing.
    ''' </summary>
    Public Sub SalvaEmf()
        Dim buttonSaveFileDialog As New SaveFileDialog
        With buttonSaveFileDialog
            .Filter = StringLookup.yu(139)
            .InitialDirectory = System.Windows.Forms.Application.StartupPath
            .Title = StringLookup.yu(171)

            If .ShowDialog = System.Windows.Forms.DialogResult.OK Then

                Dim gg As Graphics = Me._supDisegno.Surface.CreateGraphics()

                Dim metaFile As Metafile = Nothing
                Dim m_graph As Graphics
                Dim hdc As IntPtr = gg.GetHdc

                metaFile = New Metafile(.FileName, hdc)
                gg.ReleaseHdc(hdc)
                gg.Dispose()

                m_graph = Graphics.FromImage(metaFile)

                m_graph.PageUnit = GraphicsUnit.Pixel
                Me.DisegnaAssiCartesiani(m_graph)

                ' The recording Graphics is closed first, so the metafile is complete when it is
                ' released.
                m_graph.Dispose()
                metaFile.Dispose()
                metaFile = Nothing
            End If
        End With

    End Sub

    ''' <summary>
    ''' The image comes from GetGrafico. FilterIndex picks the format in dialog order; an index
    ''' above 5 saves no file, but the bitmap is still disposed.
    ''' </summary>
    Public Sub SalvaRaster()
        Dim buttonSaveFileDialog As New SaveFileDialog
        With buttonSaveFileDialog
            .Filter = StringLookup.yu(188)
            .InitialDirectory = System.Windows.Forms.Application.StartupPath
            .Title = StringLookup.yu(377)

            If .ShowDialog = System.Windows.Forms.DialogResult.OK Then

                ' libgdiplus (Mono) can't record a metafile, so the chart is drawn into a bitmap
                ' by GetGrafico and then saved in the chosen raster format.
                Dim immagine As Bitmap = Me.GetGrafico()

                ' FilterIndex is 1-based and must follow the filter order in the dialog string.
                ' Mono gives 0 when the filter is empty, where Windows keeps 1: both save BMP.
                Select Case .FilterIndex
                    Case 0, 1
                        immagine.Save(.FileName, ImageFormat.Bmp)

                    Case 2
                        immagine.Save(.FileName, ImageFormat.Jpeg)
                    Case 3
                        immagine.Save(.FileName, ImageFormat.Gif)

                    Case 4
                        immagine.Save(.FileName, ImageFormat.Png)

                    Case 5
                        immagine.Save(.FileName, ImageFormat.Tiff)
                End Select
                immagine.Dispose()
            End If
        End With

    End Sub

    ''' <summary>
    ''' Recomputes the screen layout and repaints, then draws into a bitmap the size of the surface.
    ''' The caller owns the returned bitmap and must dispose it, as SalvaRaster does.
    ''' </summary>
    Public Function GetGrafico() As System.Drawing.Bitmap
        Dim m_image As Bitmap

        Dim gg As Graphics

        Dim m_graph As Graphics

        gg = Me._supDisegno.Surface.CreateGraphics()
        Me.CalcolaAreaGrafico(gg, Me._supDisegno)
        Me.Refresh()

        ' libgdiplus (Mono) can't record a metafile, so the chart is drawn straight into a
        ' bitmap of the panel's size.
        m_image = New Bitmap(Me._supDisegno.Surface.Width, Me._supDisegno.Surface.Height)
        m_graph = Graphics.FromImage(m_image)

        Me.DisegnaAssiCartesiani(m_graph)

        m_graph.Dispose()

        m_graph = Nothing
        gg.Dispose()
        gg = Nothing

        Return m_image
    End Function


#End Region

End Class
