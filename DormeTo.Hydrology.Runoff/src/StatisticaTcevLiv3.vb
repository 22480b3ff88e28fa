' Keeps the level 3 TCEV estimate for one duration of a parent IElaborazione, and plots its
' cumulative distribution. SetLiv3 and SetMedia store new input values in _datiDistribuzione and
' call StimaLiv3, which hands Ls, Ts, L1 and Media to the Tcev calculator. The result comes back
' through the calculator's StimaCompletata or StimaFallita event. Either handler replaces
' _datiDistribuzione, raises ParametriRicalcolati and notifies the parent's ElaborazioneModificata
' delegate. Undo notifications go out through ModifiedData before a value changes, and the shared
' MainUndoRedo.AddToHistory flag is switched off around side edits and restored afterwards. The
' calculator, events and undo delegates are not serialized, and they are rebuilt after
' deserialization.
Imports DormeTo.Hydrology.Common.HydrologicGraph
Imports DormeTo.Hydrology.Common.HydrologicGraph.GraphElements
Imports DormeTo.Common.ToLocalize
Imports DormeTo.Common.Undo
Imports DormeTo.Common.Undo.Enums
Imports DormeTo.Common.Undo.Interfaces
Imports DormeTo.Hydrology.Runoff.Common
Imports DormeTo.Hydrology.Runoff.Enums
Imports DormeTo.Hydrology.Runoff.Delegates
Imports DormeTo.Hydrology.Runoff.Interfaces
Imports DormeTo.Hydrology.Runoff.RunoffEventArgs
Imports DormeTo.HydrologicRisk.Tcev.TcevEventArgs
Imports DormeTo.HydrologicRisk.Tcev
Imports System.Runtime.Serialization
Imports DormeTo.Hydrology.Common.HydrologicGraph.Exporting

<Serializable()> _
Partial Public Class StatisticaTcevLiv3
    Implements IRecordable, IPlottable, IDisposable


    Private disposedValue As Boolean = False        ' Per rilevare chiamate ridondanti

    ' Questo codice è aggiunto da Visual Basic per implementare in modo corretto il modello Dispose.
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        If Not Me.disposedValue Then

        End If
        Me.disposedValue = True
    End Sub

#Region " IDisposable Support "
    ' Questo codice è aggiunto da Visual Basic per implementare in modo corretto il modello Dispose.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Non modificare questo codice. Inserire il codice di pulitura in Dispose(ByVal disposing As Boolean).
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region

    ''' <summary>
    ''' Creates a new ID, empty distribution data and a fresh calculator, with the estimate type
    ''' fixed at level 3. _impGrafico must exist before ImpostaDefaultGrafico fills it. Assigning
    ''' the WithEvents field also attaches the StimaFallita handler, but StimaCompletata has no
    ''' Handles clause, so it is attached by hand here.
    ''' </summary>
    Sub New(durata As Integer, parent As IElaborazione)
        _descrReg = String.Empty
        _parReg = False
        _id = Guid.NewGuid()
        _durata = durata
        _datiDistribuzione = DatiTcev.Empty
        _tipo = TipoStimaTcev.Livello_3
        _parent = parent
        _calcTcev = New Tcev
        _impGrafico = New DormeTo.Hydrology.Common.HydrologicGraph.Impostazioni(_parent)
        ImpostaDefaultGrafico()
        AddHandler _calcTcev.StimaCompletata, AddressOf _calcTcev_StimaCompletata
    End Sub


#Region "Campi"

#Region "Statici"
#End Region
    Private _id As Guid
    Private _durata As Integer
    Private _datiDistribuzione As DatiTcev
    Private _tipo As TipoStimaTcev
    Private _descrReg As String
    Private _parReg As Boolean
    Private _parent As IElaborazione
    Private _impGrafico As DormeTo.Hydrology.Common.HydrologicGraph.Impostazioni

#End Region

