' Holds a rainfall depth–duration curve h = a·t^n, fitted by least squares on the logarithms of
' observed (duration, depth) points, and shows it as a chart and as a report. AddPunto and
' DelPunto check and change the sorted point list, reset a, n and r to NaN, then call
' CalcolaCurva, which refits once three or more points exist; ClearDati empties the list without
' refitting. Changes are announced through delegate properties and, before the list is touched,
' through ModifiedData. DisegnaCurva expects a chart built by CurvaPioggiaToImage, whose first
' series takes the sampled curve and second the observed points, and GenerateReport reuses both
' for its image.
Imports DormeTo.Hydrology.Runoff.Delegates
Imports DormeTo.Hydrology.Runoff.RunoffEventArgs
Imports DormeTo.Hydrology.Runoff.Enums
Imports DormeTo.Hydrology.Runoff.Interfaces
Imports DormeTo.Common.Report
Imports DormeTo.Common.Report.Enums
Imports DormeTo.Common.Undo
Imports DormeTo.Common.Undo.Enums
Imports DormeTo.Hydrology.Common.HydrologicGraph
Imports DormeTo.Hydrology.Common.HydrologicGraph.Enums
Imports DormeTo.Hydrology.Common.HydrologicGraph.GraphElements
Imports System.Drawing
Imports System.Windows.Forms
Imports ReportHelper = DormeTo.Common.Report.Helper
Imports GraficoPunto = DormeTo.Hydrology.Common.HydrologicGraph.GraphElements.Punto

<Serializable()> _
Public Class CurvaPioggia
    Inherits BaseObject
    Implements ICurvaPioggia, IPlottable

#Region "Class Level Declarations"

    ''' <summary>
    ''' Coefficient a of h = a·t^n, with t in hours and h in mm. NaN means the curve is not
    ''' calculated, as set by ClearCurvaPioggia.
    ''' </summary>
    Private _a As Double
    ''' <summary>
    ''' Exponent n of h = a·t^n, the slope of the fitted line in log–log space. NaN when not
    ''' calculated.
    ''' </summary>
    Private _n As Double
    ''' <summary>
    ''' Correlation of the log–log fit, the square root of the explained share of variance, so never
    ''' negative even when n is. It stays NaN for a curve built from a and n alone.
    ''' </summary>
    Private _r As Double

    ''' <summary>
    ''' Impostazioni del grafico della curva.
    ''' </summary>
    Protected _impGrafico As Impostazioni

    ''' <summary>
    ''' Shadows the base Nome so that IPlottable gets the name; it returns the same base field
    ''' _nome.
    ''' </summary>
    Public Shadows ReadOnly Property Nome As String Implements IPlottable.Nome
        Get
            Return _nome
        End Get
    End Property

    ''' <summary>
    ''' Primo termine della curva di possibilità pluviometrica
    ''' </summary>
    Public ReadOnly Property a As Double Implements ICurvaPioggia.a
        Get
            Return _a
        End Get
    End Property
    ''' <summary>
    ''' Secondo termine della curva di possibilità pluviometrica
    ''' </summary>
    Public ReadOnly Property n As Double Implements ICurvaPioggia.n
        Get
            Return _n
        End Get
    End Property
    ''' <summary>
    ''' Coefficiente di correlazione della curva di possibilità pluviometrica
    ''' </summary>
    Public ReadOnly Property r As Double
        Get
            Return _r
        End Get
    End Property

    ''' <summary>
    ''' Contiene l'elenco dei punti che sono stati aggiunti e che Costituiscono la curva di possibilità
    ''' pluviometrica.
    ''' </summary>
    Protected _puntiCurva As List(Of Punto)

    ''' <summary>
    ''' Restituisce l'elenco dei punti inseriti.
    ''' </summary>
    ''' <returns>List(Of Punto)</returns>
    Public ReadOnly Property PuntiCurva As List(Of Punto)
        Get
            ' Returns the live list, not a copy. Adding to it directly skips AddPunto's checks,
            ' sorting, recalculation and events, as Copy does on a fresh curve before it calls
            ' CalcolaCurva itself.
            Return _puntiCurva
        End Get
    End Property

    ''' <summary>
    ''' Indica il numero dei punti della curva.
    ''' </summary>
    Public ReadOnly Property NumeroPunti As Integer
        Get
            Return _puntiCurva.Count
        End Get
    End Property

    ''' <summary>
    ''' Indica se la curva di possibilità pluviometrica è stata calcolata.
    ''' </summary>
    ''' <returns>True se la curva è stata calcolata</returns>
    Public ReadOnly Property CurvaCalcolata As Boolean Implements ICurvaPioggia.CurvaCalcolata
        Get
            ' Only a and n decide this, so a curve built with New(a, n) counts as calculated with
            ' no points and r still NaN.
            If Double.IsNaN(_a) OrElse Double.IsNaN(_n) Then
                Return False
            End If
            Return True
        End Get
    End Property

    ''' <summary>
    ''' Comma-separated text of each point's duration, formatted by Common.Helper.TestoDurata, in
    ''' list order, which AddPunto keeps ascending. With no points the result is an empty string.
    ''' </summary>
    Public ReadOnly Property DuratePresenti As String
        Get
            Dim durateStringa As String = String.Empty

            For Each p As Punto In _puntiCurva
                durateStringa &= Common.Helper.TestoDurata(p.DurataMinuti) & ","
            Next

            ' Strips the separator left after the last item; with one point "x," becomes "x".
            If durateStringa.EndsWith(",") Then
                durateStringa = durateStringa.TrimEnd(",".ToCharArray)
            End If

            Return durateStringa
        End Get
    End Property

    ''' <summary>
    ''' The base class's notion of "calculated" is the same test as CurvaCalcolata.
    ''' </summary>
    Public Overrides ReadOnly Property IsCalcolato As Boolean
        Get
            Return CurvaCalcolata
        End Get
    End Property

    Public ReadOnly Property ImpostazioniGrafico As Impostazioni Implements ICurvaPioggia.ImpostazioniGrafico, IPlottable.ImpostazioniGrafico
        Get
            Return _impGrafico
        End Get
    End Property

