' Abstract base that turns a rainfall input into a basin discharge hydrograph and derives totals,
' volumes, peak values and coefficients from it. Setting the rain source, area or time step first
' reports the old value for undo, then regroups the rain into dt-minute blocks in _P and calls the
' overriding CalcolaIdrogramma. The gross, net and discharge lists are only cleared here, and
' every derived read-only property reads whatever they currently hold. Handlers on the rain source
' are detached before it is replaced, reattached after replacement and after deserialization, and
' detached on Dispose. Problems are reported through the IdrogrammaErrore delegate instead of
' exceptions.
Imports System.Drawing
Imports System.Windows.Forms
Imports DormeTo.Hydrology.Common.HydrologicGraph
Imports DormeTo.Hydrology.Runoff.Delegates
Imports DormeTo.Hydrology.Runoff.Interfaces
Imports DormeTo.Common.Undo
Imports GraphEnums = DormeTo.Hydrology.Common.HydrologicGraph.Enums
Imports UndoEnums = DormeTo.Common.Undo.Enums

''' <summary>
''' Classe base per il calcolo dell'idrogramma di deflusso da un input pluviografico
''' </summary>
<Serializable> _
Partial Public MustInherit Class RunoffBase
    Inherits BaseObject
    Implements DormeTo.Hydrology.Runoff.Interfaces.IIdrogramma, DormeTo.Hydrology.Runoff.Interfaces.IPlottable

    ''' <summary>
    ''' Input pluviografico
    ''' </summary>
    Protected _pioggia As DormeTo.Hydrology.Runoff.Interfaces.IPluviogramma
    ''' <summary>
    ''' Area Bacino Km2
    ''' </summary>
    Protected _area As Double
    ''' <summary>
    ''' Intervallo di analisi dell'idrogramma minuti
    ''' </summary>
    Protected _dt As Integer = My.Settings.default_Idr_dt
    ''' <summary>
    ''' Intervallo totale dell'idrogramma 
    ''' </summary>
    Protected _durata As Double

    ''' <summary>
    ''' Precipitazione lorda alle varie discretizzazioni
    ''' </summary>
    Protected _Pl As List(Of Double)
    ''' <summary>
    ''' Precipitazione lorda calcolo alle varie discretizzazioni
    ''' </summary>
    Protected _P As List(Of Double)
    ''' <summary>
    ''' Precipitazione netta per ogni ΔT dell'idrogramma
    ''' </summary>
    Protected _Pln As List(Of Double)
    ''' <summary>
    ''' Precipitazione netta per ogni ΔT dell'idrogramma calcolo
    ''' </summary>
    Protected _Pn As List(Of Double)
    ''' <summary>
    ''' Portate dell'idrogramma alle varie discretizzazioni (m3/s)
    ''' </summary>
    Protected _Q As List(Of Double)
    ''' <summary>
    ''' Impostazioni grafiche
    ''' </summary>
    Protected _impGrafico As Impostazioni

    ''' <summary>
    ''' Subscribers are not serialized, so after deserialization these start as Nothing until
    ''' callers subscribe again.
    ''' </summary>
    <NonSerialized()> Private _idrogrammaErrore As IdrogrammaErroreDelegate
    <NonSerialized()> Private _idrogrammaCalcolato As GenericEventDelegate
    <NonSerialized()> Private _pluviogrammaModificato As GenericEventDelegate


    ''' <summary>
    ''' Lists start empty rather than Nothing so the derived properties can iterate them before any
    ''' calculation. _dt keeps its default from the settings.
    ''' </summary>
    Public Sub New()
        _Pl = New List(Of Double)
        _Pln = New List(Of Double)
        _P = New List(Of Double)
        _Pn = New List(Of Double)
        _Q = New List(Of Double)
        _impGrafico = New Impostazioni(Me)
        InizializzaImpostazioniGrafico()
    End Sub
    ''' <summary>
    ''' Fields are set directly, so no undo entry is raised. Unlike the InputPioggia setter, this
    ''' constructor attaches no handlers to p and does not call CalcolaIdrogramma.
    ''' </summary>
    Public Sub New(ByVal p As DormeTo.Hydrology.Runoff.Interfaces.IPluviogramma, ByVal area As Double, ByVal dt As Integer)
        Me.New()
        _pioggia = p
        _area = area
        _dt = dt
        ' Must run after _dt is assigned, because the grouping into blocks uses _dt.
        DiscretizzaPioggia()
    End Sub
    ''' <summary>
    ''' Nome dell'idrogramma
    ''' </summary>
    ReadOnly Property Nome() As String Implements IPlottable.Nome
        Get
            Return _nome
        End Get
    End Property
    ''' <summary>
    ''' Input pluviografico dell'idrogramma
    ''' </summary>
    Public Property InputPioggia() As DormeTo.Hydrology.Runoff.Interfaces.IPluviogramma Implements DormeTo.Hydrology.Runoff.Interfaces.IIdrogramma.InputPioggia
        Get
            Return _pioggia
        End Get
        Set(ByVal value As DormeTo.Hydrology.Runoff.Interfaces.IPluviogramma)
            ' Detach from the current source before replacing it, so the old source can no longer
            ' trigger a recalculation of this hydrograph.
            AggiornaGestoriPioggia(True)
            ' The undo label is built from the old source name and replaced by the new name when
            ' one is given; if both are Nothing it stays empty.
            Dim stm As String = String.Empty
            If _pioggia IsNot Nothing Then
                stm = _pioggia.Nome & " in " & MyBase.Nome
            End If
            If value IsNot Nothing Then
                stm = value.Nome & " in " & MyBase.Nome
            End If
            ' The undo entry carries the old source and is raised only when a listener exists and
            ' the value really changes.
            If ModifiedData IsNot Nothing AndAlso Not MainUndoRedo.PropertyCompare(_pioggia, value) Then
                ModifiedData.Invoke(Me, New UndoEventArgs.ModifiedEventArgs(stm, UndoEnums.ChangeType.[Property], _pioggia, UndoEnums.Mode.mdNormal))
            End If
            _pioggia = value
            ' Attach to the new source (no-op when Nothing), so its recalculations and errors
            ' drive this hydrograph.
            AggiornaGestoriPioggia(False)
            If PluviogrammaModificato IsNot Nothing Then
                PluviogrammaModificato.Invoke(Me, EventArgs.Empty)
            End If
            ' Clearing the source only reports PluviogrammaNonAssegnato; the previous result lists
            ' are not cleared on this path.
            If value IsNot Nothing Then
                DiscretizzaPioggia()
                CalcolaIdrogramma()
            Else
                If IdrogrammaErrore IsNot Nothing Then
                    IdrogrammaErrore.Invoke(Me, New RunoffEventArgs.IdrogrammaErroreEventArgs(Enums.ErroriIdrogramma.PluviogrammaNonAssegnato, My.Resources.bdr))
                End If
            End If
        End Set
    End Property
    ''' <summary>
    ''' Area del bacino che genera l'idrogramma
    ''' </summary>
    Public Property Area() As Double Implements DormeTo.Hydrology.Runoff.Interfaces.IIdrogramma.Area
        Get
            Return _area
        End Get
        Set(ByVal value As Double)
            ' The undo entry holds the old area even when the new value is rejected below.
            If ModifiedData IsNot Nothing AndAlso Not MainUndoRedo.PropertyCompare(_area, value) Then
                ModifiedData.Invoke(Me, New UndoEventArgs.ModifiedEventArgs("Area in " & Me.NomeCompleto, UndoEnums.ChangeType.[Property], _area, UndoEnums.Mode.mdNormal))
            End If
            ' NaN, zero and negative areas are stored as NaN, which CheckDati reports as
            ' ParametroNonDefinito; for example, setting Area to 0 leaves _area as NaN.
            If Not Double.IsNaN(value) AndAlso value > 0 Then
                _area = value
            Else
                _area = Double.NaN
            End If
            ' The area does not affect the discretized rain, so only the hydrograph is recomputed.
            CalcolaIdrogramma()
        End Set
    End Property