#Region "Proprietà"

    Public ReadOnly Property ID As Guid
        Get
            Return _id
        End Get
    End Property
    Public ReadOnly Property Nome As String Implements IPlottable.Nome

        Get
            ' The plot title and series name are built from the parent's elaboration type plus the
            ' duration text.
            Return _parent.TipoElaborazione & ": tcev da " & Helper.TestoDurata(_durata)
        End Get
    End Property

    Public Property Durata As Integer
        Get
            Return _durata
        End Get
        Set(value As Integer)
            ' ModifiedData fires only on a real change, and it fires before any field is touched,
            ' so listeners see the old state.
            If Not MainUndoRedo.PropertyCompare(_durata, value) Then
                If Not ModifiedData Is Nothing Then
                    ModifiedData.Invoke(_parent, New UndoEventArgs.ModifiedEventArgs("parametro", ChangeType.Edit, _id))
                End If

                ' AddToHistory is a shared flag on MainUndoRedo. It is saved and restored, not
                ' forced back to True, so an outer caller that had turned recording off keeps it
                ' off.
                Dim addstati As Boolean = MainUndoRedo.AddToHistory
                MainUndoRedo.AddToHistory = False

                ' When the current values came from a regional source, a new duration resets Ls,
                ' Ts and L1 to NaN and keeps the mean, which starts a new estimate. This runs
                ' before _durata is assigned.
                If _parReg Then
                    SetLiv3(Double.NaN, Double.NaN, Double.NaN, _datiDistribuzione.Media, String.Empty, True)
                End If

                MainUndoRedo.AddToHistory = addstati
                _durata = value
            End If
        End Set
    End Property

    Public ReadOnly Property DatiDistribuzione As DatiTcev
        Get
            Return _datiDistribuzione
        End Get
    End Property

    Public ReadOnly Property Tipo As TipoStimaTcev
        Get
            Return _tipo
        End Get
    End Property

    Public ReadOnly Property DescrReg As String
        Get
            Return _descrReg
        End Get
    End Property

    Public ReadOnly Property Parent As IElaborazione
        Get
            Return _parent
        End Get

    End Property

    <NonSerialized()> _
    Public Event ParametriRicalcolati As GenericEventDelegate

    <NonSerialized()> _
    Private WithEvents _calcTcev As Tcev

    Public ReadOnly Property CalcTcev As Tcev
        Get
            Return _calcTcev
        End Get
    End Property

    ''' <summary>
    ''' Both Stato and IsCalcolato depend only on DatiTcev.IsCalcolato, which is replaced after
    ''' every estimate, successful or not.
    ''' </summary>
    Public ReadOnly Property Stato As String
        Get
            If _datiDistribuzione.IsCalcolato Then
                Return "Calcolato"
            Else
                Return "Non calcolato"
            End If
        End Get
    End Property

    Public ReadOnly Property IsCalcolato As Boolean
        Get
            Return _datiDistribuzione.IsCalcolato
        End Get

    End Property
    Public ReadOnly Property ImpostazioniGrafico As DormeTo.Hydrology.Common.HydrologicGraph.Impostazioni Implements IPlottable.ImpostazioniGrafico
        Get
            Return _impGrafico
        End Get
    End Property
#End Region


#Region "Interfacce"

    ''' <summary>
    ''' Undo wiring is set from outside after construction or deserialization. When it is left
    ''' unset, ModifiedData is Nothing and every notification is skipped.
    ''' </summary>
    <NonSerialized()> _
    Private _modifiedData As ModifiedDataDelegate

    <NonSerialized()> _
    Private _undoReference As MainUndoRedo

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

