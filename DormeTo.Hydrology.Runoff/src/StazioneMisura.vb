' Models a measuring station that owns a collection of observation series, checks whether that set
' is usable, and writes a report of its data and per-series statistics. Property setters and the
' series add/remove methods first raise an undo record through ModifiedData, then change state.
' The add/remove methods then notify StazioneModificata listeners. Each owned series gets a
' handler that forwards its own changes to those listeners as a change of the station. That
' handler is attached when a series is added, copied or deserialized, and detached on removal or
' Dispose. CreateReport asks for a file path and delegates the content to GenerateReport.
Imports DormeTo.Hydrology.Runoff.Enums
Imports DormeTo.Hydrology.Runoff.Interfaces
Imports DormeTo.Hydrology.Common.HydrologicGraph
Imports DormeTo.Hydrology.Runoff.Delegates
Imports DormeTo.Hydrology.Runoff.Common.Helper
Imports DormeTo.Common.Undo
Imports DormeTo.Common.Undo.Enums
Imports DormeTo.Common.Report.Enums

#Region " Classe Stazione di misura "

<Serializable()> _
Public Class StazioneMisura : Inherits BaseObject : Implements IStazioneMisura

#Region "Costructors"
       ''' <summary>
       ''' Field initializers run before the body of Sub New, so _serieDati already exists here and
       ''' the collection is told its owner before any series is added.
       ''' </summary>
       Sub New()
           SerieDati.Parent = Me
       End Sub
#End Region
#Region " Proprieta' private "

       Private _codiceStazione As String
       Private _bacino As String
       Private _comune As String
       Private _quota As Single
       Private _latitudine As String
       Private _longitudine As String
       ''' <summary>
       ''' Owned series; the loops below read each element as SerieOsservazioni, so every element is
       ''' expected to be of that type or the cast in For Each fails.
       ''' </summary>
       Private _serieDati As New BaseObjectCollection(Of ISerie)
       ''' <summary>
       ''' Not serialized, so a deserialized station starts with no listeners and they must
       ''' subscribe again through StazioneModificata.
       ''' </summary>
       <NonSerialized()> _
       Private _stazioneModificata As StazioneModificataDelegate

