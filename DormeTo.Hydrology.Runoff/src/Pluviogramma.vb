' Builds a rainfall hyetograph, a list of per-interval rain depths, from a depth-duration curve
' a·t^n supplied by an ICurvaPioggia, and arranges the blocks according to a peak-position type.
' The Pioggia, Tipo, r, PosPicco and Direzione setters raise an undo notification when a
' ModifiedData handler exists and the value changes; these setters and the Durata and Intervallo
' overrides then call CalcolaPluviogramma. That method dispatches to the standard, Chicago or
' fixed-peak routine. Each routine refills a zero list sized from duration and interval, stops
' through CheckDati (which reports an error and calls Reset) when input is incomplete, and raises
' PluviogrammaCalcolato when done. Handlers for the curve's computed, reset and not-computed
' notifications are set through GestisciEventiPioggia when the curve changes, after
' deserialization and on dispose.
Imports DormeTo.Hydrology.Runoff.Interfaces
Imports DormeTo.Hydrology.Runoff.Delegates
Imports DormeTo.Hydrology.Runoff.Enums
Imports DormeTo.Hydrology.Common.HydrologicGraph
Imports DormeTo.Hydrology.Runoff.Common
Imports DormeTo.Common.Report
Imports DormeTo.Common.Report.Enums
Imports DormeTo.Common.Undo
Imports UndoEnums = DormeTo.Common.Undo.Enums