#Region "Duration"
    ''' <summary>
    ''' Discretizzazione temporale in minuti dell'idrogramma
    ''' </summary>
    Public Property DT() As Integer Implements DormeTo.Hydrology.Runoff.Interfaces.IIdrogramma.DT
        Get
            Return _dt
        End Get
        Set(ByVal value As Integer)
            If ModifiedData IsNot Nothing AndAlso Not MainUndoRedo.PropertyCompare(_dt, value) Then
                ModifiedData.Invoke(Me, New UndoEventArgs.ModifiedEventArgs("Duration in " & Me.NomeCompleto, UndoEnums.ChangeType.[Property], _dt, UndoEnums.Mode.mdNormal))
            End If
            ' value widens to Double, so only value > 0 decides. Non-positive steps are stored as
            ' the Integer.MinValue marker that CheckDati rejects.
            If Not Double.IsNaN(value) AndAlso value > 0 Then
                _dt = value
            Else
                _dt = Integer.MinValue
            End If
            ' With the marker in _dt, the block counter never equals _dt, so a calculated source
            ' leaves _P empty.
            DiscretizzaPioggia()
            CalcolaIdrogramma()
        End Set
    End Property
    ''' <summary>
    ''' Durata totale dell'idrogramma
    ''' </summary>
    ReadOnly Property Durata() As Double Implements Interfaces.IIdrogramma.Durata
        Get
            Return _durata
        End Get
    End Property