#End Region

#Region "Events"

    ' Each event is a property: assigning adds the handler, assigning with remove = True takes it
    ' away. Handlers are not saved with the curve.
    <NonSerialized()> Private _curvaPioggiaCalcolata As CurvaPioggiaCalcolataDelegate

    ''' <summary>
    ''' The getter returns the combined handler list and ignores remove. Writing
    ''' curva.CurvaPioggiaCalcolata = h adds h; writing curva.CurvaPioggiaCalcolata(True) = h takes
    ''' it out, and removing a handler that was never added leaves the list as it is.
    ''' </summary>
    Public Property CurvaPioggiaCalcolata(Optional remove As Boolean = False) As CurvaPioggiaCalcolataDelegate Implements ICurvaPioggia.CurvaPioggiaCalcolata
        Get
            Return _curvaPioggiaCalcolata
        End Get
        Set(value As CurvaPioggiaCalcolataDelegate)
            If remove Then _curvaPioggiaCalcolata = CType([Delegate].Remove(_curvaPioggiaCalcolata, value), CurvaPioggiaCalcolataDelegate) Else _curvaPioggiaCalcolata = CType([Delegate].Combine(_curvaPioggiaCalcolata, value), CurvaPioggiaCalcolataDelegate)
        End Set
    End Property

    <NonSerialized()> Private _curvaPioggiaNoncalcolata As CurvaPioggiaNonCalcolataDelegate

    ''' <summary>
    ''' Raised by CalcolaCurva when there are too few points to fit, with the current point count.
    ''' </summary>
    Public Property CurvaPioggiaNoncalcolata(Optional remove As Boolean = False) As CurvaPioggiaNonCalcolataDelegate Implements ICurvaPioggia.CurvaPioggiaNoncalcolata
        Get
            Return _curvaPioggiaNoncalcolata
        End Get
        Set(value As CurvaPioggiaNonCalcolataDelegate)
            If remove Then _curvaPioggiaNoncalcolata = CType([Delegate].Remove(_curvaPioggiaNoncalcolata, value), CurvaPioggiaNonCalcolataDelegate) Else _curvaPioggiaNoncalcolata = CType([Delegate].Combine(_curvaPioggiaNoncalcolata, value), CurvaPioggiaNonCalcolataDelegate)
        End Set
    End Property

    <NonSerialized()> Private _curvaPioggiaInsiemeModificato As CurvaPioggiaInsiemeModificatoDelegate

    ''' <summary>
    ''' Raised by AddPunto and DelPunto with the operation, the point count after the change and the
    ''' point involved.
    ''' </summary>
    Public Property CurvaPioggiaInsiemeModificato(Optional remove As Boolean = False) As CurvaPioggiaInsiemeModificatoDelegate Implements ICurvaPioggia.CurvaPioggiaInsiemeModificato
        Get
            Return _curvaPioggiaInsiemeModificato
        End Get
        Set(value As CurvaPioggiaInsiemeModificatoDelegate)
            If remove Then _curvaPioggiaInsiemeModificato = CType([Delegate].Remove(_curvaPioggiaInsiemeModificato, value), CurvaPioggiaInsiemeModificatoDelegate) Else _curvaPioggiaInsiemeModificato = CType([Delegate].Combine(_curvaPioggiaInsiemeModificato, value), CurvaPioggiaInsiemeModificatoDelegate)
        End Set
    End Property

    <NonSerialized()> Private _curvaPioggiaErrore As CurvaPioggiaErroreDelegate

    ''' <summary>
    ''' Receives rejections for NaN or non-positive input; duplicate durations go to
    ''' CurvaPioggiaPuntoNonAggiunto instead.
    ''' </summary>
    Public Property CurvaPioggiaErrore(Optional remove As Boolean = False) As CurvaPioggiaErroreDelegate Implements ICurvaPioggia.CurvaPioggiaErrore
        Get
            Return _curvaPioggiaErrore
        End Get
        Set(value As CurvaPioggiaErroreDelegate)
            If remove Then _curvaPioggiaErrore = CType([Delegate].Remove(_curvaPioggiaErrore, value), CurvaPioggiaErroreDelegate) Else _curvaPioggiaErrore = CType([Delegate].Combine(_curvaPioggiaErrore, value), CurvaPioggiaErroreDelegate)
        End Set
    End Property

    <NonSerialized()> Private _curvaPioggiaAzzerata As GenericEventDelegate

    ''' <summary>
    ''' Raised only by ClearDati, after the list is emptied and the parameters reset.
    ''' </summary>
    Public Property CurvaPioggiaAzzerata(Optional remove As Boolean = False) As GenericEventDelegate Implements ICurvaPioggia.CurvaPioggiaAzzerata
        Get
            Return _curvaPioggiaAzzerata
        End Get
        Set(value As GenericEventDelegate)
            If remove Then _curvaPioggiaAzzerata = CType([Delegate].Remove(_curvaPioggiaAzzerata, value), GenericEventDelegate) Else _curvaPioggiaAzzerata = CType([Delegate].Combine(_curvaPioggiaAzzerata, value), GenericEventDelegate)
        End Set
    End Property

    <NonSerialized()> Private _curvaPioggiaPuntoNonAggiunto As CurvaPioggiaErroreDelegate

    ''' <summary>
    ''' Shares the error delegate type but is raised only when AddPunto finds a point with the same
    ''' whole-minute duration.
    ''' </summary>
    Public Property CurvaPioggiaPuntoNonAggiunto(Optional remove As Boolean = False) As CurvaPioggiaErroreDelegate Implements ICurvaPioggia.CurvaPioggiaPuntoNonAggiunto
        Get
            Return _curvaPioggiaPuntoNonAggiunto
        End Get
        Set(value As CurvaPioggiaErroreDelegate)
            If remove Then _curvaPioggiaPuntoNonAggiunto = CType([Delegate].Remove(_curvaPioggiaPuntoNonAggiunto, value), CurvaPioggiaErroreDelegate) Else _curvaPioggiaPuntoNonAggiunto = CType([Delegate].Combine(_curvaPioggiaPuntoNonAggiunto, value), CurvaPioggiaErroreDelegate)
        End Set
    End Property

#End Region

#Region "Constructors"

    ''' <summary>
    ''' Order matters: the list and chart settings must exist before use, and ClearCurvaPioggia must
    ''' run last because a Double defaults to 0, which would make a new empty curve look calculated
    ''' with a = 0 and n = 0.
    ''' </summary>
    Public Sub New()
        _puntiCurva = New List(Of Punto)
        _impGrafico = New Impostazioni(Me)
        SetImpostazioniGrafico()
        ClearCurvaPioggia()
    End Sub

    ''' <summary>
    ''' Me.New resets a, n and r to NaN; a and n are then set, so the curve is calculated with no
    ''' points and r stays NaN.
    ''' </summary>
    Public Sub New(a As Double, n As Double)
        Me.New()
        _a = a
        _n = n
    End Sub

