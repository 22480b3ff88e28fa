' Combines several rainfall curves, each with an integer weight, into one curve whose points are
' the sums of the components' weighted points at the durations they all share. The components live
' in _serie. AddCurva and RemoveCurva subscribe or unsubscribe each component's calculation events
' through ImpostaGestori and then recompute through CalcolaCurvalaPioggia. The combination is
' computed only when every component is computed and the weights total exactly 100, and
' RipartisciPesi and CalcolaPeso help reach that total. Compound edits raise ModifiedData and
' switch MainUndoRedo.AddToHistory off, restoring its earlier value afterwards. The same data
' feeds the chart in DisegnaCurva and the report in GenerateReport.
Imports System.Collections.Generic
Imports System.Drawing
Imports System.Runtime.Serialization
Imports System.Threading
Imports System.Windows.Forms

Imports DormeTo.Common.Report
Imports DormeTo.Common.Report.Enums
Imports DormeTo.Common.Undo
Imports DormeTo.Common.Undo.Enums
Imports DormeTo.Common.Undo.UndoEventArgs

Imports DormeTo.Hydrology.Common.HydrologicGraph
Imports DormeTo.Hydrology.Common.HydrologicGraph.Enums
Imports DormeTo.Hydrology.Runoff.RunoffEventArgs
Imports DormeTo.Hydrology.Runoff.Interfaces

<Serializable()>
Public Class CombinazioneCurve
  Inherits CurvaPioggia

#Region "Proprieta"

  ''' <summary>
  ''' Ordered list of components. The order sets the report numbering, the pairwise comparison in
  ''' Match, and which entry gets the rounding remainder in RipartisciPesi.
  ''' </summary>
  Private _serie As New List(Of CurvaPonderata)

  ''' <summary>
  ''' Returns the live list. Items added or removed directly through it are not subscribed or
  ''' unsubscribed and trigger no recalculation, unlike AddCurva and RemoveCurva.
  ''' </summary>
  Public ReadOnly Property Serie As List(Of CurvaPonderata)
    Get
      Return _serie
    End Get
  End Property

  Public ReadOnly Property SommaPesi As Integer
    Get
      Dim somma As Integer = 0
      For Each c As CurvaPonderata In _serie
        somma += c.Peso
      Next
      Return somma
    End Get
  End Property

  ''' <summary>
  ''' The implicit return variable starts as False, so an empty list is never valid. Otherwise every
  ''' component must report CurvaCalcolata and the weights must total exactly 100; for example,
  ''' weights 60 and 30 fail even if both curves are computed.
  ''' </summary>
  Public ReadOnly Property IsValid As Boolean
    Get

      For Each c As CurvaPonderata In _serie
        IsValid = c.Curva.CurvaCalcolata
        If Not IsValid Then Exit For
      Next
      Return IsValid And SommaPesi = 100
    End Get
  End Property

  ''' <summary>
  ''' Reports whether the inputs allow a combination, not whether points have actually been
  ''' produced.
  ''' </summary>
  Public Overrides ReadOnly Property IsCalcolato As Boolean
    Get
      Return IsValid
    End Get
  End Property

  ''' <summary>
  ''' Default property, so obj(curva) tests membership. It compares references, so a separate but
  ''' equal curve object is not found.
  ''' </summary>
  Default Public ReadOnly Property ContainsCurvaPioggia(curva As ICurvaPioggia) As Boolean
    Get
      For Each c As CurvaPonderata In _serie
        If c.Curva Is curva Then Return True
      Next
      Return False
    End Get

  End Property

#End Region

#Region "Metodi"
  ''' <summary>
  ''' Passes True to the components' handler properties when detaching (removal, Dispose) and False
  ''' when attaching (add, deserialization). Each call must be paired with its opposite for the same
  ''' component.
  ''' </summary>
  Private Sub ImpostaGestori(rimuovi As Boolean, curva As ICurvaPioggia)
    If rimuovi Then
      curva.CurvaPioggiaCalcolata(True) = AddressOf CurvaPioggia_CurvaPioggiaCalcolata
      curva.CurvaPioggiaNoncalcolata(True) = AddressOf CurvaPioggia_CurvaNonCalcolata
      curva.CurvaPioggiaAzzerata(True) = AddressOf CurvaPioggia_CurvaPioggiaAzzerata
    Else
      curva.CurvaPioggiaCalcolata(False) = AddressOf CurvaPioggia_CurvaPioggiaCalcolata
      curva.CurvaPioggiaNoncalcolata(False) = AddressOf CurvaPioggia_CurvaNonCalcolata
      curva.CurvaPioggiaAzzerata(False) = AddressOf CurvaPioggia_CurvaPioggiaAzzerata
    End If
  End Sub

  ''' <summary>
  ''' Any component becoming computed triggers a full recomputation of the combination, which
  ''' succeeds only if IsValid holds.
  ''' </summary>
  Private Sub CurvaPioggia_CurvaPioggiaCalcolata(c As Object, e As CurvaPioggiaCalcolataEventArgs)
    CalcolaCurvalaPioggia()
  End Sub

  ''' <summary>
  ''' Drops the combined points and raises CurvaPioggiaAzzerata, not CurvaPioggiaNoncalcolata, so
  ''' listeners see the combination reset.
  ''' </summary>
  Private Sub CurvaPioggia_CurvaNonCalcolata(c As Object, e As CurvaNonCalcolataEventArgs)
    _puntiCurva.Clear()
    ClearCurvaPioggia()
    If CurvaPioggiaAzzerata IsNot Nothing Then CurvaPioggiaAzzerata.Invoke(Me, EventArgs.Empty)
  End Sub

  Private Sub CurvaPioggia_CurvaPioggiaAzzerata(c As Object, e As EventArgs)
    _puntiCurva.Clear()
    ClearCurvaPioggia()
    If CurvaPioggiaAzzerata IsNot Nothing Then CurvaPioggiaAzzerata.Invoke(Me, EventArgs.Empty)
  End Sub
