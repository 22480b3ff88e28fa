' Keeps one TCEV estimate for an observed series at a fixed level, storing the result in a
' DatiTcev and a live Tcev calculator. SetLiv1 and SetLiv2, and changes to the series through
' SerieModificata, lead to Elabora, which refills the Tcev sample and runs the level's estimate.
' The Tcev answers with StimaCompletata, which copies its parameters into DatiTcev, or with
' StimaFallita, which empties them through ValoriNonCalcolabili. Both paths then raise
' ParametriRicalcolati and invoke the parent's delegate. The Tcev is not serialized, so it is
' rebuilt from the stored parameters after deserialization.
Imports DormeTo.Hydrology.Common.HydrologicGraph
Imports DormeTo.Hydrology.Common.HydrologicGraph.GraphElements
Imports DormeTo.Hydrology.Runoff.Delegates
Imports DormeTo.Hydrology.Runoff.RunoffEventArgs
Imports DormeTo.Hydrology.Runoff.ManagerLanguage
Imports DormeTo.Hydrology.Runoff.Interfaces
Imports DormeTo.Hydrology.Runoff.Enums
Imports DormeTo.Common.Undo.Interfaces
Imports DormeTo.Common.Undo.UndoEventArgs
Imports DormeTo.Common.Undo.Enums
Imports DormeTo.Common.Undo
Imports DormeTo.Stat
Imports DormeTo.HydrologicRisk.Tcev
Imports DormeTo.HydrologicRisk.Tcev.TcevEventArgs
Imports System.Runtime.Serialization