#End Region

#Region "Public Methods"

    ''' <summary>
    ''' Aggiunge alla curva di possibilità pluviometrica il punto specificato,
    ''' la durata viene arrotondata al minuto più vicino, la curva viene automaticamente calcolata.
    ''' </summary>
    ''' <param name="durata">Durata espressa in ore</param>
    ''' <param name="altezza">Altezza pioggia espressa in mm</param>        
    ''' <returns>True se il punto è stato inserito, altrimenti False.</returns>
    Public Function AddPunto(durata As Double, altezza As Double) As Boolean

        ' NaN is checked first because comparisons with NaN are always False and would let it
        ' through the positivity test below.
        If Double.IsNaN(durata) OrElse Double.IsNaN(altezza) Then
            If CurvaPioggiaErrore IsNot Nothing Then CurvaPioggiaErrore.Invoke(Me, New CurvaPioggiaErroreEventArgs("Can't add NaN value"))
            Return False
        End If

        ' Hours become whole minutes through CInt, which rounds to nearest with ties to even: 0.26
        ' h gives 15.6 and so 16 minutes, 0.0125 h gives 0.75 and so 1. A value outside the
        ' Integer range, infinity included, makes CInt throw OverflowException.
        Dim p As New Punto(CInt(durata * 60), altezza)

        ' Tests the rounded minutes, not the hours, so 0.008 h (0.48 minutes, rounded to 0) is
        ' rejected as non-positive. Positive values here keep Math.Log in CalcolaCurva defined.
        If p.DurataMinuti <= 0 OrElse altezza <= 0 Then
            If CurvaPioggiaErrore IsNot Nothing Then CurvaPioggiaErrore.Invoke(Me, New CurvaPioggiaErroreEventArgs("Can't add non-positive value"))
            Return False
        End If

        ' Compares against the stored whole minutes.
        For Each p2 In _puntiCurva
            ' Two inputs that round to the same minute collide: 0.5 h and 0.505 h both give 30
            ' minutes, so the second is refused.
            If p2.DurataMinuti = p.DurataMinuti Then
                If CurvaPioggiaPuntoNonAggiunto IsNot Nothing Then CurvaPioggiaPuntoNonAggiunto.Invoke(Me, New CurvaPioggiaErroreEventArgs("Punto di tempo uguale presente nell'insieme"))
                Return False
            End If
        Next

        ' Raised before the list changes, so handlers still see the previous set of points.
        If Not ModifiedData Is Nothing Then
            ModifiedData.Invoke(Me, New UndoEventArgs.ModifiedEventArgs("Add new point to " & MyBase.Nome, ChangeType.ChangeItem, "", Mode.DoOperation))
        End If
        _puntiCurva.Add(p)
        ' Punto.CompareTo orders by minutes, keeping the list ascending; DuratePresenti, the
        ' report's row numbers and DelPunto's index rely on this position order.
        _puntiCurva.Sort()
        ClearCurvaPioggia()
        ' Fired between the reset and the refit, so handlers here see a, n and r as NaN; the count
        ' passed already includes the new point.
        If CurvaPioggiaInsiemeModificato IsNot Nothing Then CurvaPioggiaInsiemeModificato.Invoke(Me, New InsiemeCurvaPioggiaModificatoEventArgs(OpModificaInsieme.Aggiunta, NumeroPunti, p))
        ' With fewer than three points this raises CurvaPioggiaNoncalcolata instead of
        ' CurvaPioggiaCalcolata.
        CalcolaCurva()

        Return True
    End Function

    ''' <summary>
    ''' Elimina dalla collezione dei punti della curva la durata specificata, la curva viene azzerata e ricalcolata.
    ''' </summary>
    ''' <param name="durata">la durata da rimuovere espressa in ore</param>
    ''' <returns>True se il punto è stato eliminato, altrimenti False.</returns>
    Public Function DelPunto(durata As Double) As Boolean

        If Double.IsNaN(durata) Then
            If CurvaPioggiaErrore IsNot Nothing Then CurvaPioggiaErrore.Invoke(Me, New CurvaPioggiaErroreEventArgs("Can't add NaN value"))
            Return False
        End If

        Dim index As Integer = -1

        For Each p As Punto In _puntiCurva
            ' Exact Double equality against minutes / 60, so the caller must pass the stored
            ' value. After AddPunto(0.26), which stores 16 minutes, Durata is 0.2666… and
            ' DelPunto(0.26) returns False.
            If p.Durata = durata Then
                ' IndexOf compares the structure's field values; since minutes are unique in the
                ' list this finds the point just matched.
                index = _puntiCurva.IndexOf(p)
                Exit For
            End If
        Next

        ' An unknown duration returns False without raising any event.
        If index = -1 Then Return False

        ' Fired before removal, but the count passed is already the count after removal,
        ' NumeroPunti − 1.
        If CurvaPioggiaInsiemeModificato IsNot Nothing Then CurvaPioggiaInsiemeModificato.Invoke(Me, New InsiemeCurvaPioggiaModificatoEventArgs(OpModificaInsieme.Eliminazione, NumeroPunti - 1, _puntiCurva(index)))

        If Not ModifiedData Is Nothing Then
            ModifiedData.Invoke(Me, New UndoEventArgs.ModifiedEventArgs("Del puntp from " & MyBase.Nome, ChangeType.ChangeItem, "", Mode.DoOperation))
        End If
        _puntiCurva.RemoveAt(index)
        ' Dropping below three points leaves a, n and r at NaN and raises CurvaPioggiaNoncalcolata
        ' from CalcolaCurva.
        ClearCurvaPioggia()
        CalcolaCurva()
        Return True
    End Function

    ''' <summary>
    ''' Elimina tutti i punti inseriti nella mappa e azzera la curva.
    ''' </summary>
    Public Sub ClearDati()
        ' Announced before clearing so handlers see the points that are about to go.
        If Not ModifiedData Is Nothing Then
            ModifiedData.Invoke(Me, New UndoEventArgs.ModifiedEventArgs("Clear point of " & MyBase.Nome, ChangeType.ChangeItem, "", Mode.DoOperation))
        End If
        _puntiCurva.Clear()
        ' Also wipes a and n of a curve built from parameters. CalcolaCurva is not called, so
        ' CurvaPioggiaAzzerata is the only curve event raised here.
        ClearCurvaPioggia()
        If CurvaPioggiaAzzerata IsNot Nothing Then CurvaPioggiaAzzerata.Invoke(Me, EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' Builds a throwaway Panel of the requested pixel size only to host the chart.
    ''' </summary>
    Friend Overloads Shared Function CurvaPioggiaToImage(width As Integer, height As Integer) As Grafico
        Dim p As New Panel
        p.Size = New Size(width, height)
        Return CurvaPioggiaToImage(p)
    End Function

    Friend Overloads Shared Function CurvaPioggiaToImage(pannello As Panel) As Grafico
        ' The series must be added in this order: DisegnaCurva reads ElencoSerie(0) as the fitted
        ' curve and ElencoSerie(1) as the observed points. The chart is drawn on
        ' double-logarithmic axes, where h = a·t^n is a straight line.
        Dim g As New Grafico(Hydrology.Common.HydrologicGraph.Enums.TipoGrafico.GraficoBase, pannello)
        g.TipoStampa = ModoStampa.DouoleLog
        g.LegendaGrafico.StartPos = StartPosLeg.BottomStartPos
        Dim serieGrafico As New Serie(TipoSerie.Curve, False, True, True, True)
        g.AddSerie(serieGrafico)
        serieGrafico = New Serie(TipoSerie.Points, False, True, True, True)
        g.AddSerie(serieGrafico)
        Return g
    End Function