#End Region
#Region " Proprieta' Publiche "
       Public Property CodiceStazione() As String Implements IStazioneMisura.CodiceStazione
           Get
               Return _codiceStazione
           End Get
           Set(ByVal value As String)

               ' The undo record is raised only when the value really changes and before the field
               ' is assigned, so the handler still sees the old value through Me; the assignment
               ' itself happens in every case. Each setter below follows the same pattern.
               If ModifiedData IsNot Nothing AndAlso MainUndoRedo.PropertyCompare(_codiceStazione, value) = False Then
                   ModifiedData.Invoke(Me, New UndoEventArgs.ModifiedEventArgs("Modificato codice stazione " & NomeCompleto, ChangeType.Properties, TestoCodiceStazione))
               End If

               _codiceStazione = value
           End Set
       End Property
       Public Property Bacino() As String Implements IStazioneMisura.Bacino
           Get
               Return _bacino
           End Get
           Set(ByVal value As String)

               If ModifiedData IsNot Nothing AndAlso MainUndoRedo.PropertyCompare(_bacino, value) = False Then
                   ModifiedData.Invoke(Me, New UndoEventArgs.ModifiedEventArgs("Modificato bacino " & NomeCompleto, ChangeType.Properties, TestoBacino))
               End If

               _bacino = value
           End Set
       End Property
       Public Property Comune() As String Implements IStazioneMisura.Comune
           Get
               Return _comune
           End Get
           Set(ByVal value As String)

               If ModifiedData IsNot Nothing AndAlso MainUndoRedo.PropertyCompare(_comune, value) = False Then
                   ModifiedData.Invoke(Me, New UndoEventArgs.ModifiedEventArgs("Modificato localita' " & NomeCompleto, ChangeType.Properties, TestoComune))
               End If

               _comune = value
           End Set
       End Property
       Public Property Quota() As Single Implements IStazioneMisura.Quota
           Get
               Return _quota
           End Get
           Set(ByVal value As Single)

               If ModifiedData IsNot Nothing AndAlso MainUndoRedo.PropertyCompare(_quota, value) = False Then
                   ModifiedData.Invoke(Me, New UndoEventArgs.ModifiedEventArgs("Modificato quota " & NomeCompleto, ChangeType.Properties, TestoQuota))
               End If

               _quota = value
           End Set
       End Property
       Public Property Latitudine() As String Implements IStazioneMisura.Latitudine
           Get
               Return _latitudine
           End Get
           Set(ByVal value As String)

               If ModifiedData IsNot Nothing AndAlso MainUndoRedo.PropertyCompare(_latitudine, value) = False Then
                   ModifiedData.Invoke(Me, New UndoEventArgs.ModifiedEventArgs("Modificato latitudine " & NomeCompleto, ChangeType.Properties, TestoLatitudine))
               End If

               _latitudine = value
           End Set
       End Property
       Public Property Longitudine() As String Implements IStazioneMisura.Longitudine
           Get
               Return _longitudine
           End Get
           Set(ByVal value As String)

               If ModifiedData IsNot Nothing AndAlso MainUndoRedo.PropertyCompare(_longitudine, value) = False Then
                   ModifiedData.Invoke(Me, New UndoEventArgs.ModifiedEventArgs("Modificato longitudine " & NomeCompleto, ChangeType.Properties, TestoLongitudine))
               End If

               _longitudine = value
           End Set
       End Property
       Public ReadOnly Property SerieDati As BaseObjectCollection(Of ISerie) Implements IStazioneMisura.SerieDati
           Get
               Return _serieDati
           End Get
       End Property
       ''' <summary>
       ''' A station is usable only with at least three valid series and no two series of the same
       ''' duration. For example, four series with durations 1, 3, 6, 12 and three of them valid
       ''' pass; durations 1, 1, 6, 12 fail whatever their validity.
       ''' </summary>
       Public ReadOnly Property IsStazioneValida As Boolean Implements IStazioneMisura.IsStazioneValida
           Get
               If SerieValide < 3 OrElse DurateRipetute = True Then
                   Return False
               End If

               Return True
           End Get
       End Property
       ''' <summary>
       ''' Counts the series whose IsSerieValida is True; an empty collection gives 0.
       ''' </summary>
       Public ReadOnly Property SerieValide As Integer Implements IStazioneMisura.SerieValide
           Get
               Dim d As Integer = 0
               Dim sf As SerieOsservazioni
               For Each sf In _serieDati
                   If sf.IsSerieValida = True Then
                       d += 1
                   End If
               Next
               Return d
           End Get
       End Property
       ''' <summary>
       ''' Returns True as soon as a duration is met a second time. For durations 1, 3, 1 the third
       ''' item finds 1 already in the list. If the loop completes, every duration was distinct, so
       ''' d.Count equals the collection count and the result is False; an empty collection also
       ''' gives False.
       ''' </summary>
       Public ReadOnly Property DurateRipetute As Boolean Implements IStazioneMisura.DurateRipetute
           Get
               Dim d As New List(Of Integer)
               Dim sf As SerieOsservazioni
               For Each sf In _serieDati
                   If d.Contains(sf.Durata) Then
                       Return True
                   Else
                       d.Add(sf.Durata)
                   End If
               Next
               If d.Count = _serieDati.Count Then
                   Return False
               Else
                   Return True
               End If
           End Get
       End Property
       ''' <summary>
       ''' Empty text for a valid station, otherwise a message built from the missing valid series
       ''' and the duplicate-duration warning. For example, with one valid series mancanti is 3 - 1
       ''' = 2 and the "Presenta :" prefix is dropped.
       ''' </summary>
       Public ReadOnly Property StatoSerie As String
           Get
               If IsStazioneValida = True Then
                   Return String.Empty
               End If
               Dim scorrimento As String = String.Empty
               Dim errore As String = String.Empty
               If SerieValide < 3 Then
                   Dim valide As Integer = SerieValide
                   Dim mancanti As Integer
                   Dim presenta As String
                   Dim testoValide As String
                   Dim testoMancanti As String
                   mancanti = 3 - valide
                   presenta = "Presenta :"
                   testoMancanti = ""
                   testoValide = ""
                   If valide = 1 Then
                       presenta = ""
                       testoValide = ""
                   End If
                   If mancanti = 1 Then
                       testoMancanti = ""
                   End If
                   scorrimento = presenta & valide.ToString & TestoSerie & testoValide & testoMancanti & mancanti.ToString & TestoCheck
               End If

               If DurateRipetute = True Then
                   errore = TestoErrore
               End If
               Return scorrimento & errore
           End Get
       End Property
       ''' <summary>
       ''' Parameterized property used as a subscription point: the getter ignores remove, while the
       ''' setter removes value from the invocation list when remove is True and appends it when
       ''' False. Listeners must therefore assign with the index, not replace the delegate.
       ''' </summary>
       Public Property StazioneModificata(ByVal remove As Boolean) As StazioneModificataDelegate Implements IStazioneMisura.StazioneModificata
           Get
               Return _stazioneModificata
           End Get
           Set(ByVal value As StazioneModificataDelegate)
               If remove Then
                   _stazioneModificata = CType([Delegate].Remove(Me.StazioneModificata(False), value), StazioneModificataDelegate)
               Else
                   _stazioneModificata = CType([Delegate].Combine(Me.StazioneModificata(False), value), StazioneModificataDelegate)
               End If
           End Set
       End Property
       ''' <summary>
       ''' Joins the duration label of each series with a trailing space and then trims the last
       ''' one; with no series the result is an empty string.
       ''' </summary>
       Public ReadOnly Property DuratePresenti As String
           Get
               Dim d As String = String.Empty
               Dim sf As SerieOsservazioni
               For Each sf In _serieDati
                   d &= TestoDurata(sf.Durata) & " "
               Next
               If d.EndsWith(" ") = False Then
               Else
                   d = d.TrimEnd(" ".ToCharArray)
               End If
               Return d
           End Get
       End Property
       ''' <summary>
       ''' Integer.MaxValue is a sentinel that any real count replaces. For series of 20 and 35
       ''' values the result is 20. With no series the sentinel survives and -1 is returned, which
       ''' GenerateReport uses to skip the size rows.
       ''' </summary>
       Public ReadOnly Property MinDimensioneSerie As Integer
           Get

               Dim d As Integer = Integer.MaxValue

               For Each s As SerieOsservazioni In _serieDati
                   If s.Dati.Count < d Then
                       d = s.Dati.Count
                   End If
               Next

               If d <> Integer.MaxValue Then
                   Return d

               End If
               Return -1
           End Get
       End Property
       ''' <summary>
       ''' Mirror of MinDimensioneSerie using Integer.MinValue as the sentinel. For series of 20 and
       ''' 35 values the result is 35; with no series it is -1.
       ''' </summary>
       Public ReadOnly Property MaxDimensioneSerie As Integer
           Get
               Dim d As Integer = Integer.MinValue

               For Each s As SerieOsservazioni In _serieDati
                   If s.Dati.Count > d Then
                       d = s.Dati.Count
                   End If
               Next

               If d <> Integer.MinValue Then
                   Return d

               End If
               Return -1
           End Get
       End Property
       ''' <summary>
       ''' True as soon as one series is valid. With series present but none valid, the loop ends
       ''' without a Return and the getter yields the Boolean default, False. With no series it
       ''' returns False directly.
       ''' </summary>
       Public Overrides ReadOnly Property IsCalcolato() As Boolean Implements IBaseObject.IsCalcolato
           Get
               If _serieDati.Count > 0 Then
                   For Each sf As ISerie In _serieDati
                       If sf.IsSerieValida = True Then
                           Return True
                       End If
                   Next
               Else
                   Return False
               End If
           End Get
       End Property

       ''' <summary>
       ''' Order matters: the undo record, sent with Parent as sender and ChangeType.Add, is raised
       ''' before the series is added. The new series is then wired so its later changes reach
       ''' station listeners, and only then are listeners told about the addition.
       ''' </summary>
       Public Function AddSerie() As SerieOsservazioni
           Dim s As New SerieOsservazioni
           If ModifiedData IsNot Nothing Then
               ModifiedData.Invoke(Parent, New UndoEventArgs.ModifiedEventArgs("Aggiunta serie di osservazioni a " & Nome, ChangeType.Add, Me))
           End If
           _serieDati.Add(s)
           addEvent(s, False)

           If StazioneModificata(False) Is Nothing Then
           Else
               StazioneModificata(False).Invoke(Me, New RunoffEventArgs.StazioneModificataEventArgs(TipoModificaStazione.SerieAggiunta, s))
           End If
           Return s
       End Function

       ''' <summary>
       ''' The undo record is raised with the series itself as sender and its ID, before removal.
       ''' After removal the forwarding handler is detached, so the removed series no longer
       ''' notifies this station, and listeners receive SerieEliminata.
       ''' </summary>
       Public Sub RemoveSerie(ByVal s As SerieOsservazioni) Implements IStazioneMisura.RemoveSerie

           If ModifiedData IsNot Nothing Then
               ModifiedData.Invoke(s, New UndoEventArgs.ModifiedEventArgs("Eliminata serie di osservazioni a " & Nome, ChangeType.Properties, s.ID))
           End If

           _serieDati.Remove(s)
           addEvent(s, True)

           If StazioneModificata(False) Is Nothing Then
           Else
               StazioneModificata(False).Invoke(Me, New RunoffEventArgs.StazioneModificataEventArgs(TipoModificaStazione.SerieEliminata, s))
           End If
       End Sub

       ''' <summary>
       ''' A single Reset undo entry is recorded for the whole operation. The history flag is then
       ''' switched off while each series goes through RemoveSerie, and restored to its previous
       ''' value rather than forced on.
       ''' </summary>
       Public Sub RemoveAll() Implements IStazioneMisura.RemoveAll
           If ModifiedData IsNot Nothing Then
               ModifiedData.Invoke(Me.Parent, New UndoEventArgs.ModifiedEventArgs("Eliminate tutte le serie a " & Nome, ChangeType.Reset, Me))
           End If
           Dim x As Boolean = MainUndoRedo.AddToHistory
           MainUndoRedo.AddToHistory = False
           ' Series are first copied into a separate collection so that RemoveSerie does not
           ' change _serieDati while it is being enumerated.
           Dim daRimuovere As New Microsoft.VisualBasic.Collection
           Dim w As SerieOsservazioni
           For Each w In _serieDati
               daRimuovere.Add(w)
           Next
           For Each w In daRimuovere
               RemoveSerie(w)
           Next
           daRimuovere.Clear()
           MainUndoRedo.AddToHistory = x
       End Sub
       ''' <summary>
       ''' Series are copied one by one and added straight to the new station's collection,
       ''' bypassing AddSerie, so no undo record or add notification is raised. Each copy is wired
       ''' to the new station, not to this one. CopyProperties runs after the series are in place.
       ''' </summary>
       Public Overrides Function Copy() As IBaseObject
           Dim m As New StazioneMisura
           m.CodiceStazione = CodiceStazione

           For Each ps As ISerie In _serieDati
               Dim copia As ISerie = ps.Copy
               m.SerieDati.Add(copia)
               m.addEvent(copia, False)
           Next

           CopyProperties(m)

           Return m

       End Function

       ''' <summary>
       ''' Two stations match only if they are of exactly the same runtime type, share
       ''' CodiceStazione and have series matching pairwise in the same order. The same series in a
       ''' different order do not match. Bacino, Comune, Quota and the coordinates are not compared.
       ''' </summary>
       Public Overrides Function Match(ByVal el As IBaseObject) As Boolean
           If Me.GetType IsNot el.GetType Then
               Return False
           End If
           Dim k As StazioneMisura = CType(el, StazioneMisura)
           If k.CodiceStazione <> CodiceStazione Then
               Return False
           End If

           If k.SerieDati.Count <> SerieDati.Count Then
               Return False
           End If

           Dim j As Integer
           For j = 0 To SerieDati.Count - 1
               If SerieDati(j).Match(k.SerieDati(j)) = False Then
                   Return False
               End If
           Next

           Return True
       End Function
#End Region
#Region " EventsHandlers "
       ''' <summary>
       ''' Applies addEvent to every owned series: False attaches the forwarding handler, True
       ''' detaches it.
       ''' </summary>
       Private Sub addEvent(ByVal al As Boolean)
           Dim i As SerieOsservazioni
           For Each i In _serieDati
               addEvent(i, al)
           Next
       End Sub

       ''' <summary>
       ''' Passes a delegate to this class's forwarding handler through the series' indexed
       ''' property, using c as the index. AddSerie and Copy pass False, while RemoveSerie and
       ''' Dispose pass True.
       ''' </summary>
       Private Sub addEvent(ByVal s As SerieOsservazioni, ByVal c As Boolean)
           s(c) = New SerieModificataDelegate(AddressOf addEvent)
       End Sub

       ''' <summary>
       ''' Runs after deserialization to attach the forwarding handler to every series again, as
       ''' AddSerie would have done.
       ''' </summary>
       <System.Runtime.Serialization.OnDeserialized()> _
       Private Sub OndeserializedMethod(ByVal context As System.Runtime.Serialization.StreamingContext)
           addEvent(False)
       End Sub

       ''' <summary>
       ''' After base disposal, the handler is detached from every series so they stop calling back
       ''' into this station.
       ''' </summary>
       Protected Overrides Sub Dispose(ByVal disposing As Boolean)
           MyBase.Dispose(disposing)
           addEvent(True)
       End Sub

       ''' <summary>
       ''' Handler for any series change: it re-raises the change to station listeners as
       ''' SerieModificata, casting the sender to SerieOsservazioni.
       ''' </summary>
       Private Sub addEvent(ByVal s As Object, ByVal ev As RunoffEventArgs.SerieModificataEventArgs)
           If StazioneModificata(False) Is Nothing Then
           Else
               StazioneModificata(False).Invoke(Me, New RunoffEventArgs.StazioneModificataEventArgs(TipoModificaStazione.SerieModificata, CType(s, SerieOsservazioni)))
           End If
       End Sub
