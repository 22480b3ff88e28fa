' Manages a Gumbel-Wang estimate for a measuring station by keeping one StatisticaGumbel per valid
' observation series, all sharing the estimate's TipoStima. Calcolo rebuilds that list from Dati,
' _dati_StazioneModificata keeps it in step with later series changes by matching series
' references, and RiassegnaRiferimentiStazione rebinds those references after the station objects
' are replaced. Computed entries feed PuntiCurva, which turns each duration's Alfa and Epsilon
' into a quantile for one return period, and GenerateReport, which writes station data, optional
' theory, sample statistics, fitted parameters, a quantile table and charts. List changes are
' announced through ElaborazioneModificata, and Tipo changes through ModifiedData for undo/redo.
Imports DormeTo.Common
Imports DormeTo.Common.Undo
Imports DormeTo.Common.Undo.Enums
Imports DormeTo.Common.Report.Enums
Imports DormeTo.Common.My.Resources
Imports DormeTo.Hydrology.Common.HydrologicGraph
Imports DormeTo.HydrologicRisk.Tcev
Imports DormeTo.HydrologicRisk.Tcev.Enums
Imports DormeTo.Hydrology.Runoff.Common
Imports DormeTo.Hydrology.Runoff.Enums
Imports DormeTo.Hydrology.Runoff.Interfaces
Imports DormeTo.Hydrology.Runoff.RunoffEventArgs
Imports DormeTo.Stat
Imports System.Drawing
Imports System.Threading
Imports ReportHelper = DormeTo.Common.Report.Helper

