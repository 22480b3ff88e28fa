' Manages a list of TCEV estimates for a measuring station, one StatisticaTcev per rainfall
' series, and turns them into curve points, summary texts and a printable report. Calcolo rebuilds
' the whole list from Dati.SerieDati. _dati_StazioneModificata keeps the list in step with
' single-series changes: it removes, re-runs or appends one estimate and raises the matching
' ElaborazioneModificata notification. The shared list _elaborazioni is the only per-estimate
' state, and its order fixes the column order of every report table and the point order of
' PuntiCurva. GenerateReport reads the list in several passes and calls CalcoloEta on each
' computed estimate before any growth-curve output. It can put the station report and the shared
' theory section from Report ahead of the results, while Tipo decides which parameter rows are
' printed.
Imports DormeTo.Hydrology.Common.HydrologicGraph
Imports DormeTo.Hydrology.Runoff.Enums
Imports DormeTo.Hydrology.Runoff.Interfaces
Imports DormeTo.Common.Report
Imports System.Threading
Imports ReportEnums = DormeTo.Common.Report.Enums

''' <summary>
''' Classe base contenenti tutti i metodi e le proprietà per l'implementazione delle
''' stime regionali secondo l'approccio TCEV
''' </summary>
<Serializable> _
Public MustInherit Class ElabTcev
	Inherits ElabStimaMista

#Region " Variabili private comuni "

	''' <summary>
	''' Tipo stima effettuata expr. 30/03/09.
	''' </summary>
	Protected _tipo As TipoStimaTcev

	''' <summary>
	''' Holds the estimates in the order they were built or appended. Elaborazioni and
	''' SerieElaborazioni hand out this same list object, so a caller that changes it changes the
	''' state every member here sees. Within this class, entries are added by Calcolo and by the
	''' SerieModificata event branch. They are removed by Calcolo, by the RimossaSerie branch and by
	''' assigning Nothing to Dati.
	''' </summary>
	Private _elaborazioni As New List(Of StatisticaTcev)
#End Region

	''' <summary>
	''' Stazione di misura alla quale è applicata la stima
	''' </summary>
	''' <value>Oggetto di tipo IStazioneMisura</value>
	Public Overrides Property Dati() As IStazioneMisura
		Get
			Return MyBase.Dati
		End Get
		Set(ByVal value As IStazioneMisura)
               ' The base setter runs first. Only a Nothing assignment clears the estimates and
               ' raises SostituzioneStazione; a non-null station leaves the old estimates in place
               ' until Calcolo or a station event rebuilds them.
               MyBase.Dati = value
               If value Is Nothing Then
                   _elaborazioni.Clear()
                   ' The notification is raised only when ElaborazioneModificata(False) returns a
                   ' handler, and the same null check guards every raise in this class.
                   If Not ElaborazioneModificata(False) Is Nothing Then ElaborazioneModificata(False).Invoke(Me, New RunoffEventArgs.ElaborazioneModificataEventArgs(Enums.TipoModificaElaborazione.SostituzioneStazione))
               End If
           End Set
	End Property


	''' <summary>
	''' Tipo della stima effettuata: analisi regionale secondo l'approccio
	''' Tcev. expr. 30/03/09.
	''' </summary>
	Public ReadOnly Property Tipo() As TipoStimaTcev
		Get
			Return _tipo
		End Get
	End Property

	''' <summary>
	''' ritorna una lista contenente gli oggetti di stima per i diversi valori di durata.
	''' Il rvalore da un adeguata visualizzazione in una control panel: i sottomodd delle
	''' finestre principali nella UI
	''' </summary>
       ''' <remarks>1.0.13</remarks>
	Public Overrides ReadOnly Property SerieElaborazioni() As System.Collections.IEnumerable
		Get
			' Returns the live list, not a copy, exposed through the IEnumerable type fixed by the
			' overridden base member.
			Return _elaborazioni
		End Get
       End Property

	''' <summary>
	''' Typed access to the same list; Match indexes into it on both objects being compared.
	''' </summary>
	Public ReadOnly Property Elaborazioni() As List(Of StatisticaTcev)
		Get
			Return _elaborazioni
		End Get
	End Property

	''' <summary>
	''' Each TipoStimaTcev level has its own branch, plus a fallback for any other value;
	''' GenerateReport prints the result after the "Tipo: " label.
	''' </summary>
	Public Overrides ReadOnly Property TipoElaborazione() As String
		Get
			Select Case _tipo
				Case TipoStimaTcev.Livello_0
					Return ""
				Case TipoStimaTcev.Livello_1
					Return ""
				Case TipoStimaTcev.Livello_2
					Return ""
				Case Else
					Return ""
			End Select
		End Get
	End Property

	''' <summary>
	''' Counts the estimates whose IsCalcolato is true; for three estimates of which one failed, it
	''' returns 2. It walks the list again on every read, and GenerateReport reads it more than
	''' once.
	''' </summary>
	Public Overrides ReadOnly Property ElaborazioniValide() As Integer
		Get
			Dim n As Integer = 0
			For Each stima As StatisticaTcev In _elaborazioni
				If stima.IsCalcolato Then
					n += 1
				End If
			Next
			Return n
		End Get
	End Property

	''' <summary>
	''' True only when the base reports a completed computation and at least one estimate succeeded.
	''' An empty list, or a list where every estimate failed, gives False even when the base check
	''' passes.
	''' </summary>
	Public Overrides ReadOnly Property IsCalcolato() As Boolean
           Get
               If Not MyBase.IsCalcolato Then Return False
               If ElaborazioniValide > 0 Then Return True
               Return False
           End Get
       End Property

	Public Overrides ReadOnly Property DescrElaborazioniPresenti() As String
		Get
			' Joins the duration text of every estimate, valid or not, in list order. For
			' estimates with texts A and B, the loop builds "A, B, " and the trim leaves "A, B";
			' an empty list returns String.Empty.
			Dim testo As String = String.Empty
			For Each el As StatisticaTcev In _elaborazioni
				testo &= Common.Helper.TestoDurata(el.SerieDati.Durata) & ", "
			Next
			' TrimEnd treats ", " as a set of characters, so it strips every trailing comma and
			' space, not only the last separator.
			If testo.EndsWith(", ") Then testo = testo.TrimEnd(", ".ToCharArray())
			Return testo
		End Get
	End Property

	Public Overrides ReadOnly Property DescrElaborazioniValide() As String
		Get
			' Same join as DescrElaborazioniPresenti but skipping estimates that are not computed.
			' If none is computed, the result is String.Empty, and GenerateReport avoids printing
			' it by testing ElaborazioniValide first.
			Dim testo As String = String.Empty
			For Each el As StatisticaTcev In _elaborazioni
				If el.IsCalcolato Then
					testo &= Common.Helper.TestoDurata(el.SerieDati.Durata) & ", "
				End If
			Next
			' Same character-set trim as in DescrElaborazioniPresenti.
			If testo.EndsWith(", ") Then testo = testo.TrimEnd(", ".ToCharArray())
			Return testo
		End Get
       End Property

       ''' <summary>
       ''' Two estimations match only with the same runtime type, matching stations, and
       ''' pairwise-matching estimates at each index. The same estimates held in a different order
       ''' therefore do not match. el must not be Nothing, because its GetType is called before
       ''' anything else.
       ''' </summary>
       Public Overrides Function Match(ByVal el As IBaseObject) As Boolean
           If Not Me.GetType Is el.GetType Then Return False
           ' The exact type comparison above guarantees that this conversion succeeds.
           Dim altra As ElabTcev = el

           If Not Dati.Match(altra.Dati) Then Return False 'comp a livello StatinMisura-->MatchAnagrafiche

           ' Checked before the loop so that altra.Elaborazioni(i) cannot go out of range.
           If altra.Elaborazioni.Count <> Elaborazioni.Count Then Return False
           ' Compares estimates position by position, so the first mismatching pair ends the
           ' search with False.
           For i As Integer = 0 To Elaborazioni.Count - 1
               If Not Elaborazioni(i).Match(altra.Elaborazioni(i)) Then Return False
           Next
           Return True
       End Function

	''' <summary>
	''' Builds one point per computed estimate, pairing the series duration with the TCEV quantile
	''' for the given return period. Estimates that are not computed are skipped, so four estimates
	''' with one failure give three points, in list order.
	''' </summary>
	Public Overrides Function PuntiCurva(ByVal periodo As Double) As List(Of CurvaPioggia.Punto)
		Dim l As New List(Of CurvaPioggia.Punto)
		' A NaN or non-positive period returns an empty list without touching any estimate.
		If Double.IsNaN(periodo) OrElse periodo <= 0 Then Return l
		' One Tcev object is reused for all estimates. SetParametri overwrites its four parameters
		' before each Frattile call, so each point uses only its own estimate's L1, T1, L2 and T2.
		Dim tc As New DormeTo.HydrologicRisk.Tcev.Tcev
		For Each st As StatisticaTcev In _elaborazioni
			If Not st.IsCalcolato Then Continue For
			tc.SetParametri(st.DatiDistribuzione.L1, st.DatiDistribuzione.T1, st.DatiDistribuzione.L2, st.DatiDistribuzione.T2)
			l.Add(New CurvaPioggia.Punto(st.SerieDati.Durata, tc.Frattile(periodo)))
		Next
		Return l
	End Function