#End Region

#Region "Pioggia"
    ''' <summary>
    ''' Precipitazione lorda alle varie discretizzazioni
    ''' </summary>
    ReadOnly Property Pioggia() As List(Of Double) Implements Interfaces.IIdrogramma.Pioggia
        Get
            Return _Pl
        End Get
    End Property
    ''' <summary>
    ''' Precipitazione netta per ogni ΔT dell'idrogramma
    ''' </summary>
    ReadOnly Property PioggiaNetta() As List(Of Double) Implements Interfaces.IIdrogramma.PioggiaNetta
        Get
            Return _Pln
        End Get
    End Property
    ''' <summary>
    ''' Precipitazione persa per ogni ΔT dell'idrogramma
    ''' </summary>
    ReadOnly Property PioggiaPersa() As List(Of Double) Implements Interfaces.IIdrogramma.PioggiaPersa
        Get
            ' _Pln is indexed with _Pl's count, so it must be at least as long as _Pl. For
            ' example, _Pl {5, 3} and _Pln {2, 0} give {3, 3}.
            Dim l As New List(Of Double)
            For i As Integer = 0 To _Pl.Count - 1
                l.Add(_Pl(i) - _Pln(i))
            Next
            Return l
        End Get
    End Property
    ''' <summary>
    ''' Precipitazione lorda di calcolo alle varie discretizzazioni
    ''' serve per dividere la pioggia netta per ΔT e prevenire precisione
    ''' </summary>
    ReadOnly Property PioggiaCalcolo() As List(Of Double) Implements Interfaces.IIdrogramma.PioggiaCalcolo
        Get
            Return _P
        End Get
    End Property
    ''' <summary>
    ''' Precipitazione netta per ogni ΔT dell'idrogramma
    ''' serve per dividere la pioggia netta per ΔT e prevenire precisione
    ''' </summary>
    ReadOnly Property PioggiaNettaCalcolo() As List(Of Double) Implements Interfaces.IIdrogramma.PioggiaNettaCalcolo
        Get
            Return _Pn
        End Get
    End Property
    ''' <summary>
    ''' Precipitazione persa per ogni ΔT dell'idrogramma calcolo
    ''' serve per dividere la pioggia netta per ΔT e prevenire precisione
    ''' </summary>
    ReadOnly Property PioggiaPersaCalcolo() As List(Of Double) Implements Interfaces.IIdrogramma.PioggiaPersaCalcolo
        Get
            ' Same pairing as PioggiaPersa, applied to the calculation lists _P and _Pn.
            Dim l As New List(Of Double)
            For i As Integer = 0 To _P.Count - 1
                l.Add(_P(i) - _Pn(i))
            Next
            Return l
        End Get
    End Property
    ''' <summary>
    ''' Altezza di precipitazione lorda sul bacino
    ''' </summary>
    ReadOnly Property AltezzaAfflusso() As Double Implements Interfaces.IIdrogramma.AltezzaAfflusso
        Get
            Return Somma(_Pl)
        End Get
    End Property
    ''' <summary>
    ''' Volume di precipitazione lorda sul bacino
    ''' </summary>
    ReadOnly Property VolumeAfflusso() As Double Implements Interfaces.IIdrogramma.VolumeAfflusso
        Get
            ' Height in mm times area in km² times 1000 gives m³, since 1 mm over 1 km² is 1000
            ' m³. For example, 20 mm on 2 km² gives 40000 m³.
            Return Me.AltezzaAfflusso * Me.Area * 1000
        End Get
    End Property
    ''' <summary>
    ''' Altezza di pioggia netta sull'idrogramma
    ''' </summary>
    ReadOnly Property AltezzaAfflussoNetto() As Double Implements Interfaces.IIdrogramma.AltezzaAfflussoNetto
        Get
            Return Somma(_Pln)
        End Get
    End Property
    ''' <summary>
    ''' Altezza di precipitazione persa sul bacino
    ''' </summary>
    ReadOnly Property AltezzaPerdita() As Double Implements Interfaces.IIdrogramma.AltezzaPerdita
        Get
            ' The loss is the difference of the two sums, not a sum of per-step losses.
            Return Me.AltezzaAfflusso - Me.AltezzaAfflussoNetto
        End Get
    End Property
#End Region

#Region "Deflusso"
    ''' <summary>
    ''' Volume smaltito dalla sezione (m³)
    ''' </summary>
    ReadOnly Property VolumeDeflusso() As Double Implements Interfaces.IIdrogramma.VolumeDeflusso
        Get
            ' Trapezoidal integration of the discharge over time. Fewer than two values give 0.
            Dim _volumeDefl As Double = 0
            Dim Q1 As Double
            Dim Q2 As Double
            For i As Integer = 0 To _Q.Count - 2
                Q1 = _Q(i)
                Q2 = _Q(i + 1)
                ' _dt is in minutes, so *60 converts to seconds. For example, Q {0, 10, 0} with dt
                ' 10 gives 5·600 + 5·600 = 6000 m³.
                _volumeDefl += ((Q1 + Q2) / 2) * _dt * 60
            Next

            Return _volumeDefl
        End Get
    End Property
    ''' <summary>
    ''' Altezza d'acqua equivalente in grado di raccogliere il volume di deflusso (mm)
    ''' </summary>
    ReadOnly Property AltezzaDeflusso() As Double Implements Interfaces.IIdrogramma.AltezzaDeflusso
        Get
            ' Reverses the mm·km²·1000 conversion of VolumeAfflusso, so 6000 m³ on 2 km² gives 3
            ' mm. A NaN area gives NaN.
            Return Me.VolumeDeflusso() / (Me.Area * 1000)
        End Get
    End Property
    ''' <summary>
    ''' Coefficiente d'afflusso determinato come rapporto tra l’altezza di pioggia netta e altezza di pioggia lorda sul bacino
    ''' </summary>
    ReadOnly Property CoeffDeflusso() As Double Implements Interfaces.IIdrogramma.CoeffDeflusso
        Get
            ' The divisor is unchecked, so zero gross rain gives Infinity or NaN under Double
            ' arithmetic.
            Return Me.AltezzaDeflusso() / Me.AltezzaAfflusso()
        End Get
    End Property
    ''' <summary>
    ''' Portata massima dell'idrogramma
    ''' </summary>
    ReadOnly Property QMax() As Double Implements Interfaces.IIdrogramma.QMax
        Get
            ' The search starts from 0, so an empty list returns 0, and negative values never
            ' become the maximum.
            Dim v As Double = 0
            For Each d As Double In _Q
                If d > v Then
                    v = d
                End If
            Next
            Return v
        End Get
    End Property
    ''' <summary>
    ''' Coefficiente udometrico dell'idrogramma m3/s/Km2
    ''' </summary>
    ReadOnly Property CoeffUdom() As Double Implements Interfaces.IIdrogramma.CoeffUdom
        Get
            Return QMax() / Me.Area
        End Get
    End Property
    ''' <summary>
    ''' Indice dell'intervallo temporale del picco di piena - numero base 0
    ''' </summary>
    ReadOnly Property IntervalloPicco() As Integer Implements Interfaces.IIdrogramma.IntervalloPicco
        Get
            ' IndexOf returns the first index equal to the maximum, so a flat peak reports its
            ' start. An empty _Q gives QMax 0, which is not found, so the result is -1.
            Return _Q.IndexOf(Me.QMax)
        End Get
    End Property
    ''' <summary>
    ''' Tempo di picco in ore
    ''' </summary>
    Public ReadOnly Property TempoPicco() As Double Implements Interfaces.IIdrogramma.TempoPicco
        Get
            ' Index times minutes, divided by 60 with floating division. For example, index 6 with
            ' dt 10 gives 1 hour.
            Return (Me.IntervalloPicco * _dt) / 60
        End Get
    End Property
    ''' <summary>
    ''' Portata dell'idrogramma alle varie discretizzazioni
    ''' </summary>
    ReadOnly Property Portata() As List(Of Double) Implements Interfaces.IIdrogramma.Portata
        Get
            Return _Q
        End Get
    End Property
    ''' <summary>
    ''' Idrogramma calcolato
    ''' </summary>
    ReadOnly Property IsIdrogrammaCalcolato() As Boolean Implements Interfaces.IIdrogramma.IsIdrogrammaCalcolato
        Get
            ' True only when a source is assigned, the source reports itself calculated, and at
            ' least one discharge value exists.
            If _pioggia IsNot Nothing Then
                If _pioggia.IsCalcolato Then
                    If Me.Portata.Count > 0 Then
                        Return True
                    End If
                End If
            End If
            Return False
        End Get
    End Property
    Public Overrides ReadOnly Property IsCalcolato As Boolean
        Get
            Return IsIdrogrammaCalcolato
        End Get
    End Property
