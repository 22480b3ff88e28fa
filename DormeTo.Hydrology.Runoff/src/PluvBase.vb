' Abstract base for a rain hyetograph: it holds a list of depths, one per time step, plus a
' duration in minutes and a step in seconds, and derives from them the number of steps. Both
' setters send an undo notification first, then store the value or an "undefined" marker, and then
' recompute the step count. CheckDati validates the pair before a calculation and, on failure,
' calls Reset, which clears the data and raises the error delegate. CreaGrafico builds a chart
' whose first series DisegnaPluviogramma later fills. CreateReport opens a report file and leaves
' its content to the subclass's GenerateReport.
Imports DormeTo.Common
Imports DormeTo.Hydrology.Common.HydrologicGraph
Imports DormeTo.Hydrology.Common.HydrologicGraph.GraphElements

''' <summary>
''' Classe astratta per il calcolo dei pluviogrammi.
''' </summary>
<Serializable> _
Public MustInherit Class PluvBase
    Inherits BaseObject
    Implements Interfaces.IPlottable, Interfaces.IPluviogramma

    ''' <summary>
    ''' Depth values in step order; AltezzaTotale and IsPluviogrammaCalcolato read it, Reset clears
    ''' it, and the plot places entry i at i*Intervallo/60 minutes.
    ''' </summary>
    Protected _pluviogramma As System.Collections.Generic.List(Of Double)

    ''' <summary>
    ''' Oggetto Impostazioni per il Grafico
    ''' </summary>
    Protected _impGrafico As Hydrology.Common.HydrologicGraph.Impostazioni

    ''' <summary>
    ''' _impGrafico must exist before InizializzaImpostazioniGrafico, which writes into it; the
    ''' default step is stored directly in the field, so _puntiPluviogramma stays 0 until Durata or
    ''' Intervallo is assigned.
    ''' </summary>
    Public Sub New()
        _pluviogramma = New System.Collections.Generic.List(Of Double)
        _intervallo = My.Settings.default_intPluviogramma
        _impGrafico = New Hydrology.Common.HydrologicGraph.Impostazioni(Me)
        InizializzaImpostazioniGrafico()
    End Sub

    ''' <summary>
    ''' Nome della curva di pioggia.
    ''' </summary>
    Public ReadOnly Property Nome() As String Implements Interfaces.IPlottable.Nome
        Get
            Return _nome
        End Get
    End Property

    ''' <summary>
    ''' NaN marks an undefined duration; CheckDati and CalcolaPuntiPluviogramma both test for it.
    ''' </summary>
    Protected _durata As Double = Double.NaN
    ''' <summary>
    ''' Durata del pluviogramma in minuti
    ''' </summary>
    Public Overridable Property Durata() As Double Implements Interfaces.IPluviogramma.Durata
        Get
            Return _durata
        End Get
        Set(ByVal value As Double)
            ' The undo notification carries the requested value and fires before storage, only
            ' when PropertyCompare returns False for the old and new values.
            If ModifiedData IsNot Nothing Then
                If Not Undo.MainUndoRedo.PropertyCompare(_durata, value) Then _
                    ModifiedData.Invoke(Me, New Undo.UndoEventArgs.ModifiedEventArgs(DormeTo.Common.My.Resources.Resources.Titolo & NomeCompleto, Undo.Enums.ChangeType.Normal, DormeTo.Common.My.Resources.Resources.ChgDurata, Undo.Enums.Mode.Normal))
            End If
            ' NaN, zero and negative inputs all end up as NaN, so an undefined duration has a
            ' single representation.
            If Double.IsNaN(value) Then
                _durata = Double.NaN
            ElseIf value > 0 Then
                _durata = value
            Else
                _durata = Double.NaN
            End If
            ' The step count follows every change of duration; e.g. Durata 60 with Intervallo 600
            ' gives Ceiling(3600/600) = 6. The depth list itself is not rebuilt here.
            _puntiPluviogramma = CalcolaPuntiPluviogramma(_durata, _intervallo)
        End Set
    End Property

    Protected _intervallo As Integer
    ''' <summary>
    ''' Intervallo espresso in secondi.
    ''' </summary>
    Public Overridable Property Intervallo() As Integer Implements Interfaces.IPluviogramma.Intervallo
        Get
            Return _intervallo
        End Get
        Set(ByVal value As Integer)
            If ModifiedData IsNot Nothing Then
                If Not Undo.MainUndoRedo.PropertyCompare(_intervallo, value) Then _
                    ModifiedData.Invoke(Me, New Undo.UndoEventArgs.ModifiedEventArgs(DormeTo.Common.My.Resources.Resources.Intervallo & NomeCompleto, Undo.Enums.ChangeType.Normal, DormeTo.Common.My.Resources.Resources.ChgInt, Undo.Enums.Mode.Normal))
            End If

            If Double.IsNaN(value) Then
                ' Int32.MinValue marks an undefined step; CheckDati rejects it through Intervallo
                ' <= 0.
                _intervallo = Int32.MinValue
            ElseIf value > 0 Then
                _intervallo = value
            Else
                _intervallo = Int32.MinValue
            End If
            ' With the MinValue marker and Durata 60 the quotient is 3600/-2147483648, about
            ' -0.0000017, whose ceiling is 0, so the point count drops to 0.
            _puntiPluviogramma = CalcolaPuntiPluviogramma(_durata, _intervallo)
        End Set
    End Property

    ''' <summary>
    ''' Returns the field's own list, so changes made by a caller alter this object's data.
    ''' </summary>
    Public ReadOnly Property Pluviogramma() As System.Collections.Generic.List(Of Double) Implements Interfaces.IPluviogramma.Pluviogramma
        Get
            Return _pluviogramma
        End Get
    End Property

    Public ReadOnly Property AltezzaTotale() As Double Implements Interfaces.IPluviogramma.AltezzaTotale
        Get
            Return RunoffBase.Somma(Pluviogramma)
        End Get
    End Property

    Public ReadOnly Property IsPluviogrammaCalcolato As Boolean Implements Interfaces.IPluviogramma.IsPluviogrammaCalcolato
        Get
            ' All four conditions must hold, so a list whose total from AltezzaTotale is not above
            ' zero still counts as not calculated.
            If PuntiPluviogramma > 0 AndAlso Pluviogramma.Count > 0 AndAlso Intervallo > 0 AndAlso AltezzaTotale > 0 Then
                Return True
            End If
            Return False
        End Get
    End Property

    Public Overrides ReadOnly Property IsCalcolato As Boolean
        Get
            Return IsPluviogrammaCalcolato
        End Get
    End Property

    ''' <summary>
    ''' Handler chains are not serialized, so after deserialization they are Nothing, and every
    ''' raise in this class checks for Nothing first.
    ''' </summary>
    <NonSerialized()> Private _pluviogrammaCalcolato As Delegates.GenericEventDelegate
    <NonSerialized()> Private _pluviogrammaErrore As Delegates.PluviogrammaErroreDelegate

    ''' <summary>
    ''' Questo evento viene scatenato quando è stato Calcolato la curva di pioggia.
    ''' Assegnare aggiunge il gestore, con remove = True lo toglie.
    ''' </summary>
    Public Property PluviogrammaCalcolato(Optional remove As Boolean = False) As Delegates.GenericEventDelegate Implements Interfaces.IPluviogramma.PluviogrammaCalcolato
        Get
            Return _pluviogrammaCalcolato
        End Get
        Set(value As Delegates.GenericEventDelegate)
            ' The getter returns the whole combined chain; assigning Nothing leaves it unchanged,
            ' because Combine and Remove with a null argument return the other chain.
            If remove Then _pluviogrammaCalcolato = CType([Delegate].Remove(_pluviogrammaCalcolato, value), Delegates.GenericEventDelegate) Else _pluviogrammaCalcolato = CType([Delegate].Combine(_pluviogrammaCalcolato, value), Delegates.GenericEventDelegate)
        End Set
    End Property

    ''' <summary>
    ''' Questo evento viene scatenato se ci sono dei problemi nel calcolo della curva di pioggia.
    ''' Assegnare aggiunge il gestore, con remove = True lo toglie.
    ''' </summary>
    Default Public Property PluviogrammaErrore(ByVal remove As Boolean) As Delegates.PluviogrammaErroreDelegate Implements Interfaces.IPluviogramma.PluviogrammaErrore
        Get
            Return _pluviogrammaErrore
        End Get
        Set(value As Delegates.PluviogrammaErroreDelegate)
            ' As the default property it can be called as obj(False); the Boolean index only
            ' matters when setting, where True removes the handler.
            If remove Then _pluviogrammaErrore = CType([Delegate].Remove(_pluviogrammaErrore, value), Delegates.PluviogrammaErroreDelegate) Else _pluviogrammaErrore = CType([Delegate].Combine(_pluviogrammaErrore, value), Delegates.PluviogrammaErroreDelegate)
        End Set
    End Property

    ''' <summary>
    ''' Derived step count, written only by the Durata and Intervallo setters and by Reset.
    ''' </summary>
    Protected _puntiPluviogramma As Integer


    ''' <summary>
    ''' Restituisce il numero di punti del pluviogramma.
    ''' </summary>
    Public Overridable ReadOnly Property PuntiPluviogramma() As Integer _
        Implements Interfaces.IPluviogramma.PuntiPluviogramma
        Get
            Return _puntiPluviogramma
        End Get
    End Property

    ''' <summary>
    ''' Restituisce la configurazione per i grafici
    ''' </summary>
    Public ReadOnly Property ImpostazioniGrafico() As Impostazioni Implements Interfaces.IPlottable.ImpostazioniGrafico
        Get
            Return _impGrafico
        End Get
    End Property

    ''' <summary>
    ''' Resetta il valore dei punti del pluviogramma 
    ''' </summary>
    Protected Sub Reset()
        ' Nothing assigned to an Integer is 0, which makes IsPluviogrammaCalcolato False until the
        ' count is recomputed.
        _puntiPluviogramma = Nothing
        _pluviogramma.Clear()
        If PluviogrammaErrore(False) IsNot Nothing Then PluviogrammaErrore(False).Invoke(Me, New RunoffEventArgs.PluviogrammaErroreEventArgs(Enums.ErroriPluviogramma.ParametriCurvaPioggiaNonDefiniti, My.Resources.Resources.bea))
    End Sub

    ''' <summary>
    ''' Controlla che i dati inseriti siano coerenti
    ''' </summary>
    Friend Overridable Function CheckDati() As Boolean
        Dim out As Boolean = False
        ' Intervallo <= 0 also catches the Int32.MinValue marker left by the Intervallo setter.
        If Double.IsNaN(Durata) OrElse Double.IsNaN(Intervallo) OrElse Intervallo <= 0 Then
            If PluviogrammaErrore(False) IsNot Nothing Then PluviogrammaErrore(False).Invoke(Me, New RunoffEventArgs.PluviogrammaErroreEventArgs(Enums.ErroriPluviogramma.ParametroNonDefinito, My.Resources.Resources.bdy))
        Else
            ' A step longer than the whole duration is out of range; e.g. Durata 5 minutes is 300
            ' s, so Intervallo 600 fails, matching the 0 that CalcolaPuntiPluviogramma returns for
            ' the same pair.
            If Intervallo > Durata * 60 Then
                If PluviogrammaErrore(False) IsNot Nothing Then PluviogrammaErrore(False).Invoke(Me, New RunoffEventArgs.PluviogrammaErroreEventArgs(Enums.ErroriPluviogramma.ParametroFuoriDaiLimiti, My.Resources.Resources.bdx))
            Else
                out = True
            End If
        End If
        ' On failure the caller gets two error events: the specific one above, then the generic
        ' one from Reset.
        If Not out Then Reset()
        Return out
    End Function

    ''' <summary>
    ''' Calcola il numero di intervalli da un intervallo in secondi ed una durata in minuti.
    ''' </summary>
    Friend Shared Function CalcolaPuntiPluviogramma(ByVal durataMin As Double, ByVal intervalloSec As Integer) As Integer
        ' A step longer than the duration yields no points rather than a single partial one.
        If Double.IsNaN(durataMin) OrElse Double.IsNaN(intervalloSec) OrElse intervalloSec > durataMin * 60 Then Return 0
        ' Guards the division below; a zero step passes the previous test whenever the duration is
        ' not negative.
        If intervalloSec = 0 Then Return 0
        ' Ceiling counts a last partial step: Durata 65 with Intervallo 600 gives 3900/600 = 6.5,
        ' which becomes 7.
        Return CInt(Math.Ceiling(60 * durataMin / intervalloSec))
    End Function

    ''' <summary>
    ''' Crea il report.
    ''' </summary>
    Public Overrides Sub CreateReport(ByVal includiDip As Boolean, ByVal addGraph As Boolean, ByVal theoryRef As Boolean)
        ' The object's name and the Desktop folder are passed to GetFullPath; an empty result ends
        ' the method without creating a report.
        Dim path As String = DormeTo.Common.Report.Helper.GetFullPath(DirectCast(Me, BaseObject).Nome, My.Computer.FileSystem.SpecialDirectories.Desktop)
        If path = String.Empty Then
            Exit Sub
        End If
        Dim r As New DormeTo.Common.Report.Report(path, DormeTo.Common.Report.Enums.Orientamento.Portrait, "RUNOFF " & DirectCast(Me, BaseObject).Nome, True)
        ' isMainReport is True because this report is created for this object alone; the file is
        ' closed only after the subclass has written its content.
        Me.GenerateReport(r, includiDip, addGraph, theoryRef, True)
        r.Close()
    End Sub

    ''' <summary>
    ''' Scrive il pluviogramma nel report.
    ''' </summary>
    Friend MustOverride Sub GenerateReport(ByVal rep As DormeTo.Common.Report.Report, ByVal includiDip As Boolean, ByVal addGraph As Boolean, ByVal theoryRef As Boolean, ByVal isMainReport As Boolean) Implements Interfaces.IPluviogramma.GenerateReport