#Region " Metodi per la gestione interna degli eventi "

	''' <summary>
	''' Reacts to changes in the station's series; only RimossaSerie and SerieModificata are
	''' handled, and any other state leaves the list untouched.
	''' </summary>
	Protected Overrides Sub _dati_StazioneModificata(ByVal sender As Object, ByVal e As RunoffEventArgs.StazioneModificataEventArgs)
		Select Case e.Stato
               Case TipoModificaStazione.RimossaSerie
                   Dim rimossa As Boolean = False
                   ' An estimate is matched to the changed series by reference identity, not by
                   ' value, so an equal but distinct series object finds no estimate here.
                   For Each el As StatisticaTcev In _elaborazioni
                       If el.SerieDati Is e.SerieModificata Then
                           ' Exit For follows the Remove straight away, because continuing the For
                           ' Each after the list changes would make the enumerator throw. At most
                           ' one estimate is removed, and it is disposed once it is out of the
                           ' list.
                           _elaborazioni.Remove(el)
                           el.Dispose()
                           rimossa = True
                           Exit For
                       End If
                   Next
                   ' Listeners are told about a removal only when an estimate was actually found
                   ' for the removed series.
                   If rimossa Then
                       If Not ElaborazioneModificata(False) Is Nothing Then ElaborazioneModificata(False).Invoke(Me, New RunoffEventArgs.ElaborazioneModificataEventArgs(Enums.TipoModificaElaborazione.RimossaElaborazione))
                   End If
               Case TipoModificaStazione.SerieModificata
                   If e.Stato = TipoModificaStazione.SerieModificata Then
                       Dim flAgg As Boolean = False
                       ' A modified series that already has an estimate is recomputed in place
                       ' with Elabora and keeps its position, so report columns do not move.
                       For Each el As StatisticaTcev In _elaborazioni
                           If el.SerieDati Is e.SerieModificata Then
                               el.Elabora()
                               If Not ElaborazioneModificata(False) Is Nothing Then ElaborazioneModificata(False).Invoke(Me, New RunoffEventArgs.ElaborazioneModificataEventArgs(Enums.TipoModificaElaborazione.ModificataElaborazione))
                               flAgg = True
                               Exit For
                           End If
                       Next
                       ' A modified series with no estimate gets a new one, built with the current
                       ' _tipo and computed before it is appended. Being appended, it becomes the
                       ' last column in reports and the last point in PuntiCurva.
                       If Not flAgg Then
                           Dim se As New StatisticaTcev(e.SerieModificata, _tipo, Me)
                           se.Elabora()
                           _elaborazioni.Add(se)
                           ' Return leaves the handler when nobody listens; it is the last step of
                           ' this branch, so no work is skipped.
                           If ElaborazioneModificata(False) Is Nothing Then Return
                           ElaborazioneModificata(False).Invoke(Me, New RunoffEventArgs.ElaborazioneModificataEventArgs(Enums.TipoModificaElaborazione.AggiuntaElaborazione))
                       End If
                   End If
           End Select
       End Sub

#End Region

#Region " Metodi per l'implementazione dell'interfaccia IStimabile "

	''' <summary>
	''' Calcola i parametri della legge TCEV per ogni durata di interesse nell'ambito della ricerca
	''' </summary> 
	Protected Overrides Sub Calcolo()
		Dim se As StatisticaTcev = Nothing
		' Discards all previous estimates and rebuilds one for each series whose IsSerieValida is
		' true, in the order of Dati.SerieDati. Invalid series get no entry at all and never
		' appear as report columns.
		_elaborazioni.Clear()
		For Each s As SerieOsservazioni In Dati.SerieDati
			If s.IsSerieValida Then
				se = New StatisticaTcev(s, _tipo, Me)
				' Elabora runs before Add, so every estimate in the list has had its computation
				' attempted; IsCalcolato then tells whether it succeeded.
				se.Elabora()
				_elaborazioni.Add(se)
               End If
		Next
           ' The station check comes after the rebuild, so an invalid station still gets its
           ' estimates recomputed, and StazioneNonValida is raised as well.
           If Not Dati.IsStazioneValida Then
               If Not ElaborazioneModificata(False) Is Nothing Then ElaborazioneModificata(False).Invoke(Me, New RunoffEventArgs.ElaborazioneModificataEventArgs(Enums.TipoModificaElaborazione.StazioneNonValida))
           End If
	End Sub

	''' <summary>
	''' Riaggancio al dizionario delle serie per ogni istanza di elabTcev
	''' </summary>
       Public Overrides Sub RiassegnaRiferimentiStazione()
           ' Replaces each estimate's SerieDati with the object _dati.GetMatchSerie returns for
           ' it. Afterwards, the identity comparisons in _dati_StazioneModificata compare against
           ' objects from the current _dati; the list itself is neither rebuilt nor reordered.
           For Each s As StatisticaTcev In _elaborazioni
               s.SerieDati = _dati.GetMatchSerie(s.SerieDati)
           Next
       End Sub

