Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Windows.Forms
Imports DormeTo.Hydrology.Common.HydrologicGraph.Common
Imports DormeTo.Hydrology.Common.HydrologicGraph.Common.Devices
Imports DormeTo.Hydrology.Common.HydrologicGraph.Enums

Namespace GraphElements
    ''' <summary>
    ''' Rappresenta la legenda di tutte le serire presenti nella stessa <see cref="BaseArea">area di disegno</see>.
    ''' </summary>
    ''' <remarks>La posizione preimpostata è in alto a destra, disegnata partendo dal centro
    ''' in direzione dell'angolo.</remarks>
    Public Class Legenda
        Implements IGraphElement

        Friend Const MaxTextWidthRatio As Single = 0.8
        Friend Const MinTextWidthRatio As Single = 0.7

        ''' <summary>
        ''' Area di disegno contenente l'oggetto.
        ''' </summary>
        Dim _area As BaseArea

        ''' <summary>
        ''' Coordinata X d'origine, intervallo 0..1.
        ''' </summary>
        Dim _origX As Single = Single.NaN

        ''' <summary>
        ''' Coordinata Y d'origine, intervallo 0..1.
        ''' </summary>
        Dim _origY As Single

        ''' <summary>
        ''' Rappresenta la proprieta LarghezzaLegenda, variabile di appoggio.
        ''' </summary>
        Dim _larghezza As Single

        ''' <summary>
        ''' Rappresenta la proprieta AltezzaLegenda, variabile di appoggio.
        ''' </summary>
        Dim _altezza As Single

        ''' <summary>
        ''' Determina se la posizione è controllata automaticamente, è True anche se la posiziuone viene
        ''' modificata da un ResetPosition.
        ''' </summary>
        Dim _autoPosition As Boolean

        ''' <summary>
        ''' Rappresenta lo spostamento dalla posizione originale valore compreso tra 0 e 100.
        ''' </summary>
        Dim _deltaSpostamento As Integer

        ''' <summary>
        ''' Indica se la larghezza della legenda è aumentata rispetto all'ultimo disegno.
        ''' </summary>
        Dim _larghezzaAumentata As Boolean

        ''' <summary>
        ''' Lista delle serie che compaiono in legenda.
        ''' </summary>
        Dim _serie As List(Of Serie)

        ''' <summary>
        ''' Rappresenta la proprietà DrawLegenda
        ''' </summary>
        Dim _drawLegenda As Boolean

        ''' <summary>
        ''' Rappresenta la proprietà StartPos.
        ''' </summary>
        Dim _startPos As StartPosLeg


        ''' <summary>
        ''' Incapsula la proprietà DrawTitoloLegenda.
        ''' </summary>
        Dim _drawTitolo As Boolean

        ''' <summary>
        ''' Incapsula la proprietà TitoloLegenda.
        ''' </summary>
        Dim _titolo As String

        ''' <summary>
        ''' Incapsula la proprietà StileTitoloLegenda.
        ''' </summary>
        Private WithEvents _stileTitoloLegenda As StileTesto

        ''' <summary>
        ''' Incapsulta la proprietà StileVoceLegenda.
        ''' </summary>
        Private WithEvents _stileVoceLegenda As StileTesto

        ''' <summary>
        ''' Incapsula la proprietà InterasseVoceLegenda.
        ''' </summary>
        Dim _interasseVoce As Integer

        ''' <summary>
        ''' Incapsula la proprietà SpazioSimboli.
        ''' </summary>
        Dim _spazioSimboli As Integer

        Friend _overlapChecker As GraphSelection
        Dim _impostazioni As Impostazioni

        ''' <summary>
        ''' Inizializza un nuovo istanza della classe Legenda.
        ''' </summary>
        ''' <param name="serie">Collezione delle serie che faranno parte della legenda.</param>
        ''' <param name="s">Area di disegno a cui appartiene l'oggetto.</param>
        ''' <remarks></remarks>
        Sub New(ByVal serie As List(Of Serie), ByVal s As BaseArea)
            MyBase.New()

            _origY = Single.NaN
            _serie = serie
            _area = s
            _drawLegenda = True
            _titolo = StringLookup.yu(2677)
            _stileTitoloLegenda = New StileTesto(SettingsAccess.Settings.legendaStileTitolo.Name,
                                                 SettingsAccess.Settings.legendaStileTitolo.Size,
                                                 SettingsAccess.Settings.legendaStileTitolo.Style)
            _stileTitoloLegenda.Colore = SettingsAccess.Settings.legendaColoreTitolo
            _stileVoceLegenda = New StileTesto(SettingsAccess.Settings.legendaStileVoce.Name,
                                               SettingsAccess.Settings.legendaStileVoce.Size,
                                               SettingsAccess.Settings.legendaStileVoce.Style)
            _stileVoceLegenda.Colore = SettingsAccess.Settings.legendaColoreVoce
            _interasseVoce = SettingsAccess.Settings.legendaInterasseVoci
            _spazioSimboli = SettingsAccess.Settings.legendaLarghezzaSimboli
            _autoPosition = True
            ' The default arrow step is 5 percent.
            _deltaSpostamento = 5
            _startPos = StartPosLeg.UpperRight

            If TypeOf s Is DrawArea Then
                ' Only a DrawArea has a surface to drag onto.
                AddHandler DirectCast(s, DrawArea).Surface.DragOver, AddressOf Surface_DragOver
                AddHandler DirectCast(s, DrawArea).Surface.DragDrop, AddressOf Surface_DragDrop
            End If
        End Sub

        ''' <summary>
        ''' Ottiene o imposta l'area di disegno contenente l'oggetto.
        ''' </summary>
        Public Property AreaDisegno As BaseArea
            Get
                Return _area
            End Get
            Set(value As BaseArea)
                _area = value
            End Set
        End Property

        ''' <summary>
        ''' Ottiene o imposta la coordinata X d'origine, compreso tra 0..1.
        ''' </summary>
        ''' <remarks>Il punto di origine rappresenta l'angolo superiore sinistro della legenda
        ''' quando DrawTitoliLegenda è True, altrimenti il punto d'inizio dei simboli.</remarks>
        Public Property Orig_X As Single
            Get
                Return _origX
            End Get
            Set(value As Single)
                _origX = value

                ' Keeps the box inside the graph horizontally, treating the origin as the box
                ' centre. Example: graph width 400 and legend width 80 limit Orig_X to 0.1..0.9.
                ' The width comes from AreaLegenda, so it is the size cached at the last Draw.
                If _origX * _area.GraphArea.Width - Me.AreaLegenda.Width / 2 < 0 Then
                    _origX = (Me.AreaLegenda.Width / 2) / _area.GraphArea.Width
                End If
                If _origX * _area.GraphArea.Width + Me.AreaLegenda.Width / 2 > _area.GraphArea.Width Then _
                    _origX = 1 - (Me.AreaLegenda.Width / 2) / _area.GraphArea.Width

                ' Only placements made after auto-positioning ends are written to settings. A
                ' corner placement is therefore recomputed on load, never restored from settings.
                If _autoPosition Then Return

                If Not _impostazioni Is Nothing Then _impostazioni.Legenda_posX = _origX
            End Set
        End Property

        ''' <summary>
        ''' Ottiene o imposta la coordinata Y d'origine.
        ''' </summary>
        ''' <remarks></remarks>
        Public Property Orig_Y As Single
            Get
                Return _origY
            End Get
            Set(value As Single)
                _origY = value

                ' Same clamp on the vertical axis. Orig_Y grows upward, so the upper limit is 1
                ' minus half the legend height as a fraction.
                If _origY * _area.GraphArea.Height + Me.AreaLegenda.Height / 2 > _area.GraphArea.Height Then
                    _origY = 1 - (Me.AreaLegenda.Height / 2) / _area.GraphArea.Height
                End If
                If _origY * _area.GraphArea.Height - Me.AreaLegenda.Height / 2 < 0 Then _origY = (Me.AreaLegenda.Height / 2) / _area.GraphArea.Height

                If _autoPosition Then Return

                If Not _impostazioni Is Nothing Then _impostazioni.Legenda_posY = _origY
            End Set
        End Property

        ''' <summary>
        ''' Restituisce un oggetto di tipo RectangleF descritto dalle dimensioni dell'area occupata
        ''' dall'oggetto Legenda. Valore in coordinate di grafico.
        ''' </summary>
        ''' <remarks></remarks>
        Public ReadOnly Property AreaLegenda As RectangleF
            Get
                Using p As Panel = New Panel
                Using g As Graphics = p.CreateGraphics()
                ' The position is computed from freshly measured sizes, but the returned width and
                ' height are the values cached by the last Draw. Before the first Draw both are 0,
                ' and while the origin is NaN the whole rectangle is NaN. Example: GraphArea Left
                ' 50, Bottom 350, Width 400, Height 300, origin (0.5, 0.5), legend 80×60 gives
                ' (210, 170, 80, 60). Y is measured upward from the bottom edge.
                Return New RectangleF(_area.GraphArea.Left + _origX * _area.GraphArea.Width - Me.LarghezzaLegenda(g) / 2, _area.GraphArea.Bottom - _origY * _area.GraphArea.Height - Me.AltezzaLegenda(g) / 2, _larghezza, _altezza)
                End Using
                End Using
            End Get
        End Property

        ''' <summary>
        ''' Ottiene o imposta lo spostamento dalla posizione originale espresso come percentuale
        ''' mediata tra due assi cartesiani (larghezza e altezza), valore compresso tra 0 e 100.
        ''' </summary>
        ''' <remarks></remarks>
        Public Property DeltaSpostamento As Integer
            Get
                Return _deltaSpostamento
            End Get
            Set(value As Integer)
                _deltaSpostamento = value
            End Set
        End Property

        ''' <summary>
        ''' Ottiene o imposta un valore che indica se la legenda deve essere visualizzata.
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property DrawLegenda As Boolean
            Get
                Return _drawLegenda
            End Get
            Set(value As Boolean)
                _drawLegenda = value

                RaiseEvent RescaleGraph(Me, EventArgs.Empty)

                If _impostazioni Is Nothing Then Return

                _impostazioni.DisegnaLegenda = value
            End Set
        End Property


        ''' <summary>
        ''' Ottiene o imposta il punto di origine dal quale verrà disegnata la legenda sulla
        ''' propria area di disegno.
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property StartPos As StartPosLeg
            Get
                Return _startPos
            End Get
            Set(value As StartPosLeg)
                _startPos = value
            End Set
        End Property

        ''' <summary>
        ''' Ottiene o imposta un valore che indica se visualizzare il titolo all'interno della legenda.
        ''' </summary>
        Public Property DrawTitoloLegenda As Boolean
            Get
                Return _drawTitolo
            End Get
            Set(value As Boolean)
                _drawTitolo = value

                RaiseEvent RescaleGraph(Me, EventArgs.Empty)

                If _impostazioni Is Nothing Then Return

                _impostazioni.DisegnaTitoloLegenda = value
            End Set
        End Property


        ''' <summary>
        ''' Ottiene o imposta il titolo della legenda.
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property TitoloLegenda() As String
            Get
                Return _titolo
            End Get
            Set(value As String)
                _titolo = value

                Dim dArea As DrawArea = TryCast(_area, DrawArea)
                ' Other areas have no surface. The early return also means the title is not
                ' written to settings for them.
                If dArea Is Nothing Then Return

                ' First the old rectangle is invalidated and redrawn. Then the new one is
                ' invalidated with a margin, because the cached width can differ from the new
                ' title's. When the last draw did not widen the box, the horizontal margin is half
                ' the cached width on each side.
                DirectCast(_area, DrawArea).Surface.Invalidate(New Region(AreaLegenda))
                RaiseEvent RedrawGraph(Me, EventArgs.Empty)
                Dim l As RectangleF = AreaLegenda
                If _larghezzaAumentata Then l.Inflate(2, 2) Else l.Inflate(Me._larghezza / 2, 2)
                DirectCast(_area, DrawArea).Surface.Invalidate(New Region(l))
                RaiseEvent RedrawGraph(Me, EventArgs.Empty)

                If _impostazioni Is Nothing Then Return

                _impostazioni.TitoloLegenda = value
            End Set
        End Property

        ''' <summary>
        ''' Ottiene lo stile del titolo legenda.
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public ReadOnly Property StileTitoloLegenda As StileTesto
            Get
                Return _stileTitoloLegenda
            End Get
        End Property

        ''' <summary>
        ''' Ottiene lo stile delle voci legenda.
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public ReadOnly Property StileVoceLegenda As StileTesto
            Get
                Return _stileVoceLegenda
            End Get

        End Property

        ''' <summary>
        ''' Definisce l'interasse verticale tra le voci di legenda.
        ''' </summary>
        ''' <value>Valore espresso in pixel grafico.</value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property InterasseVoceLegenda() As Integer
            Get
                Return _interasseVoce
            End Get
            Set(value As Integer)
                _interasseVoce = value
                RaiseEvent RescaleGraph(Me, EventArgs.Empty)
            End Set
        End Property

        ''' <summary>
        ''' Ottiene o imposta la luchezza dei simboli nelle voci di legenda.
        ''' </summary>
        ''' <value>Valore espresso in pixel grafico.</value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property SpazioSimboli() As Integer
            Get
                Return _spazioSimboli
            End Get
            Set(value As Integer)
                _spazioSimboli = value
                RaiseEvent RescaleGraph(Me, EventArgs.Empty)
            End Set
        End Property

        ''' <summary>
        ''' Ottiene la larghezza maggiore tra la voce legenda più lunga e il titolo.
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Default Public ReadOnly Property LarghezzaLegenda(g As Graphics) As Single
            Get
                Dim nSerie As Integer = _serie.Count

                If nSerie = 0 Then Return Single.NaN

                ' The width starts at negative infinity, so any measured width replaces it.
                Dim w As Single = Single.NegativeInfinity
                Dim tmp As Single
                Dim tmpSize As SizeF
                For Each ser In _serie
                    tmpSize = g.MeasureString(ser.NomeSerie, _stileVoceLegenda.Carattere)
                    tmp = tmpSize.Width
                    If w < tmp Then w = tmp
                Next
                ' The title width counts whether or not the title is shown, so toggling
                ' DrawTitoloLegenda does not change the width.
                tmpSize = g.MeasureString(TitoloLegenda, _stileTitoloLegenda.Carattere)
                tmp = tmpSize.Width

                If w < tmp Then w = tmp

                ' NaN is returned when there are no series or every text measures 0. Comparisons
                ' with NaN are false, so the clamps in Orig_X leave NaN in place.
                If w = 0 Then Return Single.NaN
                ' Example: longest text 60 px with SpazioSimboli 20 gives 80.
                Return w + _spazioSimboli
            End Get
        End Property

        ''' <summary>
        ''' Ottiene l'altezza dell'area di disegno occupata della legenda
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public ReadOnly Property AltezzaLegenda(g As Graphics) As Single
            Get
                Dim i As Integer = _serie.Count

                If i = 0 Then Return Single.NaN

                If _drawTitolo Then
                    ' Example: title row 24 and entry row 18 with 3 series gives 24 + 54 = 78.
                    Return Me.AltezzaTitoloLegenda(g) + Me.AltezzaVoceLegenda(g) * _serie.Count
                Else
                    Return Me.AltezzaVoceLegenda(g) * _serie.Count
                End If
            End Get
        End Property

        ''' <summary>
        ''' Ottiene l'altezza della voce legenda.
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public ReadOnly Property AltezzaVoceLegenda(g As Graphics) As Single
            Get
                Dim n As Integer = _serie.Count

                If n = 0 Then Return Single.NaN

                Dim size As SizeF = g.MeasureString(_serie(0).NomeSerie, _stileVoceLegenda.Carattere)
                ' Every row uses the first series' name height, since all entries share one font.
                ' Example: text height 15 with spacing 20 gives max(18, 20) = 20.
                Return Math.Max(size.Height * 1.2F, CSng(_interasseVoce))
            End Get
        End Property

        ''' <summary>
        ''' Ottiene l'altezza del titolo legenda.
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public ReadOnly Property AltezzaTitoloLegenda(g As Graphics) As Single
            Get
                ' Nothing converts to 0 for Single, so a hidden title takes no height.
                If _drawTitolo = False Then Return Nothing

                Dim size As SizeF
                ' An empty title also takes no height, so the title row collapses.
                If _titolo = "" Then Return 0F

                size = g.MeasureString(_titolo, _stileTitoloLegenda.Carattere)
                Return Math.Max(size.Height * 1.2F, CSng(_interasseVoce))
            End Get
        End Property

        ''' <summary>
        ''' Restituisce l'area occupata dall'oggetto Legenda nel sistema di coordinate di pixel.
        ''' </summary>
        ''' <param name="area">L'area di disegno nel quale è contenuto l'oggetto.</param>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public ReadOnly Property LimitiOggetto(ByVal area As DrawArea) As System.Drawing.Region Implements IGraphElement.LimitiOggetto
            Get
                ' Returns only a frame 3 px wide on each side of the border: the outer rectangle
                ' inflated by 3, XOR the inner one deflated by 3. Example: a 100×60 legend gives
                ' 106×66 minus 94×54. Hit-testing with this region reacts to the border, not the
                ' interior.
                Dim r As RectangleF = Me.AreaLegenda
                r.Inflate(3, 3)
                Dim tmp1 As RectangleF = Me.AreaLegenda
                tmp1.Inflate(-3, -3)
                Dim r1 As Region = New Region(r)
                Dim r2 As Region = New Region(tmp1)
                r1.Xor(r2)
                Return r1
            End Get
        End Property


        ''' <summary>
        ''' Ottiene la descrizione dell'oggetto
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public ReadOnly Property Descrizione As String Implements IGraphElement.Descrizione
            Get
                Return StringLookup.yu(2685)
            End Get
        End Property

        Friend Property Settings As Impostazioni
            Get
                Return _impostazioni
            End Get

            Set(value As Impostazioni)
                _impostazioni = value
                If _impostazioni Is Nothing Then Return

                ' The fields are written directly, bypassing the property setters. Loading
                ' settings therefore raises no events, applies no clamping and writes nothing
                ' back.
                _drawLegenda = _impostazioni.DisegnaLegenda
                _titolo = _impostazioni.TitoloLegenda
                _drawTitolo = _impostazioni.DisegnaTitoloLegenda

                ' Auto-positioning is turned off only when both coordinates were saved. A single
                ' saved coordinate is still applied below, but the first Draw's corner placement
                ' then overwrites it.
                If Not Single.IsNaN(_impostazioni.Legenda_posX) AndAlso Not Single.IsNaN(_impostazioni.Legenda_posY) Then
                    _autoPosition = False
                End If

                Dim p As Panel = New Panel
                If Not Single.IsNaN(_impostazioni.Legenda_posX) Then _origX = _impostazioni.Legenda_posX
                If Not Single.IsNaN(_impostazioni.Legenda_posY) Then _origY = _impostazioni.Legenda_posY
            End Set
        End Property

#Region "Eventi"

        ''' <summary>
        ''' Occorre quando una proprià della legenda viene modificata.
        ''' </summary>
        ''' <param name="sender">La legenda chiamante.</param>
        ''' <param name="e">Parametro non utilizzato.</param>
        ''' <remarks></remarks>
        Public Event RescaleGraph(sender As Object, e As EventArgs)

        ''' <summary>
        ''' Occorre quando occorre ridisegnare la legenda.
        ''' </summary>
        ''' <param name="sender">La legenda chiamante.</param>
        ''' <param name="e">Parametro non utilizzato.</param>
        ''' <remarks></remarks>
        Public Event RedrawGraph(sender As Object, e As EventArgs)
#End Region
#Region "Metodi"

        ''' <summary>
        ''' Riporta la legenda alla posizione originaria.
        ''' </summary>
        ''' <remarks></remarks>
        Public Sub ResetPosition()
            ResetPosition(_startPos)

        End Sub

        ''' <summary>
        ''' Riporta la legenda alla posizione originaria.
        ''' </summary>
        ''' <param name="newPos">Il nuovo punto di origine con cui viene riportata la legenda.</param>
        ''' <remarks></remarks>
        Public Sub ResetPosition(newPos As Enums.StartPosLeg)
            Using tmpPanel As Panel = New Panel
            Using tmpG As Graphics = tmpPanel.CreateGraphics()

            Dim marginX As Integer = 5
            Dim marginY As Integer = 10

            Select Case newPos

                Case StartPosLeg.UpperRight
                    ' The margin is 5 px horizontally and 10 px vertically from the chosen corner.
                    ' Example: width 500 and legend width 100 give (500 - 5 - 50) / 500 = 0.89.
                    ' The assignment goes through the setter, so clamping applies. The result is
                    ' saved only once auto-positioning has ended.
                    Me.Orig_X = (_area.GraphArea.Width - marginX - (Me.LarghezzaLegenda(tmpG) / 2)) / _area.GraphArea.Width
                    Me.Orig_Y = (_area.GraphArea.Height - marginY - (Me.AltezzaLegenda(tmpG) / 2)) / _area.GraphArea.Height
                Case StartPosLeg.LowerRight
                    Me.Orig_X = (_area.GraphArea.Width - marginX - (Me.LarghezzaLegenda(tmpG) / 2)) / _area.GraphArea.Width
                    ' Y counts from the bottom, so a lower corner adds the margin and half the
                    ' height instead of subtracting them.
                    Me.Orig_Y = (marginY + (Me.AltezzaLegenda(tmpG) / 2)) / _area.GraphArea.Height
                Case StartPosLeg.UpperLeft
                    Me.Orig_X = (marginX + (Me.LarghezzaLegenda(tmpG) / 2)) / _area.GraphArea.Width
                    Me.Orig_Y = (_area.GraphArea.Height - marginY - (Me.AltezzaLegenda(tmpG) / 2)) / _area.GraphArea.Height
                Case StartPosLeg.LowerLeft
                    Me.Orig_X = (marginX + (Me.LarghezzaLegenda(tmpG) / 2)) / _area.GraphArea.Width
                    Me.Orig_Y = (marginY + (Me.AltezzaLegenda(tmpG) / 2)) / _area.GraphArea.Height
            End Select
            End Using
            End Using
        End Sub

        ''' <summary>
        ''' Disegna la legenda sulla superficie spe4cificata
        ''' </summary>
        ''' <param name="g">L'oggetto superficie sul quale disegnare.</param>
        ''' <remarks></remarks>
        Friend Sub Draw(g As Graphics, x_sc As Asse, y_sc As Asse)
            If Not DrawLegenda Then Return

            ' This must be compared before _larghezza is overwritten. TitoloLegenda reads the flag
            ' to decide how far to widen its invalidation.
            _larghezzaAumentata = Me.LarghezzaLegenda(g) > _larghezza
            ' The sizes are cached before ResetPosition runs, because its clamps read them through
            ' AreaLegenda.
            _larghezza = Me.LarghezzaLegenda(g)
            _altezza = Me.AltezzaLegenda(g)
            ' _autoPosition is set only in the constructor and cleared at the end of Draw. The
            ' corner placement therefore happens on the first draw only, and afterwards the
            ' fractional origin is kept when the area is resized.
            If _autoPosition Then ResetPosition()

            Dim w As Single = _larghezza
            Dim h As Single = _altezza
            ' Places the box relative to the axis minima through ScaleFactor, with the same
            ' origin-centred offset as AreaLegenda. The Y terms are negated.
            Dim posX As Single = CSng(x_sc.ScaleFactor * x_sc.Min) + Me._origX * _area.GraphArea.Width - Me.AreaLegenda.Width / 2
            Dim posY As Single = -CSng(y_sc.ScaleFactor * y_sc.Min) - Me._origY * _area.GraphArea.Height - Me.AreaLegenda.Height / 2
            Dim TextSize As SizeF

            'Disegna contorno
            g.FillRectangle(Brushes.White, posX, posY, w, h)
            ' The selected legend gets a red border.
            If _overlapChecker IsNot Nothing AndAlso _overlapChecker.IsSelected(Me) Then
                g.DrawRectangle(Pens.Red, posX, posY, w, h)
            Else
                g.DrawRectangle(Pens.Black, posX, posY, w, h)
            End If

            'Disegna titolo legenda
            If _drawTitolo Then
                Dim titolo As String = _titolo
                TextSize = g.MeasureString(titolo, _stileTitoloLegenda.Carattere)
                ' The title starts after the symbol column and is vertically centred in its row:
                ' row top + row height / 2 - text height / 2.
                g.DrawString(_titolo, _stileTitoloLegenda.Carattere, _stileTitoloLegenda.Brush, posX + _spazioSimboli, posY + Me.AltezzaTitoloLegenda(g) / 2 - TextSize.Height / 2)
                ' The separator spans the full legend width at the bottom of the title row.
                g.DrawLine(Pens.Black, posX, posY + Me.AltezzaTitoloLegenda(g), posX + Me.LarghezzaLegenda(g), posY + Me.AltezzaTitoloLegenda(g))

                ' Entries start below the title row.
                posY += Me.AltezzaTitoloLegenda(g)
            End If

            For Each ser In _serie
                ' Each series draws its own entry at the top-left corner of its row.
                ser.DrawLegendEntry(g, Me, posX, posY)
                posY += Me.AltezzaVoceLegenda(g)
            Next

            ' Placement is fixed from here on; see the note on _autoPosition above.
            _autoPosition = False
        End Sub


        ''' <summary>
        ''' A change to either text style affects the legend size, so it is forwarded as the
        ''' legend's own RescaleGraph.
        ''' </summary>
        Private Sub StileTesto_RescaleGraph(sender As Object, e As EventArgs) Handles _stileTitoloLegenda.RescaleGraph, _stileVoceLegenda.RescaleGraph
            RaiseEvent RescaleGraph(Me, EventArgs.Empty)
        End Sub

        ''' <summary>
        ''' Sposta l'oggetto in direzione specificata.
        ''' </summary>
        ''' <param name="dir">La direzione di spostamento.</param>
        ''' <remarks></remarks>
        Public Sub Move(ByVal dir As Enums.Direzione)
            Dim r As RectangleF = Me.AreaLegenda
            Dim differenceY As Single
            Select Case dir

                Case Direzione.Up
                    ' The step is DeltaSpostamento percent of the axis. Example: height 300 with
                    ' the default 5 gives 15 px, and the old rectangle is inflated by 30 px so one
                    ' region covers both the old and new positions.
                    differenceY = (DeltaSpostamento / 100) * _area.GraphArea.Height

                    Me.Orig_Y = Me.Orig_Y + CSng(DeltaSpostamento / 100)
                    r.Inflate(1, differenceY * 2)
                Case Direzione.Down
                    differenceY = (DeltaSpostamento / 100) * _area.GraphArea.Height

                    Me.Orig_Y = Me.Orig_Y - CSng(DeltaSpostamento / 100)
                    r.Inflate(1, differenceY * 2)
                Case Direzione.Left
                    Dim differenceX As Single = (DeltaSpostamento / 100) * _area.GraphArea.Width

                    Me.Orig_X = Me.Orig_X - CSng(DeltaSpostamento / 100)
                    r.Inflate(differenceX * 2, 1)
                Case Direzione.Right
                    Dim differenceX As Single = (DeltaSpostamento / 100) * _area.GraphArea.Width

                    Me.Orig_X = Me.Orig_X + CSng(DeltaSpostamento / 100)
                    r.Inflate(differenceX * 2, 1)
                Case Direzione.Center
                    Dim differenceX As Single = (DeltaSpostamento / 100) * _area.GraphArea.Width
                    Dim differenceY1 As Single = (DeltaSpostamento / 100) * _area.GraphArea.Height
                    Dim temp As RectangleF

                    ' Center places the origin at the middle. The new position is built from the
                    ' cached sizes and invalidated separately, because it can be far from the old
                    ' one.
                    Me.Orig_X = 0.5
                    Me.Orig_Y = 0.5

                    r.Inflate(differenceX * 2, differenceY1 * 2)

                    temp = New RectangleF(_area.GraphArea.Left + _origX * _area.GraphArea.Width - _larghezza / 2, _area.GraphArea.Bottom - _origY * _area.GraphArea.Height - _altezza / 2, _larghezza, _altezza)
                    temp.Inflate(differenceX * 2, differenceY1 * 2)

                    If TypeOf _area Is DrawArea Then DirectCast(_area, DrawArea).Surface.Invalidate(New Region(temp))

            End Select

            If TypeOf _area Is DrawArea Then DirectCast(_area, DrawArea).Surface.Invalidate(New Region(r))
            ' This runs after the Orig_X/Orig_Y setters. A move made before the first Draw is
            ' therefore not written to settings.
            _autoPosition = False
            RaiseEvent RedrawGraph(Me, EventArgs.Empty)
        End Sub

