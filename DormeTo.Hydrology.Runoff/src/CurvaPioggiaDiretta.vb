' Models a rainfall curve given directly by two parameters, where the depth for a time t is a*t^n;
' a parameter that has not been set holds NaN. Set_a and Set_n notify ModifiedData while the old
' value is still stored, change the parameter, then raise either CurvaPioggiaCalcolata or
' CurvaPioggiaNoncalcolata depending on whether both parameters are now numbers. AltezzaPioggia
' evaluates the power law and feeds both DisegnaCurva, which fills the first series of a chart
' built by CreaGrafico, and GenerateReport, which writes the parameter and depth tables. Chart
' settings are read from My.Settings in the constructor, and undo history recording is suspended
' while they are applied and while the chart is drawn.
Imports System.Windows.Forms
Imports DormeTo.Common.Report
Imports DormeTo.Common.Undo
Imports DormeTo.Hydrology.Common.HydrologicGraph
Imports DormeTo.Hydrology.Common.HydrologicGraph.Enums
Imports DormeTo.Hydrology.Common.HydrologicGraph.GraphElements
Imports DormeTo.Hydrology.Runoff.Delegates
Imports DormeTo.Hydrology.Runoff.Interfaces
Imports DormeTo.Hydrology.Runoff.RunoffEventArgs
Imports ReportEnums = DormeTo.Common.Report.Enums
Imports UndoEnums = DormeTo.Common.Undo.Enums

<Serializable>
Public Class CurvaPioggiaDiretta
    Inherits BaseObject
    Implements DormeTo.Hydrology.Runoff.Interfaces.ICurvaPioggia, IPlottable

    ''' <summary>
    ''' Order matters here: InitializeComponent puts both parameters at NaN first, then _impGrafico
    ''' must exist before SetImpostazioniGrafico writes into it through With. No handlers can be
    ''' attached yet, so the CurvaPioggiaAzzerata call inside InitializeComponent finds Nothing and
    ''' raises nothing.
    ''' </summary>
    Sub New()
        InitializeComponent()

        ' Impostazioni receives this curve as its owner; the new object is then filled from
        ' My.Settings by the call below.
        _impGrafico = New Impostazioni(Me)

        ' Chiama la procedura comune di inizializzazione grafico.
        SetImpostazioniGrafico()
    End Sub


