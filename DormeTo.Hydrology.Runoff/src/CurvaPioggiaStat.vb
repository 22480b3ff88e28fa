' A rainfall curve whose points are generated from a statistical elaboration (IElaborazione) at a
' chosen return period, instead of being entered by hand. Setting ElabPioggia or TempoDiRitorno
' raises an undo notification through ModifiedData and then calls CreaCurva, which asks the
' elaboration for its points at the current return period. The curve also registers a handler on
' the elaboration, so any later change there rebuilds the curve as well. That registration is
' removed on replacement and on Dispose, and it is restored after deserialization. GenerateReport
' writes the curve's data, coefficients and optional graph into a Report, optionally preceded by
' the elaboration's own report.
Imports DormeTo.Common.Undo
Imports DormeTo.Common.Undo.Enums
Imports DormeTo.Hydrology.Runoff.Delegates
Imports DormeTo.Hydrology.Runoff.Interfaces
Imports DormeTo.Hydrology.Runoff.RunoffEventArgs
Imports DormeTo.Common.Report
Imports DormeTo.Common.Report.Enums
Imports DormeTo.Hydrology.Common.HydrologicGraph
Imports System.Threading

<Serializable()> Public Class CurvaPioggiaStat : Inherits CurvaPioggia

#Region " Property "

    ''' <summary>
    ''' Source of the curve's points; while it is set, this curve is registered on its
    ''' ElaborazioneModificata delegate.
    ''' </summary>
    Private _elabPioggia As IElaborazione
    ''' <summary>
    ''' Elaborazione statistica da cui viene generata la curva.
    ''' </summary>
    Public Property ElabPioggia() As IElaborazione

        Get
            Return _elabPioggia
        End Get

        Set(ByVal Value As IElaborazione)
            ' Detach from the current elaboration first, so the one being replaced stops calling
            ' CreaCurva on this curve; the matching attach to the new one follows the assignment.
            ImpostaGestioneEventi(True)

            Dim Description As String = String.Empty

            ' The undo description says removal when an existing elaboration is cleared and
            ' replacement when a new one is given; it stays empty when both old and new are
            ' Nothing.
            If Value Is Nothing AndAlso _elabPioggia IsNot Nothing Then
                Description = "Rimozione SerieStocastica alla Curva Pioggia :" & _elabPioggia.Nome & " per il " & Nome
            ElseIf Value IsNot Nothing Then
                Description = "Sostituzioine SerieStocastica alla Curva Pioggia :" & Value.Nome & " per la " & Nome
            End If

            ' The notification is raised only when a listener exists and the value really differs,
            ' and before the field is assigned, so listeners still see the old value in place.
            If ModifiedData IsNot Nothing AndAlso Not MainUndoRedo.PropertyCompare(Me._elabPioggia, Value) Then
                ModifiedData.Invoke(Me, New UndoEventArgs.ModifiedEventArgs(Description, ChangeType.PropertyChange, "ElabPioggia", Mode.ByMember))
            End If

            _elabPioggia = Value

            ' Attach to the new elaboration; when Value is Nothing, ImpostaGestioneEventi does
            ' nothing.
            ImpostaGestioneEventi(False)

            ' Listeners and the rebuild run on every assignment, including one that assigns the
            ' same elaboration again.
            If Me.ElabModificata(False) IsNot Nothing Then
                Me.ElabModificata(False).Invoke(Me, EventArgs.Empty)
            End If

            CreaCurva()
        End Set

    End Property

    ''' <summary>
    ''' Return period in years; CreaCurva passes it to the elaboration's PuntiCurva to select the
    ''' curve.
    ''' </summary>
    Private _tempoDiRitorno As Double
    ''' <summary>
    ''' Tempo di ritorno della curva di possibilità pluviometrica.
    ''' </summary>
    ''' <value>TempoDiRitorno</value>
    ''' <returns>Restituisce il <see cref="_tempoDiRitorno" /> in anni.</returns>
    Public Property TempoDiRitorno() As Double
        Get
            Return _tempoDiRitorno
        End Get

        Set(value As Double)
            ' True when the new value differs from the stored one. An equal value, for example 50
            ' assigned when the period is already 50, produces no undo entry and no rebuild.
            Dim oldValue = Not MainUndoRedo.PropertyCompare(_tempoDiRitorno, value)

            If oldValue = True Then
                If ModifiedData IsNot Nothing Then
                    ModifiedData.Invoke(Me, New UndoEventArgs.ModifiedEventArgs("sostituito _tempoDiRitorno" & " nella " & Nome, ChangeType.PropertyChange, "_tempoDiRitorno"))
                End If

                _tempoDiRitorno = value

                CreaCurva()
            End If
        End Set
    End Property

