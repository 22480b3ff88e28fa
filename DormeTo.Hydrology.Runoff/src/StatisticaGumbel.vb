' Fits a Gumbel distribution to a series of observations and draws it on a chart. AggiornaDatiDist
' loads the series values into the Tcev calculator and starts an estimate with the chosen
' TipoStima. The calculator reports back through its StimaCompletata or StimaFallita events, whose
' handlers store α and ε in _datiDistribuzione. The invalid-series and completed paths then notify
' ParametriRicalcolati listeners and the parent's ElaborazioneModificata. The series must be set
' before events are wired, and after deserialization the calculator and the series subscription
' are rebuilt. Plot draws the fitted CDF beside the sorted sample while undo history recording is
' switched off.
Imports DormeTo.Hydrology.Common
Imports DormeTo.Hydrology.Common.HydrologicGraph
Imports DormeTo.Hydrology.Common.HydrologicGraph.Enums
Imports DormeTo.Hydrology.Common.HydrologicGraph.GraphElements
Imports DormeTo.Hydrology.Runoff.Delegates
Imports DormeTo.Hydrology.Runoff.Enums
Imports DormeTo.Hydrology.Runoff.Interfaces
Imports DormeTo.Hydrology.Runoff.RunoffEventArgs
Imports DormeTo.HydrologicRisk
Imports DormeTo.HydrologicRisk.Tcev
Imports DormeTo.HydrologicRisk.Tcev.Enums
Imports DormeTo.HydrologicRisk.Tcev.TcevEventArgs
Imports DormeTo.Common.Undo
Imports DormeTo.Common.Undo.Interfaces
Imports DormeTo.Stat
Imports DormeTo.Stat.Enums
Imports System.Runtime.Serialization
<Serializable()>
Partial Public Class StatisticaGumbel
    Implements IRecordable, IPlottable, IDisposable
#Region "Variabili Private"
#Region "Dati Modificati"
    ''' <summary>
    ''' Fitted α and ε, replaced as a whole by the estimate handlers or by DatiGumbel.Empty; it is
    ''' not filled by the constructor.
    ''' </summary>
    Private _datiDistribuzione As DatiGumbel
#End Region
    Private _tipo As TipoStima
    Private _parent As IElaborazione
    Private _impGrafico As Impostazioni
    ''' <summary>
    ''' Not serialized, so AssociaEventi(StreamingContext) recreates it after loading; WithEvents
    ''' keeps the Handles clauses below attached to whichever instance is assigned.
    ''' </summary>
    <NonSerialized()> _
    Private WithEvents calc As HydrologicRisk.Tcev.Tcev
#Region "Delegates"
    ''' <summary>
    ''' These delegates are not serialized, so subscribers and undo links must be attached again
    ''' after loading.
    ''' </summary>
    <NonSerialized()> Private _parametriRicalcolati As GenericEventDelegate
    <NonSerialized()> Private _modifiedData As ModifiedDataDelegate
    <NonSerialized()> Private _undoReference As MainUndoRedo
#End Region
#End Region
#Region "Constructors"
    Public Sub New(serie As SerieOsservazioni, tipoStima As TipoStima, parent As IElaborazione)
        ' Must come first: AssociaEventi reads the series through its backing field, which VB
        ' names _SerieDati and matches case-insensitively to _serieDati.
        SerieDati = serie
        _tipo = tipoStima
        _parent = parent
        AssociaEventi()
        calc = New HydrologicRisk.Tcev.Tcev()
        ' The settings object is built with the parent before InizializzaImpostazioni fills it
        ' from the user settings.
        _impGrafico = New Impostazioni(_parent)
        InizializzaImpostazioni()
    End Sub
#End Region
#Region "IDisposable Support"
    Private disposedValue As Boolean ' Per rilevare chiamate ridondanti

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        ' The flag turns repeat calls into no-ops; the only clean-up is detaching from the series'
        ' SerieModificata notification.
        If Not Me.disposedValue Then
            If disposing Then
                AssociaEventi(True)
            End If
        End If
        Me.disposedValue = True
    End Sub 'Dispose
