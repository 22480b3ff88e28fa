' Computes a catchment's runoff hydrograph by the SCS curve-number method and writes it into
' reports. Cumulative rain from the base class is reduced by an initial abstraction and a
' curve-number retention to give net rain. That net rain is convolved with a unit hydrograph
' sampled from the piecewise curve IUH and scaled by area and peak time. Each setter of IA, CN or
' Tlag raises the undo notification, stores the value (or NaN if out of range) and recomputes.
' CheckDati halts the computation with an error for any NaN parameter, and CalcolaIdrogramma
' lengthens the duration until the discharge tail falls below 0.01 before notifying listeners.
Imports DormeTo.Common.Function
Imports DormeTo.Common.Report
Imports DormeTo.Common.Report.Helper
Imports DormeTo.Common.Report.Enums
Imports DormeTo.Common.Report.Table
Imports DormeTo.Hydrology.Common.HydrologicGraph
Imports DormeTo.Hydrology.Runoff.Interfaces
Imports DormeTo.Hydrology.Runoff.Enums
Imports DormeTo.Hydrology.Runoff.RunoffEventArgs
Imports DormeTo.Common.Undo
Imports DormeTo.Common.Undo.Enums
Imports DormeTo.Common.Undo.UndoEventArgs

''' <summary>
''' Idrogramma unitario costante SCS-CN 
''' </summary>
<Serializable()> _
Public Class SCSCN
    Inherits RunoffBase


#Region "Variabili & properties"
    ''' <summary>
    ''' Initial abstraction in mm, subtracted from cumulative rain before any runoff forms; the
    ''' setter keeps it in 0..5 or stores NaN.
    ''' </summary>
    Private _ia As Double
    ''' <summary>
    ''' Curve number, kept in 0..100 by the setter or NaN; it sets the retention s used by the loss
    ''' rule.
    ''' </summary>
    Private _cn As Double
    ''' <summary>
    ''' Lag added to half a time step to form tf, in the same unit as elapsed minutes divided by 60.
    ''' </summary>
    Private _tlag As Double
    ''' <summary>
    ''' Idrogramma unitario (m³/s per mm di pioggia netta) a passi di DT
    ''' </summary>
    Private _U As List(Of Double)
    ''' <summary>
    ''' Costante della portata al colmo dell'idrogramma unitario SCS: qp = 0.208·A/tp
    ''' (m³/s per mm, A in km², tp in ore)
    ''' </summary>
    Private Const cU As Double = 0.208

    ''' <summary>
    ''' Parameterless constructor: loads default Ia and CN from settings, leaves _tlag at zero and
    ''' computes nothing; Copy relies on it and then overwrites the fields.
    ''' </summary>
    Public Sub New()
        _ia = My.Settings.default_SCS_Ia
        _cn = My.Settings.default_SCS_CN
        _U = New List(Of Double)
    End Sub

    ''' <summary>
    ''' Costruttore Idrogramma costante SCS-CN
    ''' </summary>
    Public Sub New(ByVal p As IPluviogramma, ByVal ia As Double, ByVal cn As Double, ByVal area As Double, ByVal tlag As Double, ByVal dt As Integer)
        ' The base class receives the rain, area and step before the local parameters are set and
        ' the first computation runs.
        MyBase.New(p, area, dt)
        ' Fields are assigned directly, so no undo event is raised and values are not mapped to
        ' NaN by the range checks of the setters.
        _ia = ia
        _cn = cn
        _tlag = tlag
        _U = New List(Of Double)

        CalcolaIdrogramma()

    End Sub

    ''' <summary>
    ''' Generic name of this runoff model as shown in reports, taken from resources.
    ''' </summary>
    Public Overrides ReadOnly Property NomeGenerico() As String
        Get
            Return My.Resources.contr
        End Get
    End Property
    ''' <summary>
    ''' Indice iniziale di assorbimento IA
    ''' </summary>
    Public Property IA() As Double
        Get
            Return _ia
        End Get
        Set(ByVal value As Double)
            ' Raised before the field changes, so a handler reading IA still sees the old value;
            ' skipped when PropertyCompare finds the value unchanged.
            If ModifiedData IsNot Nothing AndAlso Not MainUndoRedo.PropertyCompare(_ia, value) Then ModifiedData.Invoke(Me, New ModifiedEventArgs(My.Resources.IA & NomeCompleto, ChangeType.[Property], My.Resources.ia, Mode.Undo))
            ' Any value outside 0..5 is stored as NaN, which makes the next CheckDati fail and
            ' reset the results instead of computing.
            If Not Double.IsNaN(value) AndAlso value >= 0 AndAlso value <= 5 Then
                _ia = value
            Else
                _ia = Double.NaN
            End If
            ' Recomputed on every assignment, including invalid ones, so the error path runs
            ' immediately.
            CalcolaIdrogramma()
        End Set
    End Property

    ''' <summary>
    ''' Numero di curva
    ''' </summary>
    Public Property CN() As Double
        Get
            Return _cn
        End Get
        Set(ByVal value As Double)
            ' Same undo pattern as IA: notify first, only when the value actually differs.
            If ModifiedData IsNot Nothing AndAlso Not MainUndoRedo.PropertyCompare(_cn, value) Then ModifiedData.Invoke(Me, New ModifiedEventArgs(My.Resources.CN & NomeCompleto, ChangeType.[Property], My.Resources.cn, Mode.Undo))
            ' Outside 0..100 the curve number becomes NaN and blocks computation through
            ' CheckDati.
            If Not Double.IsNaN(value) AndAlso value >= 0 AndAlso value <= 100 Then
                _cn = value
            Else
                _cn = Double.NaN
            End If
            CalcolaIdrogramma()
        End Set
    End Property

    ''' <summary>
    ''' Tempo di ritardo tra il massimo della portata e il baricentro dello ietogramma netto
    ''' </summary>
    Public Property Tlag() As Double
        Get
            Return _tlag
        End Get
        Set(ByVal value As Double)
            If ModifiedData IsNot Nothing AndAlso Not MainUndoRedo.PropertyCompare(_tlag, value) Then ModifiedData.Invoke(Me, New ModifiedEventArgs(My.Resources.Tlag & NomeCompleto, ChangeType.[Property], My.Resources.tlag, Mode.Undo))
            ' Zero or negative lag is rejected as NaN, since tf divides both k and the time axis.
            If Not Double.IsNaN(value) AndAlso value > 0 Then
                _tlag = value
            Else
                _tlag = Double.NaN
            End If
            CalcolaIdrogramma()
        End Set
    End Property