#End Region

#Region " Gestione Eventi "

    ''' <summary>
    ''' Not serialized, so a deserialized curve starts with no ElabModificata listeners.
    ''' </summary>
    <NonSerialized()> Private _elabModificata As GenericEventDelegate

    ''' <summary>
    ''' The optional flag turns assignment into add or remove: ElabModificata(False) = h combines h
    ''' into the chain, and ElabModificata(True) = h removes it. The getter ignores the flag.
    ''' </summary>
    Public Property ElabModificata(Optional ByVal remove As Boolean = False) As GenericEventDelegate
        Get
            Return _elabModificata
        End Get

        Set(ByVal value As GenericEventDelegate)
            If remove Then
                _elabModificata = CType([Delegate].Remove(Me.ElabModificata(False), value), GenericEventDelegate)
            Else
                _elabModificata = CType([Delegate].Combine(Me.ElabModificata(False), value), GenericEventDelegate)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Adds (remove False) or removes (remove True) this curve's handler on the current
    ''' elaboration, using that elaboration's add/remove property in the same way ElabModificata
    ''' works here.
    ''' </summary>
    Private Sub ImpostaGestioneEventi(remove As Boolean)
        If Me._elabPioggia IsNot Nothing Then
            Me._elabPioggia.ElaborazioneModificata(remove) = New ElaborazioneModificataDelegate(AddressOf ElaborazioneModificata)
        End If
    End Sub

    ''' <summary>
    ''' Re-registers the handler on the elaboration after deserialization, so changes to the
    ''' elaboration keep rebuilding this curve.
    ''' </summary>
    <System.Runtime.Serialization.OnDeserialized()>
    Private Sub CurvaPioggiaDeserialized(ByVal context As System.Runtime.Serialization.StreamingContext)
        ImpostaGestioneEventi(False)
    End Sub

    ''' <summary>
    ''' Rebuilds the points from scratch. Undo history is switched off so the generated points
    ''' create no undo entries, and the previous setting is restored afterwards instead of being
    ''' forced on. With a valid elaboration, each returned point becomes one AddPunto call; three
    ''' returned points give three points. Otherwise the data are cleared.
    ''' </summary>
    Friend Sub CreaCurva()
        Dim oldAddToHistory As Boolean
        oldAddToHistory = MainUndoRedo.AddToHistory
        Dim curva As List(Of CurvaPioggia.Punto)

        MainUndoRedo.AddToHistory = False
        PuntiCurva.Clear()

        If Me._elabPioggia IsNot Nothing AndAlso Me._elabPioggia.ElaborazioneStatisticaValida Then
            curva = Me._elabPioggia.PuntiCurva(Me._tempoDiRitorno)
            For Each puntoCurva As Punto In curva
                Me.AddPunto(puntoCurva.Durata, puntoCurva.Altezza)
            Next puntoCurva
        Else
            Me.ClearDati()
        End If

        MainUndoRedo.AddToHistory = oldAddToHistory
    End Sub

    ''' <summary>
    ''' Any change reported by the elaboration triggers a full rebuild; the event arguments are not
    ''' used.
    ''' </summary>
    Private Sub ElaborazioneModificata(ByVal sender As Object, ByVal e As ElaborazioneModificataEventArgs)
        CreaCurva()
    End Sub