''' <summary>
''' Definisce un generico Pluviogramma.
''' Per il calcolo è sempre necessario che sia assegnata la relativa <see cref="ICurvaPioggia">Curva di Pioggia</see>,
''' che può essere definita o importata da un apposito Regime di Piogge.
''' </summary>
<Serializable>
Public Class Pluviogramma
	Inherits PluvBase

	''' <summary>
	''' Curve supplying a and n; while it is Nothing every calculation is stopped by CheckDati.
	''' </summary>
	Private _pioggia As ICurvaPioggia = Nothing
	Private _tipo As PosizionePicco = Enums.PosizionePicco.Centrale
	''' <summary>
	''' Peak ratio for the Chicago type; NaN means unset and makes CheckDati fail for that type.
	''' </summary>
	Private _r As Double = Double.NaN
	''' <summary>
	''' 1-based point index of the peak for the PosizionePicco type; -1 means unset or out of range
	''' and blocks the calculation.
	''' </summary>
	Private _posPicco As Integer = -1
	''' <summary>
	''' Its numeric value multiplies the alternating step in CalcolaPluviogrammaPosizionePicco.
	''' </summary>
	Private _direzione As Direzione = Enums.Direzione.Destra

	Sub New()
		MyBase.New()
		' Setting codes 0 to 4 pick the default type; any other code keeps Centrale from the field
		' initializer.
		Select Case My.Settings.default_tipoPluviogramma
			Case 0
				_tipo = Enums.PosizionePicco.Centrale
			Case 1
				_tipo = Enums.PosizionePicco.Iniziale
			Case 2
				_tipo = Enums.PosizionePicco.Finale
			Case 3
				_tipo = Enums.PosizionePicco.PosizionePicco
			Case 4
				_tipo = Enums.PosizionePicco.Chicago
		End Select
		' The default r comes from settings without the [0,1] check applied by the r property.
		_r = My.Settings.default_r_Chicago
	End Sub
	''' <summary>
	''' Crea una nuovo Pluviogramma.
	''' </summary>
	''' <param name="datiPioggia">Curva di Pioggia da utilizzare</param>
	''' <param name="durataPluviogramma">Durata del Pluviogramma</param>
	''' <param name="intervalloPluviogramma">Intervallo temporale tra i punti del Pluviogramma</param>
	''' <param name="tipoPluviogramma">Tipo del Pluviogramma</param>
	Sub New(ByVal datiPioggia As ICurvaPioggia, ByVal durataPluviogramma As Double, ByVal intervalloPluviogramma As Integer, ByVal tipoPluviogramma As PosizionePicco)
		Me.New()
		' Assigned through the property so the curve handlers are set and the undo message is
		' raised; the calculation it triggers runs before duration and interval are stored here,
		' so the call at the end gives the real result.
		Pioggia = datiPioggia
		_durata = durataPluviogramma
		_intervallo = intervalloPluviogramma
		_tipo = tipoPluviogramma
		CalcolaPluviogramma()
	End Sub
	''' <summary>
	''' Crea una nuovo Pluviogramma per curva di Chicago.
	''' </summary>
	''' <param name="pioggia">Curva di Pioggia da utilizzare</param>
	''' <param name="durata">Durata del Pluviogramma</param>
	''' <param name="intervallo">Intervallo temporale tra i punti del Pluviogramma</param>
	''' <param name="rChicago">Percentuale posizione picco </param>
	Sub New(ByVal pioggia As ICurvaPioggia, ByVal durata As Double, ByVal intervallo As Integer, ByVal rChicago As Double)
		' The chained constructor already calculates with the settings' r; r is then stored
		' directly, bypassing the range check of the r property, and the curve is recalculated.
		Me.New(pioggia, durata, intervallo, Enums.PosizionePicco.Chicago)
		_r = rChicago
		CalcolaPluviogramma()
	End Sub
	''' <summary>
	''' Crea una nuovo Pluviogramma definendo la posizione del Picco.
	''' </summary>
	''' <param name="pioggia">Curva di Pioggia da utilizzare</param>
	''' <param name="durata">Durata del Pluviogramma</param>
	''' <param name="intervallo">Intervallo temporale tra i punti del Pluviogramma</param>
	''' <param name="posPiccoPluviogramma">Posizione del Picco del Pluviogramma</param>
	''' <param name="dir">Direzione del Picco</param>
	Sub New(ByVal pioggia As ICurvaPioggia, ByVal durata As Double, ByVal intervallo As Integer, ByVal posPiccoPluviogramma As Integer, ByVal dir As Direzione)
		' The chained calculation fails CheckDati, since the position is still -1 at that point,
		' and resets. The list is rebuilt before the position is stored, and the position is not
		' range-checked here, unlike in the PosPicco setter.
		Me.New(pioggia, durata, intervallo, Enums.PosizionePicco.PosizionePicco)
		CreaListaPluviogramma()
		_posPicco = posPiccoPluviogramma
		_direzione = dir
		CalcolaPluviogramma()
	End Sub
	''' <summary>
	''' Ottieni o imposta la Curva di Pioggia a cui associare il Pluviogramma.
	''' </summary>
	Public Property Pioggia() As ICurvaPioggia
		Get
			Return _pioggia
		End Get
		Set(ByVal value As ICurvaPioggia)
			' The outgoing curve gets the True call before replacement and the incoming one the
			' False call after, the same pairing used by Dispose and deserialization.
			GestisciEventiPioggia(True)
			Dim tmp As String = String.Empty
			Dim pp As ICurvaPioggia = value
			' Message text is removal when the new value is Nothing and an old curve exists, and
			' assignment when a curve is given; clearing an already empty curve leaves it empty.
			If pp Is Nothing AndAlso _pioggia IsNot Nothing Then
				tmp = "Pioggia " & _pioggia.Nome & " cancellata in pluviogramma " & Nome
			ElseIf value IsNot Nothing Then
				tmp = "Assegnata pioggia " & value.Nome & " a pluviogramma " & Nome
			End If
			' Notification fires only when a handler is set and PropertyCompare reports a change;
			' the field is assigned either way.
			If ModifiedData IsNot Nothing AndAlso Not MainUndoRedo.PropertyCompare(_pioggia, value) Then
				ModifiedData.Invoke(Me, New UndoEventArgs.ModifiedEventArgs(tmp, UndoEnums.ChangeType.Modified, "Pioggia", UndoEnums.Mode.Normal))
			End If
			_pioggia = value
			GestisciEventiPioggia(False)
			' Raised before recalculation, even when the same curve is assigned again.
			RaiseEvent CurvaModificata(Me, EventArgs.Empty)
			CalcolaPluviogramma()
		End Set
	End Property
	''' <summary>
	''' Ottieni o imposta la durata del Pluviogramma.
	''' </summary>
	Public Overrides Property Durata() As Double
		Get
			Return MyBase.Durata
		End Get
		Set(ByVal value As Double)
			' Recalculating after the base setter keeps the list length and values in step with
			' the new duration.
			MyBase.Durata = value
			CalcolaPluviogramma()
		End Set
	End Property
	''' <summary>
	''' Ottieni o imposta l'intervallo temporale tra i punti del Pluviogramma.
	''' </summary>
	Public Overrides Property Intervallo() As Integer
		Get
			Return MyBase.Intervallo
		End Get
		Set(ByVal value As Integer)
			' A new interval changes both the point count and each block's time span, so the list
			' is recomputed.
			MyBase.Intervallo = value
			CalcolaPluviogramma()
		End Set
	End Property
	''' <summary>
	''' Ottieni o imposta il tipo di Pluviogramma.
	''' </summary>
	Public Property Tipo() As PosizionePicco
		Get
			Return _tipo
		End Get
		Set(ByVal value As PosizionePicco)
			' A switch to Chicago or PosizionePicco fails CheckDati until r or the peak position
			' holds a valid value.
			If ModifiedData IsNot Nothing AndAlso Not MainUndoRedo.PropertyCompare(_tipo, value) Then
				ModifiedData.Invoke(Me, New UndoEventArgs.ModifiedEventArgs("Assegnato tipo a pluviogramma " & NomeCompleto, UndoEnums.ChangeType.Modified, "Tipo", UndoEnums.Mode.Normal))
			End If
			_tipo = value
			CalcolaPluviogramma()
		End Set
	End Property
	''' <summary>
	''' Ottieni una stringa che descrive il tipo di Pluviogramma.
	''' </summary>
	Public ReadOnly Property DescrTipo() As String
		Get
			' Any value outside the six listed returns an empty string.
			Select Case Tipo
				Case PosizionePicco.Centrale
					Return "Verificato"
				Case PosizionePicco.Iniziale
					Return "Rapido"
				Case PosizionePicco.Finale
					Return "Lento"
				Case PosizionePicco.PosizionePicco
					Return "Posizione Picco"
				Case PosizionePicco.Chicago
					Return "Chicago"
				Case PosizionePicco.Casuale
					Return "Casuale"
				Case Else
					Return String.Empty
			End Select
		End Get
	End Property
	''' <summary>
	''' Ottieni o imposta il rapporto [t/td] per la curva di chicago.
	''' </summary>
	Public Property r() As Double
		Get
			Return _r
		End Get
		Set(ByVal value As Double)
			If ModifiedData IsNot Nothing AndAlso Not MainUndoRedo.PropertyCompare(_r, value) Then
				ModifiedData.Invoke(Me, New UndoEventArgs.ModifiedEventArgs("Assegnato valore r a pluviogramma " & NomeCompleto, UndoEnums.ChangeType.Modified, "r", UndoEnums.Mode.Normal))
			End If
			' NaN, negative or above-1 values are stored as NaN, which makes CheckDati reject a
			' Chicago calculation; 0 and 1 are accepted. The undo notification above carries the
			' requested value, before this check.
			If Double.IsNaN(value) OrElse value < 0 OrElse value > 1 Then
				_r = Double.NaN
			Else
				_r = value
			End If
			CalcolaPluviogramma()
		End Set
	End Property
	''' <summary>
	''' Ottieni o imposta la posizione del Picco rispetto ai punti del Pluviogramma.
	''' </summary>
	Public Property PosPicco() As Integer
		Get
			Return _posPicco
		End Get
		Set(ByVal value As Integer)
			If ModifiedData IsNot Nothing AndAlso Not MainUndoRedo.PropertyCompare(_posPicco, value) Then
				ModifiedData.Invoke(Me, New UndoEventArgs.ModifiedEventArgs("Assegnata posizione picco a pluviogramma " & NomeCompleto, UndoEnums.ChangeType.Modified, "PosPicco", UndoEnums.Mode.Normal))
			End If
			' Rebuilding first makes PuntiPluviogramma reflect the current duration and interval
			' when the new position is checked.
			CreaListaPluviogramma()
			' Negative values and values beyond the point count become -1; 0 up to
			' PuntiPluviogramma inclusive is kept. With 6 points, 6 is kept and 7 becomes -1.
			If Double.IsNaN(value) OrElse value < 0 Then
				_posPicco = -1
			ElseIf value <= PuntiPluviogramma Then
				_posPicco = value
			Else : _posPicco = -1
			End If
			CalcolaPluviogramma()
		End Set
	End Property
	''' <summary>
	''' Ottieni o imposta la direzione del Picco di un Pluviogramma a Posizione Variabile.
	''' </summary>
	Public Property Direzione() As Direzione
		Get
			Return _direzione
		End Get
		Set(ByVal value As Direzione)
			If ModifiedData IsNot Nothing AndAlso Not MainUndoRedo.PropertyCompare(_direzione, value) Then
				ModifiedData.Invoke(Me, New UndoEventArgs.ModifiedEventArgs("Assegnata direzione a pluviogramma " & NomeCompleto, UndoEnums.ChangeType.Modified, "Direzione", UndoEnums.Mode.Normal))
			End If
			' Direction only affects the PosizionePicco type, but every change recalculates.
			_direzione = value
			CalcolaPluviogramma()
		End Set
	End Property
	''' <summary>
	''' Occorre all'associazione o dissociazione dell'evento riguardante la modifica della Curva di Pioggia associata al Pluviogramma.
	''' </summary>
	<NonSerialized()> Public Event CurvaModificata As GenericEventDelegate
	''' <summary>
	''' Calcola il numero di punti e prepara la lista del Pluviogramma.
	''' </summary>
	Private Sub CreaListaPluviogramma()
		' Point count comes from PluvBase.CalcolaPuntiPluviogramma on the current duration and
		' interval; the shared list is refilled with that many zeros before CheckDati runs.
		_puntiPluviogramma = PluvBase.CalcolaPuntiPluviogramma(_durata, _intervallo)
		AzzeraLista(_pluviogramma)
	End Sub
	''' <summary>
	''' Azzera la lista e la riempie con un valore nullo per ogni punto del Pluviogramma
	''' </summary>
	''' <param name="lista">Lista dei valori di intensità da modificare</param>
	Private Sub AzzeraLista(ByVal lista As List(Of Double))
		' Reads _puntiPluviogramma, so it must follow CreaListaPluviogramma to get the current
		' length; a count of zero leaves the list empty.
		lista.Clear()
		For ib As Integer = 0 To _puntiPluviogramma - 1
			lista.Add(0)
		Next
	End Sub
	''' <summary>
	''' Calcola il Pluviogramma
	''' </summary>
	Public Sub CalcolaPluviogramma()
		' Centrale, Iniziale, Finale, Casuale and any other type all go to the standard routine.
		Select Case Tipo
			Case PosizionePicco.Chicago
				CalcolaPluviogrammaChicago()
			Case PosizionePicco.PosizionePicco
				CalcolaPluviogrammaPosizionePicco()
			Case Else
				CalcolaPluviogrammaStandard()
		End Select
	End Sub
	''' <summary>
	''' Calcolo del Pluviogramma con posizione Verificata, Rapida, Lenta o Casuale.
	''' </summary>
	Private Sub CalcolaPluviogrammaStandard()
		CreaListaPluviogramma()
		' On incomplete input CheckDati has already reported and reset, and PluviogrammaCalcolato
		' is not raised.
		If CheckDati() = False Then Return
		Dim k2 As New List(Of Double)
		AzzeraLista(k2)
		' k2 holds the depth added in each interval, a·t2^n − a·t1^n with times in hours. With a =
		' 30, n = 0.5, 30-minute intervals and four points, cumulative 21.21, 30, 36.74, 42.43
		' give k2 = 21.21, 8.79, 6.74, 5.68, so for n below 1 the blocks shrink in order.
		For ib As Integer = 0 To PuntiPluviogramma - 1
			Dim t1 As Double = ib * _intervallo / 60
			Dim t2 As Double = (ib + 1) * _intervallo / 60
			k2(ib) = _pioggia.a * t2 ^ (_pioggia.n) - _pioggia.a * t1 ^ (_pioggia.n)
		Next
		Select Case _tipo
			Case PosizionePicco.Iniziale
				For ib As Integer = 0 To PuntiPluviogramma - 1
					_pluviogramma(ib) = k2(ib)
				Next
			Case PosizionePicco.Finale
				For ib As Integer = 0 To PuntiPluviogramma - 1
					' Finale reverses the order, putting the largest block last.
					_pluviogramma(PuntiPluviogramma - 1 - ib) = k2(ib)
				Next
			Case PosizionePicco.Centrale
				Dim inv As Integer
				' Both branches give floor(P/2): 4 points start at 2, 5 points also at 2.
				If PuntiPluviogramma Mod 2 = 0 Then
					inv = Math.Ceiling(PuntiPluviogramma / 2)
				Else
					inv = Math.Floor(PuntiPluviogramma / 2)
				End If
				For ib As Integer = 0 To PuntiPluviogramma - 1
					' Adding (-1)^ib·ib moves by 0, −1, +2, −3, ..., so blocks alternate around
					' the start; with 4 points the indices are 2, 1, 3, 0 and the example above
					' becomes 5.68, 8.79, 21.21, 6.74.
					inv = inv + (-1) ^ ib * ib
					_pluviogramma(inv) = k2(ib)
				Next
			Case PosizionePicco.Casuale
				Dim i As Integer
				Dim esiste() As Boolean = New Boolean(PuntiPluviogramma - 1) {}
				' Randomize with no argument seeds Rnd from the system timer, so each calculation
				' can give a different order.
				Randomize()
				For ib1 As Integer = 0 To PuntiPluviogramma - 1