#End Region

#Region "Metodi"
    Public Overrides Sub CalcolaIdrogramma()

        ' On invalid input CheckDati has already reset results and raised the error event, so
        ' nothing more is done here.
        If Not CheckDati() Then
            Exit Sub
        End If

        ' Start from twice the number of rain points, counted in rain intervals: 12 points at 30
        ' minutes give 24 intervals, i.e. 12 hours.
        Dim durataEff As Integer = 2 * _pioggia.PuntiPluviogramma

        ' Each pass rebuilds all series from scratch for a duration one interval longer, until the
        ' last discharge ordinate is below 0.01; at 30-minute intervals the duration goes 12,
        ' 12.5, 13 hours and so on.
        Do
            _durata = durataEff * _pioggia.Intervallo / 60
            CalcolaIdrogrammaNoEvent()
            durataEff += 1
        Loop Until _Q(_Q.Count - 1) < 0.01

        ' Listeners are notified once, after the duration has settled, not on every trial pass.
        If IdrogrammaCalcolato(False) IsNot Nothing Then IdrogrammaCalcolato(False).Invoke(Me, EventArgs.Empty)

    End Sub

    Private Sub CalcolaIdrogrammaNoEvent()

        ' Potential retention s in mm by the SCS relation: CN 80 gives 25400/80 − 254 = 63.5; CN
        ' 100 gives 0, so all rain beyond Ia runs off; CN 0 gives an infinite s and zero net rain.
        Dim s As Double = 25400 / _cn - 254
        ' Time base of the dimensionless curve: half a step (dt in minutes, converted to hours)
        ' plus the lag, e.g. dt 30 and tlag 2 give 2.25.
        Dim tf As Double = 0.5 * _dt / 60 + _tlag
        ' Unit-hydrograph peak per mm of net rain from cU: area 10 km² and tf 2.25 give
        ' 0.208·10/2.25 ≈ 0.924 m³/s.
        Dim k As Double = cU * _area / tf
        Dim Pcf As Double, psn As Double

        'Calcolo dello ietogramma depurato delle perdite
        _Pn.Clear()
        ' Net rain is computed on cumulative totals and then differenced, so each step gets only
        ' its new runoff depth.
        Dim pcum As Double = 0.0, pcum1 As Double = 0.0
        For Each pc In _P

            pcum += pc
            Pcf = pcum - _ia

            ' Cumulative net depth Pcf²/(Pcf+s) once the abstraction is exceeded; with Ia 5, s
            ' 63.5 and 10 mm per step, cumulative 10 gives 0.365 and cumulative 20 gives 2.866, so
            ' the second increment is 2.501.
            psn = IIf(Pcf > 0.0, ((Pcf ^ 2) / (Pcf + s)), 0)

            _Pn.Add(psn - pcum1)

            pcum1 = psn
        Next

        ' Same loss rule applied to the raw pluviogram of the rain object, filling _Pln with net
        ' increments and _Pl with the gross values.
        pcum = 0.0 : pcum1 = 0.0
        _Pln.Clear()
        _Pl.Clear()

        For Each pc In _pioggia.Pluviogramma
            pcum += pc
            Pcf = pcum - _ia
            psn = IIf(Pcf > 0.0, ((Pcf ^ 2) / (Pcf + s)), 0)
            _Pln.Add(psn - pcum1)
            pcum1 = psn
            _Pl.Add(pc)
        Next


        _U.Clear()

        ' Ordinates every _dt minutes from 0 to the full duration inclusive: 12 hours at dt 30
        ' gives 25 ordinates. x is elapsed hours over tf, so the curve peak at x = 1 falls at tf.
        For tempo As Double = 0.0 To _durata * 60 Step _dt
            Dim x As Double = tempo / 60 / tf

            _U.Add(IUH(x) * k)
            ' Pads net rain with zeros so it has at least as many entries as U, which the
            ' convolution below indexes up to U.Count − 1.
            If _U.Count > _Pn.Count Then _Pn.Add(0.0)

        Next

        _Q.Clear()
        Dim Qs As Double
        ' Discrete convolution of net rain with the unit hydrograph: Q(2) = U0·Pn2 + U1·Pn1 +
        ' U2·Pn0. Since IUH(0) is 0, U0 and therefore Q(0) are always 0.
        For i As Integer = 0 To _U.Count - 1
            Qs = 0.0
            For j As Integer = 0 To i
                Qs += _U(j) * _Pn(i - j)
            Next
            _Q.Add(Qs)
        Next

    End Sub

    ''' <summary>
    ''' Validates the base data first, then the three SCS parameters; on failure the results are
    ''' cleared and an error event carries the undefined-parameter code.
    ''' </summary>
    Protected Overrides Function CheckDati() As Boolean

        ' A failing base check returns at once, without the reset and error event raised here.
        If Not MyBase.CheckDati() Then Return False

        If _
         (Double.IsNaN(_ia) OrElse
         (Double.IsNaN(_cn) OrElse Double.IsNaN(_tlag))) Then
            Reset()
            If IdrogrammaErrore(False) IsNot Nothing Then IdrogrammaErrore(False).Invoke(Me, New IdrogrammaErroreEventArgs(ErroriIdrogramma.ParametroNonDefinito, My.Resources.IDROERR1))
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Copies parameters straight into the fields, bypassing the setters, so the copy raises no
    ''' undo events and triggers no computation; the remaining shared state is copied by
    ''' CopyProperties.
    ''' </summary>
    Public Overrides Function Copy() As IBaseObject

        Dim res As New SCSCN
        With res
            ._ia = _ia
            ._cn = _cn
            ._area = _area
            ._tlag = _tlag
            ._dt = _dt
            CopyProperties(res)
        End With

        Return res
    End Function

    Public Overrides Function Match(ByVal el As IBaseObject) As Boolean

        ' Exact runtime type check first, so the DirectCast below cannot fail.
        If Me.GetType() IsNot el.GetType() Then Return False

        Dim altro As SCSCN = DirectCast(el, SCSCN)
        ' Comparisons use <>, so a NaN parameter on either side always counts as different and
        ' such objects never match.
        If altro.Area <> Area Then Return False
        If altro.DT <> DT Then Return False
        If altro.IA <> IA Then Return False
        If altro.CN <> CN Then Return False
        If altro.Tlag <> Tlag Then Return False
        Return True

    End Function

    ''' <summary>
    ''' Dimensionless unit hydrograph as a piecewise polynomial of t = time/tf: zero before 0 and
    ''' from 5 on. At t = 1 the polynomial gives about 1.0004, capped to 1 by Math.Min, so the peak
    ''' ordinate equals k.
    ''' </summary>
    Public Shared Function IUH(ByVal t As Double) As Double


        If t < 0 Then Return 0.0
        If t <= 0.5 Then Return 6.25 * t ^ 4 - 5.9722 * t ^ 3 + 3.2292 * t ^ 2 + 0.0377 * t
        ' The segments up to t = 1.5 are capped at 1 so the peak never exceeds the scaled maximum.
        If t <= 1 Then Return Math.Min(4.1667 * t ^ 4 - 13.426 * t ^ 3 + 13.542 * t ^ 2 - 3.5693 * t + 0.287, 1)
        If t > 1 AndAlso t <= 1.5 Then Return Math.Min(-10.417 * t ^ 4 + 53.472 * t ^ 3 - 103.1 * t ^ 2 + 87.762 * t - 26.714, 1)
        If t > 1.5 AndAlso t <= 1.8 Then Return 1.6667 * t ^ 3 - 7 * t ^ 2 + 8.4833 * t - 1.92
        If t > 1.8 AndAlso t <= 2.6 Then Return 0.6146 * t ^ 4 - 5.5724 * t ^ 3 + 19.094 * t ^ 2 - 29.608 * t + 17.866
        If t > 2.6 AndAlso t < 4 Then Return 0.0136 * t ^ 4 - 0.2084 * t ^ 3 + 1.2182 * t ^ 2 - 3.2427 * t + 3.3439
        ' The final segment is floored at zero so the tail cannot go negative before the curve
        ' ends at 5.
        If t >= 4 AndAlso t < 5 Then Return Math.Max(0.002 * t ^ 2 - 0.029 * t + 0.095, 0.0)

        Return 0.0

    End Function

    ''' <summary>
    ''' Writes the method's theory section: a heading followed by justified paragraphs built phrase
    ''' by phrase, with the formula images and the dimensionless hydrograph figure placed between
    ''' them.
    ''' </summary>
    Friend Shared Sub ReportTeoria(ByVal rep As Report)
        rep.AddParagraph(My.Resources.SCSCNReport, StileTesto.subHeading)
        Dim dim1 As Integer = DormeTo.Common.Report.Helper.DimTestoNormale
        ' Each CreateParagraph … AddParagraph pair builds one paragraph from its phrases; style
        ' changes and TextRise sub- or superscripts are made per phrase.
        rep.CreateParagraph(TextAlignment.Justify)
        rep.AddPhrase("", dim1, StileCarattere.Normale)
        rep.AddParagraph()
        rep.CreateParagraph(TextAlignment.Justify)
        rep.AddPhrase("", dim1, StileCarattere.Normale)
        rep.AddParagraph()
        rep.CreateParagraph(TextAlignment.Justify)
        rep.AddPhrase("", dim1, StileCarattere.Normale)
        rep.AddParagraph()
        rep.AddSpace()
        rep.CreateParagraph(TextAlignment.Justify)
        rep.AddPhrase("", dim1, StileCarattere.Normale)
        rep.AddParagraph()
        rep.CreateParagraph(TextAlignment.Justify)
        rep.AddPhrase("", dim1, StileCarattere.Normale)
        rep.AddParagraph()
        rep.CreateParagraph(TextAlignment.Center)
        rep.AddPhrase("", dim1, StileCarattere.Italic)
        rep.AddParagraph()
        rep.AddParagraph("", StileTesto.normalsmall)
        rep.CreateParagraph(TextAlignment.Justify)
        rep.AddPhrase("", dim1, StileCarattere.Italic)
        rep.AddPhrase("", dim1, StileCarattere.Normale)
        rep.AddParagraph()
        rep.CreateParagraph(TextAlignment.Justify)
        rep.AddPhrase("", dim1, StileCarattere.Italic)
        rep.AddPhrase("", dim1, StileCarattere.Normale)
        rep.AddParagraph()
        rep.CreateParagraph(TextAlignment.Justify)
        rep.AddPhrase("", dim1, StileCarattere.Italic)
        rep.AddPhrase("", dim1, StileCarattere.Normale)
        rep.AddParagraph()
        rep.AddSpace()
        rep.CreateParagraph(TextAlignment.Justify)
        rep.AddPhrase("", dim1, StileCarattere.Normale)
        rep.AddPhrase("", dim1, StileCarattere.Italic)
        rep.AddPhrase("", dim1, StileCarattere.Normale)
        rep.AddPhrase("", dim1, StileCarattere.Italic)
        rep.AddPhrase("", dim1, StileCarattere.Normale)
        rep.AddParagraph()
        ' Formula images are inserted centred at width 30, between paragraphs rather than inside
        ' them.
        rep.AddImage(My.Resources.SCS_Formula1, 30, TextAlignment.Center)
        rep.AddParagraph("", StileTesto.normalsmall)
        rep.AddImage(My.Resources.SCS_Formula2, 30, TextAlignment.Center)
        rep.CreateParagraph(TextAlignment.Justify)
        rep.AddPhrase("", dim1, StileCarattere.Normale)
        rep.AddPhrase("", dim1, StileCarattere.Italic)
        rep.AddPhrase("", dim1, StileCarattere.Normale)
        rep.AddPhrase("", dim1, StileCarattere.Italic)
        rep.AddPhrase("", dim1, StileCarattere.Normale)
        rep.AddPhrase("", dim1, StileCarattere.Italic)
        rep.AddParagraph()
        rep.CreateParagraph(TextAlignment.Justify)
        rep.AddPhrase("", dim1, StileCarattere.Normale)
        rep.AddPhrase("", dim1, StileCarattere.Italic)
        rep.AddPhrase("", dim1, StileCarattere.Normale)
        rep.AddParagraph()
        rep.AddImage(My.Resources.SCS_Formula3, 30, TextAlignment.Center)
        rep.CreateParagraph(TextAlignment.Justify)
        rep.AddPhrase("", dim1, StileCarattere.Normale)
        rep.AddPhrase("", dim1, StileCarattere.Italic)
        rep.AddPhrase("", dim1, StileCarattere.Normale)
        rep.AddPhrase("", dim1, StileCarattere.Italic)
        rep.AddParagraph()
        rep.CreateParagraph(TextAlignment.Justify)
        rep.AddPhrase("", dim1, StileCarattere.Normale)
        rep.AddPhrase("", dim1, StileCarattere.Italic)
        rep.AddPhrase("", dim1, StileCarattere.Normale)
        rep.AddParagraph()
        rep.AddImage(My.Resources.SCS_Formula4, 30, TextAlignment.Center)
        rep.CreateParagraph(TextAlignment.Justify)
        rep.AddPhrase("", dim1, StileCarattere.Normale)
        rep.AddPhrase("", dim1, StileCarattere.Italic)
        rep.AddPhrase("", dim1, StileCarattere.Normale)
        rep.AddParagraph()
        rep.AddSpace()
        rep.CreateParagraph(TextAlignment.Justify)
        rep.AddPhrase("", dim1, StileCarattere.Normale)
        rep.AddPhrase("", dim1, StileCarattere.Italic)
        rep.AddPhrase("", dim1, StileCarattere.Italic, TextRise.[Sub])
        rep.AddPhrase("", dim1, StileCarattere.Italic)
        rep.AddPhrase("", dim1, StileCarattere.Normale)
        rep.AddPhrase("", dim1, StileCarattere.Italic)
        rep.AddPhrase("", dim1, StileCarattere.Italic, TextRise.[Sub])
        rep.AddPhrase("", dim1, StileCarattere.Italic)
        rep.AddPhrase("", dim1, StileCarattere.Italic, TextRise.[Sub])
        rep.AddPhrase("", dim1, StileCarattere.Normale)
        rep.AddPhrase("", dim1, StileCarattere.Italic)
        rep.AddPhrase("", dim1, StileCarattere.Italic, TextRise.[Sub])
        rep.AddPhrase("", dim1, StileCarattere.Normale)
        rep.AddParagraph()
        rep.CreateParagraph(TextAlignment.Justify)
        rep.AddPhrase("", dim1, StileCarattere.Normale)
        rep.AddParagraph()
        rep.AddImage(My.Resources.SCS_Formula5, 30, TextAlignment.Center)
        rep.CreateParagraph(TextAlignment.Justify)
        rep.AddPhrase("", dim1, StileCarattere.Normale)
        rep.AddPhrase("", dim1, StileCarattere.Italic)
        rep.AddPhrase("", dim1, StileCarattere.Italic, TextRise.[Sub])
        rep.AddPhrase("", dim1, StileCarattere.Normale)
        rep.AddPhrase("", FontType.Symbol, dim1, StileCarattere.Italic)
        rep.AddPhrase("", dim1, StileCarattere.Italic)
        rep.AddPhrase("", dim1, StileCarattere.Normale)
        rep.AddPhrase("", dim1, StileCarattere.Italic)
        rep.AddPhrase("", dim1, StileCarattere.Italic, TextRise.[Sub])
        rep.AddPhrase("", dim1, StileCarattere.Normale)
        rep.AddPhrase("", dim1, StileCarattere.Italic)
        rep.AddPhrase("", dim1, StileCarattere.Italic, TextRise.Super)
        rep.AddPhrase("", dim1, StileCarattere.Italic)
        rep.AddPhrase("", dim1, StileCarattere.Normale)
        rep.AddPhrase("", dim1, StileCarattere.Italic)
        rep.AddPhrase("", dim1, StileCarattere.Normale)
        rep.AddPhrase("", dim1, StileCarattere.Italic, TextRise.Super)
        rep.AddPhrase("", dim1, StileCarattere.Normale)
        rep.AddParagraph()
        rep.AddSpace()
        ' Figure of the dimensionless hydrograph, placed at width 60 with spacing before and
        ' after.
        rep.AddImage(My.Resources.SCS_IdrogrammaAdimensionale, "", 60)
        rep.AddSpace()
        rep.CreateParagraph(TextAlignment.Justify)
        rep.AddPhrase("", dim1, StileCarattere.Normale)
        rep.AddParagraph()
        rep.AddImage(My.Resources.SCS_Formula6, 30, TextAlignment.Center)
        rep.CreateParagraph(TextAlignment.Justify)
        rep.AddPhrase("", dim1, StileCarattere.Normale)
        rep.AddPhrase("", dim1, StileCarattere.Italic)
        rep.AddPhrase("", dim1, StileCarattere.Normale)
        rep.AddPhrase("", dim1, StileCarattere.Italic)
        rep.AddPhrase("", dim1, StileCarattere.Normale)
        rep.AddPhrase("", dim1, StileCarattere.Italic)
        rep.AddPhrase("", dim1, StileCarattere.Normale)
        rep.AddPhrase("", dim1, StileCarattere.Italic)
        rep.AddPhrase("", dim1, StileCarattere.Normale)
        rep.AddPhrase("", dim1, StileCarattere.Italic)
        rep.AddPhrase("", dim1, StileCarattere.Normale)
        rep.AddParagraph()
        rep.AddSpace(2)

    End Sub

    ''' <summary>
    ''' Builds the hydrograph report: the optional rain report, a title and description, the
    ''' optional theory, parameters, a rain and discharge table, summary values and an optional
    ''' graph.
    ''' </summary>
    Friend Overrides Sub GenerateReport(ByVal rep As Report, ByVal includiDip As Boolean, ByVal addGraph As Boolean, ByVal theoryRef As Boolean, ByVal isMainReport As Boolean)

        Dim grafico As Grafico = Nothing, index As Integer, cursore As Threading.Thread = Nothing
        ' Only the main report shows the busy cursor; nested calls pass isMainReport False so it
        ' is started and stopped once.
        If isMainReport Then cursore = ReportStarted()
        If includiDip Then
            ' The source rain report is written first on its own page, as a dependent rather than
            ' a main report.
            _pioggia.GenerateReport(rep, includiDip, addGraph, theoryRef, False)
            rep.NewPage()
        End If

        'Idrogramma
        rep.AddParagraph(My.Resources.IdrogrammaUnit, StileTesto.Heading)
        rep.CreateTable(1, 100, 1, 2, 4, 100)
        rep.AddCell(Nome, 16, StileCarattere.Bold, , , My.Settings.TableGrayLevel)
        rep.AddTable()
        rep.AddSpace(2)
        ' Description section only when text exists.
        If Descrizione IsNot Nothing AndAlso Not Descrizione = String.Empty Then
            rep.AddParagraph(My.Resources.descrizione, StileTesto.subHeading)
            rep.AddParagraph(Descrizione, StileTesto.normalsmall, TextAlignment.Justify)
        End If
        rep.AddSpace(2)

        If theoryRef Then
            ReportTeoria(rep)
        End If


        rep.AddParagraph(My.Resources.caratteritsici, StileTesto.subHeading)

        rep.CreateParagraph(TextAlignment.Left)
        rep.AddPhrase(My.Resources.parametriuni, 10, StileCarattere.Bold)
        rep.AddPhrase(NomeGenerico, 11)
        rep.AddParagraph()

        rep.CreateParagraph(TextAlignment.Left)
        rep.AddPhrase(My.Resources.PluviogrammaProv, 10, StileCarattere.Bold)
        rep.AddPhrase(_pioggia.Nome, 11)
        rep.AddParagraph()

        rep.CreateParagraph(TextAlignment.Left)
        rep.AddPhrase(My.Resources.ReportAra, 10, StileCarattere.Bold)
        rep.AddPhrase(rep.NumberToString(Area, My.Settings.nbDecSuperfici) + My.Resources.km2, 11)
        rep.AddParagraph()

        rep.CreateParagraph(TextAlignment.Left)
        rep.AddPhrase(My.Resources.lagTime, 10, StileCarattere.Bold)
        rep.AddPhrase(rep.NumberToString(Tlag, My.Settings.nbDecTempi) + My.Resources.min, 11)
        rep.AddParagraph()

        rep.CreateParagraph(TextAlignment.Left)
        rep.AddPhrase(My.Resources.LossInitial, 10, StileCarattere.Bold)
        rep.AddPhrase(rep.NumberToString(IA, 1) + My.Resources.mm, 11)
        rep.AddParagraph()

        rep.CreateParagraph(TextAlignment.Left)
        rep.AddPhrase(My.Resources.CurveNumber, 10, StileCarattere.Bold)
        rep.AddPhrase(rep.NumberToString(CN, 1), 11)
        rep.AddParagraph()

        rep.CreateParagraph(TextAlignment.Left)
        rep.AddPhrase("", 10, StileCarattere.Bold)
        rep.AddPhrase(DT.ToString() + "", 11)
        rep.AddParagraph()
        rep.AddSpace(2)

        'Tabella piogge e portate calcolate
        rep.AddParagraph("", StileTesto.subHeading)
        ' Seven columns: number, time in hours and minutes, gross, lost and net rain, and
        ' discharge; the time heading covers both time columns, whose sub-headings are the two
        ' single cells at the end of the header.
        rep.CreateTable(7, 85, 0, 2, 2, 10, 15, 15, 15, 15, 15, 15)
        rep.AddCell(My.Resources.Nu, 8, StileCarattere.Bold, , True, My.Settings.TableGrayLevel, 1, 2)
        rep.AddCell(My.Resources.Time, 8, StileCarattere.Bold, , True, My.Settings.TableGrayLevel, 2, 1)
        rep.AddCell("", 8, StileCarattere.Bold, , True, My.Settings.TableGrayLevel, 1, 2)
        rep.AddCell("", 8, StileCarattere.Bold, , True, My.Settings.TableGrayLevel, 1, 2)
        rep.AddCell("", 8, StileCarattere.Bold, , True, My.Settings.TableGrayLevel, 1, 2)
        rep.AddCell(My.Resources.discharge, 8, StileCarattere.Bold, , True, My.Settings.TableGrayLevel, 1, 2)
        rep.AddCell("", 8, StileCarattere.Bold, , True, My.Settings.TableGrayLevel, 1, 1)
        rep.AddCell("", 8, StileCarattere.Bold, , True, My.Settings.TableGrayLevel, 1, 1)
        rep.EndTableHeader()
        ' Rows follow the discharge series, which is longer than the rain because the duration was
        ' extended until discharge decayed.
        For index = 0 To Portata.Count - 1
            rep.AddCell((index + 1).ToString, 9, , TextAlignment.Center)
            rep.AddCell(rep.NumberToString(index * DT / 60, My.Settings.nbDecTempi), 9, , TextAlignment.Center)
            rep.AddCell((index * DT).ToString(), 9, , TextAlignment.Center)

            ' After the rain ends, the three rain columns are filled with zeros so every row keeps
            ' seven cells.
            If index <= PioggiaCalcolo.Count - 1 Then
                rep.AddCell(rep.NumberToString(PioggiaCalcolo(index), My.Settings.nbDecPiogge), 9, , TextAlignment.Center)
                rep.AddCell(rep.NumberToString(PioggiaPersaCalcolo(index), My.Settings.nbDecPiogge), 9, , TextAlignment.Center)
                rep.AddCell(rep.NumberToString(PioggiaNettaCalcolo(index), My.Settings.nbDecPiogge), 9, , TextAlignment.Center)
            Else
                rep.AddCell(rep.NumberToString(0.0, My.Settings.nbDecPiogge), 9, , TextAlignment.Center)
                rep.AddCell(rep.NumberToString(0.0, My.Settings.nbDecPiogge), 9, , TextAlignment.Center)
                rep.AddCell(rep.NumberToString(0.0, My.Settings.nbDecPiogge), 9, , TextAlignment.Center)
            End If
            rep.AddCell(rep.NumberToString(Portata(index), My.Settings.nbDecPortate), 9, , TextAlignment.Center)
        Next
        rep.AddTable()
        rep.AddSpace(2)

        'Parametri dell'idrogramma
        rep.AddParagraph("", StileTesto.subHeading)
        rep.CreateTable(3, 85, 0, 2, 2, 40, 40, 20)
        rep.AddCell("", 8, StileCarattere.Bold, TextAlignment.Center, True, My.Settings.TableGrayLevel)
        rep.AddCell("", 8, StileCarattere.Bold, TextAlignment.Center, True, My.Settings.TableGrayLevel)
        rep.AddCell("", 8, StileCarattere.Bold, TextAlignment.Center, True, My.Settings.TableGrayLevel)
        rep.EndTableHeader()

        ' Summary table of three columns: label, value and unit.
        rep.AddCell(My.Resources.PeakDischarge, 8, StileCarattere.Bold, TextAlignment.Right, , My.Settings.TableGrayLevel)
        rep.AddCell(rep.NumberToString(QMax, My.Settings.nbDecPortate), 9, , TextAlignment.Center)
        rep.AddCell("", 9, , TextAlignment.Center)

        rep.AddCell(My.Resources.TimeToPeak, 8, StileCarattere.Bold, TextAlignment.Right, , My.Settings.TableGrayLevel)
        rep.AddCell(rep.NumberToString(TempoPicco, My.Settings.nbDecTempi), 9, , TextAlignment.Center)
        rep.AddCell(My.Resources.min, 9, , TextAlignment.Center)

        ' Same peak time as above, scaled by 60.
        rep.AddCell(My.Resources.TimeToPeak, 8, StileCarattere.Bold, TextAlignment.Right, , My.Settings.TableGrayLevel)
        rep.AddCell(rep.NumberToString(TempoPicco * 60, 1), 9, , TextAlignment.Center)
        rep.AddCell("", 9, , TextAlignment.Center)

        rep.AddCell("", 8, StileCarattere.Bold, TextAlignment.Right, , My.Settings.TableGrayLevel)
        rep.AddCell(rep.NumberToString(Durata, My.Settings.nbDecTempi), 9, , TextAlignment.Center)
        rep.AddCell(My.Resources.min, 9, , TextAlignment.Center)

        rep.AddCell("", 8, StileCarattere.Bold, TextAlignment.Right, , My.Settings.TableGrayLevel)
        ' Volumes are divided by 1000 before display.
        rep.AddCell(rep.NumberToString(VolumeAfflusso / 1000, My.Settings.nbDecVolumi), 9, , TextAlignment.Center)
        rep.AddCell("", 9, , TextAlignment.Center)

        rep.AddCell("", 8, StileCarattere.Bold, TextAlignment.Right, , My.Settings.TableGrayLevel)
        rep.AddCell(rep.NumberToString(VolumeDeflusso / 1000, My.Settings.nbDecVolumi), 9, , TextAlignment.Center)
        rep.AddCell("", 9, , TextAlignment.Center)

        rep.AddCell("", 8, StileCarattere.Bold, TextAlignment.Right, , My.Settings.TableGrayLevel)
        rep.AddCell(rep.NumberToString(AltezzaAfflusso, My.Settings.nbDecPiogge), 9, , TextAlignment.Center)
        rep.AddCell(My.Resources.mm, 9, , TextAlignment.Center)

        rep.AddCell(My.Resources.RunoffDepth, 8, StileCarattere.Bold, TextAlignment.Right, , My.Settings.TableGrayLevel)
        rep.AddCell(rep.NumberToString(AltezzaDeflusso, My.Settings.nbDecPiogge), 9, , TextAlignment.Center)
        rep.AddCell(My.Resources.mm, 9, , TextAlignment.Center)

        rep.AddCell(My.Resources.FluxCoeff, 8, StileCarattere.Bold, TextAlignment.Right, , My.Settings.TableGrayLevel)
        rep.AddCell(rep.NumberToString(CoeffDeflusso, My.Settings.nbDecCoeffDeflusso), 9, , TextAlignment.Center)
        rep.AddCell("", 9, , TextAlignment.Center)

        rep.AddCell("", 8, StileCarattere.Bold, TextAlignment.Right, , My.Settings.TableGrayLevel)
        rep.AddCell(rep.NumberToString(CoeffUdom, My.Settings.nbDecCoeffUdometrico), 9, , TextAlignment.Center)
        rep.AddCell("", 9, , TextAlignment.Center)
        rep.AddTable()
        rep.AddSpace(2)

        ' The graph is drawn only if a hydrograph has actually been computed.
        If addGraph AndAlso IsIdrogrammaCalcolato Then
            grafico = CreaGrafico(My.Settings.LarghGraficoReport, My.Settings.AltGraficoReport)
            DisegnaIdrogramma(grafico)
            rep.AddImage(grafico.GetGrafico(), Nome, 100)
        End If

        ' Stops the cursor started for the main report.
        If cursore IsNot Nothing Then ReportCreated(cursore)
    End Sub

#End Region

End Class