#Region " Proprietà "

    ''' <summary>
    ''' Nome curva 
    ''' </summary>
    Public ReadOnly Property Nome As String Implements IPlottable.Nome
        Get
            Return _nome
        End Get
    End Property
    ''' <summary>
    ''' parametri curva segnalazione piogge a 
    ''' </summary>
    ''' <remarks>h=a*Tr^n</remarks>
    Public ReadOnly Property a As Double Implements ICurvaPioggia.a
        Get
            Return _a
        End Get
    End Property
    Public ReadOnly Property n As Double Implements ICurvaPioggia.n
        Get
            Return _n
        End Get
    End Property

    ''' <summary>
    ''' Restituisce True se la curva è stata calcolata
    ''' </summary>
    Public ReadOnly Property CurvaCalcolata As Boolean Implements ICurvaPioggia.CurvaCalcolata
        Get
            ' NaN never compares equal to itself, so IsNaN is the only reliable test; for example
            ' a=30 with n still NaN gives False, and only two real numbers give True.
            Return Not Double.IsNaN(_a) AndAlso Not Double.IsNaN(_n)
        End Get
    End Property


    ''' <summary>
    ''' The base class status for this curve is exactly the parameter check above.
    ''' </summary>
    Public Overrides ReadOnly Property IsCalcolato() As Boolean
        Get
            Return CurvaCalcolata
        End Get
    End Property

#Region " Proprietà del grafico "


    Public ReadOnly Property ImpostazioniGrafico As Impostazioni Implements ICurvaPioggia.ImpostazioniGrafico, IPlottable.ImpostazioniGrafico
        Get
            Return _impGrafico
        End Get
    End Property


#End Region

#End Region

#Region " Eventi "

    ' Gli eventi sono proprietà: assegnare aggiunge il gestore, con remove = True lo toglie.
    ' I gestori non vengono salvati con la curva.

    <NonSerialized()> Private _curvaPioggiaAzzerata As GenericEventDelegate
    ''' <summary>
    ''' Evento generato alla "cancellazione" della curva
    ''' da parte dell'utente.
    ''' </summary>
    ''' <remarks>In particolare è chiamato quando i parametri
    ''' della curva sono modificati manualmente dall'utente</remarks>
    Public Property CurvaPioggiaAzzerata(Optional remove As Boolean = False) As GenericEventDelegate Implements ICurvaPioggia.CurvaPioggiaAzzerata
        Get
            Return _curvaPioggiaAzzerata
        End Get
        Set(value As GenericEventDelegate)
            ' Usage is CurvaPioggiaAzzerata() = handler to add and CurvaPioggiaAzzerata(True) =
            ' handler to remove. Delegate.Combine with a Nothing list returns the new handler
            ' alone, and Delegate.Remove returns Nothing once the last handler is taken out, which
            ' keeps the IsNot Nothing checks before each Invoke valid. The other event properties
            ' below follow the same pattern.
            If remove Then _curvaPioggiaAzzerata = CType([Delegate].Remove(_curvaPioggiaAzzerata, value), GenericEventDelegate) Else _curvaPioggiaAzzerata = CType([Delegate].Combine(_curvaPioggiaAzzerata, value), GenericEventDelegate)
        End Set
    End Property

    ''' <summary>
    ''' Set_a and Set_n raise this with the current a and n and NaN as the third argument.
    ''' </summary>
    <NonSerialized()> Private _curvaPioggiaCalcolata As CurvaPioggiaCalcolataDelegate
    ''' <summary>
    ''' Evento generato alla calcolo della curva
    ''' da parte dell'utente.
    ''' </summary>
    Public Property CurvaPioggiaCalcolata(Optional remove As Boolean = False) As CurvaPioggiaCalcolataDelegate Implements ICurvaPioggia.CurvaPioggiaCalcolata
        Get
            Return _curvaPioggiaCalcolata
        End Get
        Set(value As CurvaPioggiaCalcolataDelegate)
            If remove Then _curvaPioggiaCalcolata = CType([Delegate].Remove(_curvaPioggiaCalcolata, value), CurvaPioggiaCalcolataDelegate) Else _curvaPioggiaCalcolata = CType([Delegate].Combine(_curvaPioggiaCalcolata, value), CurvaPioggiaCalcolataDelegate)
        End Set
    End Property

    <NonSerialized()> Private _curvaPioggiaNoncalcolata As CurvaPioggiaNonCalcolataDelegate
    ''' <summary>
    ''' Evento generato quando la curva non risulta calcolata.
    ''' </summary>
    Public Property CurvaPioggiaNoncalcolata(Optional remove As Boolean = False) As CurvaPioggiaNonCalcolataDelegate Implements ICurvaPioggia.CurvaPioggiaNoncalcolata
        Get
            Return _curvaPioggiaNoncalcolata
        End Get
        Set(value As CurvaPioggiaNonCalcolataDelegate)
            If remove Then _curvaPioggiaNoncalcolata = CType([Delegate].Remove(_curvaPioggiaNoncalcolata, value), CurvaPioggiaNonCalcolataDelegate) Else _curvaPioggiaNoncalcolata = CType([Delegate].Combine(_curvaPioggiaNoncalcolata, value), CurvaPioggiaNonCalcolataDelegate)
        End Set
    End Property

    ' Gli eventi seguenti fanno parte di ICurvaPioggia; i parametri a e n non hanno punti, quindi
    ' questa curva non li solleva.
    <NonSerialized()> Private _curvaPioggiaInsiemeModificato As CurvaPioggiaInsiemeModificatoDelegate

    Public Property CurvaPioggiaInsiemeModificato(Optional remove As Boolean = False) As CurvaPioggiaInsiemeModificatoDelegate Implements ICurvaPioggia.CurvaPioggiaInsiemeModificato
        Get
            Return _curvaPioggiaInsiemeModificato
        End Get
        Set(value As CurvaPioggiaInsiemeModificatoDelegate)
            If remove Then _curvaPioggiaInsiemeModificato = CType([Delegate].Remove(_curvaPioggiaInsiemeModificato, value), CurvaPioggiaInsiemeModificatoDelegate) Else _curvaPioggiaInsiemeModificato = CType([Delegate].Combine(_curvaPioggiaInsiemeModificato, value), CurvaPioggiaInsiemeModificatoDelegate)
        End Set
    End Property

    <NonSerialized()> Private _curvaPioggiaErrore As CurvaPioggiaErroreDelegate

    Public Property CurvaPioggiaErrore(Optional remove As Boolean = False) As CurvaPioggiaErroreDelegate Implements ICurvaPioggia.CurvaPioggiaErrore
        Get
            Return _curvaPioggiaErrore
        End Get
        Set(value As CurvaPioggiaErroreDelegate)
            If remove Then _curvaPioggiaErrore = CType([Delegate].Remove(_curvaPioggiaErrore, value), CurvaPioggiaErroreDelegate) Else _curvaPioggiaErrore = CType([Delegate].Combine(_curvaPioggiaErrore, value), CurvaPioggiaErroreDelegate)
        End Set
    End Property

    ''' <summary>
    ''' Shares the delegate type of _curvaPioggiaErrore, so the same handler method fits both, but
    ''' each field keeps its own separate invocation list.
    ''' </summary>
    <NonSerialized()> Private _curvaPioggiaPuntoNonAggiunto As CurvaPioggiaErroreDelegate

    Public Property CurvaPioggiaPuntoNonAggiunto(Optional remove As Boolean = False) As CurvaPioggiaErroreDelegate Implements ICurvaPioggia.CurvaPioggiaPuntoNonAggiunto
        Get
            Return _curvaPioggiaPuntoNonAggiunto
        End Get
        Set(value As CurvaPioggiaErroreDelegate)
            If remove Then _curvaPioggiaPuntoNonAggiunto = CType([Delegate].Remove(_curvaPioggiaPuntoNonAggiunto, value), CurvaPioggiaErroreDelegate) Else _curvaPioggiaPuntoNonAggiunto = CType([Delegate].Combine(_curvaPioggiaPuntoNonAggiunto, value), CurvaPioggiaErroreDelegate)
        End Set
    End Property

#End Region

#Region "Variabili"

    ''' <summary>
    ''' NaN means not set; these fields are written only by InitializeComponent, Set_a, Set_n and
    ''' Copy, and CurvaCalcolata depends on both.
    ''' </summary>
    Private _a, _n As Double


    ''' <summary>
    ''' Created in the constructor and handed to the chart in DisegnaCurva after the series is
    ''' updated.
    ''' </summary>
    Private _impGrafico As Impostazioni
#End Region



    Friend Sub InitializeComponent()

        _a = Double.NaN
        _n = Double.NaN

        If CurvaPioggiaAzzerata IsNot Nothing Then CurvaPioggiaAzzerata.Invoke(Me, EventArgs.Empty)

    End Sub


#Region " Proprietà "

    ''' <summary>
    ''' The setter acts only when PropertyCompare reports a real change, so assigning the same value
    ''' produces no undo entry and no event. ModifiedData is invoked before _a is overwritten, so a
    ''' handler still reads the old value. Example: with n=0.5 and a NaN, Set_a(40) makes both
    ''' numbers and raises CurvaPioggiaCalcolata with (40, 0.5, NaN); Set_a(Double.NaN) instead
    ''' raises CurvaPioggiaNoncalcolata with code 0 and the ParametersIncomplete message.
    ''' </summary>
    Public Sub Set_a(value As Double)
        If Not MainUndoRedo.PropertyCompare(_a, value) Then
            If ModifiedData IsNot Nothing Then ModifiedData.Invoke(Me, New UndoEventArgs.ModifiedEventArgs(My.Resources.UndoSetParameterA + MyBase.Nome, UndoEnums.ChangeType.Property, My.Resources.enameA, UndoEnums.Mode.Normal))
            _a = value
            If Me.CurvaCalcolata Then
                If CurvaPioggiaCalcolata IsNot Nothing Then CurvaPioggiaCalcolata.Invoke(Me, New CurvaPioggiaCalcolataEventArgs(_a, _n, Double.NaN))
            Else
                If CurvaPioggiaNoncalcolata IsNot Nothing Then CurvaPioggiaNoncalcolata.Invoke(Me, New CurvaNonCalcolataEventArgs(0, My.Resources.ParametersIncomplete))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Mirrors Set_a with the roles of a and n swapped; the event raised still carries both
    ''' parameters.
    ''' </summary>
    Public Sub Set_n(value As Double)
        If Not MainUndoRedo.PropertyCompare(_n, value) Then
            If ModifiedData IsNot Nothing Then ModifiedData.Invoke(Me, New UndoEventArgs.ModifiedEventArgs(My.Resources.UndoSetParameterN + MyBase.Nome, UndoEnums.ChangeType.Property, My.Resources.enameN, UndoEnums.Mode.Normal))
            _n = value
            If Me.CurvaCalcolata Then
                If CurvaPioggiaCalcolata IsNot Nothing Then CurvaPioggiaCalcolata.Invoke(Me, New CurvaPioggiaCalcolataEventArgs(_a, _n, Double.NaN))
            Else
                If CurvaPioggiaNoncalcolata IsNot Nothing Then CurvaPioggiaNoncalcolata.Invoke(Me, New CurvaNonCalcolataEventArgs(0, My.Resources.ParametersIncomplete))
            End If
        End If
    End Sub