#End Region

#Region "Metodi privati"

        'Occorre quando si modificano proprietà che fannop variare la superficie linee
        Friend Sub RaiseRedrawGraph()
            ' Requires _area to be a DrawArea. The whole surface is invalidated.
            DirectCast(_area, DrawArea).Surface.Invalidate()
            RaiseEvent RedrawGraph(Me, EventArgs.Empty)
        End Sub

        Private Sub SetPosition(ByVal l As Point)
            ' The drop point becomes the legend centre. Example: GraphArea (50, 20, 400×300) and
            ' point (250, 170) give (0.5, 1 - 150 / 300 = 0.5). The setters clamp the result and
            ' save it.
            Orig_X = (l.X - _area.GraphArea.X) / _area.GraphArea.Width
            Orig_Y = 1 - (l.Y - _area.GraphArea.Y) / _area.GraphArea.Height

        End Sub

        Private Sub Surface_DragDrop(sender As Object, e As DragEventArgs)
            ' Only drags carrying a Point payload move the legend. The new position comes from the
            ' cursor.
            If Not e.Data.GetDataPresent(GetType(Point)) Then Return

            Dim tmp = e.Data.GetData(GetType(Point))
            Dim tmpPoint As Point = If((tmp IsNot Nothing), CType(tmp, Point), Nothing), drop As Point = tmpPoint

            ' Drag coordinates are in screen space and must be converted to surface client
            ' coordinates.
            Dim location As Point = DirectCast(_area, DrawArea).Surface.PointToClient(New Point(e.X, e.Y))
            SetPosition(location)
            RaiseRedrawGraph()
        End Sub

        Private Sub Surface_DragOver(sender As Object, e As DragEventArgs)
            If Not e.Data.GetDataPresent(GetType(Point)) Then Return

            Dim pt As Point = DirectCast(_area, DrawArea).Surface.PointToClient(New Point(e.X, e.Y))

            Dim x As Single = (pt.X - _area.GraphArea.X) / _area.GraphArea.Width,
                y As Single = 1 - (pt.Y - _area.GraphArea.Y) / _area.GraphArea.Height

            ' Dropping outside the graph area is refused.
            If x < 0 OrElse x > 1 OrElse y < 0 OrElse y > 1 Then
                e.Effect = DragDropEffects.None
            Else
                e.Effect = DragDropEffects.Move
            End If


        End Sub
#End Region

    End Class
End Namespace
