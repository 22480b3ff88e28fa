' Holds a list of TCEV statistical analyses for a rain gauge station, one entry per rain duration.
' It exposes counts, text summaries, rain-curve points and a printed report built from that list.
' Entries are added through AggiungiElaborazione, which rejects a duration already present and
' keeps the list ascending by duration. Entries are removed one by one or all together, and each
' change raises undo notifications through ModifiedData. Only entries whose IsCalcolato is True
' feed PuntiCurva, the valid counts and the numeric report cells; the others appear as placeholder
' text. GenerateReport walks the list many times in the same order, so every table column follows
' the list's duration order.
Imports System.Math
Imports DormeTo.Hydrology.Common.HydrologicGraph
Imports DormeTo.Hydrology.Common.HydrologicGraph.Enums
Imports DormeTo.Hydrology.Common.HydrologicGraph.GraphElements
Imports DormeTo.Hydrology.Runoff.Enums
Imports DormeTo.Hydrology.Runoff.RunoffEventArgs
Imports DormeTo.Common.Report
Imports DormeTo.Common.Report.Enums
Imports DormeTo.HydrologicRisk.Tcev

''' <summary>
''' Classe principale TCEV livello 3
''' </summary>
<Serializable()> _
Public Class ElabTcev_Liv3
    Inherits Elaborazione

    ''' <summary>
    ''' The single list behind both SerieElaborazioni and Elaborazioni. AggiungiElaborazione keeps
    ''' it ascending by Durata, but Elaborazioni hands out this same instance. Code that adds
    ''' through Elaborazioni, as Copy does, skips both that ordering and the duplicate check.
    ''' </summary>
    Dim _elaborazioni As New List(Of StatisticaTcevLiv3)


    ''' <summary>
    ''' Elenco delle elaborazione effettuate al 3° Livello
    ''' </summary>
    Public Overrides ReadOnly Property SerieElaborazioni As System.Collections.IEnumerable
        Get
            ' Returns the same list as Elaborazioni, typed as a non-generic IEnumerable to fit the
            ' base property; the elements are StatisticaTcevLiv3 instances.
            Return _elaborazioni
        End Get
    End Property

    ''' <summary>
    ''' Elenco delle elaborazione effettuate al 3° Livello
    ''' </summary>
    Public ReadOnly Property Elaborazioni() As List(Of StatisticaTcevLiv3)
        Get
            Return _elaborazioni
        End Get
    End Property

    ''' <summary>
    ''' Indica se esiste gia' un'elaborazione per la durata indicata
    ''' </summary>
    Private ReadOnly Property EsisteDurata(ByVal durata As Integer) As Boolean
        Get
            ' Linear scan; the first entry with an equal duration is enough to answer True.
            For Each s As StatisticaTcevLiv3 In _elaborazioni
                If s.Durata = durata Then Return True
            Next
            Return False
        End Get
    End Property

    ''' <summary>
    ''' Posizione in cui inserire un'elaborazione per la durata indicata
    ''' </summary>
    Private ReadOnly Property IndiceDurata(ByVal durata As Integer) As Integer
        Get
            ' i is declared outside the loop so that its value after the loop, which is Count, is
            ' returned when no entry reaches the requested duration; the new entry then goes to
            ' the end.
            Dim i As Integer
            For i = 0 To _elaborazioni.Count - 1
                ' Returns the first position whose duration is not smaller, so inserting there
                ' keeps ascending order. With durations 1, 3, 6 a request for 2 gives 1, and one
                ' for 12 gives 3. With an empty list the loop body never runs and 0 is returned.
                If _elaborazioni(i).Durata >= durata Then
                    Return i
                End If
            Next
            Return i
        End Get
    End Property

    ''' <summary>
    ''' Tipo di elaborazione
    ''' </summary>
    Public Overrides ReadOnly Property TipoElaborazione As String
        Get
            Return "Statistica a Due componenti (TCEV)"
        End Get
    End Property

    ''' <summary>
    ''' Flag che indica se ci sono delle durate ripetute
    ''' </summary>
    Public Overrides ReadOnly Property DurateRipetute As Boolean
        Get
            ' Tracks the durations already met; the first repeat returns True at once.
            Dim durateViste As New List(Of Integer)

            For Each el As StatisticaTcevLiv3 In _elaborazioni
                If durateViste.Contains(el.Durata) Then
                    Return True
                Else
                    durateViste.Add(el.Durata)
                End If
            Next

            ' Reached only when no repeat was found, in which case every duration was added once
            ' and the two counts are equal.
            Return durateViste.Count <> _elaborazioni.Count
        End Get
    End Property

    ''' <summary>
    ''' Numero delle elaborazioni calcolate
    ''' </summary>
    Public Overrides ReadOnly Property ElaborazioniValide As Integer
        Get
            ' Counts entries whose IsCalcolato is True; uncalculated entries stay in the list but
            ' are not counted.
            Dim i As Integer = 0
            For Each el As StatisticaTcevLiv3 In _elaborazioni
                If el.IsCalcolato Then
                    i += 1
                End If
            Next
            Return i
        End Get
    End Property

    ''' <summary>
    ''' Flag che indica se si sono fatte elaborazioni delle piogge
    ''' </summary>
    Public Overrides ReadOnly Property IsCalcolato As Boolean
        Get
            ' The whole elaboration counts as calculated as soon as one duration is.
            Return ElaborazioniValide > 0
        End Get
    End Property

    ''' <summary>
    ''' Descrizione dello stato dell'elaborazione
    ''' </summary>
    Public Overrides ReadOnly Property StatoElaborazione As String
        Get
            ' Returns an empty string when the base class judges the statistics valid; otherwise
            ' the message is built from two optional parts.
            If ElaborazioneStatisticaValida Then Return String.Empty
            Dim el As String = String.Empty
            Dim pr As String = String.Empty
            ' Three valid elaborations is the threshold for the shortage message. Singular and
            ' plural words are chosen separately for the available and the missing counts. With 2
            ' valid the text starts "Sono disponibili 2 elaborazioni valide, ne manca 1
            ' elaborazione." With 1 valid it starts "E' disponibile 1 elaborazione valida, ne
            ' mancano 2 elaborazioni." The advice sentence follows in both cases.
            If ElaborazioniValide < 3 Then
                Dim nrValide As Integer = ElaborazioniValide
                Dim nrMancanti As Integer = 3 - nrValide
                Dim inizio As String = "Sono disponibili "
                Dim mancano As String = "ne mancano "
                Dim valide As String = "valide, "
                Dim dt As String = "elaborazioni"
                Dim ep As String = "elaborazioni"
                If nrValide = 1 Then
                    inizio = "E' disponibile "
                    valide = "valida, "
                    dt = "elaborazione"
                End If
                If nrMancanti = 1 Then
                    mancano = "ne manca "
                    ep = "elaborazione"
                End If
                el = String.Concat(inizio, nrValide.ToString, " ", dt, " ", valide, mancano, nrMancanti.ToString, " ", ep, _
                                   ". Si consiglia l'inserimento di ulteriori stazioni appartenenti allo stesso tema pluviometrico e di omogeneita' limitrofe")
            End If
            ' The repeated-duration note is appended right after the shortage text, so the message
            ' can hold either part, both, or neither.
            If DurateRipetute Then pr = "presenza di delle durate ripetute quindi piu' elaborazioni per la medesima " & " durata"
            Return String.Concat(el, pr)
        End Get
    End Property

    Public Overrides ReadOnly Property DescrElaborazioniPresenti As String
        Get
            ' Builds a space-separated list of duration labels through Common.Helper.TestoDurata,
            ' in list order. The trailing space is trimmed, and an empty list gives an empty
            ' string.
            Dim testo As String = String.Empty
            For Each elab As StatisticaTcevLiv3 In _elaborazioni
                testo = String.Concat(testo, Common.Helper.TestoDurata(elab.Durata), " ")
            Next
            If testo.EndsWith(" ") Then testo = testo.TrimEnd(" ".ToCharArray)
            Return testo
        End Get
    End Property

    Public Overrides ReadOnly Property DescrElaborazioniValide As String
        Get
            ' Same as DescrElaborazioniPresenti but limited to calculated entries, so it can be
            ' empty even when entries exist.
            Dim testo As String = String.Empty
            For Each elab As StatisticaTcevLiv3 In _elaborazioni
                If Not elab.IsCalcolato Then Continue For
                testo = String.Concat(testo, Common.Helper.TestoDurata(elab.Durata), " ")
            Next
            If testo.EndsWith(" ") Then testo = testo.TrimEnd(" ".ToCharArray)
            Return testo
        End Get
    End Property

    ''' <summary>
    ''' Aggiunge una durata di pioggia
    ''' </summary>
    ''' <param name="durata"></param>
    Friend Function AggiungiElaborazione(ByVal durata As Integer) As StatisticaTcevLiv3

        ' A duration already present is rejected with Nothing and raises no undo notification, so
        ' callers must handle a Nothing result.
        If Me.EsisteDurata(durata) Then Return Nothing

        ' ModifiedData is invoked with Parent as sender and an Edit change type before the new
        ' entry is created or inserted.
        If Not ModifiedData Is Nothing Then ModifiedData.Invoke(Parent, New DormeTo.Common.Undo.UndoEventArgs.ModifiedEventArgs(String.Concat("Aggiunta elaborazione ", Nome), DormeTo.Common.Undo.Enums.ChangeType.Edit, Me, DormeTo.Common.Undo.Enums.Mode.Normal))

        Dim b As New StatisticaTcevLiv3(durata, Me)
        ' StimaIniziale runs on the new entry before it is inserted into the list.
        b.StimaIniziale()
        If _elaborazioni.Count = 0 Then
            _elaborazioni.Add(b)
        Else
            ' Inserting at IndiceDurata keeps the list ascending by duration, and both the report
            ' columns and the PuntiCurva points inherit that order.
            _elaborazioni.Insert(Me.IndiceDurata(durata), b)
        End If
        Return b
    End Function

    ''' <summary>
    ''' Rimuove la durata
    ''' </summary>
    ''' <param name="elab"></param>
    Friend Sub RimuoviElaborazione(ByVal elab As StatisticaTcevLiv3)
        ' The undo notification is raised before removal, and ElaborazioneModificata fires with
        ' RimossaElaborazione after it. An entry not found in the list still causes both calls,
        ' because List.Remove just returns False.
        If Not ModifiedData Is Nothing Then ModifiedData.Invoke(Parent, New DormeTo.Common.Undo.UndoEventArgs.ModifiedEventArgs(String.Concat("Rimossa elaborazione ", Nome), DormeTo.Common.Undo.Enums.ChangeType.Remove, Me, DormeTo.Common.Undo.Enums.Mode.Normal))
        _elaborazioni.Remove(elab)
        If Not ElaborazioneModificata(False) Is Nothing Then ElaborazioneModificata(False).Invoke(Me, New ElaborazioneModificataEventArgs(TipoModificaElaborazione.RimossaElaborazione))
    End Sub

    ''' <summary>
    ''' Rimuove tutte le durate di pioggia
    ''' </summary>
    Friend Sub RimuoviElaborazioni()

        If Not ModifiedData Is Nothing Then ModifiedData.Invoke(Parent, New DormeTo.Common.Undo.UndoEventArgs.ModifiedEventArgs(String.Concat("Rimossa elaborazione ", Nome), DormeTo.Common.Undo.Enums.ChangeType.Remove, Me, DormeTo.Common.Undo.Enums.Mode.Normal))

        ' The per-entry removals run with AddToHistory set to False, while the one notification
        ' above ran with the caller's setting; the previous value is put back at the end.
        Dim oldAddToHistory As Boolean = DormeTo.Common.Undo.MainUndoRedo.AddToHistory
        DormeTo.Common.Undo.MainUndoRedo.AddToHistory = False
        ' The entries are copied first because RimuoviElaborazione removes from _elaborazioni.
        ' Changing a List while a For Each walks it throws InvalidOperationException.
        Dim elRem As New Collection
        For Each elab As StatisticaTcevLiv3 In _elaborazioni
            elRem.Add(elab)
        Next

        For Each el As StatisticaTcevLiv3 In elRem
            Me.RimuoviElaborazione(el)
        Next
        elRem.Clear()
        DormeTo.Common.Undo.MainUndoRedo.AddToHistory = oldAddToHistory

    End Sub

    Protected Overrides Sub Calcolo()

    End Sub

    Public Overrides Function Copy() As Interfaces.IBaseObject
        ' Builds a new instance whose list holds copies of each entry in the same order, then lets
        ' CopyProperties fill in the inherited state.
        Dim tcevLiv3 As New ElabTcev_Liv3
        For Each el As StatisticaTcevLiv3 In Elaborazioni
            tcevLiv3.Elaborazioni.Add(el.Copy)
        Next
        CopyProperties(tcevLiv3)
        Return tcevLiv3
    End Function

    Public Overrides Function Match(ByVal el As Interfaces.IBaseObject) As Boolean
        ' Two objects match only when they have the same runtime type, the same number of entries,
        ' and entries that match pairwise by position. Two lists holding the same entries in a
        ' different order therefore do not match.
        If Me.GetType Is el.GetType Then
            Dim ep As ElabTcev_Liv3 = CType(el, ElabTcev_Liv3)
            If ep.Elaborazioni.Count <> Elaborazioni.Count Then Return False
            For i As Integer = 0 To Elaborazioni.Count - 1
                If Not Elaborazioni(i).Match(ep.Elaborazioni(i)) Then Return False
            Next

            Return True

        End If
        Return False
    End Function

    Public Overrides Function PuntiCurva(ByVal periodo As Double) As List(Of CurvaPioggia.Punto)
        Dim al As New List(Of CurvaPioggia.Punto)

        ' A NaN, zero or negative period yields an empty list without touching the entries.
        If Double.IsNaN(periodo) OrElse periodo <= 0 Then Return al


        ' One Tcev calculator is reused; SetParametri replaces its L1, T1, L2 and T2 for each
        ' calculated entry before Frattile is taken.
        Dim tc As New DormeTo.HydrologicRisk.Tcev.Tcev
        For Each te As StatisticaTcevLiv3 In _elaborazioni
            If Not te.IsCalcolato Then Continue For
            With te.DatiDistribuzione
                tc.SetParametri(.L1, .T1, .L2, .T2)
            End With
            ' Each point pairs the duration with the quantile for the requested period, in
            ' ascending duration order. Uncalculated durations add no point, so the result can be
            ' shorter than the list.
            al.Add(New CurvaPioggia.Punto(te.Durata, tc.Frattile(periodo)))
        Next
        Return al
    End Function

    ''' <summary>
    ''' Crea il grafico della curva di crescita
    ''' </summary>
    ''' <param name="panel"></param>
    Friend Shared Function CreaGrafico(ByVal panel As System.Windows.Forms.Panel) As Grafico
        ' The chart holds one series named "Dati", with line width 2 and labels turned off.
        ' GenerateReport fills it through StatisticaTcevLiv3.Plot.
        Dim g As New Grafico(Hydrology.Common.HydrologicGraph.Enums.TipoGrafico.CurvaDiCrescita, panel)
        g.TipoStampa = ModoStampa.MigliorRisoluzione
        g.LegendaGrafico.StartPos = StartPosLeg.MinX
        Dim ss As New Serie(TipoSerie.CurvaDiCrescita, True, True, True, False)
        ss.DrawLabels = False
        ss.NomeSerie = "Dati"
        ss.SpessoreLinea = 2
        ss.ZOrder = 0
        g.AddSerie(ss)
        Return g
    End Function

    Friend Shared Function CreaGrafico(ByVal w As Integer, ByVal h As Integer) As Grafico
        ' A Panel of w by h that is never added to a form gives the report a chart of fixed size.
        Dim p As New System.Windows.Forms.Panel
        p.Size = New System.Drawing.Size(w, h)

        Return CreaGrafico(p)
    End Function

    Friend Overrides Sub GenerateReport(ByVal rep As DormeTo.Common.Report.Report, ByVal includiDip As Boolean, ByVal addGraph As Boolean, ByVal theoryRef As Boolean, ByVal isMainReport As Boolean)
        Dim th As System.Threading.Thread = Nothing

        ' Only the main report gets a thread from ReportStarted. Nested calls leave th as Nothing,
        ' so the closing ReportCreated call is skipped for them.
        If isMainReport Then th = DormeTo.Common.Report.Helper.ReportStarted()

        'STAMPA TESTATA
        rep.AddParagraph("Elaborazione statistica a due componenti (TCEV)", StileTesto.Titolo2, TextAlignment.Left)
        rep.CreateTable(1, 100, 1, 2, 4, New Single() {100})
        rep.AddCell(Nome, 16, StileCarattere.Grassetto, TextAlignment.Center, False, My.Settings.TableGrayLevel, 1, 1)
        rep.AddTable()
        rep.AddSpace(2)
        ' The comment section is printed only when Descrizione is neither Nothing nor empty.
        If Not Descrizione Is Nothing AndAlso Descrizione <> String.Empty Then
            rep.AddParagraph("Commento", StileTesto.Titolo3, TextAlignment.Left)
            rep.AddParagraph(Descrizione, StileTesto.Normale, TextAlignment.Justified)
        End If
        rep.AddSpace(2)
        If theoryRef Then
            ' The theory text from ElabTcev is inserted only when theoryRef is set.
            ElabTcev.Report(rep)
        End If


        'STAMPA DELLA STAZIONE PLUVIOMETRICA
        rep.AddParagraph("Stazione pluviometrica", StileTesto.Titolo3, TextAlignment.Left)

        rep.CreateParagraph(TextAlignment.Left)
        rep.AddPhrase("Tipo di elaborazione: ", 10, StileCarattere.Grassetto)
        rep.AddPhrase(TipoElaborazione, 11, StileCarattere.Standard)
        rep.AddParagraph()
        ' The counts of present and calculated entries are each followed by their duration labels
        ' in brackets. The calculated count gets brackets only when at least one entry is
        ' calculated.
        Dim txtPresenti As String = String.Concat(" (", DescrElaborazioniPresenti, ")")
        rep.CreateParagraph(TextAlignment.Left)
        rep.AddPhrase("Elaborazioni presenti: ", 10, StileCarattere.Grassetto)
        rep.AddPhrase(_elaborazioni.Count.ToString + txtPresenti, 11, StileCarattere.Standard)
        rep.AddParagraph()

        Dim testoInt As String = String.Empty
        If ElaborazioniValide > 0 Then
            testoInt = String.Concat(" (", DescrElaborazioniValide, ")")
        End If

        rep.CreateParagraph(TextAlignment.Left)
        rep.AddPhrase("Elaborazioni effettuate: ", 10, StileCarattere.Grassetto)
        rep.AddPhrase(ElaborazioniValide.ToString + testoInt, 11, StileCarattere.Standard)
        rep.AddParagraph()
        rep.AddSpace(2)

        rep.AddParagraph("Numero di stazioni per ogni intervallo:", StileTesto.Titolo3, TextAlignment.Left)
        ' VB sizes this array with upper bound Count, giving one width per column. The label
        ' column takes 30 percent and the rest is shared evenly, so three durations get 70 / 3,
        ' about 23.33 each. With no entries the array holds only the label width.
        Dim percInt(_elaborazioni.Count) As Single
        percInt(0) = 30.0!
        Dim nr As Integer = 1
        Dim nrEle As Integer = _elaborazioni.Count
        For i As Integer = nr To nrEle
            percInt(i) = (100 - percInt(0)) / _elaborazioni.Count
        Next
        rep.CreateTable(_elaborazioni.Count + 1, 85, 0, 2, 2, percInt)

        ' The last two arguments set the span. This label covers two header rows, the next cell
        ' covers every duration column, and the duration labels fill the second header row.
        rep.AddCell("Durate di pioggia [ore]=>", 8, StileCarattere.Grassetto, TextAlignment.Center, True, My.Settings.TableGrayLevel, 1, 2)
        rep.AddCell("Intervalli di osservazione [anni]", 8, StileCarattere.Grassetto, TextAlignment.Center, True, My.Settings.TableGrayLevel, _elaborazioni.Count, 1)
        For Each el As StatisticaTcevLiv3 In _elaborazioni
            rep.AddCell(Common.Helper.TestoDurata(el.Durata), 8, StileCarattere.Grassetto, TextAlignment.Center, True, My.Settings.TableGrayLevel, 1, 1)
        Next
        rep.EndTableHeader()


        ' The Note and Stazioni elaborate cells span all Count + 1 columns, acting as full-width
        ' rows between blocks.
        rep.AddCell("Note", 3, StileCarattere.Standard, TextAlignment.Left, True, 1, _elaborazioni.Count + 1, 1)
        rep.AddCell("Stazioni elaborate", 8, StileCarattere.Grassetto, TextAlignment.Center, True, My.Settings.TableGrayLevel, _elaborazioni.Count + 1, 1)
        rep.AddCell("Commento", 8, StileCarattere.Standard, TextAlignment.Center, True, My.Settings.TableGrayLevel, 1, 1)
        For Each el As StatisticaTcevLiv3 In _elaborazioni
            ' The Commento row shows each entry's DescrReg whether or not the entry is calculated.
            rep.AddCell(el.DescrReg, 9, StileCarattere.Standard, TextAlignment.Center, False, 1, 1, 1)
        Next
        rep.AddCell("Ls stimate", 8, StileCarattere.Standard, TextAlignment.Center, True, My.Settings.TableGrayLevel, 1, 1)
        ' Each parameter row follows the same pattern, keeping one cell per column. Calculated
        ' entries show the value with nbDecParProbab decimals; the others show the placeholder
        ' text.
        For Each el As StatisticaTcevLiv3 In _elaborazioni
            If el.IsCalcolato Then
                rep.AddCell(rep.NumberToString(el.DatiDistribuzione.Ls, My.Settings.nbDecParProbab), 9, StileCarattere.Standard, TextAlignment.Center, False, 1, 1, 1)
            Else
                rep.AddCell("Analisi non ritenuta significativa", 9, StileCarattere.Standard, TextAlignment.Center, False, 1, 1, 1)
            End If
        Next
        rep.AddCell("Ts stimate", 8, StileCarattere.Standard, TextAlignment.Center, True, My.Settings.TableGrayLevel, 1, 1)
        For Each el As StatisticaTcevLiv3 In _elaborazioni
            If el.IsCalcolato Then
                rep.AddCell(rep.NumberToString(el.DatiDistribuzione.Ts, My.Settings.nbDecParProbab), 9, StileCarattere.Standard, TextAlignment.Center, False, 1, 1, 1)
            Else
                rep.AddCell("Analisi non ritenuta significativa", 9, StileCarattere.Standard, TextAlignment.Center, False, 1, 1, 1)
            End If
        Next
        rep.AddCell("l1 stimati", 8, StileCarattere.Standard, TextAlignment.Center, True, My.Settings.TableGrayLevel, 1, 1)
        For Each el As StatisticaTcevLiv3 In _elaborazioni
            If el.IsCalcolato Then
                rep.AddCell(rep.NumberToString(el.DatiDistribuzione.L1, My.Settings.nbDecParProbab), 9, StileCarattere.Standard, TextAlignment.Center, False, 1, 1, 1)
            Else
                rep.AddCell("Analisi non ritenuta significativa", 9, StileCarattere.Standard, TextAlignment.Center, False, 1, 1, 1)
            End If
        Next
        rep.AddCell("m stimate", 8, StileCarattere.Standard, TextAlignment.Center, True, My.Settings.TableGrayLevel, 1, 1)
        For Each el As StatisticaTcevLiv3 In _elaborazioni
            If el.IsCalcolato Then
                ' The mean uses the rainfall decimals setting nbDecPiogge instead of the parameter
                ' setting.
                rep.AddCell(rep.NumberToString(el.DatiDistribuzione.Media, My.Settings.nbDecPiogge), 9, StileCarattere.Standard, TextAlignment.Center, False, 1, 1, 1)
            Else
                rep.AddCell("Analisi non ritenuta significativa", 9, StileCarattere.Standard, TextAlignment.Center, False, 1, 1, 1)
            End If
        Next
        rep.AddCell("Note", 3, StileCarattere.Standard, TextAlignment.Left, True, 1, _elaborazioni.Count + 1, 1)
        rep.AddCell("Stazioni elaborate", 8, StileCarattere.Grassetto, TextAlignment.Center, True, My.Settings.TableGrayLevel, _elaborazioni.Count + 1, 1)
        rep.AddCell("Theta 1 stimate", 8, StileCarattere.Standard, TextAlignment.Center, True, My.Settings.TableGrayLevel, 1, 1)
        For Each el As StatisticaTcevLiv3 In _elaborazioni
            If el.IsCalcolato Then
                rep.AddCell(rep.NumberToString(el.DatiDistribuzione.T1, My.Settings.nbDecParProbab), 9, StileCarattere.Standard, TextAlignment.Center, False, 1, 1, 1)
            Else
                rep.AddCell("Analisi non ritenuta significativa", 9, StileCarattere.Standard, TextAlignment.Center, False, 1, 1, 1)
            End If
        Next
        rep.AddCell("Lambda 2 stimate", 8, StileCarattere.Standard, TextAlignment.Center, True, My.Settings.TableGrayLevel, 1, 1)
        For Each el As StatisticaTcevLiv3 In _elaborazioni
            If el.IsCalcolato Then
                rep.AddCell(rep.NumberToString(el.DatiDistribuzione.L2, My.Settings.nbDecParProbab), 9, StileCarattere.Standard, TextAlignment.Center, False, 1, 1, 1)
            Else
                rep.AddCell("Analisi non ritenuta significativa", 9, StileCarattere.Standard, TextAlignment.Center, False, 1, 1, 1)
            End If
        Next
        rep.AddCell("Theta 2 stimate", 8, StileCarattere.Standard, TextAlignment.Center, True, My.Settings.TableGrayLevel, 1, 1)
        For Each el As StatisticaTcevLiv3 In _elaborazioni
            If el.IsCalcolato Then
                rep.AddCell(rep.NumberToString(el.DatiDistribuzione.T2, My.Settings.nbDecParProbab), 9, StileCarattere.Standard, TextAlignment.Center, False, 1, 1, 1)
            Else
                rep.AddCell("Analisi non ritenuta significativa", 9, StileCarattere.Standard, TextAlignment.Center, False, 1, 1, 1)
            End If
        Next
        rep.AddTable()
        rep.AddSpace(2)

        rep.AddParagraph("Formule distribuzione TCEV", StileTesto.Titolo3, TextAlignment.Left)

        ' A two-column table with the entry name in the 25 percent column and the formula image in
        ' the other. Uncalculated entries get no row.
        rep.CreateTable(2, 85, 0, 2, 2, New Single() {25, 75})

        For Each el As StatisticaTcevLiv3 In _elaborazioni
            If el.IsCalcolato Then
                rep.AddCell(el.Nome, 8, StileCarattere.Grassetto, TextAlignment.Left, False, My.Settings.TableGrayLevel, 1, 1)
                rep.AddCell(Common.Helper.FormulaToImage(el.CalcTcev, Common.Helper.TipoFormula.Tcev), 50, 1, 1, 1, TextAlignment.Left)
            End If
        Next

        rep.AddTable()
        rep.AddSpace(2)

        rep.AddParagraph("Formule curva di crescita TCEV", StileTesto.Titolo3, TextAlignment.Left)

        rep.CreateTable(2, 85, 0, 2, 2, New Single() {25, 75})

        For Each el As StatisticaTcevLiv3 In _elaborazioni
            If el.IsCalcolato Then
                ' CalcoloEta is called on CalcTcev before the growth-curve formula is rendered. It
                ' is called again before each FattoreCrescita further down.
                el.CalcTcev.CalcoloEta()
                rep.AddCell(el.Nome, 8, StileCarattere.Grassetto, TextAlignment.Left, False, My.Settings.TableGrayLevel, 1, 1)
                rep.AddCell(Common.Helper.FormulaToImage(el.CalcTcev, Common.Helper.TipoFormula.CurvaCrescita), 45, 1, 1, 1, TextAlignment.Left)
            End If
        Next

        rep.AddTable()
        rep.AddSpace(2)


        ' The same nine values label the rows of both estimate tables and are passed to Frattile
        ' and FattoreCrescita; results are printed with two decimals.
        Dim ProbArray() As Double = {2, 5, 10, 20, 50, 100, 200, 500, 1000}
        rep.AddParagraph("Valori stimati delle pioggia", StileTesto.Titolo3, TextAlignment.Left)

        percInt(0) = 30.0!
        For i As Integer = nr To _elaborazioni.Count
            percInt(i) = (100 - percInt(0)) / _elaborazioni.Count
        Next

        ' The widths are set again to a 30 percent label column plus equal shares, matching the
        ' parameter table.
        rep.CreateTable(_elaborazioni.Count + 1, 85, 0, 2, 2, percInt)

        rep.AddCell("Probabilità Cumulata [%]=>", 8, StileCarattere.Grassetto, TextAlignment.Center, True, My.Settings.TableGrayLevel, 1, 2)
        rep.AddCell("Intervalli di osservazione [anni]", 8, StileCarattere.Grassetto, TextAlignment.Center, True, My.Settings.TableGrayLevel, _elaborazioni.Count, 1)
        For Each el As StatisticaTcevLiv3 In _elaborazioni
            rep.AddCell(Common.Helper.TestoDurata(el.Durata), 8, StileCarattere.Grassetto, TextAlignment.Center, True, My.Settings.TableGrayLevel, 1, 1)
        Next
        rep.EndTableHeader()
        For i As Integer = 0 To ProbArray.Length - 1
            rep.AddCell(ProbArray(i).ToString + "%", 8, StileCarattere.Standard, TextAlignment.Center, True, My.Settings.TableGrayLevel, 1, 1)
            For Each el As StatisticaTcevLiv3 In _elaborazioni
                If el.IsCalcolato Then
                    ' The entry's own CalcTcev is used here, whereas PuntiCurva loads a separate
                    ' Tcev from DatiDistribuzione.
                    rep.AddCell(rep.NumberToString(el.CalcTcev.Frattile(ProbArray(i)), 2), 9, StileCarattere.Standard, TextAlignment.Center, False, 1, 1, 1)
                Else
                    rep.AddCell("Analisi non ritenuta significativa", 9, StileCarattere.Standard, TextAlignment.Center, False, 1, 1, 1)
                End If
            Next
        Next
        rep.AddTable()
        rep.AddSpace(2)

        rep.AddParagraph("Valori stimati dei Fattori di crescita", StileTesto.Titolo3, TextAlignment.Left)
        percInt(0) = 30.0!
        For i As Integer = nr To _elaborazioni.Count
            percInt(i) = (100 - percInt(0)) / _elaborazioni.Count
        Next
        Dim colFc As Integer = _elaborazioni.Count + 1
        rep.CreateTable(colFc, 85, 0, 2, 2, percInt)

        rep.AddCell("Probabilità Cumulata [%]=>", 8, StileCarattere.Grassetto, TextAlignment.Center, True, My.Settings.TableGrayLevel, 1, 2)
        rep.AddCell("Intervalli di osservazione [anni]", 8, StileCarattere.Grassetto, TextAlignment.Center, True, My.Settings.TableGrayLevel, _elaborazioni.Count, 1)
        For Each el As StatisticaTcevLiv3 In _elaborazioni
            rep.AddCell(Common.Helper.TestoDurata(el.Durata), 8, StileCarattere.Grassetto, TextAlignment.Center, True, My.Settings.TableGrayLevel, 1, 1)
        Next
        rep.EndTableHeader()
        For i As Integer = 0 To ProbArray.Length - 1
            rep.AddCell(ProbArray(i).ToString + "%", 8, StileCarattere.Standard, TextAlignment.Center, True, My.Settings.TableGrayLevel, 1, 1)
            For Each el As StatisticaTcevLiv3 In _elaborazioni
                If el.IsCalcolato Then
                    ' CalcoloEta runs for every cell, so each growth factor is computed right
                    ' after it on the same calculator.
                    el.CalcTcev.CalcoloEta()
                    rep.AddCell(rep.NumberToString(el.CalcTcev.FattoreCrescita(ProbArray(i)), 2), 9, StileCarattere.Standard, TextAlignment.Center, False, 1, 1, 1)
                Else
                    rep.AddCell("Analisi non ritenuta significativa", 9, StileCarattere.Standard, TextAlignment.Center, False, 1, 1, 1)
                End If
            Next
        Next
        rep.AddTable()
        rep.AddSpace(2)



        ' Draws one chart per calculated entry, sized from the report settings and filled by that
        ' entry's Plot. Each image gets a caption naming both this elaboration and the entry.
        If addGraph Then
            For Each el As StatisticaTcevLiv3 In _elaborazioni
                If el.IsCalcolato Then
                    Dim gr As Grafico = ElabTcev_Liv3.CreaGrafico(My.Settings.LarghGraficoReport, My.Settings.AltGraficoReport)
                    el.Plot(gr)
                    rep.AddImage(gr.GetGrafico, String.Concat(Nome, " - Test d'affidabilita' ", el.Nome), 100)
                    ' A space separates the images. The check uses the entry's position in the
                    ' whole list, so no space follows an image of the list's last entry.
                    If _elaborazioni.IndexOf(el) < _elaborazioni.Count - 1 Then
                        rep.AddSpace()
                    End If
                End If
            Next
        End If

        ' Closes the sequence begun by ReportStarted, and only when this call started it.
        If Not th Is Nothing Then DormeTo.Common.Report.Helper.ReportCreated(th)
    End Sub

End Class