#End Region



    ''' <summary>
    ''' The copy is built through New, so it gets its own chart settings from My.Settings. The
    ''' source's _impGrafico is not copied here.
    ''' </summary>
    Public Overrides Function Copy() As IBaseObject
        ' New runs the constructor, so the copy starts with NaN parameters and freshly loaded
        ' chart settings before the two fields below overwrite the parameters. Its event fields
        ' start empty, since only _a, _n and the base class properties are carried over.
        Dim copyCurvePioggia As New CurvaPioggiaDiretta

        '
        ' Inizializzazione proprietà curve Intensità-durata-frequenza
        '

        copyCurvePioggia._a = Me._a
        copyCurvePioggia._n = Me._n

        '
        ' Copia le proprietà della classe base
        '
        Me.CopyProperties(copyCurvePioggia)

        Return copyCurvePioggia
    End Function


    ''' <summary>
    ''' Verifica che due curve siano uguali confrontando i singoli parametri
    ''' solo se del medesimo tipo
    ''' </summary>
    Public Overrides Function Match(el As DormeTo.Hydrology.Runoff.Interfaces.IBaseObject) As Boolean
        ' el must not be Nothing, because GetType is called on it. The types must be identical, so
        ' a derived type never matches. Since NaN <> NaN is True, two curves whose parameters are
        ' both unset never match each other.
        If Me.GetType Is el.GetType Then
            Dim C As CurvaPioggiaDiretta = DirectCast(el, CurvaPioggiaDiretta)
            If C.a <> Me._a Then Return False
            If C.n <> Me._n Then Return False
            Return True
        End If
        Return False
    End Function



    '
    ' Funzione che calcola l'altezza di pioggia in funzione del tempo di ritorno
    '
    Public Function AltezzaPioggia(ByVal t As Double) As Double Implements ICurvaPioggia.AltezzaPioggia
        If Me.CurvaCalcolata Then
            ' Example: a=30, n=0.4, t=10 gives 10^0.4 ≈ 2.512, so h ≈ 75.36; with n>0, t=0 gives
            ' 0. An unset parameter short-circuits to NaN without evaluating the power.
            Return Me._a * (t ^ Me._n)
        Else
            Return Double.NaN
        End If
    End Function


    ''' <summary>
    ''' Builds an off-screen Panel of the requested size so a chart can be rendered without a
    ''' visible form, as GenerateReport does.
    ''' </summary>
    Friend Shared Function CreaGrafico(width As Integer, height As Integer) As Grafico
        'Disegno il grafico

        Dim pnlGrafico As New Panel
        pnlGrafico.Size = New System.Drawing.Size(width, height)
        Return CreaGrafico(pnlGrafico)

    End Function

    ''' <summary>
    ''' Restituisce un oggetto Grafico definito con tutti i default
    ''' </summary>
    ''' <param name="pnlGrafico"></param>
    Friend Shared Function CreaGrafico(pnlGrafico As Panel) As Grafico
        'Disegno il grafico

        Dim grf As New Grafico(TipoGrafico.FigurePioggia, pnlGrafico)
        grf.TipoStampa = ModoStampa.SuPrintDocument
        grf.LegendaGrafico.StartPos = StartPosLeg.BottomRight

        ' DisegnaCurva reads ElencoSerie(0), so this must stay the first series added to the
        ' chart.
        Dim ser = New Serie(TipoSerie.DatiIyt, False, True, True, True) With {.DrawLabels = False}

        grf.AddSerie(ser)

        Return grf

    End Function


    Friend Sub SetImpostazioniGrafico()
        ' The previous AddToHistory value is saved and recording is turned off, so applying
        ' defaults is not recorded as a user edit; the value is restored when the assignments
        ' finish.
        Dim undo = MainUndoRedo.AddToHistory : MainUndoRedo.AddToHistory = False
        With _impGrafico
            .DisegnaTitoloGrafico = My.Settings.gr_cur_titolo_presente
            .GrigliaXP = My.Settings.gr_cur_grigliaxP
            .GrigliaXS = My.Settings.gr_cur_grigliaxS
            .GrigliaYP = My.Settings.gr_cur_grigliayP
            .GrigliaYS = My.Settings.gr_cur_grigliayS
            .DisegnaLegenda = My.Settings.gr_cur_draw_legenda
            .TitoloLegenda = My.Settings.gr_cur_legenda_titolo
            .DisegnaTitoloLegenda = My.Settings.gr_cur_draw_titolo_legenda
            .TitoloAsseX = My.Settings.gr_cur_titolo_assex
            .TracciaTitoloX = My.Settings.gr_cur_titolo_presente_assex
            .TracciaEtichetteX = My.Settings.gr_cur_etichette_presenti_assex
            .TitoloAsseY = My.Settings.gr_cur_titolo_assey
            .TracciaTitoloY = My.Settings.gr_cur_titolo_presente_assey
            .TracciaEtichetteY = My.Settings.gr_cur_etichette_presenti_assey
            .Serie1Label = My.Settings.gr_cur_serie1_label
        End With
        MainUndoRedo.AddToHistory = undo
    End Sub

    Public Sub DisegnaCurva(g As Grafico) Implements ICurvaPioggia.DisegnaCurva, IPlottable.Plot

        Dim undo As Boolean

        ' When a parameter is missing nothing is touched, so the chart keeps whatever it showed
        ' before.
        If CurvaCalcolata Then
            'Disegno il grafico
            undo = MainUndoRedo.AddToHistory : MainUndoRedo.AddToHistory = False

            g.Titolo = MyBase.Nome

            ' Relies on the layout made by CreaGrafico, whose single series sits at index 0; the
            ' old points are cleared so repeated calls never accumulate.
            Dim ser As Serie = g.ElencoSerie(0)

            ser.DatiSerie.Clear()

            ' The loop variable is a Double with step 1, so t takes 0.5, 1.5, … 24.5: 25 points,
            ' stopping because 25.5 exceeds 25.
            For i As Double = 0.5 To 25
                ser.DatiSerie.Add(New Punto(i, AltezzaPioggia(i)))
            Next

            ' The legend text shows both parameters with the decimal counts chosen in My.Settings
            ' for a and n.
            ser.NomeSerie = "a=" + _a.ToString(Common.Helper.StringaFormato(My.Settings.nbDecA)) + " n=" + _n.ToString(Common.Helper.StringaFormato(My.Settings.nbDecN))

            g.UpdateSerie(ser)

            ' The stored chart settings are applied after the series update, just before the chart
            ' is redrawn.
            g.Settings = _impGrafico

            g.Refresh()

            MainUndoRedo.AddToHistory = undo
        End If
    End Sub

    Public Overrides Function ToString() As String
        Return MyBase.Nome
    End Function

    Public Overrides Sub CreateReport(includiDip As Boolean, addGraph As Boolean, theoryRef As Boolean)
        Dim rep As Report
        Dim nome_file_path As String = Helper.GetFullPath(MyBase.Nome, My.Computer.FileSystem.SpecialDirectories.Desktop)
        ' Se è stato premuto il tasto Annulla del SaveDialog
        ' l'utente non vuole il report o vuole uscire
        If nome_file_path = String.Empty Then Exit Sub

        ' A standalone report: GenerateReport is called with isMainReport True so it starts and
        ' ends the progress thread itself, and the file is closed once writing finishes.
        rep = New Report(nome_file_path, ReportEnums.Orientamento.Portrait, My.Resources.ReportTitleCurvePioggia + MyBase.Nome, True)
        GenerateReport(rep, includiDip, addGraph, theoryRef, True)
        rep.Close()

    End Sub

    ''' <summary>
    ''' When this section is embedded in a larger report, isMainReport is False and no progress
    ''' thread is started or ended here, leaving that to the caller.
    ''' </summary>
    Friend Sub GenerateReport(rep As Report, includiDip As Boolean, addGraph As Boolean, theoryRef As Boolean, isMainReport As Boolean) Implements ICurvaPioggia.GenerateReport
        Dim hThread As Threading.Thread = Nothing
        If isMainReport Then
            hThread = Helper.ReportStarted()
        End If



        '
        '   SEZIONE 0. Organizzazione pagina
        '

        rep.AddParagraph(My.Resources.ReportSectionBoxTitle, ReportEnums.StileTesto.Titolo2, ReportEnums.TextAlignment.Left)

        ' A one-column full-width table holding only the curve name as a shaded heading.
        rep.CreateTable(1, 100, 1, 2, 4, New Single() {100})
        rep.AddCell(MyBase.Nome, 16, ReportEnums.StileCarattere.Grassetto, ReportEnums.TextAlignment.Center, False, My.Settings.TableGrayLevel, 1, 1)
        rep.AddTable()
        rep.AddSpace(2) 'Aggiunge uno spazio largo 2

        ' Both a Nothing and an empty description skip the whole description block.
        If Me.Descrizione IsNot Nothing Then
            If Me.Descrizione <> String.Empty Then
                rep.AddParagraph(My.Resources.ReportDescription, ReportEnums.StileTesto.Titolo, ReportEnums.TextAlignment.Left)
                rep.AddParagraph(Me.Descrizione, ReportEnums.StileTesto.Normale, ReportEnums.TextAlignment.Justify)
            End If
        End If

        rep.AddSpace(2) 'Aggiunge uno spazio largo 2

        rep.AddParagraph(My.Resources.ReportSectionTitle, ReportEnums.StileTesto.Titolo, ReportEnums.TextAlignment.Left)
        rep.CreateParagraph(ReportEnums.TextAlignment.Left)
        rep.AddPhrase(My.Resources.ReportPhraseLabel, 10, ReportEnums.StileCarattere.Grassetto)
        rep.AddPhrase(My.Resources.ReportPhraseText, 11, ReportEnums.StileCarattere.Normale)
        rep.AddParagraph()

        rep.AddSpace(2) 'Aggiunge uno spazio largo 2
        rep.AddParagraph(My.Resources.ReportTableTitle, ReportEnums.StileTesto.Titolo, ReportEnums.TextAlignment.Left)
        ' Three columns at 25/25/50 percent: the body row holds a, n and an image of the formula
        ' in the wide column.
        rep.CreateTable(3, 85, 0, 2, 2, New Single() {25, 25, 50})
        rep.AddCell(My.Resources.ReportHeaderCell1, 8, ReportEnums.StileCarattere.Grassetto, ReportEnums.TextAlignment.Center, True, My.Settings.TableGrayLevel, 2, 1)
        rep.AddCell(My.Resources.ReportHeaderCell2, 8, ReportEnums.StileCarattere.Grassetto, ReportEnums.TextAlignment.Center, True, My.Settings.TableGrayLevel, 1, 2)
        rep.AddCell(My.Resources.enameA, 8, ReportEnums.StileCarattere.Grassetto, ReportEnums.TextAlignment.Center, True, My.Settings.TableGrayLevel, 1, 1)
        rep.AddCell(My.Resources.enameN, 8, ReportEnums.StileCarattere.Grassetto, ReportEnums.TextAlignment.Center, True, My.Settings.TableGrayLevel, 1, 1)
        rep.EndTableHeader()

        ' Corpo della tabella
        rep.AddCell(rep.NumberToString(a, My.Settings.nbDecA), 9, ReportEnums.StileCarattere.Normale, ReportEnums.TextAlignment.Center, False, 1, 1, 1)
        rep.AddCell(rep.NumberToString(n, My.Settings.nbDecN), 9, ReportEnums.StileCarattere.Normale, ReportEnums.TextAlignment.Center, False, 1, 1, 1)
        ' The formula image is produced from this curve, so it reflects the current a and n.
        rep.AddCell(Common.GraphFormula.CurvaPioggiaToImage(Me), 16, 1, 1, 1, ReportEnums.TextAlignment.Center)
        rep.AddTable()

        rep.AddSpace(2) 'Aggiunge uno spazio largo 2
        rep.AddParagraph(My.Resources.ReportTable2Title, ReportEnums.StileTesto.Titolo, ReportEnums.TextAlignment.Left)
        ' Eight columns make three (time, depth) pairs separated by 2% spacer columns, and the
        ' widths total 100; the header loop adds 2+1+2+1+2 = 8 cells, matching the column count.
        rep.CreateTable(8, 85, 0, 2, 2, New Single() {14, 18, 2, 14, 18, 2, 14, 18})
        For colonna As Integer = 1 To 3
            rep.AddCell(My.Resources.ReportColumn1, 8, ReportEnums.StileCarattere.Grassetto, ReportEnums.TextAlignment.Center, True, My.Settings.TableGrayLevel, 1, 1)
            rep.AddCell(My.Resources.ReportColumn2, 8, ReportEnums.StileCarattere.Grassetto, ReportEnums.TextAlignment.Center, True, My.Settings.TableGrayLevel, 1, 1)
            If colonna < 3 Then
                rep.AddCell(My.Resources.ReportColumn3, 8, ReportEnums.StileCarattere.Grassetto, ReportEnums.TextAlignment.Center, True, My.Settings.TableGrayLevel, 1, 1)
            End If
        Next
        rep.EndTableHeader()

        For riga As Integer = 1 To 8
            For colonna As Integer = 1 To 3
                ' The time is riga + (colonna-1)*8, so row 1 shows 1, 9 and 17 and row 8 shows 8,
                ' 16 and 24: the table lists t=1…24 running down each column pair. Each row adds
                ' exactly 8 cells, the spacers included, so rows stay aligned.
                rep.AddCell((riga + (colonna - 1) * 8).ToString(), 9, ReportEnums.StileCarattere.Normale, ReportEnums.TextAlignment.Center, False, 1, 1, 1)
                ' An uncomputed curve still fills this table, because AltezzaPioggia then returns
                ' NaN for every time.
                rep.AddCell(rep.NumberToString(AltezzaPioggia(riga + (colonna - 1) * 8), My.Settings.nbDecPiogge), 9, ReportEnums.StileCarattere.Normale, ReportEnums.TextAlignment.Center, False, 1, 1, 1)
                If colonna < 3 Then
                    rep.AddCell(String.Empty, 9, ReportEnums.StileCarattere.Normale, ReportEnums.TextAlignment.Center, False, 1, 1, 1)
                End If
            Next
        Next
        rep.AddTable()
        rep.AddSpace(2) 'Aggiunge uno spazio largo 2

        'Grafico
        If addGraph AndAlso CurvaCalcolata Then
            ' The chart is sized from the report settings and drawn through the same DisegnaCurva
            ' used on screen; the CurvaCalcolata check is needed because DisegnaCurva leaves an
            ' uncomputed chart empty.
            Dim g As Grafico = CreaGrafico(My.Settings.LarghGraficoReport, My.Settings.AltGraficoReport)
            DisegnaCurva(g)
            rep.AddImage(g.GetGrafico, MyBase.Nome, 100)
        End If
        ' hThread is set only when this call started the progress thread, so only that case closes
        ' it here.
        If hThread IsNot Nothing Then
            Helper.ReportCreated(hThread)
        End If

    End Sub

End Class