#Region "Metodi"


    ''' <summary>
    ''' The description and the regional flag are stored only when at least one of the four numeric
    ''' values differs. A call that changes only descr or isParReg has no effect.
    ''' </summary>
    Public Sub SetLiv3(ls As Double, ts As Double, l1 As Double, media As Double, descr As String, isParReg As Boolean)
        If Not MainUndoRedo.PropertyCompare(_datiDistribuzione.Ls, ls) OrElse
           Not MainUndoRedo.PropertyCompare(_datiDistribuzione.Ts, ts) OrElse
           Not MainUndoRedo.PropertyCompare(_datiDistribuzione.L1, l1) OrElse
        Not MainUndoRedo.PropertyCompare(_datiDistribuzione.Media, media) Then
            If Not ModifiedData Is Nothing Then
                ModifiedData.Invoke(_parent, New UndoEventArgs.ModifiedEventArgs("parametro", ChangeType.Edit, _id))
            End If
            ' All four inputs are written before StimaLiv3 runs, so the estimate always sees a
            ' consistent set.
            _datiDistribuzione.SetLs(ls)
            _datiDistribuzione.SetTs(ts)
            _datiDistribuzione.SetL1(l1)
            _datiDistribuzione.SetMedia(media)
            _descrReg = descr
            _parReg = isParReg
            Me.StimaLiv3()
        End If
    End Sub
    ''' <summary>
    ''' Changes only the mean and re-estimates. The undo tag is "proprieta" here, while SetLiv3 and
    ''' Durata use "parametro".
    ''' </summary>
    Public Sub SetMedia(media As Double)
        If Not MainUndoRedo.PropertyCompare(_datiDistribuzione.Media, media) Then
            If Not ModifiedData Is Nothing Then
                ModifiedData.Invoke(_parent, New UndoEventArgs.ModifiedEventArgs("proprieta", ChangeType.Edit, _id))
            End If
            _datiDistribuzione.SetMedia(media)
            Me.StimaLiv3()
        End If
    End Sub

    <OnDeserialized()>
    Private Sub deserializedMe(ByVal context As StreamingContext)
        ' _calcTcev is not serialized, so it is Nothing here and must be rebuilt. Assigning
        ' the WithEvents field re-attaches the Handles handler for StimaFallita; the handler
        ' for StimaCompletata is attached again as in the constructor.
        _calcTcev = New Tcev
        AddHandler _calcTcev.StimaCompletata, AddressOf _calcTcev_StimaCompletata
        ' Reloads the calculator from the stored L1, T1, L2 and T2. Frattile and CDF in Plot then
        ' work without a new estimate.
        _calcTcev.SetParametri(_datiDistribuzione.L1, _datiDistribuzione.T1, _datiDistribuzione.L2, _datiDistribuzione.T2)
    End Sub

    ''' <summary>
    ''' The copy goes through the constructor, so it gets a new ID, a new calculator and default
    ''' graph settings, not this instance's settings. It shares the same parent.
    ''' </summary>
    Public Function Copy() As StatisticaTcevLiv3
        Dim el As New StatisticaTcevLiv3(_durata, _parent)
        el._datiDistribuzione = DatiDistribuzione
        el._descrReg = DescrReg
        el._parReg = _parReg
        el._calcTcev.SetParametri(_datiDistribuzione.L1, _datiDistribuzione.T1, _datiDistribuzione.L2, _datiDistribuzione.T2)
        Return el
    End Function

    ''' <summary>
    ''' Compares only duration, distribution data and estimate type. ID, description and the
    ''' regional flag are ignored, so a copy matches its source.
    ''' </summary>
    Public Function Match(el As StatisticaTcevLiv3) As Boolean
        If Not el.Durata = _durata Then Return False
        If Not _datiDistribuzione.Match(el.DatiDistribuzione) Then Return False
        If Not el.Tipo = _tipo Then Return False
        Return True
    End Function


    ''' <summary>
    ''' Nothing is returned. The outcome arrives later through StimaCompletata or StimaFallita,
    ''' which update _datiDistribuzione.
    ''' </summary>
    Friend Sub StimaLiv3()
        _calcTcev.StimaTcevLiv3(_datiDistribuzione.Ls, _datiDistribuzione.Ts, _datiDistribuzione.L1, _datiDistribuzione.Media)
    End Sub

    ''' <summary>
    ''' Prima stima della durata appena aggiunta: finché i parametri regionali e la media non
    ''' sono assegnati (NaN) la stima fallisce e i dati restano vuoti.
    ''' </summary>
    Friend Sub StimaIniziale()
        StimaLiv3()
    End Sub

    ''' <summary>
    ''' Stores the level 3 parameters estimated by the Tcev and tells the listeners, as
    ''' ImpostaDatiVuoti does for a failed estimate.
    ''' </summary>
    Private Sub _calcTcev_StimaCompletata(sender As Object, e As StimaCompletataEventArgs)
        ' Rebuilds the data from all seven values the calculator now holds, including T1, L2 and
        ' T2, which are derived from the level 3 inputs.
        _datiDistribuzione = New DatiTcev(_calcTcev.L1, _calcTcev.T1, _calcTcev.L2, _calcTcev.T2, _calcTcev.Ls, _calcTcev.Ts, _calcTcev.Media)
        RaiseEvent ParametriRicalcolati(Me, EventArgs.Empty)
        ' The parent's delegate is read twice, once for the null check and once for the call.
        If Not _parent.ElaborazioneModificata(False) Is Nothing Then
            _parent.ElaborazioneModificata(False).Invoke(Me, New DormeTo.Hydrology.Runoff.RunoffEventArgs.ElaborazioneModificataEventArgs(TipoModificaElaborazione.RicalcolataElaborazione))
        End If
    End Sub

    Private Sub _calcTcev_StimaFallita(sender As Object, e As HydrologicRisk.Tcev.TcevEventArgs.StimaFallitaEventArgs) Handles _calcTcev.StimaFallita
        ImpostaDatiVuoti()
    End Sub

    Private Sub ImpostaDatiVuoti()

        ' EmptyLiv3 is built from the current data, so a failed estimate still leaves a DatiTcev
        ' in place and then notifies listeners exactly as a success does.
        _datiDistribuzione = DatiTcev.EmptyLiv3(DatiDistribuzione)

        RaiseEvent ParametriRicalcolati(Me, EventArgs.Empty)
        If Not _parent.ElaborazioneModificata(False) Is Nothing Then
            _parent.ElaborazioneModificata(False).Invoke(Me, New DormeTo.Hydrology.Runoff.RunoffEventArgs.ElaborazioneModificataEventArgs(TipoModificaElaborazione.RicalcolataElaborazione))
        End If
    End Sub

    ''' <summary>
    ''' Copies the gr_prb_* user settings into the graph settings with history recording off, so
    ''' these defaults leave no undo entries.
    ''' </summary>
    Friend Sub ImpostaDefaultGrafico()
        Dim addstati As Boolean
        addstati = MainUndoRedo.AddToHistory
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
        MainUndoRedo.AddToHistory = addstati
    End Sub

    Public Sub Plot(g As Grafico) Implements IPlottable.Plot


        Dim addstati As Boolean
        addstati = MainUndoRedo.AddToHistory
        Dim serie As Serie, p As Punto

        MainUndoRedo.AddToHistory = False

        g.Titolo = Nome

        ' Frattile(2) and Frattile(900) bound the x range that is sampled for the CDF curve.
        Dim frattileInf As Double = _calcTcev.Frattile(2)
        Dim frattileSup As Double = _calcTcev.Frattile(900)

        ' Only the first series of the graph is used, and it is emptied before the new points go
        ' in.
        serie = g.ElencoSerie(0)
        serie.DatiSerie.Clear()

        Dim tmpInf As Double = frattileInf
        Dim tmpSup As Double = frattileSup
        ' The range is split into 20 steps, which gives about 21 points. For example, with bounds
        ' 10 and 50 the step is 2, and x runs 10, 12, …, 50. Rounding in the Double loop can drop
        ' the last point.
        Dim step1 As Double = (frattileSup - frattileInf) / 20

        For i = tmpInf To tmpSup Step step1
            p = New Punto(i, _calcTcev.CDF(i))
            serie.DatiSerie.Add(p)
        Next
        serie.NomeSerie = My.Settings.Cumulata & " " & _parent.TipoElaborazione
        g.UpdateSerie(serie)
        ' The settings are applied after the series is updated, then the graph is redrawn before
        ' the history flag is restored.
        g.Settings = _impGrafico
        g.Refresh()
        MainUndoRedo.AddToHistory = addstati
    End Sub

#End Region

End Class