<Serializable()> _
Partial Public Class StatisticaTcev
	Implements IRecordable, IPlottable, IDisposable
	''' <summary>
	''' The disposedValue flag makes repeated calls harmless. Only an explicit Dispose call, with
	''' disposing = True, calls AddHandler_SerieModificata with remove = True for the series.
	''' </summary>
	Protected Overridable Sub Dispose(disposing As Boolean)
		If Not Me.disposedValue Then
			If disposing Then
				Me.AddHandler_SerieModificata(True)
			End If
		End If
		Me.disposedValue = True
	End Sub
	Public Sub Dispose() Implements IDisposable.Dispose
		Me.Dispose(True)
		GC.SuppressFinalize(Me)
	End Sub
	''' <summary>
	''' Each new instance gets a fresh ID. Its distribution data stay empty until Elabora or Copy
	''' fills them.
	''' </summary>
	Sub New(serie As SerieOsservazioni, tipoStima As TipoStimaTcev, parent As IElaborazione)
		Me._descrReg = String.Empty
		Me._parReg = False
		Me._id = Guid.NewGuid()
		Me._serieDati = serie
		Me._datiDistribuzione = DatiTcev.Empty
		Me._tipo = tipoStima
		Me._parent = parent
		' This runs before _calcTcev exists, so a series change reported now would reach
		' SerieModificata without a calculator.
		Me.AddHandler_SerieModificata()
		' Assigning the WithEvents field also attaches ValoriNonCalcolabili through its Handles
		' clause. The new Tcev starts with all results NaN.
		Me._calcTcev = New Tcev()
		' The chart settings depend on the parent, so _parent must already be set here.
		Me._impGrafico = New Impostazioni(Me._parent)
		Me.SetImpostazioniGrafico()
		AddHandler Me._calcTcev.StimaCompletata, AddressOf Me.StimaCompletata
	End Sub
	<NonSerialized()> _
	Private WithEvents _calcTcev As Tcev
	Public ReadOnly Property ID() As Guid
		Get
			Return Me._id
		End Get
	End Property
	Public ReadOnly Property Nome() As String Implements IPlottable.Nome
		Get
			Return Me._parent.TipoElaborazione + ManagerLanguage.Instance.Lan(11536) + Me._serieDati.Nome
		End Get
	End Property
	Public Property SerieDati() As SerieOsservazioni
		Get
			Return Me._serieDati
		End Get
		Set(value As SerieOsservazioni)
			Me._serieDati = value
		End Set
	End Property
	Public ReadOnly Property DatiDistribuzione() As DatiTcev
		Get
			Return Me._datiDistribuzione
		End Get
	End Property
	Public ReadOnly Property Tipo() As TipoStimaTcev
		Get
			Return Me._tipo
		End Get
	End Property
	Public ReadOnly Property DescrReg() As String
		Get
			Return Me._descrReg
		End Get
	End Property
	Public ReadOnly Property Parent() As IElaborazione
		Get
			Return Me._parent
		End Get
	End Property
	<NonSerialized()> _
	Public Event ParametriRicalcolati As GenericEventDelegate
	Public ReadOnly Property CalcTcev() As Tcev
		Get
			Return Me._calcTcev
		End Get
	End Property
	''' <summary>
	''' A calculated distribution takes precedence. Otherwise the text depends only on whether the
	''' series is valid.
	''' </summary>
	Public ReadOnly Property Stato() As String
		Get
			If Me._datiDistribuzione.IsCalcolato Then
				Return ManagerLanguage.Instance.Lan(11555)
			End If
			If Me._serieDati.IsSerieValida Then
				Return ManagerLanguage.Instance.Lan(11584)
			Else
				Return ManagerLanguage.Instance.Lan(11617)
			End If
		End Get
	End Property
	Public ReadOnly Property IsCalcolato() As Boolean
		Get
			Return Me._datiDistribuzione.IsCalcolato
		End Get
	End Property
	Public ReadOnly Property ImpostazioniGrafico() As Impostazioni Implements IPlottable.ImpostazioniGrafico
		Get
			Return Me._impGrafico
		End Get
	End Property
	<NonSerialized()> _
	Private _modifiedData As ModifiedDataDelegate
	Public Property ModifiedData() As ModifiedDataDelegate Implements IRecordable.ModifiedData
		Get
			Return Me._modifiedData
		End Get
		Set(value As ModifiedDataDelegate)
			Me._modifiedData = value
		End Set
	End Property
	<NonSerialized()> _
	Private _undoReference As MainUndoRedo
	Public Property UndoReference() As MainUndoRedo Implements IRecordable.UndoReference
		Get
			Return Me._undoReference
		End Get
		Set(value As MainUndoRedo)
			Me._undoReference = value
		End Set
	End Property
	''' <summary>
	''' Nothing happens when PropertyCompare finds both values unchanged. Otherwise ModifiedData is
	''' invoked before the stored values change, and Elabora then re-estimates with the new Ls and
	''' Ts.
	''' </summary>
	Public Sub SetLiv1(ls As Double, ts As Double, descr As String, isParReg As Boolean)
		If Not MainUndoRedo.PropertyCompare(Me._datiDistribuzione.Ls, ls) OrElse Not MainUndoRedo.PropertyCompare(Me._datiDistribuzione.Ts, ts) Then
			If Me.ModifiedData IsNot Nothing Then
				Me.ModifiedData.Invoke(Me._parent, New ModifiedEventArgs(ManagerLanguage.Instance.Lan(11680), ChangeType.Dati, Me._id, Mode.Default))
			End If
			Me._datiDistribuzione.SetLs(ls)
			Me._datiDistribuzione.SetTs(ts)
			Me._descrReg = descr
			Me._parReg = isParReg
			Me.Elabora()
		End If
	End Sub
	''' <summary>
	''' This works like SetLiv1, but Λ1 also counts as a change and is stored as well.
	''' </summary>
	Public Sub SetLiv2(ls As Double, ts As Double, l1 As Double, descr As String, isParReg As Boolean)
		If Not MainUndoRedo.PropertyCompare(Me._datiDistribuzione.Ls, ls) OrElse Not MainUndoRedo.PropertyCompare(Me._datiDistribuzione.Ts, ts) OrElse Not MainUndoRedo.PropertyCompare(Me._datiDistribuzione.L1, l1) Then
			If Me.ModifiedData IsNot Nothing Then
				Me.ModifiedData.Invoke(Me._parent, New ModifiedEventArgs(ManagerLanguage.Instance.Lan(11736), ChangeType.Dati, Me._id, Mode.Default))
			End If
			Me._datiDistribuzione.SetLs(ls)
			Me._datiDistribuzione.SetTs(ts)
			Me._datiDistribuzione.SetL1(l1)
			Me._descrReg = descr
			Me._parReg = isParReg
			Me.Elabora()
		End If
	End Sub
	Private _parent As IElaborazione
	Private _serieDati As SerieOsservazioni
	Private _impGrafico As Impostazioni
	Private _id As Guid
	Private _descrReg As String
	Private _parReg As Boolean
	Private _tipo As TipoStimaTcev
	Private _datiDistribuzione As DatiTcev
	Private disposedValue As Boolean = False
	''' <summary>
	''' Dispose passes remove = True and the constructor and OnDeserialized pass nothing, using the
	''' same delegate to SerieModificata.
	''' </summary>
	Private Sub AddHandler_SerieModificata(Optional ByVal remove As Boolean = False)
		Me._serieDati(remove) = New SerieModificataDelegate(AddressOf SerieModificata)
	End Sub
	<OnDeserialized()> _
	Private Sub OnDeserialized(context As StreamingContext)
		Me.AddHandler_SerieModificata()
		Me._calcTcev = New Tcev()
		' SetParametri raises no event, so loading after deserialization does not fire
		' ParametriRicalcolati. Its Eta stays NaN and Media stays NaN.
		Me._calcTcev.SetParametri(Me._datiDistribuzione.L1, Me._datiDistribuzione.T1, Me._datiDistribuzione.L2, Me._datiDistribuzione.T2)
		' StimaCompletata has no Handles clause, so it is attached again here as in the constructor.
		AddHandler Me._calcTcev.StimaCompletata, AddressOf Me.StimaCompletata
	End Sub
	''' <summary>
	''' Only regional-parameter levels 1 and 2 react to changed data. Their Ls, Ts and, for level 2,
	''' L1 are set to NaN, so if the setter goes on to Elabora, the level's estimate fails its ls
	''' &gt; 0 check. History recording is suspended meanwhile and restored to its earlier value.
	''' </summary>
	Private Sub SerieModificata(sender As Object, e As SerieModificataEventArgs)
		Dim prevAddToHistory As Boolean = MainUndoRedo.AddToHistory
		MainUndoRedo.AddToHistory = False
		If e.Stato = TipoModificaSerie.DatiModificati Then
			If Me._tipo <> TipoStimaTcev.Livello_0 Then
				If Me._parReg Then
					If Me._tipo = TipoStimaTcev.Livello_1 Then
						Me.SetLiv1(Double.NaN, Double.NaN, String.Empty, True)
					ElseIf Me._tipo = TipoStimaTcev.Livello_2 Then
						Me.SetLiv2(Double.NaN, Double.NaN, Double.NaN, String.Empty, True)
					End If
				End If
			End If
		End If
		MainUndoRedo.AddToHistory = prevAddToHistory
	End Sub
	''' <summary>
	''' The constructor gives the copy a new ID, a new Tcev and its own handlers. The estimate is
	''' then carried over without re-running it, because SetParametri raises no StimaCompletata.
	''' </summary>
	Public Function Copy() As StatisticaTcev
		Dim copia As StatisticaTcev = New StatisticaTcev(Me._serieDati, Me._tipo, Me._parent)
		copia._datiDistribuzione = Me.DatiDistribuzione
		copia._descrReg = Me.DescrReg
		copia._parReg = Me._parReg
		copia._calcTcev.SetParametri(Me._datiDistribuzione.L1, Me._datiDistribuzione.T1, Me._datiDistribuzione.L2, Me._datiDistribuzione.T2)
		Return copia
	End Function
	''' <summary>
	''' Only the series, the distribution data and the level are compared; the ID and the regional
	''' description are not.
	''' </summary>
	Public Function Match(el As StatisticaTcev) As Boolean
		If Not el.SerieDati.Match(Me._serieDati) Then
			Return False
		End If
		If Not Me._datiDistribuzione.Match(el.DatiDistribuzione) Then
			Return False
		End If
		If el.Tipo <> Me._tipo Then
			Return False
		End If
		Return True
	End Function
	''' <summary>
	''' Every run starts from an emptied sample and reset results, so values from an earlier series
	''' cannot remain. The results arrive only through the Tcev events. An invalid series instead
	''' goes straight to ValoriNonCalcolabili, with no event from the Tcev.
	''' </summary>
	Friend Sub Elabora()
		System.Windows.Forms.Application.DoEvents()
		Me._calcTcev.Campione.Dati.Clear()
		Me._calcTcev.Reset()
		If Me._serieDati.IsSerieValida Then
			For Each item As Double In Me._serieDati.Dati
				Me._calcTcev.Campione.AddDato(item)
			Next
			' Level 0 estimates everything from the sample. Level 1 passes the stored Ls and Ts,
			' and level 2 also passes L1.
			Select Case Me._tipo
				Case TipoStimaTcev.Livello_0
					Me._calcTcev.StimaTcevLiv0()
				Case TipoStimaTcev.Livello_1
					Me._calcTcev.StimaTcevLiv1(Me._datiDistribuzione.Ls, Me._datiDistribuzione.Ts)
				Case TipoStimaTcev.Livello_2
					Me._calcTcev.StimaTcevLiv2(Me._datiDistribuzione.Ls, Me._datiDistribuzione.Ts, Me._datiDistribuzione.L1)
			End Select
		Else
			Me.ValoriNonCalcolabili()
		End If
	End Sub
	''' <summary>
	''' Stores the parameters estimated by the Tcev and tells the listeners, as
	''' ValoriNonCalcolabili does for a failed estimate.
	''' </summary>
	Private Sub StimaCompletata(sender As Object, e As StimaCompletataEventArgs)
		' At levels 1 and 2, Ls and Ts come back from the Tcev equal to the regional values that
		' were passed in.
		Me._datiDistribuzione = New DatiTcev(Me._calcTcev.L1, Me._calcTcev.T1, Me._calcTcev.L2, Me._calcTcev.T2, Me._calcTcev.Ls, Me._calcTcev.Ts, Me._calcTcev.Media)
		RaiseEvent ParametriRicalcolati(Me, EventArgs.Empty)
		If Me._parent(False) IsNot Nothing Then
			Me._parent(False).Invoke(Me, New ElaborazioneModificataEventArgs(TipoModificaElaborazione.RicalcolataElaborazione))
		End If
	End Sub
	Private Sub ValoriNonCalcolabili(sender As Object, e As StimaFallitaEventArgs) Handles _calcTcev.StimaFallita
		Me.ValoriNonCalcolabili()
	End Sub
	''' <summary>
	''' Level 0 loses everything. Levels 1 and 2 build their empty data from the current data
	''' through EmptyLiv1 and EmptyLiv2.
	''' </summary>
	Private Sub ValoriNonCalcolabili()
		Select Case Me.Tipo
			Case TipoStimaTcev.Livello_0
				Me._datiDistribuzione = DatiTcev.Empty
			Case TipoStimaTcev.Livello_1
				Me._datiDistribuzione = DatiTcev.EmptyLiv1(Me.DatiDistribuzione)
			Case TipoStimaTcev.Livello_2
				Me._datiDistribuzione = DatiTcev.EmptyLiv2(Me.DatiDistribuzione)
		End Select
		RaiseEvent ParametriRicalcolati(Me, EventArgs.Empty)
		If Me._parent(False) IsNot Nothing Then
			Me._parent(False).Invoke(Me, New ElaborazioneModificataEventArgs(TipoModificaElaborazione.RicalcolataElaborazione))
		End If
	End Sub
	''' <summary>
	''' The settings are applied with AddToHistory off, and the previous value is restored at the
	''' end.
	''' </summary>
	Friend Sub SetImpostazioniGrafico()
		Dim prevAddToHistory As Boolean = MainUndoRedo.AddToHistory
		MainUndoRedo.AddToHistory = False
		Me._impGrafico.DisegnaTitoloGrafico = My.Settings.gr_prb_titolo_presente
		Me._impGrafico.GrigliaXP = My.Settings.gr_prb_grigliaxP
		Me._impGrafico.GrigliaXS = My.Settings.gr_prb_grigliaxS
		Me._impGrafico.GrigliaYP = My.Settings.gr_prb_grigliayP
		Me._impGrafico.GrigliaYS = My.Settings.gr_prb_grigliayS
		Me._impGrafico.DisegnaLegenda = My.Settings.gr_prb_draw_legenda
		Me._impGrafico.TitoloLegenda = My.Settings.gr_prb_legenda_titolo
		Me._impGrafico.DisegnaTitoloLegenda = My.Settings.gr_prb_draw_titolo_legenda
		Me._impGrafico.TitoloAsseX = My.Settings.gr_prb_titolo_assex
		Me._impGrafico.TracciaTitoloX = My.Settings.gr_prb_titolo_presente_assex
		Me._impGrafico.TracciaEtichetteX = My.Settings.gr_prb_etichette_presenti_assex
		Me._impGrafico.TitoloAsseY = My.Settings.gr_prb_titolo_assey
		Me._impGrafico.TracciaTitoloY = My.Settings.gr_prb_titolo_presente_assey
		Me._impGrafico.TracciaEtichetteY = My.Settings.gr_prb_etichette_presenti_assey
		Me._impGrafico.TitoloAsseY2 = My.Settings.gr_prb_titolo_assey2
		Me._impGrafico.TracciaTitoloY2 = My.Settings.gr_prb_titolo_presente_assey2
		Me._impGrafico.TracciaEtichetteY2 = My.Settings.gr_prb_etichette_presenti_assey2
		Me._impGrafico.Serie1Label = My.Settings.gr_prb_serie1_label
		Me._impGrafico.Serie2Label = My.Settings.gr_prb_serie2_label
		MainUndoRedo.AddToHistory = prevAddToHistory
	End Sub
	Public Sub Plot(g As Grafico) Implements IPlottable.Plot
		Dim prevAddToHistory As Boolean = MainUndoRedo.AddToHistory
		MainUndoRedo.AddToHistory = False
		g.Titolo = Me.Nome
		Dim campione As DormeTo.Stat.Serie = New DormeTo.Stat.Serie(Me._serieDati)
		campione.AddDato(Me._serieDati.Dati)
		campione.StatisticheCampione()
		campione.Ordina(DormeTo.Stat.Enums.TipoOrdinamento.Crescente)
		' The CDF curve runs from the sample minimum to the quantile with a 900-year return
		' period, where F = 1 - 1/900. It is drawn in steps of one twentieth of that span.
		Dim start As Double = campione.Min
		Dim [end] As Double = Me._calcTcev.Frattile(900.0)
		Dim serieGrafico As GraphElements.Serie = g.ElencoSerie(0)
		serieGrafico.DatiSerie.Clear()
		Dim passo As Double = ([end] - start) / 20.0
		For valore As Double = start To [end] Step passo
			serieGrafico.DatiSerie.Add(New Punto(valore, Me._calcTcev.CDF(valore)))
		Next
		serieGrafico.NomeSerie = ManagerLanguage.Instance.Lan(11539) + Me._parent.TipoElaborazione
		g.UpdateSerie(serieGrafico)
		serieGrafico = g.ElencoSerie(1)
		serieGrafico.DatiSerie.Clear()
		serieGrafico.NomeSerie = Me._serieDati.Nome
		' The sample points use plotting positions i/(n+1) on the ascending sample. For example,
		' with n = 9 the ordinates are 0.1, 0.2 and so on up to 0.9, so none reaches 0 or 1.
		Dim posizione As Integer = 1
		Dim totale As Integer = Me._serieDati.Dati.Count + 1
		For Each current As Double In campione.Campione
			serieGrafico.DatiSerie.Add(New Punto(current, posizione / totale))
			posizione += 1
		Next
		g.UpdateSerie(serieGrafico)
		g.Settings = Me._impGrafico
		g.Refresh()
		MainUndoRedo.AddToHistory = prevAddToHistory
	End Sub
End Class