#Region " Grafico "

    ''' <summary>
    ''' Crea un grafico vuoto con opzioni
    ''' </summary>
    Friend Shared Function CreaGrafico(ByVal Larghezza As Integer, ByVal Altezza As Integer) As Grafico
        ' The panel only gives the chart its size and is not placed on any form.
        Dim pnl As New Panel
        pnl.Size = New Size(Larghezza, Altezza)
        Return CreaGrafico(pnl)
    End Function

    ''' <summary>
    ''' Crea un grafico da un pannello
    ''' </summary>
    Friend Shared Function CreaGrafico(ByVal pnl As Panel) As Grafico
        Dim grPluviogramma As New Grafico(Hydrology.Common.HydrologicGraph.Enums.TipoGrafico.Classico, pnl)
        grPluviogramma.TipoStampa = Hydrology.Common.HydrologicGraph.Enums.ModoStampa.Standard
        ' This histogram is the only series added, so it sits at index 0, where
        ' DisegnaPluviogramma looks for it.
        Dim srPluviogramma As New Serie(Hydrology.Common.HydrologicGraph.Enums.TipoSerie.Istogramma, False, True, True, True)
        srPluviogramma.DrawLabels = True
        grPluviogramma.AddSerie(srPluviogramma)
        Return grPluviogramma
    End Function

    ''' <summary>
    ''' Inizializza gli elementi del pluviogramma non personalizzati
    ''' </summary>
    Friend Sub InizializzaImpostazioniGrafico()
        ' Undo recording is turned off while the defaults are applied, so initialization leaves no
        ' history entries, and the previous flag is restored afterwards.
        Dim oldAddToHistory As Boolean = Undo.MainUndoRedo.AddToHistory
        With _impGrafico
            Undo.MainUndoRedo.AddToHistory = False
            .DisegnaTitoloGrafico = My.Settings.gr_plu_titolo_presente
            .GrigliaXP = My.Settings.gr_plu_grigliaxP
            .GrigliaXS = My.Settings.gr_plu_grigliaxS
            .GrigliaYP = My.Settings.gr_plu_grigliayP
            .GrigliaYS = My.Settings.gr_plu_grigliayS
            .DisegnaLegenda = My.Settings.gr_plu_draw_legenda
            .TitoloLegenda = My.Settings.gr_plu_legenda_titolo
            .DisegnaTitoloLegenda = My.Settings.gr_plu_draw_titolo_legenda
            .TitoloAsseX = My.Settings.gr_plu_titolo_assex
            .TracciaTitoloX = My.Settings.gr_plu_titolo_presente_assex
            .TracciaEtichetteX = My.Settings.gr_plu_etichette_presenti_assex
            .TitoloAsseY = My.Settings.gr_plu_titolo_assey
            .TracciaTitoloY = My.Settings.gr_plu_titolo_presente_assey
            .TracciaEtichetteY = My.Settings.gr_plu_etichette_presenti_assey
            .Serie1Label = My.Settings.gr_plu_serie1_label
            Undo.MainUndoRedo.AddToHistory = oldAddToHistory
        End With
    End Sub

    Public Sub DisegnaPluviogramma(ByVal g As Grafico) Implements Interfaces.IPlottable.Plot, Interfaces.IPluviogramma.DisegnaPluviogramma
        ' With no points the chart is left untouched, including its title and earlier data.
        If PuntiPluviogramma > 0 Then
            Dim oldAddToHistory As Boolean = Undo.MainUndoRedo.AddToHistory
            ' Chart updates are kept out of undo history, and the caller's setting is restored at
            ' the end.
            Undo.MainUndoRedo.AddToHistory = False
            'Fisso le proprietà del grafico
            g.Titolo = DirectCast(Me, BaseObject).Nome
            'disegna pluviogramma
            Dim srPluviogramma As Serie = g.ElencoSerie(0)
            ' Old points are removed so that a shorter hyetograph does not keep values from an
            ' earlier plot.
            srPluviogramma.DatiSerie.Clear()
            Dim count As Integer = 0
            For Each Value As Double In _pluviogramma
                ' X is in minutes: with Intervallo 300, the third value (count 2) is placed at
                ' 600/60 = 10.
                srPluviogramma.DatiSerie.Add(New Punto((count * Intervallo) / 60, Value))
                count += 1
            Next
            srPluviogramma.NomeSerie = DormeTo.Common.My.Resources.Resources.Pluviogramma
            With g
                .UpdateSerie(srPluviogramma)
                ' The stored graph settings are applied after the series update and before
                ' Refresh, so the redraw uses them.
                .Settings = _impGrafico
                .Refresh()
            End With
            Undo.MainUndoRedo.AddToHistory = oldAddToHistory
        End If
    End Sub

#End Region

End Class