#End Region

    Public Sub New()
        MyBase.New()
    End Sub

#Region " Metodi - Funzioni "

    ''' <summary>
    ''' Overrides the copy method for returning a CurvaPioggiaStat.
    ''' </summary>
    ''' <returns>A copy of the curve typed as CurvaPioggiaStat.</returns>
    Public Overrides Function Copy() As IBaseObject
        ' The return period is written to the field directly, bypassing the setter. The setter's
        ' CreaCurva would clear the copied points, because the new curve has no elaboration at
        ' that moment.
        Dim nuovaCurva As New CurvaPioggiaStat()
        With nuovaCurva
            ._tempoDiRitorno = Me._tempoDiRitorno
            For Each punto As CurvaPioggia.Punto In Me.PuntiCurva
                ' Each point is rebuilt as a new Punto, so the copy's list holds objects distinct
                ' from this curve's.
                Dim TempPunto As New CurvaPioggia.Punto(punto.DurataMinuti, punto.Altezza)
                .PuntiCurva.Add(TempPunto)
            Next
            .CalcolaCurva()
        End With
        ' CopyProperties runs after CalcolaCurva, once the copy's points and return period are in
        ' place.
        Me.CopyProperties(nuovaCurva)
        Return nuovaCurva
    End Function

    ''' <summary>
    ''' Only an object of exactly the same runtime type can match. After that, a, n and
    ''' TempoDiRitorno are compared for exact equality; points and elaboration are not compared.
    ''' </summary>
    Public Overrides Function Match(ByVal el As IBaseObject) As Boolean
        If Not Me.GetType Is el.GetType Then Return False

        Dim TempCP As CurvaPioggiaStat = CType(el, CurvaPioggiaStat)

        If TempCP.a <> Me.a Then Return False
        If TempCP.n <> Me.n Then Return False
        If TempCP.TempoDiRitorno <> Me.TempoDiRitorno Then Return False

        Return True
    End Function

#End Region

#Region "Dispose Methods"

    ''' <summary>
    ''' After the base dispose, the handler is removed from the elaboration, so the elaboration no
    ''' longer calls back into this curve.
    ''' </summary>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
        ImpostaGestioneEventi(True)
    End Sub

#End Region

