' Models an observed rainfall record as a list of values, one per fixed time step, and derives its
' point count and duration from that list and the step length. Changing the step raises either a
' "computed" notification or a missing-parameter error to subscribers. Copy and Match work on the
' same state: the step, the value list and whatever CopyProperties carries over. GenerateReport
' turns the record into report sections: name, description, summary, a per-step table and an
' optional chart.
Imports System.Threading
Imports DormeTo.Hydrology.Common.Helper
Imports DormeTo.Hydrology.Common.HydrologicGraph
Imports DormeTo.Hydrology.Runoff.Delegates
Imports DormeTo.Hydrology.Runoff.Enums
Imports DormeTo.Hydrology.Runoff.Interfaces
Imports DormeTo.Hydrology.Runoff.RunoffEventArgs
Imports Report = DormeTo.Common.Report
<Serializable()>
Public Class PluvOsservato
    Inherits PluvBase

    Public Sub New()
        MyBase.New()
    End Sub

    Public Sub New(intervalloPluviogramma As Integer)
        Me.New()
        ' Writes the backing field directly rather than going through the Intervallo setter, so
        ' constructing with a step raises no notification.
        _intervallo = intervalloPluviogramma
    End Sub

    Public Overrides Property Intervallo As Integer
        Get
            Return MyBase.Intervallo
        End Get
        Set(value As Integer)
            MyBase.Intervallo = value
            ' Nothing is raised when no handler is attached to PluviogrammaCalcolato, even when
            ' the error handler has subscribers.
            If PluviogrammaCalcolato IsNot Nothing Then
                If IsPluviogrammaCalcolato Then
                    If PluviogrammaCalcolato IsNot Nothing Then PluviogrammaCalcolato.Invoke(Me, EventArgs.Empty)
                Else
                    If PluviogrammaErrore(False) IsNot Nothing Then PluviogrammaErrore(False).Invoke(Me, New PluviogrammaErroreEventArgs(ErroriPluviogramma.ParametroNonDefinito, "Non sono definiti tutti i parametri per la costruzione del pluviogramma"))
                End If
            End If
        End Set
    End Property

    Public Overrides Property Durata As Double
        Get
            ' Derived only from the value count and step: 12 values with a step of 300 give 12 *
            ' 300 / 60 = 60. An empty list gives 0.
            Return PuntiPluviogramma * Intervallo / 60 ' In Min.
        End Get
        Set(value As Double)
            ' The getter above ignores what is stored here and keeps following the list length and
            ' step.
            MyBase.Durata = value
        End Set
    End Property

    Public Overrides ReadOnly Property PuntiPluviogramma As Integer
        Get
            Return Pluviogramma.Count
        End Get
    End Property

    Public Overrides Function Copy() As IBaseObject
        ' The step goes through the constructor and the values are added one by one to the new
        ' instance's own list. CopyProperties then runs last on the copy.
        Dim obj As New PluvOsservato(_intervallo)
        For Each val As Double In _pluviogramma
            obj.Pluviogramma.Add(val)
        Next
        CopyProperties(obj)
        Return obj
    End Function

    Public Overrides Function [Match](ByVal el As IBaseObject) As Boolean
        ' Requires el to be non-Nothing, because el.GetType is called on it. The exact runtime
        ' type must match, so a subclass instance never matches.
        If Not Me.GetType Is el.GetType Then Return False
        Dim obj As PluvOsservato = CType(el, PluvOsservato)
        Select Case True
            ' Because Durata is derived from count and step, this check and the two that follow
            ' reject most differing records before any value is compared.
            Case Durata <> obj.Durata : Return False
            Case Intervallo <> obj.Intervallo : Return False
            Case obj.Pluviogramma.Count <> Pluviogramma.Count : Return False
            Case Else
                For i As Integer = 0 To obj.Pluviogramma.Count - 1
                    ' Values are compared with exact Double equality, so results that differ only
                    ' by rounding make the records unequal.
                    If Not obj.Pluviogramma.Item(i) = Pluviogramma.Item(i) Then Return False
                Next
        End Select
        Return True
    End Function

    Friend Overrides Sub GenerateReport(rep As Report.Report, includiDip As Boolean, addGraph As Boolean, theoryRef As Boolean, isMainReport As Boolean)
        'Thread del report 
        Dim thRep As Thread = Nothing
        ' Only the main report starts the report thread; nested calls leave thRep as Nothing and
        ' skip the closing call at the end.
        If isMainReport Then
            thRep = Report.Helper.ReportStarted()
        Else
        End If
        rep.AddParagraph("PLUVIOGRAMMA", Report.Enums.StileTesto.Titolo1, Report.Enums.TextAlignment.Left)
        rep.CreateTable(1, 100, 1, 2, 4, 100)
        rep.AddCell(Nome, 16, Report.Enums.StileCarattere.Bold, Report.Enums.TextAlignment.Center, False, My.Settings.TableGrayLevel, 1, 1)
        rep.AddTable()
        rep.AddSpace(2)

        ' Empty or missing descriptions produce no section heading at all.
        If Descrizione IsNot Nothing AndAlso Not Descrizione = String.Empty Then
            rep.AddParagraph("DESCRIZIONE:", Report.Enums.StileTesto.Titolo2, Report.Enums.TextAlignment.Left)
            rep.AddParagraph(Descrizione, Report.Enums.StileTesto.Normale, Report.Enums.TextAlignment.Justify)
        End If
        rep.AddSpace(2)

        rep.AddParagraph("Pluviometria osservata", Report.Enums.StileTesto.Titolo2, Report.Enums.TextAlignment.Left)
        rep.CreateParagraph(Report.Enums.TextAlignment.Left)
        rep.AddPhrase("Intervallo di tempo fisso", 10, Report.Enums.StileCarattere.Bold)
        rep.AddPhrase(NomeGenerico, 11, Report.Enums.StileCarattere.Normale)
        rep.AddParagraph()
        rep.CreateParagraph(Report.Enums.TextAlignment.Left)
        rep.AddPhrase("Durata" & vbCrLf, 10, Report.Enums.StileCarattere.Bold)
        rep.AddPhrase(rep.NumberToString(Durata, My.Settings.nbDecTempi) & " min", 11, Report.Enums.StileCarattere.Normale)
        rep.AddParagraph()
        rep.CreateParagraph(Report.Enums.TextAlignment.Left)
        rep.AddPhrase("Pioggia" & vbCrLf, 10, Report.Enums.StileCarattere.Bold)
        rep.AddPhrase(rep.NumberToString(AltezzaTotale, My.Settings.nbDecPiogge) & " mm Altezza della pioggia", 11, Report.Enums.StileCarattere.Normale)
        rep.AddParagraph()
        rep.CreateParagraph(Report.Enums.TextAlignment.Left)
        rep.AddPhrase("Intervallo", 10, Report.Enums.StileCarattere.Bold)
        rep.AddPhrase(_intervallo.ToString, 11, Report.Enums.StileCarattere.Normale)
        rep.AddParagraph()
        rep.AddSpace(2)

        rep.AddParagraph("VALORI DEL PLUVIOGRAMMA", Report.Enums.StileTesto.Titolo2, Report.Enums.TextAlignment.Left)
        ' Six columns: the header cells' first span arguments below add up to 1 + 2 + 2 + 1 = 6,
        ' with the last four cells filling the second header row.
        rep.CreateTable(6, 85, 0, 2, 2, 10, 16, 16, 16, 16, 26)
        rep.AddCell("Ordinata", 8, Report.Enums.StileCarattere.Bold, Report.Enums.TextAlignment.Center, True, My.Settings.TableGrayLevel, 1, 2)
        rep.AddCell("Tempo [min]", 8, Report.Enums.StileCarattere.Bold, Report.Enums.TextAlignment.Center, True, My.Settings.TableGrayLevel, 2, 1)
        rep.AddCell("Intervallo", 8, Report.Enums.StileCarattere.Bold, Report.Enums.TextAlignment.Center, True, My.Settings.TableGrayLevel, 2, 1)
        rep.AddCell("Valore [mm] su ", 8, Report.Enums.StileCarattere.Bold, Report.Enums.TextAlignment.Center, True, My.Settings.TableGrayLevel, 1, 2)
        rep.AddCell("n", 8, Report.Enums.StileCarattere.Bold, Report.Enums.TextAlignment.Center, True, My.Settings.TableGrayLevel, 1, 1)
        rep.AddCell("[mm]", 8, Report.Enums.StileCarattere.Bold, Report.Enums.TextAlignment.Center, True, My.Settings.TableGrayLevel, 1, 1)
        rep.AddCell("n", 8, Report.Enums.StileCarattere.Bold, Report.Enums.TextAlignment.Center, True, My.Settings.TableGrayLevel, 1, 1)
        rep.AddCell("[mm]", 8, Report.Enums.StileCarattere.Bold, Report.Enums.TextAlignment.Center, True, My.Settings.TableGrayLevel, 1, 1)
        rep.EndTableHeader()
        Dim nr As Integer = PuntiPluviogramma

        ' Each row covers one step: with a step of 300, row i = 2 shows 5 and 10 in minutes, then
        ' 300 and 600 in raw step units, then Pluviogramma(1).
        For i As Integer = 1 To nr
            rep.AddCell(i.ToString, 9, Report.Enums.StileCarattere.Normale, Report.Enums.TextAlignment.Center, False, 1, 1, 1)
            rep.AddCell(rep.NumberToString((i - 1) * Intervallo / 60, My.Settings.nbDecTempi), 9, Report.Enums.StileCarattere.Normale, Report.Enums.TextAlignment.Center, False, 1, 1, 1)
            rep.AddCell(rep.NumberToString(i * Intervallo / 60, My.Settings.nbDecTempi), 9, Report.Enums.StileCarattere.Normale, Report.Enums.TextAlignment.Center, False, 1, 1, 1)
            rep.AddCell(((i - 1) * Intervallo).ToString, 9, Report.Enums.StileCarattere.Normale, Report.Enums.TextAlignment.Center, False, 1, 1, 1)
            rep.AddCell((i * Intervallo).ToString, 9, Report.Enums.StileCarattere.Normale, Report.Enums.TextAlignment.Center, False, 1, 1, 1)
            rep.AddCell(rep.NumberToString(Pluviogramma(i - 1), My.Settings.nbDecPiogge), 9, Report.Enums.StileCarattere.Normale, Report.Enums.TextAlignment.Center, False, 1, 1, 1)
        Next
        rep.AddTable()

        rep.AddSpace(2)

        ' The chart is drawn only when the hyetograph counts as computed, even if addGraph is
        ' True.
        If addGraph AndAlso IsPluviogrammaCalcolato Then
            Dim gf As Grafico = CreaGrafico(My.Settings.LarghGraficoReport, My.Settings.AltGraficoReport)

            DisegnaPluviogramma(gf)

            rep.AddImage(gf.GetGrafico, Nome, 100)
        End If

        'Thread del report 
        If thRep IsNot Nothing Then Report.Helper.ReportCreated(thRep)
    End Sub

End Class