#End Region
#Region "IDisposable Support"
    ' Questo codice è aggiunto da Visual Basic per implementare in modo corretto il modello Disposable.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Non modificare questo codice. Inserire il codice di pulitura in Dispose(disposing As Boolean).
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub 'Dispose
#End Region
#Region "Properties"
    Public ReadOnly Property Nome As String Implements IPlottable.Nome
        Get
            ' Used as the chart title in Plot, e.g. parent type, then " Gumbel - ", then the
            ' series name.
            Return String.Concat(_parent.TipoElaborazione, " Gumbel - ", SerieDati.Nome)
        End Get
    End Property
    Public Property SerieDati As SerieOsservazioni
    Public ReadOnly Property DatiDistribuzione As DatiGumbel
        Get
            Return Me._datiDistribuzione
        End Get

    End Property
    Public Property Tipo As TipoStima
        Get
            Return _tipo
        End Get
        Set(value As TipoStima)
            ' Re-estimates only on a real change, so assigning the current value triggers no
            ' recalculation or notifications.
            If Not value = _tipo Then
                _tipo = value
                AggiornaDatiDist()
            End If
        End Set
    End Property
    Public ReadOnly Property Parent As IElaborazione
        Get
            Return _parent
        End Get
    End Property
    '''<summary>
    '''Evento di Modifica di una proprietà della distribuzione
    '''</summary>
    '''<param name="remove"></param>
    Public Property ParametriRicalcolati(Optional remove As Boolean = False) As GenericEventDelegate
        Get
            Return _parametriRicalcolati
        End Get
        Set(ByVal value As GenericEventDelegate)
            If (remove) Then
                _parametriRicalcolati = DirectCast([Delegate].Remove(Me.ParametriRicalcolati(False), value), GenericEventDelegate)
            Else
                _parametriRicalcolati = DirectCast([Delegate].Combine(Me.ParametriRicalcolati(False), value), GenericEventDelegate)
            End If
        End Set
    End Property
    Public ReadOnly Property IsCalcolato As Boolean
        Get
            Return Me._datiDistribuzione.IsCalcolato
        End Get
    End Property
    Public ReadOnly Property CalcGumbel As HydrologicRisk.Tcev.Tcev
        Get
            Return Me.calc
        End Get
    End Property
    Public ReadOnly Property ImpostazioniGrafico As Impostazioni Implements IPlottable.ImpostazioniGrafico
        Get
            Return _impGrafico
        End Get
    End Property
    Public Property ModifiedData As ModifiedDataDelegate Implements IRecordable.ModifiedData
        Get
            Return _modifiedData
        End Get
        Set(value As ModifiedDataDelegate)
            _modifiedData = value
        End Set
    End Property
    Public Property UndoReference As MainUndoRedo Implements IRecordable.UndoReference
        Get
            Return _undoReference
        End Get
        Set(value As MainUndoRedo)
            _undoReference = value
        End Set
    End Property