#End Region

#Region "Private Methods"

    ''' <summary>
    ''' Azzera i parametri della curva.
    ''' </summary>
    Friend Sub ClearCurvaPioggia()
        ' NaN is the "not calculated" marker read by CurvaCalcolata and AltezzaPioggia.
        _a = Double.NaN
        _n = Double.NaN
        _r = Double.NaN
    End Sub

    ''' <summary>
    ''' Calcola i parametri della curva con la regressione sui logaritmi di durate e altezze.
    ''' </summary>
    Friend Sub CalcolaCurva()
        ' Fits ln h = ln a + n·ln t with t in hours. For points (1 h, 30 mm), (2 h, 39.58 mm), (4
        ' h, 52.23 mm), which lie on 30·t^0.4, the slope is 0.4, the intercept ln 30, so a = 30, n
        ' = 0.4 and r = 1.
        Dim intercetta, pendenza, sommaQuadratiTotale, stima, mediaLnAltezza As Double

        ' Three points is the minimum accepted here, even though two would fix a line; below it
        ' the parameters stay NaN.
        If NumeroPunti < 3 Then
            ClearCurvaPioggia()
            If CurvaPioggiaNoncalcolata IsNot Nothing Then CurvaPioggiaNoncalcolata.Invoke(Me, New CurvaNonCalcolataEventArgs(NumeroPunti, ""))
            Return
        End If

        Dim sommaLnDurata As Double = 0
        Dim sommaLnAltezza As Double = 0
        Dim sommaLnDurata2 As Double = 0
        Dim sommaProdotti As Double = 0

        For Each p As Punto In _puntiCurva
            sommaLnDurata += Math.Log(p.Durata)
            sommaLnAltezza += Math.Log(p.Altezza)
            sommaLnDurata2 += Math.Log(p.Durata) ^ 2
            sommaProdotti += Math.Log(p.Durata) * Math.Log(p.Altezza)
        Next

        Dim mediaLnDurata As Double = sommaLnDurata / NumeroPunti
        mediaLnAltezza = sommaLnAltezza / NumeroPunti
        ' Ordinary least-squares slope. The denominator is zero only when every ln t is equal,
        ' which the duplicate-minute check in AddPunto rules out for points added through it.
        pendenza = (NumeroPunti * sommaProdotti - sommaLnDurata * sommaLnAltezza) / (NumeroPunti * sommaLnDurata2 - sommaLnDurata ^ 2)
        intercetta = mediaLnAltezza - pendenza * mediaLnDurata
        ' The intercept is ln a, so a is recovered with Exp.
        _a = Math.Exp(intercetta)
        _n = pendenza
        sommaQuadratiTotale = 0

        Dim sommaQuadratiResidui As Double = 0
        For Each p As Punto In _puntiCurva
            stima = pendenza * Math.Log(p.Durata) + intercetta
            ' Total and residual sums of squares of ln h about its mean and about the fitted line.
            sommaQuadratiTotale += (Math.Log(p.Altezza) - mediaLnAltezza) ^ 2
            sommaQuadratiResidui += (Math.Log(p.Altezza) - stima) ^ 2
        Next

        ' r = √(1 − SSres/SStot). If every height is equal, SStot is zero and r comes out NaN,
        ' while a and n are still set, so the curve still counts as calculated.
        _r = Math.Sqrt((sommaQuadratiTotale - sommaQuadratiResidui) / sommaQuadratiTotale)
        If CurvaPioggiaCalcolata IsNot Nothing Then CurvaPioggiaCalcolata.Invoke(Me, New CurvaPioggiaCalcolataEventArgs(_a, _n, _r))
    End Sub

    'Per impostre essendo definite friend nella classe base
    Protected Friend Overridable Sub SetImpostazioniGrafico()

        ' The caller's AddToHistory value is saved and put back at the end, so nested callers that
        ' have already turned it off keep it off.
        Dim addhist As Boolean = MainUndoRedo.AddToHistory

        MainUndoRedo.AddToHistory = False
        ' Chart settings are copied from the application settings into _impGrafico, with history
        ' recording turned off while they are assigned.
        _impGrafico.DisegnaTitoloGrafico = My.Settings.gr_cur_titolo_presente
        _impGrafico.GrigliaXP = My.Settings.gr_cur_grigliaxP
        _impGrafico.GrigliaXS = My.Settings.gr_cur_grigliaxS
        _impGrafico.GrigliaYP = My.Settings.gr_cur_grigliayP
        _impGrafico.GrigliaYS = My.Settings.gr_cur_grigliayS
        _impGrafico.DisegnaLegenda = My.Settings.gr_cur_draw_legenda
        _impGrafico.TitoloLegenda = My.Settings.gr_cur_legenda_titolo
        _impGrafico.DisegnaTitoloLegenda = My.Settings.gr_cur_draw_titolo_legenda
        _impGrafico.TitoloAsseX = My.Settings.gr_cur_titolo_assex
        _impGrafico.TracciaTitoloX = My.Settings.gr_cur_titolo_presente_assex
        _impGrafico.TracciaEtichetteX = My.Settings.gr_cur_etichette_presenti_assex
        _impGrafico.TitoloAsseY = My.Settings.gr_cur_titolo_assey
        _impGrafico.TracciaTitoloY = My.Settings.gr_cur_titolo_presente_assey
        _impGrafico.TracciaEtichetteY = My.Settings.gr_cur_etichette_presenti_assey
        _impGrafico.Serie1Label = My.Settings.gr_cur_serie1_label
        _impGrafico.Serie2Label = My.Settings.gr_cur_serie2_label

        MainUndoRedo.AddToHistory = addhist

    End Sub

    ''' <summary>
    ''' Trova il valore di dorata massima
    ''' </summary>
    Private Function MaxDurata() As Double
        ' Returns the largest duration in hours, or 0 when there are no points.
        Dim d As Double = 0
        For Each p As Punto In _puntiCurva
            If p.Durata > d Then
                d = p.Durata
            End If
        Next
        Return d
    End Function

    ''' <summary>
    ''' Disegna la curva nel grafico specificato
    ''' </summary>
    ''' <param name="g"></param>
    Friend Overridable Sub DisegnaCurva(g As Grafico)

        ' An uncalculated curve leaves the chart untouched, not even its title.
        If Not CurvaCalcolata Then
            Return
        End If

        Dim addhist As Boolean = MainUndoRedo.AddToHistory

        MainUndoRedo.AddToHistory = False
        g.Titolo = MyBase.Nome

        Dim serieGrafico As Serie

        'Disegna la curva
        serieGrafico = g.ElencoSerie(0)
        serieGrafico.DatiSerie.Clear()

        ' Samples the curve every hour starting at 0.5 h; the upper bound is evaluated once at
        ' loop start. With a longest duration of 3 h the samples are 0.5, 1.5, 2.5 and 3.5 h. A
        ' parameter-only curve with no points gets just 0.5 h.
        Dim i As Double = 0.5
        For i = i To MaxDurata() + 1
            serieGrafico.DatiSerie.Add(New GraficoPunto(i, AltezzaPioggia(i)))
        Next

        ' Legend text of the form "H(t)= 30.00t^0.400", with decimals taken from nbDecA and
        ' nbDecN.
        serieGrafico.NomeSerie = "H(t)= " & a.ToString(Common.Helper.StringaFormato(My.Settings.nbDecA)) & "t^" & n.ToString(Common.Helper.StringaFormato(My.Settings.nbDecN))
        g.UpdateSerie(serieGrafico)

        'Disegna i punti osservati
        serieGrafico = g.ElencoSerie(1)
        serieGrafico.DatiSerie.Clear()

        For Each p As Punto In _puntiCurva
            serieGrafico.DatiSerie.Add(New GraficoPunto(p.Durata, p.Altezza))
        Next
        serieGrafico.NomeSerie = "Altezze osservate"
        ' Settings are applied after both series are filled and just before Refresh redraws the
        ' chart.
        g.Settings = _impGrafico
        g.Refresh()
        MainUndoRedo.AddToHistory = addhist

    End Sub

    Private Sub Plot(g As Grafico) Implements IPlottable.Plot
        DisegnaCurva(g)
    End Sub

    Private Sub DisegnaCurcaPioggia(g As Grafico) Implements ICurvaPioggia.DisegnaCurva
        DisegnaCurva(g)
    End Sub

    Public Overrides Function Copy() As IBaseObject
        Dim cp As CurvaPioggia

        ' A curve with parameters but no points can only be rebuilt from a and n; any other case
        ' copies the points and refits, which also reproduces r.
        If CurvaCalcolata AndAlso NumeroPunti = 0 Then
            cp = New CurvaPioggia(a, n)
        Else
            cp = New CurvaPioggia
            For Each p As Punto In _puntiCurva
                ' Punto is a structure, so each copy is new; passing DurataMinuti keeps the same
                ' whole-minute value with no rounding.
                cp.PuntiCurva.Add(New Punto(p.DurataMinuti, p.Altezza))
            Next
            cp.CalcolaCurva()
        End If

        CopyProperties(cp)
        Return cp

    End Function

    Public Overrides Function Match(el As IBaseObject) As Boolean

        ' Only curves of the very same runtime type can match.
        If Me.GetType Is el.GetType Then

            Dim cp As CurvaPioggia = el

            ' Double.Equals treats NaN as equal to NaN, so two uncalculated curves with the same
            ' number of points match. The points themselves are not compared.
            If Not cp.a.Equals(a) OrElse Not cp.n.Equals(n) OrElse cp.NumeroPunti <> NumeroPunti Then
                Return False
            End If

            Return True

        End If

        Return False
    End Function

    Protected Overrides Sub Dispose(disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    Public Overrides Function ToString() As String
        Return MyBase.Nome
    End Function

    Public Overrides Sub CreateReport(includiDip As Boolean, addGraph As Boolean, theoryRef As Boolean)
        ' ReportHelper.GetFullPath is given the curve's name and the Desktop folder; an empty
        ' result means no report is written.
        Dim Percorso As String = ReportHelper.GetFullPath(MyBase.Nome, My.Computer.FileSystem.SpecialDirectories.Desktop)
        Dim r As Report = Nothing
        If Percorso <> String.Empty Then
            r = New Report(Percorso, Orientamento.Portrait, "Curva di possibilita pluviometrica:  " & MyBase.Nome, True)
            ' Passed as the main report, so GenerateReport starts no ReportHelper thread of its
            ' own.
            GenerateReport(r, includiDip, addGraph, theoryRef, True)
            r.Close()
        End If
    End Sub

    Friend Overridable Sub GenerateReport(rep As Report, includiDip As Boolean, addGraph As Boolean, theoryRef As Boolean, isMainReport As Boolean)

        Dim th As Threading.Thread = Nothing
        ' Only a nested report starts ReportHelper's thread here; it is ended by ReportCreated at
        ' the bottom.
        If Not isMainReport Then
            th = ReportHelper.ReportStarted()
        End If

        rep.AddParagraph("Elenco punti definenti la curva di possibilità pluviometrica: ", StileTesto.NormalBoldTitolo, TextAlignment.Left)

        rep.CreateTable(1, 100, 1, 2, 4, 100)
        rep.AddCell(MyBase.Nome, 16, StileCarattere.Bold, TextAlignment.Center, False, My.Settings.TableGrayLevel, 1, 1)
        rep.AddTable()

        rep.AddSpace(2)

        If Not Descrizione Is Nothing AndAlso Descrizione <> String.Empty Then
            rep.AddParagraph("Descrizione", StileTesto.SubTitolo1, TextAlignment.Left)
            rep.AddParagraph(Descrizione, StileTesto.Normal, TextAlignment.Justify)
        End If

        rep.AddSpace(2)

        rep.AddParagraph("Tabella: ", StileTesto.SubTitolo1, TextAlignment.Left)
        rep.CreateParagraph(TextAlignment.Left)
        rep.AddPhrase("Tabella delle altezze osservate:", 10, StileCarattere.Bold)
        rep.AddPhrase("Tabella degli altezze osservate in funzione della durata:", 11, StileCarattere.Normal)
        rep.AddParagraph()

        rep.CreateParagraph(TextAlignment.Left)
        rep.AddPhrase("Tabella degli altezze misurate in divisi per durata:", 10, StileCarattere.Bold)
        rep.AddPhrase(NumeroPunti.ToString, 11, StileCarattere.Normal)
        rep.AddParagraph()

        rep.CreateParagraph(TextAlignment.Left)
        rep.AddPhrase("Durata divisa in:", 10, StileCarattere.Bold)
        rep.AddPhrase(DuratePresenti, 11, StileCarattere.Normal)
        rep.AddParagraph()

        rep.AddSpace(2)

        rep.AddParagraph("Elenco delle pioggie misurate:", StileTesto.SubTitolo1, TextAlignment.Left)
        rep.CreateTable(4, 85, 0, 2, 2, 10, 30, 30, 30)
        rep.AddCell("Tabella", 8, StileCarattere.Bold, TextAlignment.Center, True, My.Settings.TableGrayLevel, 1, 2)
        rep.AddCell("Istogramma delle precipitazioni ragguagliati", 8, StileCarattere.Bold, TextAlignment.Center, True, My.Settings.TableGrayLevel, 2, 1)
        rep.AddCell("Altezze", 8, StileCarattere.Bold, TextAlignment.Center, True, My.Settings.TableGrayLevel, 1, 2)
        rep.AddCell("Punti", 8, StileCarattere.Bold, TextAlignment.Center, True, My.Settings.TableGrayLevel, 1, 1)
        rep.AddCell("Tabella", 8, StileCarattere.Bold, TextAlignment.Center, True, My.Settings.TableGrayLevel, 1, 1)
        rep.EndTableHeader()

        For Each p As Punto In _puntiCurva
            ' One row per point in list order: hours, whole minutes, 1-based position in the
            ' sorted list, height.
            rep.AddCell(rep.NumberToString(p.Durata, My.Settings.nbDecTempi), 9, StileCarattere.Normal, TextAlignment.Center, False, 1, 1, 1)
            rep.AddCell(p.DurataMinuti.ToString, 9, StileCarattere.Normal, TextAlignment.Center, False, 1, 1, 1)
            rep.AddCell((_puntiCurva.IndexOf(p) + 1).ToString, 9, StileCarattere.Normal, TextAlignment.Center, False, 1, 1, 1)
            rep.AddCell(rep.NumberToString(p.Altezza, My.Settings.nbDecPiogge), 9, StileCarattere.Normal, TextAlignment.Center, False, 1, 1, 1)
        Next

        rep.AddTable()
        rep.AddSpace(2)

        rep.AddParagraph("Valori dei parametri della curva per punti:", StileTesto.SubTitolo1, TextAlignment.Left)
        rep.CreateTable(4, 85, 0, 2, 2, 20, 20, 20, 40)
        rep.AddCell("Tabella: ", 8, StileCarattere.Bold, TextAlignment.Center, True, My.Settings.TableGrayLevel, 3, 1)
        rep.AddCell("Subtitolo4", 8, StileCarattere.Bold, TextAlignment.Center, True, My.Settings.TableGrayLevel, 1, 2)
        rep.AddCell("", 8, StileCarattere.Bold, TextAlignment.Center, True, My.Settings.TableGrayLevel, 1, 1)
        rep.AddCell("", 8, StileCarattere.Bold, TextAlignment.Center, True, My.Settings.TableGrayLevel, 1, 1)
        rep.AddCell("R", 8, StileCarattere.Bold, TextAlignment.Center, True, My.Settings.TableGrayLevel, 1, 1)
        rep.EndTableHeader()

        ' When the curve is not calculated these cells show the NaN values of a, n and r as
        ' formatted by NumberToString.
        rep.AddCell(rep.NumberToString(a, My.Settings.nbDecA), 9, StileCarattere.Normal, TextAlignment.Center, False, 1, 1, 1)
        rep.AddCell(rep.NumberToString(n, My.Settings.nbDecN), 9, StileCarattere.Normal, TextAlignment.Center, False, 1, 1, 1)
        rep.AddCell(rep.NumberToString(r, My.Settings.nbDecA), 9, StileCarattere.Normal, TextAlignment.Center, False, 1, 1, 1)
        rep.AddCell(Common.GraphFormula.CurvaPioggiaToImage(Me), 16, 1.0F, 1, 1, TextAlignment.Center)
        rep.AddTable()
        rep.AddSpace(2)

        rep.AddParagraph("a punti:", StileTesto.SubTitolo1, TextAlignment.Left)
        ' Three groups of Durata/Altezza columns, with narrow empty columns between the groups.
        rep.CreateTable(8, 85, 0, 2, 2, 14, 18, 2, 14, 18, 2, 14, 18)
        For j As Integer = 1 To 3
            rep.AddCell("Durata", 8, StileCarattere.Bold, TextAlignment.Center, True, My.Settings.TableGrayLevel, 1, 1)
            rep.AddCell("Altezza", 8, StileCarattere.Bold, TextAlignment.Center, True, My.Settings.TableGrayLevel, 1, 1)
            If j < 3 Then rep.AddCell("", 8, StileCarattere.Bold, TextAlignment.Center, True, My.Settings.TableGrayLevel, 1, 1)
        Next
        rep.EndTableHeader()
        ' Inside this loop n is the row counter, not the exponent property. Row n, group i shows
        ' duration n + (i − 1)·8 hours: row 1 gives 1, 9 and 17 h, row 8 gives 8, 16 and 24 h, so
        ' the table covers 1 to 24 h.
        For n As Integer = 1 To 8
            For i As Integer = 1 To 3
                rep.AddCell((n + (i - 1) * 8).ToString, 9, StileCarattere.Normal, TextAlignment.Center, False, 1, 1, 1)
                ' AltezzaPioggia returns NaN when the curve is not calculated, so these cells are
                ' filled in any case.
                rep.AddCell(rep.NumberToString(AltezzaPioggia(n + (i - 1) * 8), My.Settings.nbDecPiogge), 9, StileCarattere.Normal, TextAlignment.Center, False, 1, 1, 1)
                If i < 3 Then rep.AddCell(String.Empty, 9, StileCarattere.Normal, TextAlignment.Center, False, 1, 1, 1)
            Next
        Next
        rep.AddTable()
        rep.AddSpace(2)

        ' The chart is built at the size set in the settings and drawn only for a calculated
        ' curve; otherwise no image is added.
        If addGraph AndAlso CurvaCalcolata Then
            Dim graficoReport As Grafico = CurvaPioggiaToImage(My.Settings.LarghGraficoReport, My.Settings.AltGraficoReport)
            DisegnaCurva(graficoReport)
            rep.AddImage(graficoReport.GetGrafico, MyBase.Nome, 100)
        End If

        If Not th Is Nothing Then
            ReportHelper.ReportCreated(th)
        End If

    End Sub

    Private Sub GenerateReportCurva(rep As Report, includiDip As Boolean, addGraph As Boolean, theoryRef As Boolean, isMainReport As Boolean) Implements ICurvaPioggia.GenerateReport
        GenerateReport(rep, includiDip, addGraph, theoryRef, isMainReport)
    End Sub

#End Region

#Region "Public Functions"

    ''' <summary>
    ''' Determina l'altezza di pioggia ragguagliata
    ''' </summary>
    ''' <param name="t">Durata dell'evento in ore</param>
    ''' <returns>altezza pioggia in mm</returns>
    Public Function AltezzaPioggia(t As Double) As Double Implements ICurvaPioggia.AltezzaPioggia
        ' t is in hours, as in the fit: with a = 30 and n = 0.4, t = 2 gives 30·2^0.4 ≈ 39.6 mm.
        If CurvaCalcolata = False Then
            Return Double.NaN
        End If
        Return a * t ^ n
    End Function