''' <summary>Classe principale che rappresenta e gestice tutte le fasi della stima delle portate di massima piena con Gumbel Wang</summary>
<Serializable()>
Partial Public Class ElabGumbel : Inherits ElabStimaMista
    ''' <summary>Metodo di stima comune a tutte le stime</summary>
    Private _tipo As TipoStima
    ''' <summary>Stime di Gumbel, una per serie valida della stazione</summary>
    Private _elaborazioni As List(Of StatisticaGumbel)

    ''' <summary>Costruttore Default</summary>
    Public Sub New()
        ' The base constructor runs first, and the list is created here so that every other member
        ' can iterate _elaborazioni without a null check.
        MyBase.New()
        _elaborazioni = New List(Of StatisticaGumbel)
    End Sub

    ''' <inheritdoc/>
    Public Overrides Property Dati As IStazioneMisura
        Get
            Return MyBase.Dati
        End Get
        Set
            ' Only the null case is handled here. A non-null station is stored by the base class,
            ' and the list is rebuilt later by Calcolo.
            MyBase.Dati = Value
            If Value Is Nothing Then
                ' Without a station the existing estimates refer to series that no longer belong
                ' to anything, so they are dropped before listeners are told the station was
                ' replaced.
                _elaborazioni.Clear()
                ' ElaborazioneModificata(False) is read once for the null check and again to
                ' invoke it. The event is raised only when a handler is attached.
                If ElaborazioneModificata(False) IsNot Nothing Then
                    ElaborazioneModificata(False).Invoke(Me, _
                                                  New ElaborazioneModificataEventArgs(TipoModificaElaborazione.SostituzioneStazione))
                End If
            End If
        End Set
    End Property

    Public Property Tipo As TipoStima
        Get
            Return _tipo
        End Get
        Set(ByVal Value As TipoStima)
            ' The undo notification is raised before the assignment, and only when PropertyCompare
            ' reports that the old and new values differ. Setting the same value therefore records
            ' no undo step, but the loop below still runs.
            If ModifiedData IsNot Nothing AndAlso Not MainUndoRedo.PropertyCompare(_tipo, Value) Then
                ModifiedData.Invoke(Me, New UndoEventArgs.ModifiedEventArgs(UndoStrings.STR_CambiatoTipo + NomeCompleto, ChangeType.ObjectModified, "strImpostaAreaContributo", Mode.UndoRedo))
            End If
            ' Every child estimate receives the new method, so the whole list stays consistent
            ' with _tipo. New estimates built in Calcolo and _dati_StazioneModificata are also
            ' created with _tipo.
            _tipo = Value
            For Each temp As StatisticaGumbel In _elaborazioni
                temp.Tipo = _tipo
            Next
        End Set
    End Property

    ''' <inheritdoc/>
    Public Overrides ReadOnly Property SerieElaborazioni As IEnumerable
        Get
            ' Returns the live list rather than a copy, so callers that enumerate it see later
            ' changes.
            Return _elaborazioni
        End Get
    End Property

    ''' <summary>Elenco delle elaborazioni effettuata </summary>
    Public ReadOnly Property Elaborazioni As List(Of StatisticaGumbel)
        Get
            ' Also the live list. Copy adds to it directly on the new instance.
            Return _elaborazioni
        End Get
    End Property

    ''' <inheritdoc/>
    Public Overrides ReadOnly Property TipoElaborazione As String
        Get
            Return LibText.Statistical_method + " Gumbel-Wang"
        End Get
    End Property

    ''' <inheritdoc/>
    Public Overrides ReadOnly Property ElaborazioniValide As Integer
        Get
            ' Counts only the entries whose own IsCalcolato is True. An empty list gives 0.
            Dim elCount As Integer = 0
            For Each el As StatisticaGumbel In _elaborazioni
                If el.IsCalcolato Then
                    elCount += 1
                End If
            Next
            Return elCount
        End Get
    End Property

    ''' <inheritdoc/>
    Public Overrides ReadOnly Property IsCalcolato As Boolean
        Get
            ' Both conditions are needed. The base must report itself calculated, and at least one
            ' duration must have a computed fit. With three series of which none fitted, this
            ' returns False even if the base is calculated.
            If Not MyBase.IsCalcolato Then Return False
            If ElaborazioniValide > 0 Then Return True
            Return False
        End Get
    End Property

    ''' <inheritdoc/>
    Public Overrides ReadOnly Property DescrElaborazioniPresenti As String
        Get
            Dim elRitorno As String = String.Empty
            For Each el As StatisticaGumbel In _elaborazioni
                ' Builds text such as "A - B - " from each duration's text, in list order, with a
                ' separator after every item.
                elRitorno += Helper.TestoDurata(el.SerieDati.Durata) + " - "
            Next
            If elRitorno.EndsWith(" - ") Then
                ' TrimEnd treats " - " as a set of characters, so it strips every trailing space
                ' and hyphen, which removes the final separator. An empty list stays an empty
                ' string.
                elRitorno = elRitorno.TrimEnd(" - ".ToCharArray)
            End If
            Return elRitorno
        End Get
    End Property

    ''' <inheritdoc/>
    Public Overrides ReadOnly Property DescrElaborazioniValide As String
        Get
            ' Same construction as DescrElaborazioniPresenti, but it skips entries whose fit was
            ' not computed.
            Dim elRitorno As String = String.Empty
            For Each el As StatisticaGumbel In _elaborazioni
                If el.IsCalcolato = True Then
                    elRitorno += Helper.TestoDurata(el.SerieDati.Durata) + " - "
                End If
            Next
            If elRitorno.EndsWith(" - ") Then
                elRitorno = elRitorno.TrimEnd(" - ".ToCharArray)
            End If
            Return elRitorno
        End Get
    End Property

    ''' <inheritdoc/>
    Public Overrides Function Copy() As IBaseObject
        ' Each StatisticaGumbel is copied through its own Copy, in order, so the new list has the
        ' same length and order. Match relies on that order.
        Dim newElab As New ElabGumbel()

        For Each st As StatisticaGumbel In Elaborazioni
            newElab.Elaborazioni.Add(st.Copy)
        Next
        ' Base-class state is transferred by CopyProperties after the list has been filled.
        CopyProperties(newElab)
        Return newElab
    End Function

    ''' <inheritdoc/>
    Public Overrides Function Match(ByVal el As IBaseObject) As Boolean
        ' Requires the exact runtime type, so a derived class never matches an ElabGumbel.
        If Not Me.GetType() Is el.GetType() Then Return False
        Dim matchElab As ElabGumbel = DirectCast(el, ElabGumbel)
        ' Equal when Tipo is equal, Dati match, and both lists have the same count with entries
        ' matching position by position. The same estimates in a different order do not match.
        If _tipo = DirectCast(el, ElabGumbel).Tipo Then
            If Not Dati.Match(matchElab.Dati) Then Return False

            If matchElab.Elaborazioni.Count <> Elaborazioni.Count Then Return False
            For i As Integer = 0 To Elaborazioni.Count - 1
                If Not Elaborazioni(i).Match(matchElab.Elaborazioni(i)) Then Return False
            Next
            Return True
        Else
            Return False
        End If
    End Function

    Public Overrides Function PuntiCurva(ByVal periodo As Double) As List(Of CurvaPioggia.Punto)
        Dim punti As New List(Of CurvaPioggia.Punto)
        ' A NaN, zero or negative return period yields an empty list rather than an error.
        If Not Double.IsNaN(periodo) AndAlso periodo > 0 Then
            ' One Tcev instance is reused across the loop. Its Gumbel parameters are reset for
            ' each duration before the quantile is read.
            Dim utile As New Tcev()
            For Each el As StatisticaGumbel In _elaborazioni
                ' Durations without a computed fit are skipped, so the result can have fewer
                ' points than _elaborazioni has entries.
                If Not el.IsCalcolato Then Continue For
                utile.SetParametriGumbel(el.DatiDistribuzione.Alfa, el.DatiDistribuzione.Epsilon)
                ' Each point pairs the series duration with the Gumbel quantile for periodo. For
                ' three fitted durations this gives three points, all for the same return period.
                punti.Add(New CurvaPioggia.Punto(el.SerieDati.Durata, utile.FrattileGumbel(periodo)))
            Next
        End If
        Return punti
    End Function

    Protected Overrides Sub _dati_StazioneModificata(ByVal sender As Object, ByVal e As StazioneModificataEventArgs)
        ' Only these two kinds of station change are handled. Any other TipoModificaStazione
        ' leaves the list unchanged.
        Select Case e.Stato
            Case TipoModificaStazione.SerieAggiuntaRimossa
                ' Despite the case name, this branch only removes. A series that no estimate
                ' references is left untouched here and gets an estimate only through
                ' SerieModificata or Calcolo.
                Dim esistente As Boolean = False
                For Each st As StatisticaGumbel In _elaborazioni
                    ' Series are matched by reference identity (Is), not by value. This is why
                    ' RiassegnaRiferimentiStazione must rebind references after the station is
                    ' swapped.
                    If st.SerieDati Is e.SerieModificata Then
                        _elaborazioni.Remove(st)
                        st.Dispose()
                        esistente = True
                        ' Exit For is required after Remove. Continuing a For Each over a List
                        ' that was just modified throws InvalidOperationException in .NET.
                        Exit For
                    End If
                Next
                ' Listeners are notified only if an estimate was actually removed.
                If esistente AndAlso ElaborazioneModificata(False) IsNot Nothing Then
                    ElaborazioneModificata(False).Invoke(Me, _
                                          New ElaborazioneModificataEventArgs(TipoModificaElaborazione.RimossaElaborazione))
                End If
            Case TipoModificaStazione.SerieModificata
                Dim esistente As Boolean = False
                For Each st As StatisticaGumbel In _elaborazioni
                    If st.SerieDati Is e.SerieModificata Then
                        ' An existing estimate for the changed series recomputes its distribution
                        ' data in place and keeps its position in the list.
                        st.AggiornaDatiDist()
                        If ElaborazioneModificata(False) IsNot Nothing Then
                            ElaborazioneModificata(False).Invoke(Me, _
                                               New ElaborazioneModificataEventArgs(TipoModificaElaborazione.ModificataElaborazione))
                        End If
                        esistente = True
                        Exit For
                    End If
                Next
                ' If no estimate references the changed series, a new one is built with the
                ' current _tipo and this object as owner, computed immediately, and appended at
                ' the end. List order can therefore differ from the station's series order.
                If Not esistente Then
                    Dim st As New StatisticaGumbel(e.SerieModificata, _tipo, Me)
                    st.AggiornaDatiDist()
                    _elaborazioni.Add(st)
                    If ElaborazioneModificata(False) IsNot Nothing Then
                        ElaborazioneModificata(False).Invoke(Me, _
                                            New ElaborazioneModificataEventArgs(TipoModificaElaborazione.AggiuntaElaborazione))
                    End If
                End If

        End Select
    End Sub

    Protected Overrides Sub Calcolo()
        ' A full recalculation discards all previous estimates. Entries are rebuilt only for
        ' series whose IsSerieValida is True, so invalid series get no slot at all.
        _elaborazioni.Clear()
        For Each serieDato As SerieOsservazioni In Dati.SerieDati
            If Not serieDato.IsSerieValida Then Continue For
            Dim st As New StatisticaGumbel(CType(serieDato, SerieOsservazioni), _tipo, Me)
            ' AggiornaDatiDist is called before the estimate is added, so every entry in the list
            ' already has its distribution data computed.
            st.AggiornaDatiDist()
            _elaborazioni.Add(st)
        Next
        ' An invalid station still keeps whatever estimates were built above. The
        ' StazioneNonValida event only informs listeners.
        If Not Dati.IsStazioneValida Then
            If ElaborazioneModificata(False) IsNot Nothing Then
                ElaborazioneModificata(False).Invoke(Me, _
                                              New ElaborazioneModificataEventArgs(TipoModificaElaborazione.StazioneNonValida))
            End If
        End If

    End Sub

    Public Overrides Sub RiassegnaRiferimentiStazione()
        For Each st As StatisticaGumbel In _elaborazioni
            ' Points each estimate at the equivalent series inside the current _dati, as found by
            ' GetMatchSerie, so the reference comparisons in _dati_StazioneModificata keep working
            ' afterwards.
            st.SerieDati = CType(_dati.GetMatchSerie(st.SerieDati), SerieOsservazioni)
        Next
    End Sub

    Private Sub AggiungiTeoria(ByVal rep As Report.Report)
        Dim dimTesto As Integer
        ' Writes the explanatory text of the method. Each CreateParagraph through AddParagraph
        ' pair forms one paragraph, and the order of the AddPhrase calls is the reading order of
        ' the text.
        rep.AddParagraph(LibText.StimaGruppo4, StileTesto.Titolo3, TextAlignment.Left)
        dimTesto = ReportHelper.DimTestoNormale
        rep.CreateParagraph(TextAlignment.Justify)
        rep.AddPhrase(LibText.numble, dimTesto, StileCarattere.Standard)
        rep.AddPhrase(LibText.per, dimTesto, StileCarattere.Corsivo)
        rep.AddPhrase(LibText.lattuale, dimTesto, StileCarattere.Standard)
        rep.AddPhrase(LibText.il, dimTesto, StileCarattere.Corsivo)
        rep.AddPhrase(LibText.rappresenta, dimTesto, StileCarattere.Standard)
        rep.AddPhrase(LibText.per, dimTesto, StileCarattere.Corsivo)
        rep.AddPhrase(LibText.risultato, dimTesto, StileCarattere.Standard)
        rep.AddParagraph()
        rep.CreateParagraph(TextAlignment.Justify)
        rep.AddPhrase(LibText.di, dimTesto, StileCarattere.Standard)
        rep.AddPhrase(LibText.una, dimTesto, StileCarattere.Corsivo)
        rep.AddPhrase(LibText.stima, dimTesto, StileCarattere.Standard)
        rep.AddPhrase(LibText.per, dimTesto, StileCarattere.Corsivo)
        ' Phrases passed TextRise.Pedice are set as subscripts to the phrase before them, so
        ' moving or removing one breaks the formula notation in the text.
        rep.AddPhrase(LibText.del, dimTesto, StileCarattere.Corsivo, TextRise.Pedice)
        rep.AddPhrase(LibText.parametro, dimTesto, StileCarattere.Corsivo)
        rep.AddPhrase(LibText.alfa, dimTesto, StileCarattere.Corsivo, TextRise.Pedice)
        rep.AddPhrase(LibText.heli, dimTesto, StileCarattere.Corsivo)
        rep.AddPhrase(LibText.e, dimTesto, StileCarattere.Corsivo, TextRise.Pedice)
        rep.AddPhrase(LibText.heli, dimTesto, StileCarattere.Corsivo)
        rep.AddPhrase(LibText.una, dimTesto, StileCarattere.Corsivo, TextRise.Pedice)
        rep.AddPhrase(LibText.quindi, dimTesto, StileCarattere.Standard)
        rep.AddPhrase(LibText.per, dimTesto, StileCarattere.Corsivo)
        rep.AddPhrase(LibText.si, dimTesto, StileCarattere.Standard)
        rep.AddPhrase(LibText.una, dimTesto, StileCarattere.Corsivo)
        rep.AddPhrase(LibText.che, dimTesto, StileCarattere.Standard)
        rep.AddPhrase(LibText.GumbelStimaSemplificataSlide1di5_b, dimTesto, StileCarattere.Corsivo)
        rep.AddParagraph()
        rep.CreateParagraph(TextAlignment.Justify)
        rep.AddPhrase(LibText.valore, dimTesto, StileCarattere.Standard)
        rep.AddParagraph()
        rep.CreateParagraph(TextAlignment.Justify)
        rep.AddPhrase(LibText.centrale, dimTesto, StileCarattere.Standard)
        rep.AddPhrase(LibText.epislon, dimTesto, StileCarattere.Corsivo)
        rep.AddPhrase(LibText.GumbelStimaSemplificataSlide1di5_c, dimTesto, StileCarattere.Standard)
        rep.AddPhrase(LibText.b, dimTesto, StileCarattere.Corsivo)
        rep.AddPhrase(LibText.i, dimTesto, StileCarattere.Standard)
        rep.AddPhrase(LibText.Gia, dimTesto, StileCarattere.Corsivo)
        rep.AddPhrase(LibText.bheli, dimTesto, StileCarattere.Standard)
        rep.AddPhrase(LibText.uno, dimTesto, StileCarattere.Corsivo)
        rep.AddPhrase(LibText.b, dimTesto, StileCarattere.Corsivo, TextRise.Pedice)
        rep.AddPhrase(LibText.Gumbel_AziendaleSlide10di11_2, dimTesto, StileCarattere.Standard)
        rep.AddPhrase(LibText.Gia, dimTesto, StileCarattere.Corsivo)
        rep.AddPhrase(LibText.e_, dimTesto, StileCarattere.Standard)
        rep.AddParagraph()
        rep.CreateParagraph(TextAlignment.Justify)
        rep.AddPhrase(LibText.il_, dimTesto, StileCarattere.Standard)
        rep.AddPhrase(LibText.Gia, dimTesto, StileCarattere.Corsivo)
        rep.AddPhrase(LibText.parametro_, dimTesto, StileCarattere.Standard)
        rep.AddPhrase(LibText.b, dimTesto, StileCarattere.Corsivo)
        rep.AddPhrase(LibText.a, dimTesto, StileCarattere.Standard)
        rep.AddPhrase(LibText.Gia, dimTesto, StileCarattere.Corsivo)
        rep.AddPhrase(LibText.b, dimTesto, StileCarattere.Corsivo, TextRise.Pedice)
        rep.AddPhrase(LibText.qualunque, dimTesto, StileCarattere.Standard)
        rep.AddPhrase(LibText.Gia, dimTesto, StileCarattere.Corsivo)
        rep.AddPhrase(LibText.Gumbel_CompositaSlide11di11_1, dimTesto, StileCarattere.Standard)
        rep.AddPhrase(LibText.pari, dimTesto, StileCarattere.Corsivo)
        rep.AddParagraph()
        rep.CreateParagraph(TextAlignment.Justify)
        rep.AddPhrase(LibText.Vnoni, dimTesto, StileCarattere.Standard)
        ' Phrases rendered with FontType.Symbol hold symbol-font characters. Their text must keep
        ' that font or they print as ordinary letters.
        rep.AddPhrase(LibText.la_, FontType.Symbol, dimTesto, StileCarattere.Corsivo)
        rep.AddPhrase(LibText.della, dimTesto, StileCarattere.Corsivo)
        rep.AddPhrase(LibText.portata, dimTesto, StileCarattere.Standard)
        rep.AddPhrase(LibText.uno, dimTesto, StileCarattere.Corsivo)
        rep.AddPhrase(LibText.b, dimTesto, StileCarattere.Corsivo, TextRise.Pedice)
        rep.AddPhrase(LibText.assegnato, dimTesto, StileCarattere.Standard)
        rep.AddPhrase(LibText.Gia, dimTesto, StileCarattere.Corsivo)
        rep.AddPhrase(LibText.tempo_, dimTesto, StileCarattere.Standard)
        rep.AddPhrase(LibText.b, dimTesto, StileCarattere.Corsivo)
        rep.AddPhrase(LibText.ritorno, dimTesto, StileCarattere.Standard)
        rep.AddPhrase(LibText.per, dimTesto, StileCarattere.Corsivo)
        rep.AddPhrase(LibText.dove_, dimTesto, StileCarattere.Standard)
        rep.AddParagraph()
        rep.CreateParagraph(TextAlignment.Justify)
        rep.AddPhrase(LibText.Gumbel_AziendaleSlide10di11_6, dimTesto, StileCarattere.Standard)
        rep.AddPhrase(LibText.la_, FontType.Symbol, dimTesto, StileCarattere.Corsivo)
        rep.AddPhrase(LibText.probabilita_, dimTesto, StileCarattere.Corsivo)
        rep.AddPhrase(LibText.cioe_, dimTesto, StileCarattere.Standard)
        rep.AddPhrase(LibText.naturalmente_, dimTesto, StileCarattere.Corsivo)
        rep.AddPhrase(LibText.la_, FontType.Symbol, dimTesto, StileCarattere.Corsivo)
        rep.AddPhrase(LibText.della, dimTesto, StileCarattere.Corsivo)
        rep.AddPhrase(LibText.questa_, dimTesto, StileCarattere.Standard)
        rep.AddParagraph()
        ' Formula images from the resources are inserted between paragraphs at the same width (30)
        ' and centred. Their position in the call sequence decides where they appear in the text.
        rep.AddImage(My.Resources.bcf, 30, TextAlignment.Center)
        rep.CreateParagraph(TextAlignment.Justify)
        rep.AddPhrase(LibText.stima_, dimTesto, StileCarattere.Standard)
        rep.AddPhrase(LibText.b, dimTesto, StileCarattere.Corsivo)
        rep.AddPhrase(LibText.fatta_, dimTesto, StileCarattere.Standard)
        rep.AddParagraph()
        rep.CreateParagraph(TextAlignment.Justify)
        rep.AddPhrase(LibText.riferendosi_, dimTesto, StileCarattere.Standard)
        rep.AddPhrase(LibText.la_, FontType.Symbol, dimTesto, StileCarattere.Corsivo)
        rep.AddPhrase(LibText.probabilita_, dimTesto, StileCarattere.Corsivo)
        rep.AddPhrase(LibText.ad_, dimTesto, StileCarattere.Standard)
        rep.AddPhrase(LibText.Gia, dimTesto, StileCarattere.Corsivo)
        rep.AddPhrase(LibText.b, dimTesto, StileCarattere.Corsivo, TextRise.Pedice)
        rep.AddPhrase(LibText.una_, dimTesto, StileCarattere.Standard)
        rep.AddPhrase(LibText.per, dimTesto, StileCarattere.Corsivo)
        rep.AddPhrase(LibText.valore_, dimTesto, StileCarattere.Standard)
        rep.AddPhrase(LibText.la_, FontType.Symbol, dimTesto, StileCarattere.Corsivo)
        rep.AddPhrase(LibText.probabilita_, dimTesto, StileCarattere.Corsivo)
        rep.AddPhrase(LibText.medio_, dimTesto, StileCarattere.Standard)
        rep.AddPhrase(LibText.la_, FontType.Symbol, dimTesto, StileCarattere.Corsivo)
        rep.AddPhrase(LibText.della, dimTesto, StileCarattere.Corsivo)
        rep.AddPhrase(LibText.del_, dimTesto, StileCarattere.Standard)
        rep.AddPhrase(LibText.b, dimTesto, StileCarattere.Corsivo)
        rep.AddPhrase(LibText.massimo_, dimTesto, StileCarattere.Standard)
        rep.AddPhrase(LibText.b, dimTesto, StileCarattere.Corsivo)
        rep.AddPhrase(LibText.annuale_, dimTesto, StileCarattere.Standard)
        rep.AddParagraph()
        rep.CreateParagraph(TextAlignment.Justify)
        rep.AddPhrase(LibText.della_, dimTesto, StileCarattere.Standard)
        rep.AddPhrase(LibText.la_, FontType.Symbol, dimTesto, StileCarattere.Corsivo)
        rep.AddPhrase(LibText.probabilita_, dimTesto, StileCarattere.Corsivo)
        rep.AddPhrase(LibText.Gumbel_AziendaleSlide10di11_7, dimTesto, StileCarattere.Standard)
        rep.AddParagraph()
        rep.CreateParagraph(TextAlignment.Justify)
        rep.AddPhrase(LibText.ncoeff_, dimTesto, StileCarattere.Standard)
        rep.AddPhrase(LibText.frequenza_, FontType.Symbol, dimTesto, StileCarattere.Corsivo)
        rep.AddPhrase(LibText.che_, dimTesto, StileCarattere.Standard)
        rep.AddPhrase(LibText.Gia, dimTesto, StileCarattere.Corsivo)
        rep.AddPhrase(LibText.pertanto_, dimTesto, StileCarattere.Standard)
        rep.AddPhrase(LibText.b, dimTesto, StileCarattere.Corsivo)
        rep.AddPhrase(LibText.puo_, dimTesto, StileCarattere.Standard)
        rep.AddParagraph()
        rep.AddImage(My.Resources.bcg, 30, TextAlignment.Center)
        rep.CreateParagraph(TextAlignment.Justify)
        rep.AddPhrase(LibText.essere_, dimTesto, StileCarattere.Standard)
        rep.AddPhrase(LibText.interpretata_, FontType.Symbol, dimTesto, StileCarattere.Corsivo)
        rep.AddPhrase(LibText.come_, dimTesto, StileCarattere.Corsivo)
        rep.AddPhrase(LibText.la_, FontType.Symbol, dimTesto, StileCarattere.Corsivo)
        rep.AddPhrase(LibText.media_, dimTesto, StileCarattere.Corsivo)
        rep.AddPhrase(LibText.frequenza_, FontType.Symbol, dimTesto, StileCarattere.Corsivo)
        rep.AddPhrase(")", dimTesto, StileCarattere.Corsivo)
        rep.AddPhrase(LibText.dei, dimTesto, StileCarattere.Standard)
        rep.AddPhrase(LibText.frequenza_, FontType.Symbol, dimTesto, StileCarattere.Corsivo)
        rep.AddPhrase(LibText.valori_, dimTesto, StileCarattere.Standard)
        rep.AddPhrase(LibText.b, dimTesto, StileCarattere.Corsivo)
        rep.AddPhrase(LibText.massimi_, dimTesto, StileCarattere.Standard)
        rep.AddPhrase(LibText.la_, FontType.Symbol, dimTesto, StileCarattere.Corsivo)
        rep.AddPhrase(LibText.probabilita_, dimTesto, StileCarattere.Corsivo)
        rep.AddPhrase(LibText.annuali_, dimTesto, StileCarattere.Standard)
        rep.AddPhrase(LibText.frequenza_, FontType.Symbol, dimTesto, StileCarattere.Corsivo)
        rep.AddPhrase(LibText.Vnon, dimTesto, StileCarattere.Standard)
        rep.AddPhrase(LibText.Gia, dimTesto, StileCarattere.Corsivo)
        rep.AddPhrase(LibText.dei_, dimTesto, StileCarattere.Standard)
        rep.AddPhrase(LibText.la_, FontType.Symbol, dimTesto, StileCarattere.Corsivo)
        rep.AddPhrase(LibText.probabilita_, dimTesto, StileCarattere.Corsivo)
        rep.AddPhrase(LibText.valori, dimTesto, StileCarattere.Standard)
        rep.AddParagraph()
        rep.AddImage(My.Resources.bch, 30, TextAlignment.Center)
        rep.AddImage(My.Resources.bci, 30, TextAlignment.Center)
        rep.CreateParagraph(TextAlignment.Justify)
        rep.AddPhrase(LibText.massimi, dimTesto, StileCarattere.Standard)
        rep.AddPhrase(LibText.b, dimTesto, StileCarattere.Corsivo)
        rep.AddPhrase(LibText.annuali, dimTesto, StileCarattere.Standard)
        rep.AddParagraph()
        rep.AddImage(My.Resources.bcj, 30, TextAlignment.Center)
        rep.CreateParagraph(TextAlignment.Justify)
        rep.AddPhrase(LibText.rappresentativa, dimTesto, StileCarattere.Standard)
        ' The method name is underlined and uses the same text that TipoElaborazione returns.
        rep.AddPhrase(LibText.Statistical_method + " Gumbel-Wang", dimTesto, StileCarattere.Sottolineato)
        rep.AddPhrase(LibText.cosiddetta, dimTesto, StileCarattere.Standard)
        rep.AddParagraph()
        rep.CreateParagraph(TextAlignment.Justify)
        rep.AddPhrase(LibText.piena, dimTesto, StileCarattere.Standard)
        rep.AddPhrase(LibText.frequenza_, FontType.Symbol, dimTesto, StileCarattere.Corsivo)
        rep.AddPhrase(LibText.attesa, dimTesto, StileCarattere.Standard)
        rep.AddPhrase(LibText.interpretata_, FontType.Symbol, dimTesto, StileCarattere.Corsivo)
        rep.AddPhrase(LibText.nel, dimTesto, StileCarattere.Standard)
        rep.AddPhrase(LibText.caso, FontType.Symbol, dimTesto, StileCarattere.Corsivo)
        rep.AddPhrase(LibText.specifico, dimTesto, StileCarattere.Standard)
        rep.AddPhrase(LibText.unito, FontType.Symbol, dimTesto, StileCarattere.Corsivo)
        rep.AddPhrase(LibText.cioe_, dimTesto, StileCarattere.Standard)
        rep.AddPhrase(LibText.per, dimTesto, StileCarattere.Corsivo)
        rep.AddPhrase(LibText.al, dimTesto, StileCarattere.Standard)
        rep.AddParagraph()
        rep.AddImage(My.Resources.bck, 30, TextAlignment.Center)
        rep.AddImage(My.Resources.bcl, 30, TextAlignment.Center)
        ' Spacing before the data section that GenerateReport writes next.
        rep.AddSpace(2)

    End Sub

    Friend Overloads Overrides Sub GenerateReport(ByVal rep As Report.Report, ByVal includiDip As Boolean, ByVal addGraph As Boolean, ByVal theoryRef As Boolean, ByVal isMainReport As Boolean)
        Dim th As Thread = Nothing
        ' ReportStarted returns a thread only for the main report. The same thread is passed to
        ' ReportCreated at the end, so the two calls must stay paired on every path through this
        ' method.
        If isMainReport Then th = ReportHelper.ReportStarted()
        If includiDip Then
            ' The station report is written first and called with isMainReport False, so it does
            ' not start a second progress thread.
            _dati.GenerateReport(rep, includiDip, addGraph, theoryRef, False)
            rep.NewPage()
        End If
        rep.AddParagraph(LibText.StimaGumbel, StileTesto.Titolo2, TextAlignment.Left)

        ' A one-column table at full width holding only the estimate name as a bold, grey-shaded
        ' title.
        rep.CreateTable(1, 100, 1, 2, 4, New Single() {100.0F})
        rep.AddCell(Nome, 16, StileCarattere.Grassetto, TextAlignment.Center, False, My.Settings.TableGrayLevel, 1, 1)
        rep.AddTable()

        rep.AddSpace(2)
        ' The description section is written only when there is non-empty text.
        If Descrizione IsNot Nothing AndAlso Descrizione <> String.Empty Then
            rep.AddParagraph(LibText.Descrizione, StileTesto.Titolo3, TextAlignment.Left)
            rep.AddParagraph(Descrizione, StileTesto.Normale, TextAlignment.Justify)

        End If

        rep.AddSpace(2)
        If theoryRef Then
            AggiungiTeoria(rep)
        End If

        rep.AddParagraph(LibText.DatiStima, StileTesto.Titolo3, TextAlignment.Left)
        rep.CreateParagraph(TextAlignment.Left)
        rep.AddPhrase(LibText.x_tempo_ritorno + ": ", 10, StileCarattere.Grassetto)
        rep.AddPhrase(_dati.Nome, 11, StileCarattere.Standard)
        rep.AddParagraph()
        rep.CreateParagraph(TextAlignment.Left)
        rep.AddPhrase(LibText.MetodoUtilizzato + ": ", 10, StileCarattere.Grassetto)
        rep.AddPhrase(TipoElaborazione, 11, StileCarattere.Standard)
        rep.AddParagraph()
        rep.CreateParagraph(TextAlignment.Left)
        rep.AddPhrase(LibText.parametri_regionali_metodo + ": ", 10, StileCarattere.Grassetto)
        ' IIf returns Object, hence the ToString. Only ParametriGumbelPuntuali selects the
        ' point-parameter label, and every other TipoStima prints the regional one.
        rep.AddPhrase(IIf(Me.Tipo = TipoStima.ParametriGumbelPuntuali, LibText.parametri_puntuali, LibText.parametri_regionali).ToString, 11, StileCarattere.Standard)
        rep.AddParagraph()
        Dim d As StazioneMisura = Nothing
        ' The list of durations present is added only when the station is a StazioneMisura.
        ' Otherwise only the count is printed.
        If TypeOf _dati Is StazioneMisura Then
            d = CType(_dati, StazioneMisura)
        End If
        Dim nomiDurate As String = String.Empty
        If d IsNot Nothing Then
            nomiDurate = " (" + d.DuratePresenti + ")"
        End If
        rep.CreateParagraph(TextAlignment.Left)
        rep.AddPhrase(LibText.ElementiNelCampione + ": ", 10, StileCarattere.Grassetto)
        rep.AddPhrase(_elaborazioni.Count.ToString + nomiDurate, 11, StileCarattere.Standard)
        rep.AddParagraph()

        Dim testoDurate As String = String.Empty
        ' The valid-duration list is appended only when at least one estimate is computed, so "0"
        ' is printed with no empty parentheses.
        If ElaborazioniValide > 0 Then
            testoDurate = " (" + DescrElaborazioniValide + ")"
        End If
        rep.CreateParagraph(TextAlignment.Left)
        rep.AddPhrase(LibText.elementiValidi + ": ", 10, StileCarattere.Grassetto)
        rep.AddPhrase(ElaborazioniValide.ToString + testoDurate, 11, StileCarattere.Standard)
        rep.AddParagraph()
        rep.AddSpace(2)
        rep.AddParagraph(LibText.StatisticheCampione, StileTesto.Titolo3, TextAlignment.Left)


        ' In VB the bound is the upper index, so this array has Count + 1 entries: one label
        ' column plus one column per duration.
        Dim colWidth(_elaborazioni.Count) As Single
        colWidth(0) = 30

        For i As Integer = 1 To _elaborazioni.Count
            ' The label column takes 30 and the rest is split evenly. With 3 durations each gets
            ' (100 - 30) / 3 ≈ 23.33. With no estimates the loop does not run.
            colWidth(i) = (100 - colWidth(0)) / _elaborazioni.Count
        Next
        rep.CreateTable(_elaborazioni.Count + 1, 85, 0, 2, 2, colWidth)
        ' The first header cell spans 1 column and 2 rows, and the "Durate" cell spans all
        ' duration columns in row one. The per-duration cells then fill row two.
        rep.AddCell(LibText.attributi_statistici, 8, StileCarattere.Grassetto, TextAlignment.Center, True, My.Settings.TableGrayLevel, 1, 2)
        rep.AddCell(LibText.Durate, 8, StileCarattere.Grassetto, TextAlignment.Center, True, My.Settings.TableGrayLevel, _elaborazioni.Count, 1)
        For Each elab As StatisticaGumbel In _elaborazioni
            rep.AddCell(Helper.TestoDurata(elab.SerieDati.Durata), 8, StileCarattere.Grassetto, TextAlignment.Center, True, My.Settings.TableGrayLevel, 1, 1)
        Next
        rep.EndTableHeader()

        Dim seriesSqm As New List(Of Serie)
        For i As Integer = 0 To _elaborazioni.Count - 1
            ' Sample statistics come from the raw series data and are computed for every estimate,
            ' including those whose Gumbel fit is not computed.
            Dim sq As New Serie(_elaborazioni(i).SerieDati.Dati, _elaborazioni(i).SerieDati)
            sq.StatisticheCampione()
            seriesSqm.Add(sq)
        Next

        rep.AddCell(LibText.number_of_elements, 8, StileCarattere.Standard, TextAlignment.Center, True, My.Settings.TableGrayLevel, 1, 1)
        For Each el As Serie In seriesSqm
            ' Each statistics row is a grey label cell followed by one value per duration, in the
            ' same order as the header.
            rep.AddCell(rep.NumberToString(el.NumeroDati, 0), 9, StileCarattere.Standard, TextAlignment.Center, False, 1, 1, 1)

        Next
        rep.AddCell(LibText.mean_value, 8, StileCarattere.Standard, TextAlignment.Center, True, My.Settings.TableGrayLevel, 1, 1)
        For Each el As Serie In seriesSqm
            rep.AddCell(rep.NumberToString(el.Media, 2), 9, StileCarattere.Standard, TextAlignment.Center, False, 1, 1, 1)

        Next
        rep.AddCell(LibText.standard_deviation, 8, StileCarattere.Standard, TextAlignment.Center, True, My.Settings.TableGrayLevel, 1, 1)
        For Each el As Serie In seriesSqm
            rep.AddCell(rep.NumberToString(el.Sqm, 2), 9, StileCarattere.Standard, TextAlignment.Center, False, 1, 1, 1)

        Next
        rep.AddCell(LibText.parametro_statistico, 8, StileCarattere.Standard, TextAlignment.Center, True, My.Settings.TableGrayLevel, 1, 1)
        For Each elab As StatisticaGumbel In _elaborazioni
            ' Uncomputed fits print the "not calculated" text instead of parameters. Alfa is shown
            ' with 4 decimals and Epsilon with 3.
            If elab.IsCalcolato Then
                rep.AddCell(rep.NumberToString(elab.DatiDistribuzione.Alfa, 4), 9, StileCarattere.Standard, TextAlignment.Center, False, 1, 1, 1)
            Else
                rep.AddCell(LibText.stringNonCalcolato, 9, StileCarattere.Standard, TextAlignment.Center, False, 1, 1, 1)
            End If
        Next
        rep.AddCell(LibText.valore_centrale, 8, StileCarattere.Standard, TextAlignment.Center, True, My.Settings.TableGrayLevel, 1, 1)
        For Each elab As StatisticaGumbel In _elaborazioni
            If elab.IsCalcolato Then
                rep.AddCell(rep.NumberToString(elab.DatiDistribuzione.Epsilon, 3), 9, StileCarattere.Standard, TextAlignment.Center, False, 1, 1, 1)
            Else
                rep.AddCell(LibText.stringNonCalcolato, 9, StileCarattere.Standard, TextAlignment.Center, False, 1, 1, 1)
            End If
        Next


        rep.AddTable()
        rep.AddSpace(2)
        rep.AddParagraph(LibText.espressioni_utilizzate, StileTesto.Titolo3, TextAlignment.Left)
        ' Two columns: the estimate name (25) and a formula image (75) produced from its
        ' CalcGumbel. Uncomputed estimates are left out of this table.
        rep.CreateTable(2, 85.0F, 0, 2, 2, New Single() {25.0F, 75.0F})

        For Each elab As StatisticaGumbel In _elaborazioni
            If elab.IsCalcolato Then
                rep.AddCell(elab.Nome, 8, StileCarattere.Grassetto, TextAlignment.Left, False, My.Settings.TableGrayLevel, 1, 1)
                rep.AddCell(CType(Helper.FormulaToImage(elab.CalcGumbel, Helper.TipoFormula.Gumbel), Image), 36, 1, 1, 1, TextAlignment.Left)
            End If
        Next
        rep.AddTable()

        rep.AddSpace(2)
        ' Fixed return periods for the quantile table. Each becomes one row.
        Dim rit() As Double = {2, 5, 10, 20, 50, 100, 200, 500, 1000}
        rep.AddParagraph(LibText.stima_portata, StileTesto.Titolo3, TextAlignment.Left)

        ' colWidth still holds the same values from the statistics table. Recomputing them gives
        ' an identical layout for this table.
        colWidth(0) = 30
        For i As Integer = 1 To _elaborazioni.Count
            colWidth(i) = (100 - colWidth(0)) / _elaborazioni.Count
        Next
        rep.CreateTable(_elaborazioni.Count + 1, 85, 0, 2, 2, colWidth)
        rep.AddCell(LibText.probabilita_pluviometrica__tempo, 8, StileCarattere.Grassetto, TextAlignment.Center, True, My.Settings.TableGrayLevel, 1, 2)
        rep.AddCell(LibText.Durate, 8, StileCarattere.Grassetto, TextAlignment.Center, True, My.Settings.TableGrayLevel, _elaborazioni.Count, 1)
        For Each elab As StatisticaGumbel In _elaborazioni
            rep.AddCell(Helper.TestoDurata(elab.SerieDati.Durata), 8, StileCarattere.Grassetto, TextAlignment.Center, True, My.Settings.TableGrayLevel, 1, 1)
        Next
        rep.EndTableHeader()
        For i As Integer = 0 To rit.Length - 1
            ' The row label is the return period followed by a one-character suffix obtained from
            ' code page 28591.
            rep.AddCell(rit(i).ToString + System.Text.Encoding.GetEncoding(28591).GetChars(New Byte() {173}), 8, StileCarattere.Standard, TextAlignment.Center, True, My.Settings.TableGrayLevel, 1, 1)
            For Each elab As StatisticaGumbel In _elaborazioni
                If elab.IsCalcolato Then
                    ' Each cell is the Gumbel quantile that the estimate's CalcGumbel gives for
                    ' that return period, shown with 2 decimals. Uncomputed estimates print the
                    ' "not calculated" text.
                    rep.AddCell(rep.NumberToString(elab.CalcGumbel.FrattileGumbel(rit(i)), 2), 9, StileCarattere.Standard, TextAlignment.Center, False, 1, 1, 1)
                Else
                    rep.AddCell(LibText.stringNonCalcolato, 9, StileCarattere.Standard, TextAlignment.Center, False, 1, 1, 1)
                End If

            Next
        Next

        rep.AddTable()

        rep.AddSpace(2)

        If addGraph Then
            For Each elab As StatisticaGumbel In _elaborazioni

                If elab.IsCalcolato Then
                    ' Each computed estimate gets its own freshly prepared chart at the report
                    ' size from the settings, and the chart is captioned with the estimate name,
                    ' its own name and the duration.
                    Dim gr As Grafico = ElabStimaMista.PrepareChart(My.Settings.LarghGraficoReport, My.Settings.AltGraficoReport)
                    elab.Plot(gr)
                    rep.AddImage(gr.GetGrafico, Nome + vbCrLf + " : " + elab.Nome + " - " + Helper.TestoDurata(elab.SerieDati.Durata), 100)
                    ' The spacing is skipped only when this estimate is the last item in the list.
                    If _elaborazioni.IndexOf(elab) < _elaborazioni.Count - 1 Then
                        rep.AddSpace()
                    End If
                End If
            Next
        End If

        ' Ends the progress thread started at the top. It is Nothing when this was not the main
        ' report.
        If th IsNot Nothing Then ReportHelper.ReportCreated(th)
    End Sub

End Class