#End Region

	''' <summary>
	''' Per la Cl TcevMista e TcevUni è stato modificato con 1.0.13.0 il menu Report separando i vari
	''' risultati derivanti dalle varie regionalizzazioni: pertanto nel singolo report non viene a 
	''' inserito per ogni stima la regionalizzazione applicata.
	''' </summary>
       ''' <remarks>12.01.13</remarks>
       Friend Overloads Shared Sub Report(ByVal rep As Report)
           ' Writes the shared theory section into rep. It reads no instance state, which lets it
           ' be Shared and called from GenerateReport only when theoryRef is true.
           rep.AddParagraph("Teoria di base", ReportEnums.StileTesto.Sottotitolo3, ReportEnums.TextAlignment.Left)
           ' Every body phrase in this section uses the normal text size taken from the report
           ' helper.
           Dim dimTesto As Integer = DormeTo.Common.Report.Helper.DimTestoNormale
           ' Each text block follows the same pattern: CreateParagraph with justified alignment,
           ' then a run of AddPhrase fragments each carrying its own style, then AddParagraph()
           ' with no arguments to close the block.
           rep.CreateParagraph(ReportEnums.TextAlignment.Justify)
           rep.AddPhrase("", dimTesto, ReportEnums.StileCarattere.Normale)
           rep.AddPhrase("", dimTesto, ReportEnums.StileCarattere.Corsivo)
           ' The InfSubscript rise lowers this fragment, so it sits as a subscript after the
           ' italic fragment before it.
           rep.AddPhrase("", dimTesto, ReportEnums.StileCarattere.Corsivo, ReportEnums.TextRise.InfSubscript)
           rep.AddPhrase("", dimTesto, ReportEnums.StileCarattere.Normale)
           rep.AddPhrase("", dimTesto, ReportEnums.StileCarattere.Corsivo)
           rep.AddPhrase("", dimTesto, ReportEnums.StileCarattere.Normale)
           rep.AddParagraph()
           rep.CreateParagraph(ReportEnums.TextAlignment.Justify)
           rep.AddPhrase("", dimTesto, ReportEnums.StileCarattere.Normale)
           rep.AddPhrase("", dimTesto, ReportEnums.StileCarattere.Corsivo)
           rep.AddPhrase("", dimTesto, ReportEnums.StileCarattere.Normale)
           rep.AddPhrase("", dimTesto, ReportEnums.StileCarattere.Corsivo)
           rep.AddPhrase("", dimTesto, ReportEnums.StileCarattere.Normale)
           rep.AddPhrase("", dimTesto, ReportEnums.StileCarattere.Corsivo)
           rep.AddParagraph()
           rep.CreateParagraph(ReportEnums.TextAlignment.Justify)
           rep.AddPhrase("", dimTesto, ReportEnums.StileCarattere.Normale)
           rep.AddPhrase("", dimTesto, ReportEnums.StileCarattere.Corsivo)
           rep.AddPhrase("", dimTesto, ReportEnums.StileCarattere.Corsivo, ReportEnums.TextRise.InfSubscript)
           rep.AddPhrase("", dimTesto, ReportEnums.StileCarattere.Normale)
           rep.AddParagraph()
           rep.CreateParagraph(ReportEnums.TextAlignment.Justify)
           rep.AddPhrase("", dimTesto, ReportEnums.StileCarattere.Normale)
           rep.AddParagraph()
           ' AddSpace inserts vertical space between groups of paragraphs in the section.
           rep.AddSpace()
           rep.CreateParagraph(ReportEnums.TextAlignment.Justify)
           rep.AddPhrase("", dimTesto, ReportEnums.StileCarattere.Normale)
           rep.AddParagraph()
           rep.CreateParagraph(ReportEnums.TextAlignment.Justify)
           rep.AddPhrase("", dimTesto, ReportEnums.StileCarattere.Normale)
           rep.AddParagraph()
           rep.CreateParagraph(ReportEnums.TextAlignment.Justify)
           rep.AddPhrase("", dimTesto, ReportEnums.StileCarattere.Normale)
           rep.AddParagraph()
           ' Formula images come from project resources and are placed centred, all with the same
           ' argument 30, between the paragraphs that surround them.
           rep.AddImage(My.Resources.bcs, 30, ReportEnums.TextAlignment.Center)
           rep.CreateParagraph(ReportEnums.TextAlignment.Justify)
           rep.AddPhrase("", dimTesto, ReportEnums.StileCarattere.Normale)
           rep.AddPhrase("", dimTesto, ReportEnums.StileCarattere.Corsivo)
           rep.AddPhrase("", dimTesto, ReportEnums.StileCarattere.Normale)
           rep.AddPhrase("", dimTesto, ReportEnums.StileCarattere.Corsivo)
           rep.AddParagraph()
           rep.CreateParagraph(ReportEnums.TextAlignment.Justify)
           rep.AddPhrase("", dimTesto, ReportEnums.StileCarattere.Normale)
           ' Symbol-font italic fragments alternate with lowered italic fragments, so each symbol
           ' is followed by its subscript within the same paragraph.
           rep.AddPhrase("", ReportEnums.FontType.Symbol, dimTesto, ReportEnums.StileCarattere.Corsivo)
           rep.AddPhrase("", dimTesto, ReportEnums.StileCarattere.Corsivo, ReportEnums.TextRise.InfSubscript)
           rep.AddPhrase("", dimTesto, ReportEnums.StileCarattere.Normale)
           rep.AddPhrase("", ReportEnums.FontType.Symbol, dimTesto, ReportEnums.StileCarattere.Corsivo)
           rep.AddPhrase("", dimTesto, ReportEnums.StileCarattere.Corsivo, ReportEnums.TextRise.InfSubscript)
           rep.AddPhrase("", dimTesto, ReportEnums.StileCarattere.Normale)
           rep.AddPhrase("", ReportEnums.FontType.Symbol, dimTesto, ReportEnums.StileCarattere.Corsivo)
           rep.AddPhrase("", dimTesto, ReportEnums.StileCarattere.Corsivo, ReportEnums.TextRise.InfSubscript)
           rep.AddPhrase("", dimTesto, ReportEnums.StileCarattere.Normale)
           rep.AddPhrase("", ReportEnums.FontType.Symbol, dimTesto, ReportEnums.StileCarattere.Corsivo)
           rep.AddPhrase("", dimTesto, ReportEnums.StileCarattere.Corsivo, ReportEnums.TextRise.InfSubscript)
           rep.AddPhrase("", dimTesto, ReportEnums.StileCarattere.Normale)
           rep.AddParagraph()
           rep.CreateParagraph(ReportEnums.TextAlignment.Justify)
           rep.AddPhrase("", dimTesto, ReportEnums.StileCarattere.Normale)
           rep.AddPhrase("", ReportEnums.FontType.Symbol, dimTesto, ReportEnums.StileCarattere.Corsivo)
           rep.AddPhrase("", dimTesto, ReportEnums.StileCarattere.Corsivo, ReportEnums.TextRise.InfSubscript)
           rep.AddPhrase("", dimTesto, ReportEnums.StileCarattere.Corsivo)
           rep.AddParagraph()
           rep.CreateParagraph(ReportEnums.TextAlignment.Justify)
           rep.AddPhrase("", dimTesto, ReportEnums.StileCarattere.Normale)
           rep.AddParagraph()
           rep.AddImage(My.Resources.bct, 30, ReportEnums.TextAlignment.Center)
           rep.CreateParagraph(ReportEnums.TextAlignment.Justify)
           rep.AddPhrase("", dimTesto, ReportEnums.StileCarattere.Normale)
           rep.AddPhrase("", dimTesto, ReportEnums.StileCarattere.Corsivo)
           rep.AddPhrase("", dimTesto, ReportEnums.StileCarattere.Normale)
           rep.AddParagraph()
           rep.AddImage(My.Resources.bcu, 30, ReportEnums.TextAlignment.Center)
           ' The single-call AddParagraph overload adds a one-line paragraph between two images
           ' instead of using the Create/Add pattern.
           rep.AddParagraph("", ReportEnums.StileTesto.Normale, ReportEnums.TextAlignment.Justify)
           rep.AddImage(My.Resources.bcv, 30, ReportEnums.TextAlignment.Center)
           rep.AddSpace()
           rep.CreateParagraph(ReportEnums.TextAlignment.Justify)
           rep.AddPhrase("", dimTesto, ReportEnums.StileCarattere.Normale)
           rep.AddParagraph()
           rep.AddImage(My.Resources.bcw, 30, ReportEnums.TextAlignment.Center)
           rep.CreateParagraph(ReportEnums.TextAlignment.Justify)
           rep.AddPhrase("", dimTesto, ReportEnums.StileCarattere.Normale)
           rep.AddPhrase("", ReportEnums.FontType.Symbol, dimTesto, ReportEnums.StileCarattere.Corsivo)
           rep.AddPhrase("", dimTesto, ReportEnums.StileCarattere.Corsivo, ReportEnums.TextRise.InfSubscript)
           rep.AddPhrase("", dimTesto, ReportEnums.StileCarattere.Corsivo)
           rep.AddPhrase("", dimTesto, ReportEnums.StileCarattere.Normale)
           rep.AddPhrase("", ReportEnums.FontType.Symbol, dimTesto, ReportEnums.StileCarattere.Corsivo)
           rep.AddPhrase("", dimTesto, ReportEnums.StileCarattere.Normale)
           rep.AddParagraph()
           rep.AddImage(My.Resources.bcx, 30, ReportEnums.TextAlignment.Center)
           rep.AddSpace()
           rep.CreateParagraph(ReportEnums.TextAlignment.Justify)
           rep.AddPhrase("", dimTesto, ReportEnums.StileCarattere.Normale)
           rep.AddPhrase("", ReportEnums.FontType.Symbol, dimTesto, ReportEnums.StileCarattere.Corsivo)
           rep.AddPhrase("", dimTesto, ReportEnums.StileCarattere.Corsivo, ReportEnums.TextRise.InfSubscript)
           ' Separator text is set as its own normal-style fragment between the styled symbol
           ' fragments.
           rep.AddPhrase(", ", dimTesto, ReportEnums.StileCarattere.Normale)
           rep.AddPhrase("", ReportEnums.FontType.Symbol, dimTesto, ReportEnums.StileCarattere.Corsivo)
           rep.AddPhrase("", dimTesto, ReportEnums.StileCarattere.Normale)
           rep.AddPhrase("", dimTesto, ReportEnums.StileCarattere.Normale)
           rep.AddPhrase("", ReportEnums.FontType.Symbol, dimTesto, ReportEnums.StileCarattere.Corsivo)
           rep.AddPhrase("", dimTesto, ReportEnums.StileCarattere.Normale)
           rep.AddPhrase("", dimTesto, ReportEnums.StileCarattere.Normale)
           rep.AddPhrase("", ReportEnums.FontType.Symbol, dimTesto, ReportEnums.StileCarattere.Corsivo)
           rep.AddPhrase("", dimTesto, ReportEnums.StileCarattere.Corsivo, ReportEnums.TextRise.InfSubscript)
           rep.AddPhrase("LCV", dimTesto, ReportEnums.StileCarattere.Normale)
           rep.AddParagraph()
           rep.CreateParagraph(ReportEnums.TextAlignment.Justify)
           rep.AddPhrase("", dimTesto, ReportEnums.StileCarattere.Normale)
           rep.AddPhrase("", ReportEnums.FontType.Symbol, dimTesto, ReportEnums.StileCarattere.Corsivo)
           rep.AddPhrase("", dimTesto, ReportEnums.StileCarattere.Normale)
           rep.AddPhrase("", dimTesto, ReportEnums.StileCarattere.Normale)
           rep.AddPhrase("", ReportEnums.FontType.Symbol, dimTesto, ReportEnums.StileCarattere.Corsivo)
           rep.AddPhrase("", dimTesto, ReportEnums.StileCarattere.Normale)
           rep.AddPhrase("", dimTesto, ReportEnums.StileCarattere.Normale)
           rep.AddPhrase("", ReportEnums.FontType.Symbol, dimTesto, ReportEnums.StileCarattere.Corsivo)
           rep.AddPhrase("", dimTesto, ReportEnums.StileCarattere.Corsivo, ReportEnums.TextRise.InfSubscript)
           rep.AddPhrase("", dimTesto, ReportEnums.StileCarattere.Normale)
           rep.AddPhrase("", ReportEnums.FontType.Symbol, dimTesto, ReportEnums.StileCarattere.Corsivo)
           rep.AddPhrase("", dimTesto, ReportEnums.StileCarattere.Corsivo, ReportEnums.TextRise.InfSubscript)
           rep.AddPhrase("LCV", dimTesto, ReportEnums.StileCarattere.Normale)
           rep.AddParagraph()
           rep.AddSpace()
           rep.CreateParagraph(ReportEnums.TextAlignment.Justify)
           ' A bold-italic fragment on its own paragraph starts a new group of the theory text.
           rep.AddPhrase("", dimTesto, ReportEnums.StileCarattere.GrassettoCorsivo)
           rep.AddParagraph()
           rep.CreateParagraph(ReportEnums.TextAlignment.Justify)
           rep.AddPhrase("", dimTesto, ReportEnums.StileCarattere.Normale)
           rep.AddParagraph()
           rep.CreateParagraph(ReportEnums.TextAlignment.Justify)
           rep.AddPhrase("", dimTesto, ReportEnums.StileCarattere.Normale)
           rep.AddPhrase("", ReportEnums.FontType.Symbol, dimTesto, ReportEnums.StileCarattere.Corsivo)
           rep.AddPhrase("", dimTesto, ReportEnums.StileCarattere.Normale)
           rep.AddPhrase("", dimTesto, ReportEnums.StileCarattere.Normale)
           rep.AddPhrase("", ReportEnums.FontType.Symbol, dimTesto, ReportEnums.StileCarattere.Corsivo)
           rep.AddPhrase("", dimTesto, ReportEnums.StileCarattere.Normale)
           rep.AddPhrase("", dimTesto, ReportEnums.StileCarattere.Normale)
           rep.AddPhrase("", ReportEnums.FontType.Symbol, dimTesto, ReportEnums.StileCarattere.Corsivo)
           rep.AddPhrase("", dimTesto, ReportEnums.StileCarattere.Corsivo, ReportEnums.TextRise.InfSubscript)
           rep.AddPhrase("LCV", dimTesto, ReportEnums.StileCarattere.Normale)
           rep.AddParagraph()
           rep.CreateParagraph(ReportEnums.TextAlignment.Justify)
           rep.AddPhrase("", dimTesto, ReportEnums.StileCarattere.Normale)
           rep.AddPhrase("", ReportEnums.FontType.Symbol, dimTesto, ReportEnums.StileCarattere.Corsivo)
           rep.AddPhrase("", dimTesto, ReportEnums.StileCarattere.Normale)
           rep.AddPhrase("", dimTesto, ReportEnums.StileCarattere.Normale)
           rep.AddPhrase("", ReportEnums.FontType.Symbol, dimTesto, ReportEnums.StileCarattere.Corsivo)
           rep.AddPhrase("", dimTesto, ReportEnums.StileCarattere.Normale)
           rep.AddPhrase("", dimTesto, ReportEnums.StileCarattere.Normale)
           rep.AddParagraph()
           rep.CreateParagraph(ReportEnums.TextAlignment.Justify)
           rep.AddPhrase("", dimTesto, ReportEnums.StileCarattere.Normale)
           rep.AddPhrase("", ReportEnums.FontType.Symbol, dimTesto, ReportEnums.StileCarattere.Corsivo)
           rep.AddPhrase("", dimTesto, ReportEnums.StileCarattere.Normale)
           rep.AddPhrase(", ", dimTesto, ReportEnums.StileCarattere.Normale)
           rep.AddPhrase("", ReportEnums.FontType.Symbol, dimTesto, ReportEnums.StileCarattere.Corsivo)
           rep.AddPhrase("", dimTesto, ReportEnums.StileCarattere.Normale)
           rep.AddPhrase("", dimTesto, ReportEnums.StileCarattere.Normale)
           rep.AddPhrase("", ReportEnums.FontType.Symbol, dimTesto, ReportEnums.StileCarattere.Corsivo)
           rep.AddPhrase("", dimTesto, ReportEnums.StileCarattere.Corsivo, ReportEnums.TextRise.InfSubscript)
           rep.AddPhrase("", dimTesto, ReportEnums.StileCarattere.Normale)
           rep.AddPhrase("", ReportEnums.FontType.Symbol, dimTesto, ReportEnums.StileCarattere.Corsivo)
           rep.AddPhrase("", dimTesto, ReportEnums.StileCarattere.Corsivo, ReportEnums.TextRise.InfSubscript)
           rep.AddPhrase("", dimTesto, ReportEnums.StileCarattere.Normale)
           rep.AddParagraph()
           rep.CreateParagraph(ReportEnums.TextAlignment.Justify)
           rep.AddPhrase("", dimTesto, ReportEnums.StileCarattere.Normale)
           rep.AddPhrase("", dimTesto, ReportEnums.StileCarattere.Corsivo)
           rep.AddPhrase("", ReportEnums.FontType.Symbol, dimTesto, ReportEnums.StileCarattere.Corsivo)
           rep.AddPhrase("", dimTesto, ReportEnums.StileCarattere.Normale)
           rep.AddPhrase("", ReportEnums.FontType.Symbol, dimTesto, ReportEnums.StileCarattere.Corsivo)
           rep.AddPhrase("", dimTesto, ReportEnums.StileCarattere.Normale)
           rep.AddPhrase("", dimTesto, ReportEnums.StileCarattere.Normale)
           rep.AddPhrase("", ReportEnums.FontType.Symbol, dimTesto, ReportEnums.StileCarattere.Corsivo)
           rep.AddPhrase("", dimTesto, ReportEnums.StileCarattere.Normale)
           rep.AddPhrase("", dimTesto, ReportEnums.StileCarattere.Normale)
           rep.AddParagraph()
           ' Six resource images follow one another, each separated from the next by a single-call
           ' paragraph.
           rep.AddImage(My.Resources.bcy, 30, ReportEnums.TextAlignment.Center)
           rep.AddParagraph("", ReportEnums.StileTesto.Normale, ReportEnums.TextAlignment.Justify)
           rep.AddImage(My.Resources.bcz, 30, ReportEnums.TextAlignment.Center)
           rep.AddParagraph("", ReportEnums.StileTesto.Normale, ReportEnums.TextAlignment.Justify)
           rep.AddImage(My.Resources.bda, 30, ReportEnums.TextAlignment.Center)
           rep.AddParagraph("", ReportEnums.StileTesto.Normale, ReportEnums.TextAlignment.Justify)
           rep.AddImage(My.Resources.bdb, 30, ReportEnums.TextAlignment.Center)
           rep.AddParagraph("", ReportEnums.StileTesto.Normale, ReportEnums.TextAlignment.Justify)
           rep.AddImage(My.Resources.bdc, 30, ReportEnums.TextAlignment.Center)
           rep.AddParagraph("", ReportEnums.StileTesto.Normale, ReportEnums.TextAlignment.Justify)
           rep.AddImage(My.Resources.bdd, 30, ReportEnums.TextAlignment.Center)
           rep.CreateParagraph(ReportEnums.TextAlignment.Justify)
           rep.AddPhrase("", dimTesto, ReportEnums.StileCarattere.Normale)
           ' The bold-italic fragment is set inside a normal paragraph rather than on a paragraph
           ' of its own.
           rep.AddPhrase("", dimTesto, ReportEnums.StileCarattere.GrassettoCorsivo)
           rep.AddPhrase("LCV", dimTesto, ReportEnums.StileCarattere.Normale)
           rep.AddParagraph()
           rep.AddSpace()
           rep.CreateParagraph(ReportEnums.TextAlignment.Justify)
           rep.AddPhrase("", dimTesto, ReportEnums.StileCarattere.Normale)
           rep.AddPhrase("", dimTesto, ReportEnums.StileCarattere.Corsivo)
           rep.AddPhrase("", dimTesto, ReportEnums.StileCarattere.Corsivo, ReportEnums.TextRise.InfSubscript)
           rep.AddPhrase("", dimTesto, ReportEnums.StileCarattere.Normale)
           rep.AddParagraph()
           rep.AddSpace()
           rep.CreateParagraph(ReportEnums.TextAlignment.Justify)
           rep.AddPhrase("", dimTesto, ReportEnums.StileCarattere.Normale)
           rep.AddPhrase("", dimTesto, ReportEnums.StileCarattere.Corsivo)
           rep.AddPhrase("", dimTesto, ReportEnums.StileCarattere.Corsivo, ReportEnums.TextRise.InfSubscript)
           rep.AddPhrase("", dimTesto, ReportEnums.StileCarattere.Normale)
           rep.AddParagraph()
           rep.AddSpace()
           rep.CreateParagraph(ReportEnums.TextAlignment.Justify)
           rep.AddPhrase("", dimTesto, ReportEnums.StileCarattere.Normale)
           rep.AddParagraph()
           ' Each image from here on follows the paragraph it belongs to, keeping the text and
           ' image order fixed.
           rep.AddImage(My.Resources.bde, 30, ReportEnums.TextAlignment.Center)
           rep.CreateParagraph(ReportEnums.TextAlignment.Justify)
           rep.AddPhrase("", dimTesto, ReportEnums.StileCarattere.Normale)
           rep.AddPhrase("", ReportEnums.FontType.Symbol, dimTesto, ReportEnums.StileCarattere.Corsivo)
           rep.AddPhrase("", dimTesto, ReportEnums.StileCarattere.Normale)
           rep.AddPhrase("", dimTesto, ReportEnums.StileCarattere.Normale)
           rep.AddPhrase("", ReportEnums.FontType.Symbol, dimTesto, ReportEnums.StileCarattere.Corsivo)
           rep.AddPhrase("", dimTesto, ReportEnums.StileCarattere.Normale)
           rep.AddPhrase("", dimTesto, ReportEnums.StileCarattere.Normale)
           rep.AddPhrase("", ReportEnums.FontType.Symbol, dimTesto, ReportEnums.StileCarattere.Corsivo)
           rep.AddPhrase("", dimTesto, ReportEnums.StileCarattere.Corsivo, ReportEnums.TextRise.InfSubscript)
           rep.AddPhrase("", dimTesto, ReportEnums.StileCarattere.Normale)
           rep.AddPhrase("", ReportEnums.FontType.Symbol, dimTesto, ReportEnums.StileCarattere.Corsivo)
           rep.AddPhrase("", dimTesto, ReportEnums.StileCarattere.Corsivo, ReportEnums.TextRise.InfSubscript)
           rep.AddPhrase("", dimTesto, ReportEnums.StileCarattere.Normale)
           rep.AddParagraph()
           rep.AddImage(My.Resources.bdf, 30, ReportEnums.TextAlignment.Center)
           rep.CreateParagraph(ReportEnums.TextAlignment.Justify)
           rep.AddPhrase("", dimTesto, ReportEnums.StileCarattere.Normale)
           rep.AddPhrase("", ReportEnums.FontType.Symbol, dimTesto, ReportEnums.StileCarattere.Corsivo)
           rep.AddPhrase("", dimTesto, ReportEnums.StileCarattere.Normale)
           rep.AddPhrase(", ", dimTesto, ReportEnums.StileCarattere.Normale)
           rep.AddPhrase("", ReportEnums.FontType.Symbol, dimTesto, ReportEnums.StileCarattere.Corsivo)
           rep.AddPhrase("", dimTesto, ReportEnums.StileCarattere.Normale)
           rep.AddPhrase("", dimTesto, ReportEnums.StileCarattere.Normale)
           rep.AddPhrase("", ReportEnums.FontType.Symbol, dimTesto, ReportEnums.StileCarattere.Corsivo)
           rep.AddPhrase("", dimTesto, ReportEnums.StileCarattere.Corsivo, ReportEnums.TextRise.InfSubscript)
           rep.AddPhrase("", dimTesto, ReportEnums.StileCarattere.Normale)
           rep.AddPhrase("", ReportEnums.FontType.Symbol, dimTesto, ReportEnums.StileCarattere.Corsivo)
           rep.AddPhrase("", dimTesto, ReportEnums.StileCarattere.Corsivo, ReportEnums.TextRise.InfSubscript)
           rep.AddPhrase("", dimTesto, ReportEnums.StileCarattere.Normale)
           rep.AddParagraph()
           rep.AddImage(My.Resources.bdg, 30, ReportEnums.TextAlignment.Center)
           rep.CreateParagraph(ReportEnums.TextAlignment.Justify)
           rep.AddPhrase("", dimTesto, ReportEnums.StileCarattere.Normale)
           rep.AddParagraph()
           rep.AddImage(My.Resources.bdh, 30, ReportEnums.TextAlignment.Center)
           ' The section ends with AddSpace(2), separating it from whatever GenerateReport writes
           ' next.
           rep.AddSpace(2)
       End Sub


       ''' <summary>
       ''' If the isMainReport flag is True each description of report will be added in the first of the report. 
       ''' Otherwise, the added description which is going to be added is only the included description of the element of StimeRegionali.Stime.
       ''' </summary>
       ''' <remarks>3.01.11</remarks>
       Friend Overrides Sub GenerateReport(ByVal rep As Report, ByVal includiDip As Boolean, ByVal addGraph As Boolean, ByVal theoryRef As Boolean, ByVal isMainReport As Boolean)
           ' Only the top-level call starts the report helper thread and keeps it for
           ' ReportCreated at the end. Nested calls, with isMainReport False, leave repThread as
           ' Nothing.
           Dim repThread As Thread = Nothing
           If isMainReport = True Then repThread = DormeTo.Common.Report.Helper.ReportStarted()
           If includiDip = True Then
               ' The station report is written first with isMainReport False, so it does not start
               ' its own report thread, and a new page separates it from this estimation.
               _dati.GenerateReport(rep, includiDip, addGraph, theoryRef, False)
               rep.NewPage()
           End If
           rep.AddParagraph("Stima con metodo Tcev", ReportEnums.StileTesto.Sottotitolo2, ReportEnums.TextAlignment.Left)
           ' A one-column, full-width table holds the estimation name as a single bold title cell.
           rep.CreateTable(1, 100.0!, 1, 2, 4, New Single() {100.0!})
           rep.AddCell(Nome, 16, ReportEnums.StileCarattere.Grassetto, ReportEnums.TextAlignment.Center, False, My.Settings.TableGrayLevel, 1, 1)
           rep.AddTable()
           rep.AddSpace(2)
           ' The description block is added only for a Descrizione that is neither Nothing nor
           ' empty.
           If Not Descrizione Is Nothing AndAlso Descrizione <> String.Empty Then
               rep.AddParagraph("Descrizione", ReportEnums.StileTesto.Sottotitolo3, ReportEnums.TextAlignment.Left)
               rep.AddParagraph(Descrizione, ReportEnums.StileTesto.Normale, ReportEnums.TextAlignment.Justify)
           End If
           rep.AddSpace(2)
           ' The shared theory section goes between the description and the results when theoryRef
           ' is set.
           If theoryRef = True Then Report(rep)
           rep.AddParagraph("Stime effettuate", ReportEnums.StileTesto.Sottotitolo3, ReportEnums.TextAlignment.Left)
           rep.CreateParagraph(ReportEnums.TextAlignment.Left)
           rep.AddPhrase("", 10, ReportEnums.StileCarattere.Grassetto)
           rep.AddPhrase(_dati.Nome, 11, ReportEnums.StileCarattere.Normale)
           rep.AddParagraph()
           rep.CreateParagraph(ReportEnums.TextAlignment.Left)
           rep.AddPhrase("Tipo: ", 10, ReportEnums.StileCarattere.Grassetto)
           ' TipoElaborazione supplies the text after the "Tipo: " label.
           rep.AddPhrase(TipoElaborazione, 11, ReportEnums.StileCarattere.Normale)
           rep.AddParagraph()
           rep.CreateParagraph(ReportEnums.TextAlignment.Left)
           rep.AddPhrase("Regionalizzazione: ", 10, ReportEnums.StileCarattere.Grassetto)
           rep.AddPhrase("", 11, ReportEnums.StileCarattere.Normale)
           rep.AddParagraph()
           Dim stazRep As StazioneMisura = Nothing
           ' DuratePresenti is only read from the concrete StazioneMisura. Other IStazioneMisura
           ' implementations get the count with no bracketed list of durations.
           If TypeOf _dati Is StazioneMisura Then stazRep = _dati
           Dim descrDurateStime As String = String.Empty
           If Not stazRep Is Nothing Then descrDurateStime = _
               " (" & stazRep.DuratePresenti & ")"
           rep.CreateParagraph(ReportEnums.TextAlignment.Left)
           rep.AddPhrase("Stime elaborate: ", 10, ReportEnums.StileCarattere.Grassetto)
           ' Shows the number of estimates, followed when available by the durations present in
           ' the station. The two can differ, because Calcolo skips invalid series.
           rep.AddPhrase(_elaborazioni.Count.ToString & descrDurateStime, 11, ReportEnums.StileCarattere.Normale)
           rep.AddParagraph()
           Dim durateString As String = String.Empty
           ' The bracketed list of valid durations is added only when at least one estimate is
           ' computed; otherwise the line shows just the count 0.
           If ElaborazioniValide > 0 Then
               durateString = " (" & DescrElaborazioniValide & ")"
           End If
           rep.CreateParagraph(ReportEnums.TextAlignment.Left)
           rep.AddPhrase("Stime valide: ", 10, ReportEnums.StileCarattere.Grassetto)
           rep.AddPhrase(ElaborazioniValide.ToString & durateString, 11, ReportEnums.StileCarattere.Normale)
           rep.AddParagraph()
           rep.AddSpace(2)
           rep.AddParagraph("Parametri risultanti", ReportEnums.StileTesto.Sottotitolo3, ReportEnums.TextAlignment.Left)
           ' wrk holds column widths in percent and has Count + 1 elements, because a VB array
           ' bound is the last index. The first column gets 30 and the duration columns share the
           ' remaining 70. With 4 estimates each gets 17.5; with none the loop is skipped and wrk
           ' keeps only the 30.
           Dim wrk(_elaborazioni.Count) As Single
           wrk(0) = 30.0F
           For i As Integer = 1 To _elaborazioni.Count
               wrk(i) = (100 - wrk(0)) / _elaborazioni.Count
           Next
           ' The column count Count + 1 must equal the length of wrk.
           rep.CreateTable(_elaborazioni.Count + 1, 85.0!, 0.0!, 2.0F, 2.0F, wrk)
           ' The header takes two rows. "Parametri" covers both rows in the first column, "Durate
           ' di pioggia" spans all duration columns on the first row, and the loop below fills the
           ' second row with one duration per estimate.
           rep.AddCell("Parametri", 8, ReportEnums.StileCarattere.Grassetto, ReportEnums.TextAlignment.Center, True, My.Settings.TableGrayLevel, 1, 2)
           rep.AddCell("Durate di pioggia", 8, ReportEnums.StileCarattere.Grassetto, ReportEnums.TextAlignment.Center, True, My.Settings.TableGrayLevel, _elaborazioni.Count, 1)
           For Each s As StatisticaTcev In _elaborazioni
               rep.AddCell(Common.Helper.TestoDurata(s.SerieDati.Durata), 8, ReportEnums.StileCarattere.Grassetto, ReportEnums.TextAlignment.Center, True, My.Settings.TableGrayLevel, 1, 1)
           Next
           rep.EndTableHeader()
           ' Sample statistics are computed from each series' raw data for every estimate,
           ' computed or not, so the first three data rows never show "-".
           Dim ss As New List(Of Stat.Serie)
           For i As Integer = 0 To _elaborazioni.Count - 1
               Dim s As New Stat.Serie(_elaborazioni(i).SerieDati.Dati, _elaborazioni(i).SerieDati)
               ' StatisticheCampione runs before NumeroDati, Media and Sqm are read in the rows
               ' below.
               s.StatisticheCampione()
               ss.Add(s)
           Next

           ' Each row is a label cell followed by exactly one cell per estimate, keeping every row
           ' Count + 1 cells wide as the table needs. These three rows show NumeroDati, Media and
           ' Sqm from the sample statistics.
           rep.AddCell("y", 8, ReportEnums.StileCarattere.Normale, ReportEnums.TextAlignment.Center, True, My.Settings.TableGrayLevel, 1, 1)
           For Each s As Stat.Serie In ss
               rep.AddCell(rep.NumberToString(s.NumeroDati, 0), 9, ReportEnums.StileCarattere.Normale, ReportEnums.TextAlignment.Center, False, 1.0F, 1, 1)
           Next
           rep.AddCell("L1", 8, ReportEnums.StileCarattere.Normale, ReportEnums.TextAlignment.Center, True, My.Settings.TableGrayLevel, 1, 1)
           For Each s As Stat.Serie In ss
               rep.AddCell(rep.NumberToString(s.Media, 2), 9, ReportEnums.StileCarattere.Normale, ReportEnums.TextAlignment.Center, False, 1.0F, 1, 1)
           Next
           rep.AddCell("L2", 8, ReportEnums.StileCarattere.Normale, ReportEnums.TextAlignment.Center, True, My.Settings.TableGrayLevel, 1, 1)
           For Each s As Stat.Serie In ss
               rep.AddCell(rep.NumberToString(s.Sqm, 2), 9, ReportEnums.StileCarattere.Normale, ReportEnums.TextAlignment.Center, False, 1.0F, 1, 1)
           Next
           ' This cell spans all Count + 1 columns with a white background and a smaller size,
           ' acting as a separator row between blocks of the table.
           rep.AddCell("LCV", 3, ReportEnums.StileCarattere.Normale, ReportEnums.TextAlignment.Left, True, 1.0!, _elaborazioni.Count + 1, 1)

           ' Tipo selects the parameter rows that follow; a value other than the three levels adds
           ' none, and the table ends after the separator. Estimates that are not computed show
           ' "-" in every parameter row, so the column count stays fixed.
           If Tipo = TipoStimaTcev.Livello_0 Then
               ' Level 0 prints L-Skew and τ, a separator, then λ1, ϑ1, λ2 and ϑ2, with no
               ' regionalization or regime headings.
               rep.AddCell("L-Skew", 8, ReportEnums.StileCarattere.Normale, ReportEnums.TextAlignment.Center, True, My.Settings.TableGrayLevel, 1, 1)
               For Each el As StatisticaTcev In _elaborazioni
                   If el.IsCalcolato Then
                       rep.AddCell(rep.NumberToString(el.DatiDistribuzione.Ls, My.Settings.nbDecParProbab), 9, ReportEnums.StileCarattere.Normale, ReportEnums.TextAlignment.Center, False, 1.0F, 1, 1)
                   Else
                       rep.AddCell("-", 9, ReportEnums.StileCarattere.Normale, ReportEnums.TextAlignment.Center, False, 1.0F, 1, 1)
                   End If
               Next
               rep.AddCell("τ", 8, ReportEnums.StileCarattere.Normale, ReportEnums.TextAlignment.Center, True, My.Settings.TableGrayLevel, 1, 1)
               For Each el As StatisticaTcev In _elaborazioni
                   If el.IsCalcolato Then
                       rep.AddCell(rep.NumberToString(el.DatiDistribuzione.Ts, My.Settings.nbDecParProbab), 9, ReportEnums.StileCarattere.Normale, ReportEnums.TextAlignment.Center, False, 1.0F, 1, 1)
                   Else
                       rep.AddCell("-", 9, ReportEnums.StileCarattere.Normale, ReportEnums.TextAlignment.Center, False, 1.0F, 1, 1)
                   End If
               Next
               ' Separates the shape parameters above from the four distribution parameters below.
               rep.AddCell("LCV", 3, ReportEnums.StileCarattere.Normale, ReportEnums.TextAlignment.Left, True, 1.0!, _elaborazioni.Count + 1, 1)
               rep.AddCell("λ1", 8, ReportEnums.StileCarattere.Normale, ReportEnums.TextAlignment.Center, True, My.Settings.TableGrayLevel, 1, 1)
               For Each el As StatisticaTcev In _elaborazioni
                   If el.IsCalcolato Then
                       rep.AddCell(rep.NumberToString(el.DatiDistribuzione.L1, My.Settings.nbDecParProbab), 9, ReportEnums.StileCarattere.Normale, ReportEnums.TextAlignment.Center, False, 1.0F, 1, 1)
                   Else
                       rep.AddCell("-", 9, ReportEnums.StileCarattere.Normale, ReportEnums.TextAlignment.Center, False, 1.0F, 1, 1)
                   End If
               Next
               rep.AddCell("ϑ1", 8, ReportEnums.StileCarattere.Normale, ReportEnums.TextAlignment.Center, True, My.Settings.TableGrayLevel, 1, 1)
               For Each el As StatisticaTcev In _elaborazioni
                   If el.IsCalcolato Then
                       rep.AddCell(rep.NumberToString(el.DatiDistribuzione.T1, My.Settings.nbDecParProbab), 9, ReportEnums.StileCarattere.Normale, ReportEnums.TextAlignment.Center, False, 1.0F, 1, 1)
                   Else
                       rep.AddCell("-", 9, ReportEnums.StileCarattere.Normale, ReportEnums.TextAlignment.Center, False, 1.0F, 1, 1)
                   End If
               Next
               rep.AddCell("λ2", 8, ReportEnums.StileCarattere.Normale, ReportEnums.TextAlignment.Center, True, My.Settings.TableGrayLevel, 1, 1)
               For Each el As StatisticaTcev In _elaborazioni
                   If el.IsCalcolato Then
                       rep.AddCell(rep.NumberToString(el.DatiDistribuzione.L2, My.Settings.nbDecParProbab), 9, ReportEnums.StileCarattere.Normale, ReportEnums.TextAlignment.Center, False, 1.0F, 1, 1)
                   Else
                       rep.AddCell("-", 9, ReportEnums.StileCarattere.Normale, ReportEnums.TextAlignment.Center, False, 1.0F, 1, 1)
                   End If
               Next
               rep.AddCell("ϑ2", 8, ReportEnums.StileCarattere.Normale, ReportEnums.TextAlignment.Center, True, My.Settings.TableGrayLevel, 1, 1)
               For Each el As StatisticaTcev In _elaborazioni
                   If el.IsCalcolato Then
                       rep.AddCell(rep.NumberToString(el.DatiDistribuzione.T2, My.Settings.nbDecParProbab), 9, ReportEnums.StileCarattere.Normale, ReportEnums.TextAlignment.Center, False, 1.0F, 1, 1)
                   Else
                       rep.AddCell("-", 9, ReportEnums.StileCarattere.Normale, ReportEnums.TextAlignment.Center, False, 1.0F, 1, 1)
                   End If
               Next
           ElseIf Tipo = TipoStimaTcev.Livello_1 Then
               ' Level 1 first prints a full-width "Regionalizzazione" heading and a row of
               ' DescrReg texts. These texts are shown even for estimates that are not computed.
               rep.AddCell("Regionalizzazione", 8, ReportEnums.StileCarattere.Grassetto, ReportEnums.TextAlignment.Center, True, My.Settings.TableGrayLevel, _elaborazioni.Count + 1, 1)
               rep.AddCell("Descrizione", 8, ReportEnums.StileCarattere.Normale, ReportEnums.TextAlignment.Center, True, My.Settings.TableGrayLevel, 1, 1)
               For Each el As StatisticaTcev In _elaborazioni
                   rep.AddCell(el.DescrReg, 9, ReportEnums.StileCarattere.Normale, ReportEnums.TextAlignment.Center, False, 1.0F, 1, 1)
               Next
               rep.AddCell("L-Skew", 8, ReportEnums.StileCarattere.Normale, ReportEnums.TextAlignment.Center, True, My.Settings.TableGrayLevel, 1, 1)
               For Each el As StatisticaTcev In _elaborazioni
                   If el.IsCalcolato Then
                       rep.AddCell(rep.NumberToString(el.DatiDistribuzione.Ls, My.Settings.nbDecParProbab), 9, ReportEnums.StileCarattere.Normale, ReportEnums.TextAlignment.Center, False, 1.0F, 1, 1)
                   Else
                       rep.AddCell("-", 9, ReportEnums.StileCarattere.Normale, ReportEnums.TextAlignment.Center, False, 1.0F, 1, 1)
                   End If
               Next
               rep.AddCell("τ", 8, ReportEnums.StileCarattere.Normale, ReportEnums.TextAlignment.Center, True, My.Settings.TableGrayLevel, 1, 1)
               For Each el As StatisticaTcev In _elaborazioni
                   If el.IsCalcolato Then
                       rep.AddCell(rep.NumberToString(el.DatiDistribuzione.Ts, My.Settings.nbDecParProbab), 9, ReportEnums.StileCarattere.Normale, ReportEnums.TextAlignment.Center, False, 1.0F, 1, 1)
                   Else
                       rep.AddCell("-", 9, ReportEnums.StileCarattere.Normale, ReportEnums.TextAlignment.Center, False, 1.0F, 1, 1)
                   End If
               Next
               rep.AddCell("LCV", 3, ReportEnums.StileCarattere.Normale, ReportEnums.TextAlignment.Left, True, 1.0!, _elaborazioni.Count + 1, 1)
               ' A full-width heading row introduces the four distribution parameters for level 1.
               rep.AddCell("Primo regime", 8, ReportEnums.StileCarattere.Grassetto, ReportEnums.TextAlignment.Center, True, My.Settings.TableGrayLevel, _elaborazioni.Count + 1, 1)
               rep.AddCell("λ1", 8, ReportEnums.StileCarattere.Normale, ReportEnums.TextAlignment.Center, True, My.Settings.TableGrayLevel, 1, 1)
               For Each el As StatisticaTcev In _elaborazioni
                   If el.IsCalcolato Then
                       rep.AddCell(rep.NumberToString(el.DatiDistribuzione.L1, My.Settings.nbDecParProbab), 9, ReportEnums.StileCarattere.Normale, ReportEnums.TextAlignment.Center, False, 1.0F, 1, 1)
                   Else
                       rep.AddCell("-", 9, ReportEnums.StileCarattere.Normale, ReportEnums.TextAlignment.Center, False, 1.0F, 1, 1)
                   End If
               Next
               rep.AddCell("ϑ1", 8, ReportEnums.StileCarattere.Normale, ReportEnums.TextAlignment.Center, True, My.Settings.TableGrayLevel, 1, 1)
               For Each el As StatisticaTcev In _elaborazioni
                   If el.IsCalcolato Then
                       rep.AddCell(rep.NumberToString(el.DatiDistribuzione.T1, My.Settings.nbDecParProbab), 9, ReportEnums.StileCarattere.Normale, ReportEnums.TextAlignment.Center, False, 1.0F, 1, 1)
                   Else
                       rep.AddCell("-", 9, ReportEnums.StileCarattere.Normale, ReportEnums.TextAlignment.Center, False, 1.0F, 1, 1)
                   End If
               Next
               rep.AddCell("λ2", 8, ReportEnums.StileCarattere.Normale, ReportEnums.TextAlignment.Center, True, My.Settings.TableGrayLevel, 1, 1)
               For Each el As StatisticaTcev In _elaborazioni
                   If el.IsCalcolato Then
                       rep.AddCell(rep.NumberToString(el.DatiDistribuzione.L2, My.Settings.nbDecParProbab), 9, ReportEnums.StileCarattere.Normale, ReportEnums.TextAlignment.Center, False, 1.0F, 1, 1)
                   Else
                       rep.AddCell("-", 9, ReportEnums.StileCarattere.Normale, ReportEnums.TextAlignment.Center, False, 1.0F, 1, 1)
                   End If
               Next
               rep.AddCell("ϑ2", 8, ReportEnums.StileCarattere.Normale, ReportEnums.TextAlignment.Center, True, My.Settings.TableGrayLevel, 1, 1)
               For Each el As StatisticaTcev In _elaborazioni
                   If el.IsCalcolato Then
                       rep.AddCell(rep.NumberToString(el.DatiDistribuzione.T2, My.Settings.nbDecParProbab), 9, ReportEnums.StileCarattere.Normale, ReportEnums.TextAlignment.Center, False, 1.0F, 1, 1)
                   Else
                       rep.AddCell("-", 9, ReportEnums.StileCarattere.Normale, ReportEnums.TextAlignment.Center, False, 1.0F, 1, 1)
                   End If
               Next
           ElseIf Tipo = TipoStimaTcev.Livello_2 Then
               ' Level 2 uses the same headings as level 1 but puts λ1 before the separator, so
               ' its "Primo regime" block holds only ϑ1, λ2 and ϑ2.
               rep.AddCell("Regionalizzazione", 8, ReportEnums.StileCarattere.Grassetto, ReportEnums.TextAlignment.Center, True, My.Settings.TableGrayLevel, _elaborazioni.Count + 1, 1)
               rep.AddCell("Descrizione", 8, ReportEnums.StileCarattere.Normale, ReportEnums.TextAlignment.Center, True, My.Settings.TableGrayLevel, 1, 1)
               For Each el As StatisticaTcev In _elaborazioni
                   rep.AddCell(el.DescrReg, 9, ReportEnums.StileCarattere.Normale, ReportEnums.TextAlignment.Center, False, 1.0F, 1, 1)
               Next
               rep.AddCell("L-Skew", 8, ReportEnums.StileCarattere.Normale, ReportEnums.TextAlignment.Center, True, My.Settings.TableGrayLevel, 1, 1)
               For Each el As StatisticaTcev In _elaborazioni
                   If el.IsCalcolato Then
                       rep.AddCell(rep.NumberToString(el.DatiDistribuzione.Ls, My.Settings.nbDecParProbab), 9, ReportEnums.StileCarattere.Normale, ReportEnums.TextAlignment.Center, False, 1.0F, 1, 1)
                   Else
                       rep.AddCell("-", 9, ReportEnums.StileCarattere.Normale, ReportEnums.TextAlignment.Center, False, 1.0F, 1, 1)
                   End If
               Next
               rep.AddCell("τ", 8, ReportEnums.StileCarattere.Normale, ReportEnums.TextAlignment.Center, True, My.Settings.TableGrayLevel, 1, 1)
               For Each el As StatisticaTcev In _elaborazioni
                   If el.IsCalcolato Then
                       rep.AddCell(rep.NumberToString(el.DatiDistribuzione.Ts, My.Settings.nbDecParProbab), 9, ReportEnums.StileCarattere.Normale, ReportEnums.TextAlignment.Center, False, 1.0F, 1, 1)
                   Else
                       rep.AddCell("-", 9, ReportEnums.StileCarattere.Normale, ReportEnums.TextAlignment.Center, False, 1.0F, 1, 1)
                   End If
               Next
               rep.AddCell("λ1", 8, ReportEnums.StileCarattere.Normale, ReportEnums.TextAlignment.Center, True, My.Settings.TableGrayLevel, 1, 1)
               For Each el As StatisticaTcev In _elaborazioni
                   If el.IsCalcolato Then
                       rep.AddCell(rep.NumberToString(el.DatiDistribuzione.L1, My.Settings.nbDecParProbab), 9, ReportEnums.StileCarattere.Normale, ReportEnums.TextAlignment.Center, False, 1.0F, 1, 1)
                   Else
                       rep.AddCell("-", 9, ReportEnums.StileCarattere.Normale, ReportEnums.TextAlignment.Center, False, 1.0F, 1, 1)
                   End If
               Next
               rep.AddCell("LCV", 3, ReportEnums.StileCarattere.Normale, ReportEnums.TextAlignment.Left, True, 1.0!, _elaborazioni.Count + 1, 1)
               rep.AddCell("Primo regime", 8, ReportEnums.StileCarattere.Grassetto, ReportEnums.TextAlignment.Center, True, My.Settings.TableGrayLevel, _elaborazioni.Count + 1, 1)
               rep.AddCell("ϑ1", 8, ReportEnums.StileCarattere.Normale, ReportEnums.TextAlignment.Center, True, My.Settings.TableGrayLevel, 1, 1)
               For Each el As StatisticaTcev In _elaborazioni
                   If el.IsCalcolato Then
                       rep.AddCell(rep.NumberToString(el.DatiDistribuzione.T1, My.Settings.nbDecParProbab), 9, ReportEnums.StileCarattere.Normale, ReportEnums.TextAlignment.Center, False, 1.0F, 1, 1)
                   Else
                       rep.AddCell("-", 9, ReportEnums.StileCarattere.Normale, ReportEnums.TextAlignment.Center, False, 1.0F, 1, 1)
                   End If
               Next
               rep.AddCell("λ2", 8, ReportEnums.StileCarattere.Normale, ReportEnums.TextAlignment.Center, True, My.Settings.TableGrayLevel, 1, 1)
               For Each el As StatisticaTcev In _elaborazioni
                   If el.IsCalcolato Then
                       rep.AddCell(rep.NumberToString(el.DatiDistribuzione.L2, My.Settings.nbDecParProbab), 9, ReportEnums.StileCarattere.Normale, ReportEnums.TextAlignment.Center, False, 1.0F, 1, 1)
                   Else
                       rep.AddCell("-", 9, ReportEnums.StileCarattere.Normale, ReportEnums.TextAlignment.Center, False, 1.0F, 1, 1)
                   End If
               Next
               rep.AddCell("ϑ2", 8, ReportEnums.StileCarattere.Normale, ReportEnums.TextAlignment.Center, True, My.Settings.TableGrayLevel, 1, 1)
               For Each el As StatisticaTcev In _elaborazioni
                   If el.IsCalcolato Then
                       rep.AddCell(rep.NumberToString(el.DatiDistribuzione.T2, My.Settings.nbDecParProbab), 9, ReportEnums.StileCarattere.Normale, ReportEnums.TextAlignment.Center, False, 1.0F, 1, 1)
                   Else
                       rep.AddCell("-", 9, ReportEnums.StileCarattere.Normale, ReportEnums.TextAlignment.Center, False, 1.0F, 1, 1)
                   End If
               Next
           End If
           rep.AddTable()
           rep.AddSpace(2)
           rep.AddParagraph("Parametro di scala e funzione di crescita", ReportEnums.StileTesto.Sottotitolo3, ReportEnums.TextAlignment.Left)
           ' Two-column table split 25/75, holding the estimate name and an image of its formula.
           ' Estimates that are not computed are left out entirely, so this table can have no
           ' rows.
           rep.CreateTable(2, 85.0!, 0.0!, 2.0F, 2.0F, New Single() {25.0F, 75.0F})
           For Each el As StatisticaTcev In _elaborazioni
               If el.IsCalcolato Then
                   rep.AddCell(el.Nome, 8, ReportEnums.StileCarattere.Grassetto, ReportEnums.TextAlignment.Left, False, My.Settings.TableGrayLevel, 1, 1)
                   ' FormulaToImage renders from the estimate's CalcTcev object, using the Tcev
                   ' formula kind.
                   rep.AddCell(Common.Helper.FormulaToImage(el.CalcTcev, Common.Helper.TipoFormula.Tcev), 50, 1.0F, 1, 1, ReportEnums.TextAlignment.Left)
               End If
           Next
           rep.AddTable()
           rep.AddSpace(2)
           rep.AddParagraph("Curva di crescita", ReportEnums.StileTesto.Sottotitolo3, ReportEnums.TextAlignment.Left)
           rep.CreateTable(2, 85.0!, 0.0!, 2.0F, 2.0F, New Single() {25.0F, 75.0F})
           For Each el As StatisticaTcev In _elaborazioni
               If el.IsCalcolato Then
                   ' CalcoloEta runs on the estimate's CalcTcev before its growth-curve formula is
                   ' drawn. The code calls it before every read of growth-curve output, here and
                   ' in the growth-factor table below.
                   el.CalcTcev.CalcoloEta()
                   rep.AddCell(el.Nome, 8, ReportEnums.StileCarattere.Grassetto, ReportEnums.TextAlignment.Left, False, My.Settings.TableGrayLevel, 1, 1)
                   rep.AddCell(Common.Helper.FormulaToImage(el.CalcTcev, Common.Helper.TipoFormula.CurvaCrescita), 45, 1.0F, 1, 1, ReportEnums.TextAlignment.Left)
               End If
           Next
           rep.AddTable()
           rep.AddSpace(2)

           ' Return periods in years for the quantile and growth-factor tables: nine rows each, in
           ' this order.
           Dim vetArrF() As Double = New Double(8) {2.0, 5, 10, 20, 50, 100, 200, 500, 1000}

           rep.AddParagraph("Valori dei frattili", ReportEnums.StileTesto.Sottotitolo3, ReportEnums.TextAlignment.Left)
           ' wrk is reused with the same widths, since the number of estimates has not changed
           ' since the parameter table.
           wrk(0) = 30.0
           For i As Integer = 1 To _elaborazioni.Count
               wrk(i) = (100 - wrk(0)) / _elaborazioni.Count
           Next

           rep.CreateTable(_elaborazioni.Count + 1, 85.0!, 0.0!, 2.0F, 2.0F, wrk)
           ' Same two-row header layout as the parameter table, with "F" in place of "Parametri".
           rep.AddCell("F", 8, ReportEnums.StileCarattere.Grassetto, ReportEnums.TextAlignment.Center, True, My.Settings.TableGrayLevel, 1, 2)

           rep.AddCell("Durate di pioggia", 8, ReportEnums.StileCarattere.Grassetto, ReportEnums.TextAlignment.Center, True, My.Settings.TableGrayLevel, _elaborazioni.Count, 1)

           For Each stima As StatisticaTcev In _elaborazioni
               rep.AddCell(Common.Helper.TestoDurata(stima.SerieDati.Durata), 8, ReportEnums.StileCarattere.Grassetto, ReportEnums.TextAlignment.Center, True, My.Settings.TableGrayLevel, 1, 1)
           Next

           rep.EndTableHeader()
           ' One row per return period, labelled with the value followed by " anni". Each computed
           ' estimate gets CalcTcev.Frattile at that period, formatted by NumberToString with 2;
           ' the others get "-".
           For i As Integer = 0 To vetArrF.Length - 1
               rep.AddCell(vetArrF(i).ToString & " anni", 8, ReportEnums.StileCarattere.Normale, ReportEnums.TextAlignment.Center, True, My.Settings.TableGrayLevel, 1, 1)
               For Each el As StatisticaTcev In _elaborazioni
                   If el.IsCalcolato Then
                       rep.AddCell(rep.NumberToString(el.CalcTcev.Frattile(vetArrF(i)), 2), 9, ReportEnums.StileCarattere.Normale, ReportEnums.TextAlignment.Center, False, 1.0F, 1, 1)
                   Else
                       rep.AddCell("-", 9, ReportEnums.StileCarattere.Normale, ReportEnums.TextAlignment.Center, False, 1.0F, 1, 1)
                   End If
               Next
           Next
           rep.AddTable()
           rep.AddSpace(2)

           rep.AddParagraph("Fattori di crescita", ReportEnums.StileTesto.Sottotitolo3, ReportEnums.TextAlignment.Left)
           ' Widths are set again for the growth-factor table, identical to the two earlier
           ' tables.
           wrk(0) = 30.0
           For i As Integer = 1 To _elaborazioni.Count
               wrk(i) = (100 - wrk(0)) / _elaborazioni.Count
           Next
           rep.CreateTable(_elaborazioni.Count + 1, 85.0!, 0.0!, 2.0F, 2.0F, wrk)
           rep.AddCell("F", 8, ReportEnums.StileCarattere.Grassetto, ReportEnums.TextAlignment.Center, True, My.Settings.TableGrayLevel, 1, 2)
           rep.AddCell("Durate di pioggia", 8, ReportEnums.StileCarattere.Grassetto, ReportEnums.TextAlignment.Center, True, My.Settings.TableGrayLevel, _elaborazioni.Count, 1)

           For Each stima As StatisticaTcev In _elaborazioni
               rep.AddCell(Common.Helper.TestoDurata(stima.SerieDati.Durata), 8, ReportEnums.StileCarattere.Grassetto, ReportEnums.TextAlignment.Center, True, My.Settings.TableGrayLevel, 1, 1)
           Next

           rep.EndTableHeader()

           For i As Integer = 0 To vetArrF.Length - 1
               rep.AddCell(vetArrF(i).ToString & " anni", 8, ReportEnums.StileCarattere.Normale, ReportEnums.TextAlignment.Center, True, My.Settings.TableGrayLevel, 1, 1)
               For Each el As StatisticaTcev In _elaborazioni
                   If el.IsCalcolato Then
                       ' CalcoloEta runs before every FattoreCrescita call, so for each computed
                       ' estimate it runs once per return period, nine times in all.
                       el.CalcTcev.CalcoloEta()
                       rep.AddCell(rep.NumberToString(el.CalcTcev.FattoreCrescita(vetArrF(i)), 2), 9, ReportEnums.StileCarattere.Normale, ReportEnums.TextAlignment.Center, False, 1.0F, 1, 1)
                   Else
                       rep.AddCell("-", 9, ReportEnums.StileCarattere.Normale, ReportEnums.TextAlignment.Center, False, 1.0F, 1, 1)
                   End If
               Next
           Next
           rep.AddTable()
           rep.AddSpace(2)

           ' When addGraph is set, each computed estimate gets a fresh chart sized from the
           ' settings. The estimate's Plot fills it, and it is added as an image captioned with
           ' the estimation name, the estimate name and its duration text.
           If addGraph = True Then
               For Each el As StatisticaTcev In _elaborazioni
                   If el.IsCalcolato Then
                       Dim gr As Grafico = ElabStimaMista.PrepareChart(My.Settings.LarghGraficoReport, My.Settings.AltGraficoReport)
                       el.Plot(gr)
                       rep.AddImage(gr.GetGrafico, Nome & "" & el.Nome & "" & Common.Helper.TestoDurata(el.SerieDati.Durata), 100)
                       ' No space follows the graph of the last list entry. The test uses list
                       ' position, so if the last entry is not computed, the last drawn graph is
                       ' still followed by a space.
                       If _elaborazioni.IndexOf(el) >= _elaborazioni.Count - 1 Then
                           Continue For
                       End If
                       rep.AddSpace()
                   End If
               Next
           End If

           ' The report thread is handed to ReportCreated only when this call started it.
           If Not repThread Is Nothing Then DormeTo.Common.Report.Helper.ReportCreated(repThread)
       End Sub

End Class