#End Region


#Region "Metodi"
  ''' <summary>
  ''' Adds the weighted points of each component, keeping only durations present in every component.
  ''' Example: if the accumulated durations are 10, 20 and 30 minutes and the next curve has 20, 30
  ''' and 40, only 20 and 30 survive, each with the two heights summed.
  ''' </summary>
  Friend Sub CalcolaCurvalaPioggia()
    Dim ls As Boolean = IsValid
    ' When invalid, the event carries the current _puntiCurva count and a text from Testi, and no
    ' points are built.
    If Not ls Then
      ClearCurvaPioggia()
      If CurvaPioggiaNoncalcolata IsNot Nothing Then CurvaPioggiaNoncalcolata.Invoke(Me, New CurvaNonCalcolataEventArgs(_puntiCurva.Count, Testi.Leggi(2445)))
      Exit Sub
    End If

    _puntiCurva.Clear()
    Dim puntiTemp As New List(Of Punto)

    Dim listaPunti As List(Of Punto)

    For Each curva As CurvaPonderata In _serie
      listaPunti = curva.PuntiCurvaPesati
      ' A component with no weighted points is skipped, so it does not empty the intersection.
      If listaPunti.Count <= 0 Then Continue For

      ' The first non-empty component seeds the accumulator unchanged.
      If puntiTemp.Count = 0 Then
        For Each p As Punto In listaPunti
          puntiTemp.Add(p)
        Next
      Else
        Dim nuoviPunti As New List(Of Punto)

        For Each p1 As Punto In listaPunti
          For Each p2 As Punto In puntiTemp
            ' Only the first accumulated point with a matching duration is used. The result
            ' follows the order of the current component's points.
            If p2.DurataMinuti = p1.DurataMinuti Then
              p2 = New Punto(p2.DurataMinuti, p2.Altezza + p1.Altezza)
              nuoviPunti.Add(p2)
              Exit For
            End If
          Next
        Next
        puntiTemp.Clear()
        For Each p As Punto In nuoviPunti
          puntiTemp.Add(p)
        Next
        ' Once no duration is shared, later components cannot restore any, so the loop stops.
        If puntiTemp.Count = 0 Then Exit For
      End If
    Next
    For Each p As Punto In puntiTemp
      ' Points are matched on DurataMinuti but added with Durata.
      AddPunto(p.Durata, p.Altezza)
    Next
  End Sub

  ''' <summary>
  ''' Builds an off-screen panel of the requested size so a chart can be drawn without a visible
  ''' control, for example in the report.
  ''' </summary>
  Friend Shared Function GetGraficoPioggiaGenerico(width As Integer, height As Integer) As Grafico
    Dim pnl As New Panel()
    pnl.Size = New Size(width, height)
    Return GetGraficoPioggiaGenerico(pnl)
  End Function

  Friend Shared Function GetGraficoPioggiaGenerico(pnl As Panel) As Grafico
    Dim grafico As New Grafico(TipoGrafico.Lineare, pnl)
    grafico.TipoStampa = ModoStampa.Colori_A_Coppie
    grafico.LegendaGrafico.StartPos = StartPosLeg.InAltoSX
    Return grafico
  End Function

  Protected Friend Overrides Sub SetImpostazioniGrafico()
    MyBase.SetImpostazioniGrafico()

    ' Turns off data labels for the first three series; DisegnaCurva also sets DrawLabels False on
    ' each series.
    _impGrafico.Serie1Label = False
    _impGrafico.Serie2Label = False
    _impGrafico.Serie3Label = False

  End Sub

  ''' <summary>
  ''' Draws the combined curve first, then one series per component. Each is sampled at durations
  ''' 0.5, 1.5, …, 74.5 (75 points, because the loop steps by 1 and stops before passing 75).
  ''' </summary>
  Friend Overrides Sub DisegnaCurva(g As Grafico)
    If (CurvaCalcolata = False) Then Exit Sub
    ' Chart changes are kept out of the undo history; the previous flag is restored once drawing
    ' ends.
    Dim stamp As Boolean = MainUndoRedo.AddToHistory
    MainUndoRedo.AddToHistory = False
    g.Titolo = Me.Nome
    g.ElencoSerie.Clear()
    Dim serieTemp As New GraphElements.Serie(TipoSerie.Lineare, False, False, True, True)
    serieTemp.DrawLabels = False
    For x As Double = 0.5 To 75
      serieTemp.DatiSerie.Add(New GraphElements.Punto(x, AltezzaPioggia(x)))
    Next
    serieTemp.NomeSerie = [String].Concat(Nome, Testi.Leggi(2506), a.ToString(Common.Helper.StringaFormato(My.Settings.nbDecA)), Testi.Leggi(1121), n.ToString(Common.Helper.StringaFormato(My.Settings.nbDecN)), Testi.Leggi(432))
    g.AddSerie(serieTemp)

    For Each c As CurvaPonderata In _serie
      serieTemp = New GraphElements.Serie(TipoSerie.Lineare, False, False, True, True) With {.DrawLabels = False}
      For x As Double = 0.5 To 75
        serieTemp.DatiSerie.Add(New GraphElements.Punto(x, c.Curva.AltezzaPioggia(x)))
      Next
      serieTemp.NomeSerie = [String].Concat(c.Curva.Nome, Testi.Leggi(2506), c.Curva.a.ToString(Common.Helper.StringaFormato(My.Settings.nbDecA)), Testi.Leggi(1121), c.Curva.n.ToString(Common.Helper.StringaFormato(My.Settings.nbDecN)), Testi.Leggi(432))
      g.AddSerie(serieTemp)
    Next

    g.Settings = Me.ImpostazioniGrafico
    g.Refresh()
    MainUndoRedo.AddToHistory = stamp

  End Sub
#End Region

#Region "Implementazioni"
  ''' <summary>
  ''' Only the main report calls ReportStarted and ReportCreated. Component reports are generated
  ''' with isMainReport False, each followed by a new page, before the combination's own section.
  ''' </summary>
  Friend Overrides Sub GenerateReport(rep As Report, includiDip As Boolean, addGraph As Boolean, theoryRef As Boolean, isMainReport As Boolean)
    Dim t As Thread = Nothing
    If isMainReport Then t = Helper.ReportStarted()

    If includiDip Then
      For Each curva As CurvaPonderata In _serie
        curva.Curva.GenerateReport(rep, includiDip, addGraph, theoryRef, False)
        rep.NewPage()
      Next
    End If

    rep.AddParagraph(Testi.Leggi(1169), StileTesto.Titolo, TextAlignment.Left)
    rep.CreateTable(1, 100, 1, 2, 4, 100)
    rep.AddCell(Nome, 16, StileCarattere.grassetto, TextAlignment.Center, False, My.Settings.TableGrayLevel, 1, 1)
    rep.AddTable()
    rep.AddSpace(2)

    If Me.Descrizione IsNot Nothing AndAlso Me.Descrizione <> [String].Empty Then
      rep.AddParagraph(Testi.Leggi(70), StileTesto.Normale, TextAlignment.Left)
      rep.AddParagraph(Me.Descrizione, StileTesto.Dettaglio, TextAlignment.Justified)
    End If

    rep.AddSpace(2)
    rep.AddParagraph(Testi.Leggi(1202), StileTesto.Normale, TextAlignment.Left)
    rep.CreateParagraph(TextAlignment.Left)
    rep.AddPhrase(Testi.Leggi(1224), 10, StileCarattere.grassetto)
    rep.AddPhrase(Testi.Leggi(125), 11, StileCarattere.normale)
    rep.AddParagraph()
    rep.CreateParagraph(TextAlignment.Left)
    rep.AddPhrase(Testi.Leggi(2600), 10, StileCarattere.grassetto)
    rep.AddPhrase(_serie.Count.ToString(), 11, StileCarattere.normale)
    rep.AddParagraph()
    rep.AddSpace()

    ' Six columns; the header spans two rows, with the 2621 cell covering the a and n sub-headers
    ' of the last two columns.
    rep.CreateTable(6, 85, 0, 2, 2, 6, 30, 30, 10, 12, 12)
    rep.AddCell(Testi.Leggi(1328), 8, StileCarattere.grassetto, TextAlignment.Center, True, My.Settings.TableGrayLevel, 1, 2)
    rep.AddCell(Testi.Leggi(29), 8, StileCarattere.grassetto, TextAlignment.Center, True, My.Settings.TableGrayLevel, 1, 2)
    rep.AddCell(Testi.Leggi(2616), 8, StileCarattere.grassetto, TextAlignment.Center, True, My.Settings.TableGrayLevel, 1, 2)
    rep.AddCell(Testi.Leggi(2068), 8, StileCarattere.grassetto, TextAlignment.Center, True, My.Settings.TableGrayLevel, 1, 2)
    rep.AddCell(Testi.Leggi(2621), 8, StileCarattere.grassetto, TextAlignment.Center, True, My.Settings.TableGrayLevel, 2, 1)
    rep.AddCell(Testi.Leggi(1421), 8, StileCarattere.grassetto, TextAlignment.Center, True, My.Settings.TableGrayLevel, 1, 1)
    rep.AddCell(Testi.Leggi(1423), 8, StileCarattere.grassetto, TextAlignment.Center, True, My.Settings.TableGrayLevel, 1, 1)

    rep.EndTableHeader()
    For Each curva As CurvaPonderata In _serie
      ' IndexOf gives the 1-based position shown in the first column.
      rep.AddCell((_serie.IndexOf(curva) + 1).ToString(), 9, StileCarattere.normale, TextAlignment.Center, False, 1, 1, 1)
      rep.AddCell(curva.Curva.Nome, 9, StileCarattere.normale, TextAlignment.Center, False, 1, 1, 1)
      rep.AddCell(curva.Curva.NomeGenerico, 9, StileCarattere.normale, TextAlignment.Center, False, 1, 1, 1)
      rep.AddCell(curva.Peso.ToString(), 9, StileCarattere.normale, TextAlignment.Center, False, 1, 1, 1)
      rep.AddCell(rep.NumberToString(curva.Curva.a, My.Settings.nbDecA), 9, StileCarattere.normale, TextAlignment.Center, False, 1, 1, 1)
      rep.AddCell(rep.NumberToString(curva.Curva.n, My.Settings.nbDecN), 9, StileCarattere.normale, TextAlignment.Center, False, 1, 1, 1)
    Next
    rep.AddTable()

    rep.AddSpace(2)
    rep.AddParagraph(Testi.Leggi(1985), StileTesto.Normale, TextAlignment.Left)
    rep.CreateTable(3, 85, 0, 2, 2, 25, 25, 50)
    rep.AddCell(Testi.Leggi(1390), 8, StileCarattere.grassetto, TextAlignment.Center, True, My.Settings.TableGrayLevel, 2, 1)
    rep.AddCell(Testi.Leggi(1409), 8, StileCarattere.grassetto, TextAlignment.Center, True, My.Settings.TableGrayLevel, 1, 2)
    rep.AddCell(Testi.Leggi(1421), 8, StileCarattere.grassetto, TextAlignment.Center, True, My.Settings.TableGrayLevel, 1, 1)
    rep.AddCell(Testi.Leggi(1423), 8, StileCarattere.grassetto, TextAlignment.Center, True, My.Settings.TableGrayLevel, 1, 1)
    rep.EndTableHeader()
    rep.AddCell(rep.NumberToString(a, My.Settings.nbDecA), 9, StileCarattere.normale, TextAlignment.Center, False, 1, 1, 1)
    rep.AddCell(rep.NumberToString(n, My.Settings.nbDecN), 9, StileCarattere.normale, TextAlignment.Center, False, 1, 1, 1)
    rep.AddCell(Common.GraphFormula.CurvaPioggiaToImage(Me), 16, 1, 1, 1, TextAlignment.Center)
    rep.AddTable()
    rep.AddSpace(2)

    rep.AddParagraph(Testi.Leggi(1442), StileTesto.Normale, TextAlignment.Left)
    ' Three groups of duration/height columns separated by two narrow empty columns, so a row has
    ' 3×2 data cells plus 2 spacers = 8.
    rep.CreateTable(8, 85, 0, 2, 2, 14, 18, 2, 14, 18, 2, 14, 18)
    For x As Integer = 1 To 3
      rep.AddCell(Testi.Leggi(1466), 8, StileCarattere.grassetto, TextAlignment.Center, True, My.Settings.TableGrayLevel, 1, 1)
      rep.AddCell(Testi.Leggi(1474), 8, StileCarattere.grassetto, TextAlignment.Center, True, My.Settings.TableGrayLevel, 1, 1)
      If x < 3 Then rep.AddCell(Testi.Leggi(582), 8, StileCarattere.grassetto, TextAlignment.Center, True, My.Settings.TableGrayLevel, 1, 1)
    Next
    rep.EndTableHeader()
    For x As Integer = 1 To 8
      For y As Integer = 1 To 3
        ' Each row x of group y shows duration x + (y−1)·8, so durations 1 to 24 fill the table
        ' column by column; for example row 2 of group 3 shows 18.
        rep.AddCell((x + ((y - 1) * 8)).ToString(), 9, StileCarattere.normale, TextAlignment.Center, False, 1, 1, 1)
        rep.AddCell(rep.NumberToString(AltezzaPioggia(x + (y - 1) * 8), My.Settings.nbDecPiogge), 9, StileCarattere.normale, TextAlignment.Center, False, 1, 1, 1)
        If y < 3 Then rep.AddCell([String].Empty, 9, StileCarattere.normale, TextAlignment.Center, False, 1, 1, 1)
      Next
    Next
    rep.AddTable()
    rep.AddSpace(2)
    ' The chart is added only when the combination has points; DisegnaCurva would draw nothing
    ' otherwise.
    If addGraph AndAlso CurvaCalcolata Then
      Dim g As Grafico = GetGraficoPioggiaGenerico(My.Settings.LarghGraficoReport, My.Settings.AltGraficoReport)
      DisegnaCurva(g)
      rep.AddImage(g.GetGrafico, Nome, 100)
    End If
    If t IsNot Nothing Then Helper.ReportCreated(t)
  End Sub
#End Region

#Region "Misure Tacite"
  ''' <summary>
  ''' Splits 100 evenly by integer division and gives the remainder to the first entry, so the
  ''' weights total 100. Example: 3 curves give p = 33, and the first gets 100 − 66 = 34. The local
  ''' n hides the n property inside this method.
  ''' </summary>
  Public Sub RipartisciPesi()
    Dim cur As Integer = _serie.Count
    Dim n As Integer = 0

    If cur > n Then
      If ModifiedData IsNot Nothing Then ModifiedData.Invoke(Me, New ModifiedEventArgs(String.Concat(Testi.Leggi(2511), Nome), ChangeType.oggetto, Testi.Leggi(2542), Mode.Inizio))
      Dim addh As Boolean = MainUndoRedo.AddToHistory

      Dim p As Integer
      MainUndoRedo.AddToHistory = False
      p = 100 \ _serie.Count
      For i As Integer = 0 To _serie.Count - 1
        If i = 0 Then
          _serie(i).Peso = 100 - (p * (_serie.Count - 1))
        Else
          _serie(i).Peso = p
        End If
      Next
      MainUndoRedo.AddToHistory = addh
    End If
  End Sub

  ''' <summary>
  ''' Sets c's weight to whatever brings the total to 100, clamped at 0. If the other weights sum to
  ''' 70, c gets 30; if they sum to 120, c gets 0 and the total stays 120.
  ''' </summary>
  Public Sub CalcolaPeso(c As CurvaPonderata)
    If ModifiedData IsNot Nothing Then ModifiedData.Invoke(Me, New ModifiedEventArgs(String.Concat(Testi.Leggi(2557), Nome), ChangeType.oggetto, Testi.Leggi(2588), Mode.Inizio))
    Dim addh As Boolean = MainUndoRedo.AddToHistory
    MainUndoRedo.AddToHistory = False
    Dim somma As Integer = SommaPesi - c.Peso
    c.Peso = Math.Max(100 - somma, 0)
    MainUndoRedo.AddToHistory = addh
  End Sub