#End Region
#Region " Functions "
       ''' <summary>
       ''' Returns the first owned series whose Match accepts s, or Nothing when none does.
       ''' </summary>
       Friend Function GetMatchSerie(ByVal s As ISerie) As ISerie Implements IStazioneMisura.GetMatchSerie
           Dim d As ISerie
           For Each ds As ISerie In _serieDati
               d = ds
               If d.Match(s) Then
                   Return d
               End If
           Next
           Return Nothing
       End Function
       Friend Sub GenerateReport(ByVal rep As DormeTo.Common.Report.Report, includiDip As Boolean, addGraph As Boolean, theoryRef As Boolean, isMainReport As Boolean) Implements IStazioneMisura.GenerateReport

           Dim th As Threading.Thread = Nothing

           ' Only the top-level call starts the progress thread; nested calls pass isMainReport
           ' False and leave it Nothing, so the end of this method closes only a thread that was
           ' started here.
           If isMainReport = True Then
               th = DormeTo.Common.Report.Helper.ReportStarted()
           End If

           rep.AddParagraph("Dati stazione di misura", StileTesto.Titolo_3, TextAlignment.Left)

           rep.CreateTable(1, 100, 1, 2, 4, 100)
           rep.AddCell(Nome, 16, StileCarattere.Grassetto, TextAlignment.Center, False, My.Settings.TableGrayLevel, 1, 1)
           rep.AddTable()
           rep.AddSpace(2)
           If Descrizione Is Nothing OrElse Descrizione = String.Empty Then
           Else
               rep.AddParagraph("Descrizione", StileTesto.Paragrafo_Normale, TextAlignment.Left)
               rep.AddParagraph(Descrizione, StileTesto.corpo_testo, TextAlignment.Justified)
           End If
           rep.AddSpace(2)

           rep.AddParagraph("Localizzazione stazione di rilevamento", StileTesto.Paragrafo_Normale, TextAlignment.Left)
           rep.CreateParagraph(TextAlignment.Left)
           rep.AddPhrase("Codice stazione :", 10, StileCarattere.Grassetto)
           rep.AddPhrase(Me.CodiceStazione, 11, StileCarattere.normale)
           rep.AddParagraph()
           rep.CreateParagraph(TextAlignment.Left)
           rep.AddPhrase("Sigla bacino :", 10, StileCarattere.Grassetto)
           rep.AddPhrase(Me.Bacino, 11, StileCarattere.normale)
           rep.AddParagraph()
           rep.CreateParagraph(TextAlignment.Left)
           rep.AddPhrase("Localita' :", 10, StileCarattere.Grassetto)
           rep.AddPhrase(Me.Comune, 11, StileCarattere.normale)
           rep.AddParagraph()
           rep.CreateParagraph(TextAlignment.Left)
           rep.AddPhrase("Quota stazione :", 10, StileCarattere.Grassetto)
           rep.AddPhrase(rep.NumberToString(Me.Quota, 1) & " m slm", 11, StileCarattere.normale)
           rep.AddParagraph()
           rep.CreateParagraph(TextAlignment.Left)
           rep.AddPhrase("Latitudine :", 10, StileCarattere.Grassetto)
           rep.AddPhrase(Me.Latitudine, 11, StileCarattere.normale)
           rep.AddParagraph()
           rep.CreateParagraph(TextAlignment.Left)
           rep.AddPhrase("Longitudine :", 10, StileCarattere.Grassetto)
           rep.AddPhrase(Me.Longitudine, 11, StileCarattere.normale)
           rep.AddParagraph()
           rep.AddSpace(2)

           rep.AddParagraph("Coordinate geografiche stazione di rilevamento", StileTesto.Paragrafo_Normale, TextAlignment.Left)
           rep.CreateParagraph(TextAlignment.Left)
           rep.AddPhrase("Dimensione campione :", 10, StileCarattere.Grassetto)
           rep.AddPhrase(_serieDati.Count.ToString, 11, StileCarattere.normale)
           rep.AddParagraph()
           rep.CreateParagraph(TextAlignment.Left)
           rep.AddPhrase("Durate :", 10, StileCarattere.Grassetto)
           rep.AddPhrase(Me.DuratePresenti, 11, StileCarattere.normale)
           rep.AddParagraph()

           ' MinDimensioneSerie is -1 only when there are no series, so both size rows are skipped
           ' together in that case.
           If MinDimensioneSerie = -1 Then
           Else
               rep.CreateParagraph(TextAlignment.Left)
               rep.AddPhrase("Dimensione serie :", 10, StileCarattere.Grassetto)
               rep.AddPhrase(MinDimensioneSerie.ToString, 11, StileCarattere.normale)
               rep.AddParagraph()
           End If
           If MinDimensioneSerie <> -1 Then
               rep.CreateParagraph(TextAlignment.Left)
               rep.AddPhrase("Max:", 10, StileCarattere.Grassetto)
               rep.AddPhrase(MaxDimensioneSerie.ToString, 11, StileCarattere.normale)
               rep.AddParagraph()
           End If
           If DurateRipetute = True Then
               rep.CreateParagraph(TextAlignment.Left)
               rep.AddPhrase("Attenzione :", 10, StileCarattere.Grassetto)
               rep.AddPhrase(" La stazione ha piu' serie con la stessa durata.", 11, StileCarattere.Corsivo)
               rep.AddParagraph()
           End If

           rep.AddSpace()

           For Each sr As SerieOsservazioni In _serieDati
               rep.CreateTable(2, 85, 0, 0, 5, 30, 70)
               ' IndexOf plus 1 gives a 1-based series number in the table header.
               rep.AddCell("Numero " & (_serieDati.IndexOf(sr) + 1).ToString, 10, StileCarattere.Grassetto, TextAlignment.Right, True, My.Settings.TableGrayLevel, 2, 1)
               rep.EndTableHeader()
               rep.AddCell("Codice", 10, StileCarattere.Grassetto, TextAlignment.Right, False, 1, 1, 1)
               rep.AddCell(sr.Nome, 11, StileCarattere.normale, TextAlignment.Left, False, 1, 1, 1)
               rep.AddCell("Durata", 10, StileCarattere.Grassetto, TextAlignment.Right, False, 1, 1, 1)
               rep.AddCell(TestoDurata(sr.Durata), 11, StileCarattere.normale, TextAlignment.Left, False, 1, 1, 1)
               rep.AddCell("Descrizione", 10, StileCarattere.Grassetto, TextAlignment.Right, False, 1, 1, 1)
               rep.AddCell(sr.Descrizione, 11, StileCarattere.normale, TextAlignment.Left, False, 1, 1, 1)
               rep.AddTable()
           Next
           rep.AddSpace(2)
           rep.AddParagraph("Elementi campione", StileTesto.Paragrafo_Normale, TextAlignment.Left)
           ' VB array bounds are inclusive, so kj holds Count + 1 widths: column 0 for row labels
           ' and one column per series. With three series, kj(0) = 10 and each series column gets
           ' (100 - 10) / 3 = 30.
           Dim kj(_serieDati.Count) As Single
           kj(0) = 10
           Dim hh As Integer
           For hh = 1 To _serieDati.Count
               kj(hh) = (100 - kj(0)) / SerieDati.Count
           Next

           rep.CreateTable(_serieDati.Count + 1, 85, 0, 2, 2, kj)
           rep.AddCell("serie", 8, StileCarattere.Grassetto, TextAlignment.Center, True, My.Settings.TableGrayLevel, 1, 2)
           rep.AddCell("Elementi della serie", 8, StileCarattere.Grassetto, TextAlignment.Center, True, My.Settings.TableGrayLevel, _serieDati.Count, 1)

           Dim s As SerieOsservazioni
           For Each s In _serieDati
               rep.AddCell(TestoDurata(s.Durata), 8, StileCarattere.Grassetto, TextAlignment.Center, True, My.Settings.TableGrayLevel, 1, 1)
           Next
           rep.EndTableHeader()
           Dim i As Integer
           Dim j As Integer
           ' Rows run up to the longest series; a series shorter than the current row index gets
           ' an empty cell, so the columns stay aligned. With no series MaxDimensioneSerie is -1
           ' and no row is written.
           For i = 0 To MaxDimensioneSerie - 1
               rep.AddCell((i + 1).ToString, 8, StileCarattere.normale, TextAlignment.Center, True, My.Settings.TableGrayLevel, 1, 1)
               For j = 0 To SerieDati.Count - 1
                   Dim k As String
                   If SerieDati(j).Dati.Count - 1 >= i Then
                       k = rep.NumberToString(SerieDati(j).Dati(i), 1)
                   Else
                       k = ""
                   End If
                   rep.AddCell(k, 9, StileCarattere.normale, TextAlignment.Center, False, 1, 1, 1)
               Next
           Next
           rep.AddTable()
           rep.AddSpace(2)

           rep.AddParagraph("Coefficienti caratteristici", StileTesto.Paragrafo_Normale, TextAlignment.Left)
           ' The label column is widened to 30 for the statistics table, leaving 70 shared among
           ' the series, for example 70 / 3 ≈ 23.33 each for three series.
           kj(0) = 30
           For i = 1 To _serieDati.Count
               kj(i) = (100 - kj(0)) / SerieDati.Count
           Next
           rep.CreateTable(_serieDati.Count + 1, 85, 0, 2, 2, kj)
           rep.AddCell("Caratteri", 8, StileCarattere.Grassetto, TextAlignment.Center, True, My.Settings.TableGrayLevel, 1, 2)
           rep.AddCell("Elementi della serie", 8, StileCarattere.Grassetto, TextAlignment.Center, True, My.Settings.TableGrayLevel, _serieDati.Count, 1)
           For Each s In _serieDati
               rep.AddCell(TestoDurata(s.Durata), 8, StileCarattere.Grassetto, TextAlignment.Center, True, My.Settings.TableGrayLevel, 1, 1)
           Next
           rep.EndTableHeader()
           ' StatisticheCampione is called on each Stat.Serie before any of its values are read in
           ' the rows below, and the list keeps the same order as the column headers.
           Dim serieStatistiche As New List(Of Stat.Serie)
           For j = 0 To _serieDati.Count - 1
               Dim ser As New Stat.Serie(_serieDati(j).Dati, _serieDati(j))
               ser.StatisticheCampione()
               serieStatistiche.Add(ser)
           Next
           rep.AddCell("Numero elementi", 8, StileCarattere.normale, TextAlignment.Center, True, My.Settings.TableGrayLevel, 1, 1)
           For Each serieStat As Stat.Serie In serieStatistiche
               rep.AddCell(rep.NumberToString(serieStat.NumeroDati, 0), 9, StileCarattere.normale, TextAlignment.Center, False, 1, 1, 1)
           Next
           rep.AddCell("Somma", 8, StileCarattere.normale, TextAlignment.Center, True, My.Settings.TableGrayLevel, 1, 1)
           For Each serieStat As Stat.Serie In serieStatistiche
               rep.AddCell(rep.NumberToString(serieStat.Somma, 1), 9, StileCarattere.normale, TextAlignment.Center, False, 1, 1, 1)
           Next
           rep.AddCell("Minimo", 8, StileCarattere.normale, TextAlignment.Center, True, My.Settings.TableGrayLevel, 1, 1)
           For Each serieStat As Stat.Serie In serieStatistiche
               rep.AddCell(rep.NumberToString(serieStat.Min, 1), 9, StileCarattere.normale, TextAlignment.Center, False, 1, 1, 1)
           Next

           rep.AddCell("Massimo", 8, StileCarattere.normale, TextAlignment.Center, True, My.Settings.TableGrayLevel, 1, 1)
           For Each serieStat As Stat.Serie In serieStatistiche
               rep.AddCell(rep.NumberToString(serieStat.Max, 1), 9, StileCarattere.normale, TextAlignment.Center, False, 1, 1, 1)
           Next
           rep.AddCell("Media", 8, StileCarattere.normale, TextAlignment.Center, True, My.Settings.TableGrayLevel, 1, 1)
           For Each serieStat As Stat.Serie In serieStatistiche
               rep.AddCell(rep.NumberToString(serieStat.Media, 2), 9, StileCarattere.normale, TextAlignment.Center, False, 1, 1, 1)
           Next
           rep.AddCell("Varianza", 8, StileCarattere.normale, TextAlignment.Center, True, My.Settings.TableGrayLevel, 1, 1)
           For Each serieStat As Stat.Serie In serieStatistiche
               rep.AddCell(rep.NumberToString(serieStat.Sqm, 2), 9, StileCarattere.normale, TextAlignment.Center, False, 1, 1, 1)
           Next
           rep.AddCell("Coeff.ne Variazione", 8, StileCarattere.normale, TextAlignment.Center, True, My.Settings.TableGrayLevel, 1, 1)
           For Each serieStat As Stat.Serie In serieStatistiche
               rep.AddCell(rep.NumberToString(serieStat.CoeffVariazione, 3), 9, StileCarattere.normale, TextAlignment.Center, False, 1, 1, 1)
           Next
           rep.AddCell("Coeff.ne Asimmetria", 8, StileCarattere.normale, TextAlignment.Center, True, My.Settings.TableGrayLevel, 1, 1)
           For Each serieStat As Stat.Serie In serieStatistiche
               rep.AddCell(rep.NumberToString(serieStat.CoeffAsimmetria, 3), 9, StileCarattere.normale, TextAlignment.Center, False, 1, 1, 1)
           Next

           rep.AddTable()
           rep.AddSpace(2)

           If addGraph Then
               Dim dg As Grafico

               ' A fresh chart is created for each series, so no drawing carries over from one
               ' image to the next.
               For Each k As ISerie In _serieDati
                   dg = SerieOsservazioni.LoadDefaultChart(My.Settings.LarghGraficoReport, My.Settings.AltGraficoReport)
                   DirectCast(k, SerieOsservazioni).DisegnaSerie(dg)
                   rep.AddImage(dg.GetGrafico, Nome & " serie  " & k.Nome & " alla durata " & TestoDurata(k.Durata), 100)
                   ' A space is added between charts but not after the last one.
                   If _serieDati.IndexOf(k) >= _serieDati.Count - 1 Then
                   Else
                       rep.AddSpace()
                   End If
               Next
           End If
           ' Closes the progress thread only if this call started it.
           If th Is Nothing Then
           Else
               DormeTo.Common.Report.Helper.ReportCreated(th)
           End If

       End Sub

       ''' <summary>
       ''' An empty path from the file dialog means the user cancelled, so no report is created.
       ''' Otherwise the report is generated as the main report and closed here, which is the only
       ''' place that closes it.
       ''' </summary>
       Public Overrides Sub CreateReport(ByVal includiDip As Boolean, ByVal addGraph As Boolean, ByVal theoryRef As Boolean)
           Dim sp = DormeTo.Common.Report.Helper.GetFullPath(Me.Nome, My.Computer.FileSystem.SpecialDirectories.Desktop)

           If sp = String.Empty Then Exit Sub
           Dim rep As New DormeTo.Common.Report.Report(sp, Orientamento.Portrait, "Relazione di calcolo " & Me.Nome, True)

           GenerateReport(rep, includiDip, addGraph, theoryRef, True)

           rep.Close()
       End Sub


#End Region


   End Class

#End Region