' Draws indices in 0..P−1 until an unused one appears; esiste marks taken indices, so the result
' is a permutation of k2 with every block used once.
jump:
					i = Math.Floor(PuntiPluviogramma * Rnd())
					If esiste(i) Then GoTo jump
					esiste(i) = True
					_pluviogramma(ib1) = k2(i)
				Next
		End Select
		' Reached only after a complete calculation.
		If PluviogrammaCalcolato IsNot Nothing Then PluviogrammaCalcolato.Invoke(Me, EventArgs.Empty)
	End Sub
	''' <summary>
	''' Calcolo del Pluviogramma con curva di Chicago.
	''' </summary>
	Private Sub CalcolaPluviogrammaChicago()
		CreaListaPluviogramma()
		If CheckDati() = False Then Return
		Dim t1, it, j1 As Double
		' rd is the peak time in hours, r times the duration.
		Dim rd As Double = _r * _durata
		Dim k As Double
		' Example with two points, 1 h duration, 30-minute interval, r = 0.5, a = 30: rd = 0.5;
		' the first pass writes 30/0.5^(n−1)·0.5^n = 15 at index 0 and 0 at index 1, the second
		' adds 15 at index 1, and the total 30 equals a·1^n.
		it = rd
		' First pass steps back in time from the peak, writing into indices 0, 1, ... the
		' increment of a/r^(n−1)·t^n over [t1, it], with t1 clamped at zero; once time runs out
		' the remaining indices only get or keep zero.
		For j As Integer = 0 To PuntiPluviogramma - 1
			If it < 0 Then
				it = 0
				t1 = 0
			Else
				If it - _intervallo / 60 < 0 Then
					t1 = 0
				Else
					t1 = it - _intervallo / 60
				End If
				k = _pioggia.a / _r ^ (_pioggia.n - 1) * (it ^ _pioggia.n - t1 ^ _pioggia.n)
				_pluviogramma(j) = k
				it = it - _intervallo / 60
			End If
		Next
		' Second pass starts at the time left after the peak, P·interval/60 − rd, and steps back
		' towards it, adding a/(1−r)^(n−1)·(j1^n − t1^n) into indices P−1, P−2, ...; both passes
		' write the same list, so contributions sum where they meet.
		j1 = PuntiPluviogramma * _intervallo / 60 - rd
		For i As Integer = PuntiPluviogramma - 1 To 0 Step -1
			If j1 < 0 Then
				t1 = 0
				j1 = 0
			Else
				If j1 - _intervallo / 60 < 0 Then
					t1 = 0
				Else
					t1 = j1 - _intervallo / 60
				End If
				k = _pioggia.a / (1 - _r) ^ (_pioggia.n - 1) * (j1 ^ _pioggia.n - t1 ^ _pioggia.n)
				_pluviogramma(i) += k
				j1 = j1 - _intervallo / 60
			End If
		Next
		If PluviogrammaCalcolato IsNot Nothing Then PluviogrammaCalcolato.Invoke(Me, EventArgs.Empty)
	End Sub
	''' <summary>
	''' Caso di Pluviogramma a Posizione Variabile (Picco a posizione fissa, ne seguono uno o due rami decrescenti)
	''' </summary>
	Private Sub CalcolaPluviogrammaPosizionePicco()
		CreaListaPluviogramma()
		If CheckDati() = False Then Return
		Dim k2 As New List(Of Double)
		AzzeraLista(k2)
		' Same interval increments as the standard routine.
		For ib As Integer = 0 To PuntiPluviogramma - 1
			Dim t1 As Double = ib * _intervallo / 60
			Dim t2 As Double = (ib + 1) * _intervallo / 60
			k2(ib) = _pioggia.a * t2 ^ (_pioggia.n) - _pioggia.a * t1 ^ (_pioggia.n)
		Next
		' Clamping goes through the PosPicco property, so it raises the undo notification and runs
		' a nested CalcolaPluviogramma before this pass continues.
		If PosPicco > PuntiPluviogramma Then PosPicco = PuntiPluviogramma
		' _posPicco is 1-based; i is the 0-based index that receives the largest block.
		Dim i As Integer = _posPicco - 1
		For ib As Integer = 0 To PuntiPluviogramma - 1
			' Steps of Direzione·(-1)^ib·ib alternate around the peak as in the Centrale case, the
			' direction's numeric value setting which side comes first; once one edge is passed,
			' the remaining blocks are laid out in order on the other side.
			i = i + _direzione * (-1) ^ ib * ib
			If i >= 0 And i <= PuntiPluviogramma - 1 Then
				_pluviogramma(i) = k2(ib)
			ElseIf i < 0 Then
				For n As Integer = ib To PuntiPluviogramma - 1
					_pluviogramma(n) = k2(n)
				Next
				Exit For
			ElseIf i > PuntiPluviogramma - 1 Then
				For n As Integer = ib To PuntiPluviogramma - 1
					_pluviogramma(PuntiPluviogramma - 1 - n) = k2(n)
				Next
				Exit For
			End If
		Next
		If PluviogrammaCalcolato IsNot Nothing Then PluviogrammaCalcolato.Invoke(Me, EventArgs.Empty)
	End Sub
	''' <summary>
	''' Verifica che siano stati inseriti opportunamente tutti i dati del Pluviogramma
	''' </summary>
	Friend Overrides Function CheckDati() As Boolean
		' A base failure returns without the Reset call below.
		If MyBase.CheckDati = False Then Return False
		Dim ris As Boolean = False
		' Checks run in order (missing curve, curve not computed, Chicago without r, fixed peak
		' without position), and only the first failing one is reported.
		If _pioggia Is Nothing Then
			If PluviogrammaErrore(False) IsNot Nothing Then PluviogrammaErrore(False).Invoke(Me, New RunoffEventArgs.PluviogrammaErroreEventArgs(ErroriPluviogramma.CurvaPioggiaNonAssegnata, My.Resources.lit00102))
		Else
			If _pioggia.CurvaCalcolata = False Then
				If PluviogrammaErrore(False) IsNot Nothing Then PluviogrammaErrore(False).Invoke(Me, New RunoffEventArgs.PluviogrammaErroreEventArgs(ErroriPluviogramma.ParametriCurvaPioggiaNonDefiniti, My.Resources.lit00103))
			ElseIf Tipo = PosizionePicco.Chicago AndAlso Double.IsNaN(r) Then
				If PluviogrammaErrore(False) IsNot Nothing Then PluviogrammaErrore(False).Invoke(Me, New RunoffEventArgs.PluviogrammaErroreEventArgs(ErroriPluviogramma.ParametroNonDefinito, My.Resources.lit00101))
			ElseIf Tipo = PosizionePicco.PosizionePicco AndAlso _posPicco = -1 Then
				If PluviogrammaErrore(False) IsNot Nothing Then PluviogrammaErrore(False).Invoke(Me, New RunoffEventArgs.PluviogrammaErroreEventArgs(ErroriPluviogramma.ParametroFuoriDaiLimiti, My.Resources.lit00101))
			Else
				ris = True
			End If
		End If
		' Any failure here calls Reset before returning False.
		If ris = False Then Reset()
		Return ris
	End Function
	''' <summary>
	''' Calcola il Pluviogramma se la Curva di Pioggia cambia
	''' </summary>
	Private Sub Pioggia_CurvaPioggiaCalcolata(ByVal sender As Object, ByVal e As RunoffEventArgs.CurvaPioggiaCalcolataEventArgs)
		' Recalculates with the curve's current a and n whenever this handler is invoked.
		CalcolaPluviogramma()
	End Sub
	''' <summary>
	''' Resetta il Pluviogramma se la Curva di Pioggia viene resettata
	''' </summary>
	Private Sub Pioggia_CurvaPioggiaAzzerata(ByVal sender As Object, ByVal e As EventArgs)
		' Both reset handlers call Reset without recalculating.
		Reset()
	End Sub
	''' <summary>
	''' Resetta il Pluviogramma se la Curva di Pioggia non è calcolata.
	''' </summary>
	Private Sub Pioggia_CurvaPioggiaNonCalcolata(ByVal sender As Object, ByVal e As RunoffEventArgs.CurvaNonCalcolataEventArgs)
		Reset()
	End Sub
	''' <summary>
	''' Copia il Pluviogramma 
	''' </summary>
	Public Overrides Function Copy() As IBaseObject
		' Built through the parameterless constructor, so type and r first come from settings.
		' Only fields relevant to the type are copied: a Chicago copy keeps position -1 and
		' direction Destra, other copies keep the settings' r. No recalculation runs here;
		' CopyProperties then receives the new object.
		Dim p As Pluviogramma
		Select Case Tipo
			Case PosizionePicco.Chicago
				p = New Pluviogramma() With {._durata = _durata}
				p._intervallo = _intervallo
				p._r = _r
				p._tipo = PosizionePicco.Chicago
			Case PosizionePicco.PosizionePicco
				p = New Pluviogramma
				p._durata = _durata
				p._intervallo = _intervallo
				p._posPicco = _posPicco
				p._direzione = _direzione
				p._tipo = PosizionePicco.PosizionePicco
			Case Else
				p = New Pluviogramma()
				p._durata = _durata
				p._intervallo = _intervallo
				p._tipo = _tipo
		End Select
		CopyProperties(p)
		Return p
	End Function
	''' <summary>
	''' Controlla se il pluviogramma corrisponde al tipo <paramref name="el">el</paramref>
	''' </summary>
	''' <param name="el">Tipo di piovigramma da controllare</param>
	''' <returns>True se il pluviogramma corrisponde al tipo <paramref name="el">el</paramref></returns>
	Public Overrides Function Match(ByVal el As IBaseObject) As Boolean
		' A Nothing argument throws on GetType; objects of different runtime types never match,
		' including subclasses.
		If Me.GetType IsNot el.GetType Then Return False
		Dim pp As Pluviogramma = el
		' Each single-case Select Case is an equality test: the empty matching branch continues,
		' anything else returns False.
		Select Case pp.Durata
			Case Durata
			Case Else : Return False
		End Select
		Select Case pp.Intervallo
			Case Intervallo
			Case Else : Return False
		End Select
		Select Case pp.Tipo
			Case Tipo
			Case Else : Return False
		End Select
		' r is compared only for Chicago, position and direction only for PosizionePicco; with
		' Double equality two NaN r values compare unequal.
		If Tipo = PosizionePicco.Chicago Then
			If pp.r = r Then
			Else : Return False
			End If
		ElseIf Tipo = PosizionePicco.PosizionePicco Then
			Select Case pp.PosPicco
				Case PosPicco
				Case Else : Return False
			End Select
			Select Case pp.Direzione
				Case Direzione
				Case Else : Return False
			End Select
		End If
		Return True
	End Function
	Private Sub GestisciEventiPioggia(ByVal rimuovi As Boolean)
		' Nothing to set when no curve is assigned.
		If _pioggia Is Nothing Then Return
		If rimuovi Then
			' Each of the curve's three handler properties receives this object's handler, indexed
			' by the flag: True from the Pioggia setter before replacement and from Dispose, False
			' after assignment and after deserialization.
			_pioggia.CurvaPioggiaCalcolata(True) = AddressOf Pioggia_CurvaPioggiaCalcolata
			_pioggia.CurvaPioggiaAzzerata(True) = AddressOf Pioggia_CurvaPioggiaAzzerata
			_pioggia.CurvaPioggiaNoncalcolata(True) = AddressOf Pioggia_CurvaPioggiaNonCalcolata
		Else
			_pioggia.CurvaPioggiaCalcolata(False) = AddressOf Pioggia_CurvaPioggiaCalcolata
			_pioggia.CurvaPioggiaAzzerata(False) = AddressOf Pioggia_CurvaPioggiaAzzerata
			_pioggia.CurvaPioggiaNoncalcolata(False) = AddressOf Pioggia_CurvaPioggiaNonCalcolata
		End If
	End Sub
	<System.Runtime.Serialization.OnDeserialized()> _
	Private Sub OnDeserializzato(ByVal context As System.Runtime.Serialization.StreamingContext)
		' Sets the curve handlers the same way the Pioggia setter does after an assignment.
		GestisciEventiPioggia(False)
	End Sub
	Protected Overrides Sub Dispose(ByVal disposing As Boolean)
		MyBase.Dispose(disposing)
		' Runs after the base Dispose, with the same True flag the setter uses on an outgoing
		' curve.
		GestisciEventiPioggia(True)
	End Sub
	Friend Overrides Sub GenerateReport(ByVal rep As Report, ByVal includiDip As Boolean, ByVal addGraph As Boolean, ByVal theoryRef As Boolean, ByVal isMainReport As Boolean)
		Dim myThread As System.Threading.Thread = Nothing
		' Only the main report starts and later ends the helper thread; nested calls pass
		' isMainReport False, as the curve call below does.
		If isMainReport Then myThread = DormeTo.Common.Report.Helper.ReportStarted()
		' Dependencies are included only when a curve is assigned.
		If includiDip AndAlso _pioggia IsNot Nothing Then
			_pioggia.GenerateReport(rep, includiDip, addGraph, theoryRef, False)
			rep.NewPage()
		End If
		rep.AddParagraph("Dati generali pluviogramma", StileTesto.Titolo3, TextAlignment.Left)
		rep.CreateTable(1, 100.0F, 1.0F, 2.0F, 4.0F, 100.0F)
		rep.AddCell(Nome, 16, StileCarattere.Grassetto, TextAlignment.Center, False, My.Settings.TableGrayLevel, 1, 1)
		rep.AddTable()
		rep.AddSpace(2)
		If Descrizione IsNot Nothing AndAlso Descrizione <> String.Empty Then
			rep.AddParagraph("Descrizione", StileTesto.Titolo4, TextAlignment.Left)
			rep.AddParagraph(Descrizione, StileTesto.Normale, TextAlignment.Justified)
		End If
		rep.AddSpace(2)
		rep.AddParagraph("Parametri generali:", StileTesto.Titolo4, TextAlignment.Left)
		rep.CreateParagraph(TextAlignment.Left)
		rep.AddPhrase("Tipo elemento: ", 10, StileCarattere.Grassetto)
		rep.AddPhrase(NomeGenerico, 11, StileCarattere.Normale)
		rep.AddParagraph()
		rep.CreateParagraph(TextAlignment.Left)
		rep.AddPhrase("Curva di pioggia: ", 10, StileCarattere.Grassetto)
		' An unassigned curve prints an empty name.
		rep.AddPhrase(If(_pioggia Is Nothing, String.Empty, _pioggia.Nome), 11, StileCarattere.Normale)
		rep.AddParagraph()
		rep.CreateParagraph(TextAlignment.Left)
		rep.AddPhrase("Tempo di durata: ", 10, StileCarattere.Grassetto)
		rep.AddPhrase(rep.NumberToString(_durata, My.Settings.nbDecTempi) & " ore", 11, StileCarattere.Normale)
		rep.AddParagraph()
		rep.CreateParagraph(TextAlignment.Left)
		rep.AddPhrase("Altezza complessiva Pluviogramma: ", 10, StileCarattere.Grassetto)
		rep.AddPhrase(rep.NumberToString(AltezzaTotale, My.Settings.nbDecPiogge) & " mm", 11, StileCarattere.Normale)
		rep.AddParagraph()
		rep.CreateParagraph(TextAlignment.Left)
		rep.AddPhrase("Intervallo di calcolo: [min] ", 10, StileCarattere.Grassetto)
		rep.AddPhrase(_intervallo.ToString, 11, StileCarattere.Normale)
		rep.AddParagraph()
		' Only the Chicago type prints its type and r; other types show no type line.
		If Tipo = PosizionePicco.Chicago Then
			rep.CreateParagraph(TextAlignment.Left)
			rep.AddPhrase("Tipo di pluviogramma: ", 10, StileCarattere.Grassetto)
			rep.AddPhrase("Chicago", 11, StileCarattere.Normale)
			rep.AddParagraph()
			rep.CreateParagraph(TextAlignment.Left)
			rep.AddPhrase("Coefficiente di localizzazione del picco r: ", 10, StileCarattere.Grassetto)
			rep.AddPhrase(rep.NumberToString(_r, 2), 11, StileCarattere.Normale)
			rep.AddParagraph()
		End If
		rep.AddSpace(2)
		' The coefficient table needs a and n, so it is skipped without a curve.
		If _pioggia IsNot Nothing Then
			rep.AddParagraph("Coefficienti della curva di possibilità climatica:", StileTesto.Titolo4, TextAlignment.Left)
			rep.CreateTable(3, 85.0F, 0.0F, 2.0F, 2.0F, 20.0F, 20.0F, 40.0F)
			rep.AddCell("Coefficienti", 8, StileCarattere.Grassetto, TextAlignment.Center, True, My.Settings.TableGrayLevel, 2, 1)
			rep.AddCell("Curva di pioggia", 8, StileCarattere.Grassetto, TextAlignment.Center, True, My.Settings.TableGrayLevel, 1, 2)
			rep.AddCell("a", 8, StileCarattere.Grassetto, TextAlignment.Center, True, My.Settings.TableGrayLevel, 1, 1)
			rep.AddCell("n", 8, StileCarattere.Grassetto, TextAlignment.Center, True, My.Settings.TableGrayLevel, 1, 1)
			rep.EndTableHeader()
			rep.AddCell(rep.NumberToString(_pioggia.a, My.Settings.nbDecA), 9, StileCarattere.Normale, TextAlignment.Center, False, 1.0F, 1, 1)
			rep.AddCell(rep.NumberToString(_pioggia.n, My.Settings.nbDecN), 9, StileCarattere.Normale, TextAlignment.Center, False, 1.0F, 1, 1)
			rep.AddCell(GraphFormula.CurvaPioggiaToImage(_pioggia), 16, 1.0F, 1, 1, TextAlignment.Center)
			rep.AddTable()
		End If
		rep.AddSpace(2)
		rep.AddParagraph("Valori calcolati del Pluviogramma:", StileTesto.Titolo4, TextAlignment.Left)
		rep.CreateTable(6, 85.0F, 0.0F, 2.0F, 2.0F, 10.0F, 16.0F, 16.0F, 16.0F, 16.0F, 26.0F)
		rep.AddCell("n", 8, StileCarattere.Grassetto, TextAlignment.Center, True, My.Settings.TableGrayLevel, 1, 2)
		rep.AddCell("Tempi [ore]", 8, StileCarattere.Grassetto, TextAlignment.Center, True, My.Settings.TableGrayLevel, 2, 1)
		rep.AddCell("Tempi [min]", 8, StileCarattere.Grassetto, TextAlignment.Center, True, My.Settings.TableGrayLevel, 2, 1)
		rep.AddCell("Piogge [mm]", 8, StileCarattere.Grassetto, TextAlignment.Center, True, My.Settings.TableGrayLevel, 1, 2)
		rep.AddCell("da t1", 8, StileCarattere.Grassetto, TextAlignment.Center, True, My.Settings.TableGrayLevel, 1, 1)
		rep.AddCell("a t2", 8, StileCarattere.Grassetto, TextAlignment.Center, True, My.Settings.TableGrayLevel, 1, 1)
		rep.AddCell("da t1", 8, StileCarattere.Grassetto, TextAlignment.Center, True, My.Settings.TableGrayLevel, 1, 1)
		rep.AddCell("a t2", 8, StileCarattere.Grassetto, TextAlignment.Center, True, My.Settings.TableGrayLevel, 1, 1)
		rep.EndTableHeader()
		' Rows are 1-based and times are derived from the index: with a 15-minute interval, row 3
		' shows 0.5 to 0.75 h, 30 to 45 min and the value Pluviogramma(2).
		For i As Integer = 1 To PuntiPluviogramma
			rep.AddCell(i.ToString, 9, StileCarattere.Normale, TextAlignment.Center, False, 1.0F, 1, 1)
			rep.AddCell(rep.NumberToString(((i - 1) * Intervallo) / 60, My.Settings.nbDecTempi), 9, StileCarattere.Normale, TextAlignment.Center, False, 1.0F, 1, 1)
			rep.AddCell(rep.NumberToString((i * Intervallo) / 60, My.Settings.nbDecTempi), 9, StileCarattere.Normale, TextAlignment.Center, False, 1.0F, 1, 1)
			rep.AddCell(((i - 1) * Intervallo).ToString, 9, StileCarattere.Normale, TextAlignment.Center, False, 1.0F, 1, 1)
			rep.AddCell((i * Intervallo).ToString, 9, StileCarattere.Normale, TextAlignment.Center, False, 1.0F, 1, 1)
			rep.AddCell(rep.NumberToString(Me.Pluviogramma(i - 1), My.Settings.nbDecPiogge), 9, StileCarattere.Normale, TextAlignment.Center, False, 1.0F, 1, 1)
		Next
		rep.AddTable()
		rep.AddSpace(2)
		' The chart is added only when requested and the hyetograph has been calculated.
		If addGraph AndAlso IsPluviogrammaCalcolato Then
			Dim gra1 As Grafico = PluvBase.CreaGrafico(My.Settings.LarghGraficoReport, My.Settings.AltGraficoReport)
			DisegnaPluviogramma(gra1)
			rep.AddImage(gra1.GetGrafico, Nome, 100)
		End If
		' Ends the helper thread started at the top, which exists only for the main report.
		If myThread IsNot Nothing Then DormeTo.Common.Report.Helper.ReportCreated(myThread)
	End Sub
End Class