#End Region

#Region "Serializzazione"
  ''' <summary>
  ''' Reattaches the component handlers after deserialization, so events from the components again
  ''' drive recomputation.
  ''' </summary>
  <OnDeserialized()>
  Private Sub OnDeserialized(c As StreamingContext)
    For Each element As CurvaPonderata In _serie
      ImpostaGestori(False, element.Curva)
    Next
  End Sub

  ''' <summary>
  ''' Detaches from every component after base disposal, so the components no longer call back into
  ''' this object.
  ''' </summary>
  Protected Overrides Sub Dispose(disposing As Boolean)
    MyBase.Dispose(disposing)
    For Each element As CurvaPonderata In _serie
      ImpostaGestori(True, element.Curva)
    Next
  End Sub

#End Region

#Region "serie"
  ''' <summary>
  ''' Wraps the curve in a new CurvaPonderata owned by this combination.
  ''' </summary>
  Public Sub AddCurva(c As ICurvaPioggia)
    Me.AddCurva(New CurvaPonderata(c, Me))
  End Sub

  ''' <summary>
  ''' The flag named add is set when the curve is already present (reference comparison). In that
  ''' case, or when maxCurvePioggia is reached, a message box is shown and nothing changes.
  ''' </summary>
  Public Sub AddCurva(c As CurvaPonderata)
    Dim add As Boolean = False
    For Each element As CurvaPonderata In _serie
      Dim ac As ICurvaPioggia = element.Curva
      Dim bc As ICurvaPioggia = c.Curva
      If ac Is bc Then
        add = True
        Exit For
      End If
    Next
    If Not add Then
      If _serie.Count < My.Settings.maxCurvePioggia Then
        If ModifiedData IsNot Nothing Then ModifiedData.Invoke(Me, New ModifiedEventArgs(String.Concat(Testi.Leggi(2015), Nome), ChangeType.oggetto, Testi.Leggi(2068), Mode.Inizio))
        _serie.Add(c)
        ImpostaGestori(False, c.Curva)
        CalcolaCurvalaPioggia()
      Else
        MessageBox.Show(Testi.Leggi(2073) & (My.Settings.maxCurvePioggia.ToString() & Testi.Leggi(432)), Testi.Leggi(2134), MessageBoxButtons.OK, MessageBoxIcon.Information)
      End If
    Else
      MessageBox.Show(Testi.Leggi(2156), Testi.Leggi(2134), MessageBoxButtons.OK, MessageBoxIcon.Information)
    End If
  End Sub

  ''' <summary>
  ''' The argument must also implement IList, or the DirectCast throws. The whole batch is refused
  ''' if it would exceed maxCurvePioggia, before any curve is added.
  ''' </summary>
  Public Sub AddCurva(l As IEnumerable)
    If _serie.Count + (DirectCast(l, IList)).Count > My.Settings.maxCurvePioggia Then
      MessageBox.Show(Testi.Leggi(2242) & (My.Settings.maxCurvePioggia.ToString() & Testi.Leggi(432)), Testi.Leggi(2134), MessageBoxButtons.OK, MessageBoxIcon.Information)
      Exit Sub
    End If

    Dim countBefor As Integer = _serie.Count
    If ModifiedData IsNot Nothing Then ModifiedData.Invoke(Me, New ModifiedEventArgs(String.Concat(Testi.Leggi(2187), Nome), ChangeType.oggetto, Testi.Leggi(2068), Mode.Inizio))

    Dim stamp As Boolean = MainUndoRedo.AddToHistory
    MainUndoRedo.AddToHistory = False
    ' Each item goes through the single-curve overload, so duplicates still show their own message
    ' and are skipped.
    For Each c As ICurvaPioggia In l
      AddCurva(c)
    Next
    MainUndoRedo.AddToHistory = stamp

    ' When nothing was added, the change opened above is closed with Mode.Fine.
    If _serie.Count = countBefor Then
      If ModifiedData IsNot Nothing Then ModifiedData.Invoke(Me, New ModifiedEventArgs(Mode.Fine))
    End If

  End Sub

  Public Sub RemoveCurva(c As CurvaPonderata)
    ' The change notice is raised even when c is not in the list and nothing is removed.
    If ModifiedData IsNot Nothing Then ModifiedData.Invoke(Me, New ModifiedEventArgs(String.Concat(Testi.Leggi(2318), Nome), ChangeType.oggetto, Me, Mode.Inizio))

    If _serie.Remove(c) Then
      ImpostaGestori(True, c.Curva)
      CalcolaCurvalaPioggia()
    End If
  End Sub

  Public Sub RemoveCurva(c As ICurvaPioggia)
    For Each element As CurvaPonderata In _serie
      If element.Curva Is c Then
        If ModifiedData IsNot Nothing Then ModifiedData.Invoke(Me, New ModifiedEventArgs(String.Concat(Testi.Leggi(2318), Nome), ChangeType.oggetto, Me, Mode.Inizio))
        ' RemoveCurva changes _serie, so the loop must exit immediately to avoid continuing a
        ' modified enumeration.
        RemoveCurva(element)
        Exit For
      End If
    Next
  End Sub

  Public Sub RemoveAll()
    If ModifiedData IsNot Nothing Then ModifiedData.Invoke(Me, New ModifiedEventArgs(String.Concat(Testi.Leggi(2377), Nome), ChangeType.oggetto, Me, Mode.Inizio))

    Dim stamp As Boolean = MainUndoRedo.AddToHistory
    MainUndoRedo.AddToHistory = False
    ' Removal happens from a copy because RemoveCurva changes _serie. Each removal recomputes, so
    ' the last one leaves an empty, invalid combination.
    Dim l As New Collection()
    For Each c As CurvaPonderata In _serie
      l.Add(c)
    Next
    For Each c As CurvaPonderata In l
      RemoveCurva(c)
    Next
    l.Clear()
    MainUndoRedo.AddToHistory = stamp
  End Sub

  ''' <summary>
  ''' Makes the component set equal to lista, which must contain only ICurvaPioggia items. The work
  ''' runs only when the count differs or some item is missing.
  ''' </summary>
  Public Sub SetInsiemeCurve(lista As IList(Of IBaseObject))
    Dim add As Boolean = False

    If lista.Count <> _serie.Count Then
      add = True
    Else
      For Each i As IBaseObject In lista
        If Not ContainsCurvaPioggia(DirectCast(i, ICurvaPioggia)) Then
          add = True
          Exit For
        End If
      Next
    End If

    If add Then
      If ModifiedData IsNot Nothing Then ModifiedData.Invoke(Me, New ModifiedEventArgs(String.Concat(Testi.Leggi(2318), Nome), ChangeType.oggetto, Me, Mode.Inizio))
      Dim stamp As Boolean = MainUndoRedo.AddToHistory
      MainUndoRedo.AddToHistory = False
      For Each i As ICurvaPioggia In lista
        If Not ContainsCurvaPioggia(i) Then AddCurva(i)
      Next
      ' Curves no longer in lista are gathered first and removed afterwards, for the same
      ' enumeration reason as in RemoveAll.
      Dim lst As New List(Of CurvaPonderata)
      For Each p As CurvaPonderata In Me.Serie
        If Not lista.Contains(DirectCast(p.Curva, IBaseObject)) Then lst.Add(p)
      Next
      For Each p As CurvaPonderata In lst
        RemoveCurva(p)
      Next
      MainUndoRedo.AddToHistory = stamp
    End If
  End Sub
#End Region

#Region "override"

  ''' <summary>
  ''' Matches only the same runtime type with the same components in the same order and with equal
  ''' weights, so a reordered list does not match.
  ''' </summary>
  Public Overrides Function Match(el As IBaseObject) As Boolean
    Dim a As Type = Me.GetType()
    Dim b As Type = el.GetType()
    If a IsNot b Then Return False
    Dim d As CombinazioneCurve = DirectCast(el, CombinazioneCurve)
    If _serie.Count <> d.Serie.Count Then Return False
    For i As Integer = 0 To _serie.Count - 1
      Match = _serie(i).Curva.Match(d._serie(i).Curva)
      If Not Match Then Return False
      If _serie(i).Peso <> d.Serie(i).Peso Then Return False
    Next
    Return True
  End Function

  Public Overrides Function Copy() As IBaseObject
    Dim c As New CombinazioneCurve
    CopyProperties(c)
    Return c
  End Function
#End Region


End Class