#Region " Report "

    ''' <summary>
    ''' Only the outermost call (isMainReport True) brackets the work with Helper.ReportStarted and
    ''' ReportCreated. The nested elaboration report below is called with False, so it does not
    ''' start a second bracket.
    ''' </summary>
    Friend Overrides Sub GenerateReport(ByVal rep As DormeTo.Common.Report.Report, ByVal includiDip As Boolean, ByVal addGraph As Boolean, theoryRef As Boolean, isMainReport As Boolean)
        Dim rt As Threading.Thread = Nothing

        If isMainReport Then
            rt = Helper.ReportStarted()
        End If

        ' When dependencies are included, the elaboration's report comes first and the curve
        ' starts on a new page.
        If includiDip AndAlso Me._elabPioggia IsNot Nothing Then
            Me._elabPioggia.GenerateReport(rep, includiDip, addGraph, theoryRef, False)
            rep.NewPage()
        End If

        rep.AddParagraph("CARATTERISTICHE DELLA CURVA DI POSSIBILITA' PLUVIOMETRICA", StileTesto.Stile3, TextAlignment.Left)
        rep.CreateTable(1, 100, 1, 2, 4, 100)
        rep.AddCell(Nome, 16, StileCarattere.Bold, TextAlignment.Center, False, My.Settings.TableGrayLevel)
        rep.AddTable()
        rep.AddSpace(2)

        ' The description section is written only when the text is neither Nothing nor empty.
        If Me.Descrizione IsNot Nothing Then
            If Me.Descrizione <> String.Empty Then
                rep.AddParagraph("Descrizione", StileTesto.Stile4, TextAlignment.Left)
                rep.AddParagraph(Me.Descrizione, StileTesto.Stile5, TextAlignment.Justify)
            End If
        End If

        rep.AddSpace(2)

        rep.AddParagraph("Nome Curva Pioggia", StileTesto.Stile4, TextAlignment.Left)
        rep.CreateParagraph(TextAlignment.Left)
        rep.AddPhrase("Tabella Lookup - Piogge", 10, StileCarattere.Bold)
        rep.AddPhrase("Curva Pioggia Generale", 11)
        rep.AddParagraph()
        rep.CreateParagraph(TextAlignment.Left)
        rep.AddPhrase("Serie:", 10, StileCarattere.Bold)
        rep.AddPhrase(If(Me._elabPioggia IsNot Nothing, Me._elabPioggia.Nome, String.Empty), 11)
        rep.AddParagraph()
        rep.CreateParagraph(TextAlignment.Left)
        rep.AddPhrase("Tempo di ritorno pari a ", 10, StileCarattere.Bold)
        rep.AddPhrase(rep.NumberToString(Me._tempoDiRitorno, My.Settings.nbDecTempi) & " (anni)", 11)
        rep.AddParagraph()
        rep.CreateParagraph(TextAlignment.Left)
        rep.AddPhrase("Numero di curve pioggia distinte", 10, StileCarattere.Bold)
        rep.AddPhrase(NumeroPunti.ToString, 11)
        rep.AddParagraph()
        rep.CreateParagraph(TextAlignment.Left)
        rep.AddPhrase("Per la serie selezionata, dati puntuali", 10, StileCarattere.Bold)
        rep.AddPhrase(DuratePresenti, 11)
        rep.AddParagraph()
        rep.AddSpace(2)
        rep.AddParagraph("I coefficienti espressi rappresentano i parametri calcolati con il metodo Gumbel", StileTesto.Stile4, TextAlignment.Left)
        rep.CreateTable(4, 85, 0, 2, 2, 10, 30, 30, 30)
        rep.AddCell("Intervallo di variabilita' della serie (Numero)", 8, StileCarattere.Bold, TextAlignment.Center, True, My.Settings.TableGrayLevel, 1, 2)
        rep.AddCell("Dati generali di elaborazione", 8, StileCarattere.Bold, TextAlignment.Center, True, My.Settings.TableGrayLevel, 2, 1)
        rep.AddCell("Numero di punti", 8, StileCarattere.Bold, TextAlignment.Center, True, My.Settings.TableGrayLevel, 1, 2)
        rep.AddCell("Curva Pioggia", 8, StileCarattere.Bold, TextAlignment.Center, True, My.Settings.TableGrayLevel, 1, 1)
        rep.AddCell("Durate", 8, StileCarattere.Bold, TextAlignment.Center, True, My.Settings.TableGrayLevel, 1, 1)

        rep.EndTableHeader()
        ' Each row shows a 1-based position from IndexOf, then the duration, the duration in
        ' minutes and the height.
        For Each PuntoCurva As Punto In Me._puntiCurva
            With rep
                .AddCell((Me._puntiCurva.IndexOf(PuntoCurva) + 1).ToString, 9, StileCarattere.Regular, TextAlignment.Center)
                .AddCell(.NumberToString(PuntoCurva.Durata, My.Settings.nbDecTempi), 9, StileCarattere.Regular, TextAlignment.Center)
                .AddCell(PuntoCurva.DurataMinuti.ToString, 9, StileCarattere.Regular, TextAlignment.Center)
                .AddCell(.NumberToString(PuntoCurva.Altezza, My.Settings.nbDecPiogge), 9, StileCarattere.Regular, TextAlignment.Center)
            End With
        Next

        rep.AddTable()
        rep.AddSpace(2)
        rep.AddParagraph("Tabella Lookup - Coefficienti generali", StileTesto.Stile4, TextAlignment.Left)
        rep.CreateTable(4, 85, 0, 2, 2, 20, 20, 20, 40)
        rep.AddCell("Intervallo", 8, StileCarattere.Bold, TextAlignment.Center, True, My.Settings.TableGrayLevel, 3, 1)
        rep.AddCell("Intervallo di variabilita' della serie (Numero)", 8, StileCarattere.Bold, TextAlignment.Center, True, My.Settings.TableGrayLevel, 1, 2)
        rep.AddCell("Coefficiente di correlazione (predittore) della serie", 8, StileCarattere.Bold, TextAlignment.Center, True, My.Settings.TableGrayLevel, 1, 1)
        rep.AddCell("Intervallo di variabilita' della serie (Numero)", 8, StileCarattere.Bold, TextAlignment.Center, True, My.Settings.TableGrayLevel, 1, 1)
        rep.AddCell("Coefficiente di determinazione R^2 della serie", 8, StileCarattere.Bold, TextAlignment.Center, True, My.Settings.TableGrayLevel, 1, 1)
        rep.EndTableHeader()
        rep.AddCell(rep.NumberToString(Me.a, My.Settings.nbDecA), 9, StileCarattere.Regular, TextAlignment.Center)
        rep.AddCell(rep.NumberToString(Me.n, My.Settings.nbDecN), 9, StileCarattere.Regular, TextAlignment.Center)
        rep.AddCell(rep.NumberToString(Me.r, My.Settings.nbDecA), 9, StileCarattere.Regular, TextAlignment.Center)
        rep.AddCell(CType(Common.GraphFormula.CurvaPioggiaToImage(Me), System.Drawing.Image), 16, 1.0F, 1, 1, TextAlignment.Center)
        rep.AddTable()
        rep.AddSpace(2)
        rep.AddParagraph("Per la serie selezionata", StileTesto.Stile4, TextAlignment.Left)
        ' Eight columns: three data pairs of widths 14 and 18, separated by two spacer columns of
        ' width 2.
        rep.CreateTable(8, 85, 0, 2, 2, 14, 18, 2, 14, 18, 2, 14, 18)

        ' The header repeats the two titles three times and adds a blank spacer after the first
        ' two pairs only, to match the eight columns.
        For i As Integer = 1 To 3
            rep.AddCell("Tempo (min)", 8, StileCarattere.Bold, TextAlignment.Center, True, My.Settings.TableGrayLevel, 1, 1)
            rep.AddCell("Altezza (m)", 8, StileCarattere.Bold, TextAlignment.Center, True, My.Settings.TableGrayLevel, 1, 1)
            If i < 3 Then
                rep.AddCell("", 8, StileCarattere.Bold, TextAlignment.Center, True, My.Settings.TableGrayLevel, 1, 1)
            End If
        Next
        rep.EndTableHeader()

        ' Eight rows by three groups list values 1 to 24 column-wise, using i + (j - 1) * 8. For
        ' example, row 2 of group 3 shows 18 and AltezzaPioggia(18).
        For i As Integer = 1 To 8
            For j As Integer = 1 To 3
                rep.AddCell((i + ((j - 1) * 8)).ToString, 9, StileCarattere.Regular, TextAlignment.Center)
                rep.AddCell(rep.NumberToString(AltezzaPioggia(i + ((j - 1) * 8)), My.Settings.nbDecPiogge), 9, StileCarattere.Regular, TextAlignment.Center)
                If j < 3 Then
                    rep.AddCell("", 9, StileCarattere.Regular, TextAlignment.Center)
                End If
            Next
        Next
        rep.AddTable()
        rep.AddSpace(2)

        ' The graph is added only when requested and when CurvaCalcolata is true.
        If addGraph AndAlso CurvaCalcolata Then
            Dim gp As Grafico = CurvaPioggia.CurvaPioggiaToImage(My.Settings.LarghGraficoReport, My.Settings.AltGraficoReport)
            Me.DisegnaCurva(gp)
            rep.AddImage(CType(gp.GetGrafico, System.Drawing.Image), Nome, 100)
        End If

        If rt IsNot Nothing Then
            Helper.ReportCreated(rt)
        End If
    End Sub

#End Region

End Class