#End Region

    ''' <summary>
    ''' Impostazioni grafiche
    ''' </summary>
    ReadOnly Property ImpostazioniGrafico() As DormeTo.Hydrology.Common.HydrologicGraph.Impostazioni Implements Interfaces.IIdrogramma.ImpostazioniGrafico, IPlottable.ImpostazioniGrafico
        Get
            Return _impGrafico
        End Get
    End Property

#Region "Eventi"
    ''' <summary>
    ''' The remove argument turns the setter into subscribe or unsubscribe: assigning combines the
    ''' value with the existing chain, and assigning with remove=True takes it out. The getter
    ''' ignores the flag.
    ''' </summary>
    Public Property IdrogrammaErrore(Optional ByVal remove As Boolean = False) As IdrogrammaErroreDelegate Implements IIdrogramma.IdrogrammaErrore
        Get
            Return _idrogrammaErrore
        End Get
        Set(ByVal value As IdrogrammaErroreDelegate)
            If remove Then
                _idrogrammaErrore = CType([Delegate].Remove(IdrogrammaErrore(False), value), IdrogrammaErroreDelegate)
            Else
                _idrogrammaErrore = CType([Delegate].Combine(IdrogrammaErrore(False), value), IdrogrammaErroreDelegate)
            End If
        End Set
    End Property
    ''' <summary>
    ''' Same combine/remove pattern as IdrogrammaErrore, for the completion notification.
    ''' </summary>
    Public Property IdrogrammaCalcolato(Optional ByVal remove As Boolean = False) As GenericEventDelegate Implements IIdrogramma.IdrogrammaCalcolato
        Get
            Return _idrogrammaCalcolato
        End Get
        Set(ByVal value As GenericEventDelegate)
            If remove Then
                _idrogrammaCalcolato = CType([Delegate].Remove(IdrogrammaCalcolato(False), value), GenericEventDelegate)
            Else
                _idrogrammaCalcolato = CType([Delegate].Combine(IdrogrammaCalcolato(False), value), GenericEventDelegate)
            End If
        End Set
    End Property
    ''' <summary>
    ''' Same combine/remove pattern; raised by the InputPioggia setter after a new source is
    ''' attached.
    ''' </summary>
    Public Property PluviogrammaModificato(Optional ByVal remove As Boolean = False) As GenericEventDelegate
        Get
            Return _pluviogrammaModificato
        End Get
        Set(ByVal value As GenericEventDelegate)
            If remove Then
                _pluviogrammaModificato = CType([Delegate].Remove(PluviogrammaModificato(False), value), GenericEventDelegate)
            Else
                _pluviogrammaModificato = CType([Delegate].Combine(PluviogrammaModificato(False), value), GenericEventDelegate)
            End If
        End Set
    End Property
#End Region

    ''' <summary>
    ''' Calcola l'idrogramma dal pluviogramma discretizzato e solleva IdrogrammaCalcolato.
    ''' </summary>
    Public MustOverride Sub CalcolaIdrogramma()

    ''' <summary>
    ''' Scrive l'idrogramma nel report.
    ''' </summary>
    Friend MustOverride Sub GenerateReport(ByVal rep As DormeTo.Common.Report.Report, ByVal includiDip As Boolean, ByVal addGraph As Boolean, ByVal theoryRef As Boolean, ByVal isMainReport As Boolean)

    ''' <summary>
    ''' _P is not cleared here; it is rebuilt only by DiscretizzaPioggia.
    ''' </summary>
    Protected Overridable Sub Reset()
        _durata = 0D
        _Pl.Clear()
        _Pln.Clear()
        _Pn.Clear()
        _Q.Clear()
    End Sub

    ''' <summary>
    ''' Spreads each rain value evenly over Intervallo one-minute slices, then sums consecutive
    ''' groups of _dt slices into _P. For example, {6, 3} with Intervallo 3 gives slices
    ''' 2,2,2,1,1,1; dt 2 gives _P {4, 3, 2}, and dt 4 gives {7} because a trailing partial group is
    ''' dropped.
    ''' </summary>
    Private Sub DiscretizzaPioggia()
        Dim pv As Integer
        Dim c As Double
        ' With no source, the error is raised only if someone subscribed, and _P keeps its
        ' previous contents.
        If _pioggia Is Nothing Then
            If Me.IdrogrammaErrore Is Nothing Then
                Return
            End If
            Me.IdrogrammaErrore.Invoke(Me, New RunoffEventArgs.IdrogrammaErroreEventArgs(Enums.ErroriIdrogramma.PluviogrammaNonAssegnato, My.Resources.bdr))
            Return
        Else
            If _pioggia.IsPluviogrammaCalcolato Then
                Dim l As List(Of Double) = New List(Of Double)
                For Each pt As Double In _pioggia.Pluviogramma
                    For i As Integer = 1 To _pioggia.Intervallo
                        l.Add(pt / _pioggia.Intervallo)
                    Next
                Next
                ' _P is cleared only on this branch, so the error branches leave the earlier
                ' discretization in place.
                _P.Clear()
                pv = 0
                c = 0
                For Each pt As Double In l
                    pv += 1
                    c += pt
                    If pv = _dt Then
                        _P.Add(c)
                        pv = 0
                        c = 0
                    End If
                Next
            Else
                ' A source that is not yet calculated raises PluviogrammaNonCalcolato and leaves
                ' _P unchanged.
                If Me.IdrogrammaErrore Is Nothing Then
                    Return
                End If
                Me.IdrogrammaErrore.Invoke(Me, New RunoffEventArgs.IdrogrammaErroreEventArgs(Enums.ErroriIdrogramma.PluviogrammaNonCalcolato, My.Resources.bds))
                Return
            End If
        End If
    End Sub
    ''' <summary>
    ''' Controllo dell'esistenza di dati all'interno dell'idrogramma.
    ''' Verifica che pluvi. e idr. siano ancora relazionati.
    ''' </summary>
    ''' <returns>Return true se dati presenti</returns>
    Protected Overridable Function CheckDati() As Boolean
        ' Checks run in a fixed order: source missing, source not calculated, area NaN, dt marker.
        ' The first failure clears the results, raises its specific error and returns False.
        If _pioggia Is Nothing Then
            Reset()
            If Me.IdrogrammaErrore IsNot Nothing Then
                Me.IdrogrammaErrore.Invoke(Me, New RunoffEventArgs.IdrogrammaErroreEventArgs(Enums.ErroriIdrogramma.PluviogrammaNonAssegnato, My.Resources.bdr))
            End If
            Return False
        End If
        If _pioggia.IsPluviogrammaCalcolato = False Then
            Reset()
            If Me.IdrogrammaErrore IsNot Nothing Then
                Me.IdrogrammaErrore.Invoke(Me, New RunoffEventArgs.IdrogrammaErroreEventArgs(Enums.ErroriIdrogramma.PluviogrammaNonCalcolato, My.Resources.bds))
            End If
            Return False
        End If
        ' NaN here is only what the Area setter stores for rejected values.
        If Not Double.IsNaN(_area) Then
            ' Integer.MinValue is the marker that the DT setter stores for non-positive steps.
            If _dt <> Integer.MinValue Then
                Return True
            Else
                Reset()
                If Me.IdrogrammaErrore IsNot Nothing Then
                    Me.IdrogrammaErrore.Invoke(Me, New RunoffEventArgs.IdrogrammaErroreEventArgs(Enums.ErroriIdrogramma.ParametroNonDefinito, My.Resources.bdq))
                End If
                Return False
            End If
        Else
            Reset()
            If Me.IdrogrammaErrore IsNot Nothing Then
                Me.IdrogrammaErrore.Invoke(Me, New RunoffEventArgs.IdrogrammaErroreEventArgs(Enums.ErroriIdrogramma.ParametroNonDefinito, My.Resources.bdq))
            End If
            Return False
        End If
    End Function

    ''' <summary>
    ''' An empty list returns 0, since v starts at its default.
    ''' </summary>
    Friend Shared Function Somma(ByVal a As List(Of Double)) As Double
        Dim v As Double
        For Each b As Double In a
            v += b
        Next
        Return v
    End Function

    ''' <summary>
    ''' An unshown panel of the requested size hosts the chart, for example when building a chart
    ''' for a report.
    ''' </summary>
    Friend Shared Function CreaGrafico(ByVal width As Integer, ByVal height As Integer) As Grafico
        Dim p1 As New Panel
        p1.Size = New Size(width, height)
        Return CreaGrafico(p1)
    End Function

    ''' <summary>
    ''' The three series are added in a fixed order, and DisegnaIdrogramma fills them by index: 0 is
    ''' discharge, 1 is gross rain and 2 is lost rain. Reordering here would mix up the plotted
    ''' data.
    ''' </summary>
    Friend Shared Function CreaGrafico(ByVal p1 As Panel) As Grafico
        Dim G As New Grafico(GraphEnums.TipoGrafico.Cartesiano, p1)
        Dim s As GraphElements.Serie
        G.TipoStampa = GraphEnums.ModoStampa.Legend_Grid_X
        G.LegendaGrafico.StartPos = GraphEnums.StartPosLeg.Max
        ' The secondary Y axis runs in reverse order.
        G.AsseY2.SetReverseOrder(True)
        G.AsseX.FormatoNumAsse.Formato = GraphEnums.FormatoNumero.Scientifico1
        s = New GraphElements.Serie(GraphEnums.TipoSerie.Descreta, False, True, True, True)
        s.NomeSerie = My.Resources.bdr3
        s.ZOrder = 0
        G.AddSerie(s)
        s = New GraphElements.Serie(GraphEnums.TipoSerie.Poligonale, True, False, False, True)
        s.NomeSerie = My.Resources.bdr5
        s.ZOrder = 1
        G.AddSerie(s)
        s = New GraphElements.Serie(GraphEnums.TipoSerie.Poligonale, True, False, False, True)
        s.NomeSerie = My.Resources.bdr4
        s.ZOrder = 2
        G.AddSerie(s)
        Return G
    End Function

    Friend Sub InizializzaImpostazioniGrafico()
        ' History recording is suspended so that loading default settings creates no undo entries.
        ' The previous flag is restored at the end rather than forced to True.
        Dim historyAdd As Boolean = MainUndoRedo.AddToHistory
        MainUndoRedo.AddToHistory = False
        _impGrafico.DisegnaTitoloGrafico = My.Settings.gr_idr_titolo_presente
        _impGrafico.GrigliaXP = My.Settings.gr_idr_grigliaxP
        _impGrafico.GrigliaXS = My.Settings.gr_idr_grigliaxS
        _impGrafico.GrigliaYP = My.Settings.gr_idr_grigliayP
        _impGrafico.GrigliaYS = My.Settings.gr_idr_grigliayS
        _impGrafico.DisegnaLegenda = My.Settings.gr_idr_draw_legenda
        _impGrafico.TitoloLegenda = My.Settings.gr_idr_legenda_titolo
        _impGrafico.DisegnaTitoloLegenda = My.Settings.gr_idr_draw_titolo_legenda
        _impGrafico.TitoloAsseX = My.Settings.gr_idr_titolo_assex
        _impGrafico.TracciaTitoloX = My.Settings.gr_idr_titolo_presente_assex
        _impGrafico.TracciaEtichetteX = My.Settings.gr_idr_etichette_presenti_assex
        _impGrafico.TitoloAsseY = My.Settings.gr_idr_titolo_assey
        _impGrafico.TracciaTitoloY = My.Settings.gr_idr_titolo_presente_assey
        _impGrafico.TracciaEtichetteY = My.Settings.gr_idr_etichette_presenti_assey
        _impGrafico.TitoloAsseY2 = My.Settings.gr_idr_titolo_assey2
        _impGrafico.TracciaTitoloY2 = My.Settings.gr_idr_titolo_presente_assey2
        _impGrafico.TracciaEtichetteY2 = My.Settings.gr_idr_etichette_presenti_assey2
        _impGrafico.Serie1Label = My.Settings.gr_idr_serie1_label
        _impGrafico.Serie2Label = My.Settings.gr_idr_serie2_label
        _impGrafico.Serie3Label = My.Settings.gr_idr_serie3_label
        MainUndoRedo.AddToHistory = historyAdd
    End Sub
    ''' <summary>
    ''' Disegna l'idrogramma nell'oggetto grafico
    ''' </summary>
    Public Sub DisegnaIdrogramma(ByVal G As Grafico) Implements IIdrogramma.DisegnaIdrogramma, IPlottable.Plot
        ' Undo history is suspended while the chart is filled, because the title and settings
        ' assignments might otherwise be recorded.
        Dim S As GraphElements.Serie
        Dim c As Integer
        Dim undo As Boolean = MainUndoRedo.AddToHistory
        MainUndoRedo.AddToHistory = False
        G.Titolo = MyBase.Nome
        S = G.ElencoSerie(0)
        S.DatiSerie.Clear()
        c = 0
        For Each a As Double In Me.Portata
            ' X is in hours: the step index times _dt minutes, divided by 60. For example, with dt
            ' 15, index 4 plots at 1 h.
            S.DatiSerie.Add(New GraphElements.Punto((c * _dt) / 60, a))
            c = c + 1
        Next
        G.UpdateSerie(S)
        S = G.ElencoSerie(1)
        S.DatiSerie.Clear()
        c = 0
        For Each a As Double In Me.Pioggia
            ' Gross rain is spaced by the source's Intervallo, not by _dt.
            S.DatiSerie.Add(New GraphElements.Punto((c * _pioggia.Intervallo) / 60, a))
            c = c + 1
        Next
        G.UpdateSerie(S)
        S = G.ElencoSerie(2)
        S.DatiSerie.Clear()
        c = 0
        For Each a As Double In Me.PioggiaPersa
            S.DatiSerie.Add(New GraphElements.Punto((c * _pioggia.Intervallo) / 60, a))
            c = c + 1
        Next
        G.UpdateSerie(S)
        ' Settings are applied after all three series are loaded, then the chart is redrawn once.
        G.Settings = _impGrafico
        G.Refresh()
        MainUndoRedo.AddToHistory = undo
    End Sub
    ''' <summary>
    ''' Runs when the source finishes a calculation, so the blocks and hydrograph follow the new
    ''' rain.
    ''' </summary>
    Private Sub Pioggia_PluviogrammaCalcolato(ByVal sender As Object, ByVal e As EventArgs)
        DiscretizzaPioggia()
        CalcolaIdrogramma()
    End Sub
    Private Sub Pioggia_PluviogrammaErrore(ByVal sender As Object, ByVal e As RunoffEventArgs.PluviogrammaErroreEventArgs)
        ' Clears the derived lists first, so earlier results do not remain in _Pl, _Pln, _Pn and
        ' _Q after a source error.
        Reset()
        DiscretizzaPioggia()
        CalcolaIdrogramma()
    End Sub

    ''' <summary>
    ''' The rimuovi flag is passed to the source's indexed delegate properties to add or remove.
    ''' Removal works with fresh delegate instances because .NET delegates compare equal when they
    ''' share the same target and method.
    ''' </summary>
    Private Sub AggiornaGestoriPioggia(ByVal rimuovi As Boolean)
        If _pioggia IsNot Nothing Then
            _pioggia.PluviogrammaCalcolato(rimuovi) = New GenericEventDelegate(AddressOf Pioggia_PluviogrammaCalcolato)
            _pioggia.PluviogrammaErrore(rimuovi) = New PluviogrammaErroreDelegate(AddressOf Pioggia_PluviogrammaErrore)
        End If
    End Sub
    ''' <summary>
    '''Metodo richiamato successivamente alla deserializzazione 
    ''' </summary>
    <Runtime.Serialization.OnDeserialized()> _
    Private Sub OnDeserializzato(ByVal c As Runtime.Serialization.StreamingContext)
        ' Reattaches this object to the deserialized rain source so that its later recalculations
        ' reach this hydrograph again.
        AggiornaGestoriPioggia(False)
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
        ' Detaches from the rain source after base disposal, so the source no longer calls into
        ' this object.
        AggiornaGestoriPioggia(True)
    End Sub

    Public Overrides Sub CreateReport(ByVal includiDip As Boolean, ByVal addGraph As Boolean, ByVal theoryRef As Boolean)
        Dim c As DormeTo.Common.Report.Report
        Dim path As String
        path = DormeTo.Common.Report.Helper.GetFullPath(MyBase.Nome, My.Computer.FileSystem.SpecialDirectories.Desktop)
        ' An empty path skips the report entirely.
        If path <> String.Empty Then
            c = New DormeTo.Common.Report.Report(path, DormeTo.Common.Report.Enums.Orientamento.Portrait, My.Resources.bdr6 & MyBase.Nome, True)
            ' Passes isMainReport True, and the report is closed right after generation.
            GenerateReport(c, includiDip, addGraph, theoryRef, True)
            c.Close()
        End If
    End Sub

End Class