#End Region

    ''' <summary>
    ''' A sample point storing duration in whole minutes and depth in mm; hours are derived on each
    ''' read.
    ''' </summary>
    <Serializable()> _
    Public Structure Punto
        Implements IComparable

        ''' <summary>
        ''' Inizializza la struttura di tipo punto
        ''' </summary>
        ''' <param name="newDurata">Durata in minuti</param>
        ''' <param name="newAltezza">Altezza di pioggia in mm</param>
        Public Sub New(newDurata As Integer, newAltezza As Double)
            _durata = newDurata
            _altezza = newAltezza
        End Sub

        ''' <summary>
        ''' Minutes are an Integer, so any duration reaching this structure has already been
        ''' rounded.
        ''' </summary>
        Private ReadOnly _durata As Integer
        Private _altezza As Double

        ''' <summary>
        ''' Restituisce la durata espressa in ore
        ''' </summary>
        ''' <returns>Un valore double</returns>
        Public ReadOnly Property Durata As Double
            Get
                ' Integer divided by Integer with / gives a Double in Visual Basic, so 90 minutes
                ' reads as 1.5 h.
                Return _durata / 60
            End Get
        End Property
        ''' <summary>
        ''' Restituisce la durata espressa in minuti
        ''' </summary>
        ''' <returns>Un valore integer</returns>
        Public ReadOnly Property DurataMinuti As Integer
            Get
                Return _durata
            End Get
        End Property

        Public ReadOnly Property Altezza As Double
            Get
                Return _altezza
            End Get
        End Property
        ''' <summary>
        ''' Orders by minutes only, so two points with the same duration and different heights
        ''' compare as equal. This is the comparison List.Sort uses in AddPunto.
        ''' </summary>
        Public Function CompareTo(obj As Object) As Integer Implements IComparable.CompareTo
            Dim otherPunto As Punto = CType(obj, Punto)

            If otherPunto.DurataMinuti > _durata Then
                Return -1
            End If

            If otherPunto.DurataMinuti < _durata Then
                Return 1
            End If

            Return 0

        End Function
        ''' <summary>
        ''' Aggiunge un valore alla altezza della pioggia
        ''' </summary>
        ''' <param name="value"></param>
        Public Sub AddAltezza(value As Double)
            ' Punto is a structure: called on an element read from a List, this changes only that
            ' copy, not the stored point.
            _altezza += value
        End Sub
    End Structure

End Class