#End Region
#Region "Methods"
    <OnDeserialized()>
    Private Sub AssociaEventi(a As StreamingContext)
        AssociaEventi()
        Me.calc = New HydrologicRisk.Tcev.Tcev()
        Me.calc.SetParametriGumbel(Me._datiDistribuzione.Alfa, Me._datiDistribuzione.Epsilon)
        Return
    End Sub
    ''' <summary>
    ''' Passes remove to the series' SerieModificata indexed property, subscribing AggiornaDatiDist
    ''' when False and unsubscribing it when True.
    ''' </summary>
    Private Sub AssociaEventi(Optional remove As Boolean = False)
        _serieDati.SerieModificata(remove) = New SerieModificataDelegate(AddressOf AggiornaDatiDist)
    End Sub
    Private Sub AggiornaDatiDist(sender As Object, e As SerieModificataEventArgs)
    End Sub
    Public Function Copy() As StatisticaGumbel
        ' The copy shares the same series and parent and subscribes to that series in the
        ' constructor; its calculator is not seeded with the copied parameters.
        Dim nuova As New StatisticaGumbel(_serieDati, _tipo, _parent)
        nuova._datiDistribuzione = _datiDistribuzione
        Return nuova
    End Function
    Public Overloads Function Match(el As StatisticaGumbel) As Boolean
        ' Checks short-circuit in order: series, then distribution parameters, then estimation
        ' type.
        Dim okSerie As Boolean = el.SerieDati.Match(DirectCast(_serieDati, IBaseObject))
        Dim okDatDist As Boolean
        If Not okSerie Then Return False
        okDatDist = Me._datiDistribuzione.Match(el.DatiDistribuzione)
        If Not okDatDist Then Return False

        If Not el.Tipo = _tipo Then Return False
        Return True
    End Function
    Friend Sub AggiornaDatiDist()
        ' The sample and calculator state are cleared before the validity check, so stale values
        ' never survive into the next estimate.
        calc.Campione.Dati.Clear()
        calc.Reset()
        If Not Me._serieDati.IsSerieValida Then
            ' An invalid series yields empty parameters and still fires both notifications, so
            ' listeners refresh to the empty state.
            ImpostaDatiVuoti()
            Exit Sub
        End If

        For Each el As Double In _serieDati.Dati
            calc.Campione.AddDato(el)
        Next
        ' The result is not returned; it arrives through the StimaCompletata or StimaFallita
        ' handlers below.
        calc.StimaGumbel(_tipo)
    End Sub
    Private Sub ImpostaDatiVuoti()
        Me._datiDistribuzione = DatiGumbel.Empty
        If Me.ParametriRicalcolati(False) IsNot Nothing Then
            Me.ParametriRicalcolati(False).Invoke(Me, EventArgs.Empty)
        End If
        If Not _parent.ElaborazioneModificata(False) Is Nothing Then _parent.ElaborazioneModificata(False).Invoke(Me, New ElaborazioneModificataEventArgs(TipoModificaElaborazione.RicalcolataElaborazione))
    End Sub
    ''' <summary>
    ''' Stores α and ε of the completed estimate and notifies as the invalid-series path does.
    ''' </summary>
    Private Sub StimaGumbelCompletata(sender As Object, e As StimaCompletataEventArgs) Handles calc.StimaCompletata
        Me._datiDistribuzione = New DatiGumbel(calc.Alfa, calc.Epsilon)
        If Me.ParametriRicalcolati(False) IsNot Nothing Then
            Me.ParametriRicalcolati(False).Invoke(Me, EventArgs.Empty)
        End If
        If Not _parent.ElaborazioneModificata(False) Is Nothing Then _parent.ElaborazioneModificata(False).Invoke(Me, New ElaborazioneModificataEventArgs(TipoModificaElaborazione.RicalcolataElaborazione))
    End Sub
    Private Sub calc_StimaFallita(sender As Object, e As StimaFallitaEventArgs) Handles calc.StimaFallita
        ' Unlike the other two paths, this one only clears the parameters and fires no
        ' notifications.
        Me._datiDistribuzione = DatiGumbel.Empty
    End Sub

#End Region
#Region "Grafico"
    Friend Sub InizializzaImpostazioni()
        ' Recording is switched off so that loading the defaults is not stored as undoable edits;
        ' the previous flag is restored at the end.
        Dim uRef = MainUndoRedo.AddToHistory
        MainUndoRedo.AddToHistory = False
        _impGrafico.DisegnaTitoloGrafico = My.Settings.gr_prb_titolo_presente
        _impGrafico.GrigliaXP = My.Settings.gr_prb_grigliaxP
        _impGrafico.GrigliaXS = My.Settings.gr_prb_grigliaxS
        _impGrafico.GrigliaYP = My.Settings.gr_prb_grigliayP
        _impGrafico.GrigliaYS = My.Settings.gr_prb_grigliayS
        _impGrafico.DisegnaLegenda = My.Settings.gr_prb_draw_legenda
        _impGrafico.TitoloLegenda = My.Settings.gr_prb_legenda_titolo
        _impGrafico.DisegnaTitoloLegenda = My.Settings.gr_prb_draw_titolo_legenda
        _impGrafico.TitoloAsseX = My.Settings.gr_prb_titolo_assex
        _impGrafico.TracciaTitoloX = My.Settings.gr_prb_titolo_presente_assex
        _impGrafico.TracciaEtichetteX = My.Settings.gr_prb_etichette_presenti_assex
        _impGrafico.TitoloAsseY = My.Settings.gr_prb_titolo_assey
        _impGrafico.TracciaTitoloY = My.Settings.gr_prb_titolo_presente_assey
        _impGrafico.TracciaEtichetteY = My.Settings.gr_prb_etichette_presenti_assey
        _impGrafico.TitoloAsseY2 = My.Settings.gr_prb_titolo_assey2
        _impGrafico.TracciaTitoloY2 = My.Settings.gr_prb_titolo_presente_assey2
        _impGrafico.TracciaEtichetteY2 = My.Settings.gr_prb_etichette_presenti_assey2
        _impGrafico.Serie1Label = My.Settings.gr_prb_serie1_label
        _impGrafico.Serie2Label = My.Settings.gr_prb_serie2_label
        MainUndoRedo.AddToHistory = uRef
    End Sub
    Public Sub Plot(g As Grafico) Implements IPlottable.Plot
        Dim uRef = MainUndoRedo.AddToHistory
        MainUndoRedo.AddToHistory = False
        Dim limInf As Integer

        g.Titolo = Me.Nome
        ' A separate calculator seeded with the stored parameters, so plotting does not disturb
        ' calc's sample or state.
        Dim calGum As New HydrologicRisk.Tcev.Tcev()
        calGum.SetParametriGumbel(Me._datiDistribuzione.Alfa, Me._datiDistribuzione.Epsilon)
        Dim xMax, xMin, step1 As Double
        Dim s1 As Stat.Serie = New Stat.Serie(Me._serieDati)
        s1.AddDato(Me._serieDati.Dati)
        s1.StatisticheCampione()
        s1.Ordina(TipoOrdinamento.CRESCENTE)
        xMin = s1.Min
        ' The upper x limit is the value FrattileGumbel returns for 900, taken from the fitted
        ' parameters.
        xMax = calGum.FrattileGumbel(900)
        ' Series 0 of the chart holds the fitted CDF and series 1 holds the sample, so the chart
        ' must already have at least two series.
        Dim serGraf = g.ElencoSerie(0)
        With serGraf
            .DatiSerie.Clear()
            ' Twenty intervals from the smallest observation: e.g. xMin 10 and xMax 50 give step 2
            ' and points at 10, 12 … 50.
            step1 = (xMax - xMin) / 20
            For c As Double = xMin To xMax Step step1
                .DatiSerie.Add(New Punto(c, calGum.CDFGumbel(c)))
            Next
            .NomeSerie = String.Concat("CDF ", Me._parent.TipoElaborazione)
        End With
        g.UpdateSerie(serGraf)

        serGraf = g.ElencoSerie(1)
        With serGraf
            .DatiSerie.Clear()
            .NomeSerie = Me._serieDati.Nome
            limInf = 1
            ' Sorted values get positions i/(n+1), with n+1 as the divisor: four observations plot
            ' at 0.2, 0.4, 0.6 and 0.8, never reaching 0 or 1.
            Dim n As Integer = Me._serieDati.Dati.Count + 1
            For Each el As Double In s1.Campione
                .DatiSerie.Add(New Punto(el, limInf / n))
                limInf += 1
            Next
        End With
        g.UpdateSerie(serGraf)

        ' Settings are applied after both series are updated, and Refresh redraws once with all of
        ' them.
        g.Settings = _impGrafico
        g.Refresh()
        MainUndoRedo.AddToHistory = uRef
    End Sub

#End Region
End Class
