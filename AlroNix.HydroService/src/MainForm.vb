Imports GMap.NET
Imports GMap.NET.WindowsForms
Imports AlroNix.HydroService.Dialogs
Imports AlroNix.HydroService.Service
Imports AlroNix.HydroService.Service.Stazioni
Imports AlroNix.HydroService.it.valdedor.www

''' <summary>
''' Mappa delle stazioni di misura: cerca con i criteri di Filtri le stazioni più vicine al punto di
''' interesse (clic sulla mappa), le seleziona col clic sul marcatore e passa la selezione, con le
''' serie e i parametri TCEV, a CheckOut per il pagamento.
''' </summary>
Friend Class MainForm

  ''' <summary>
  ''' Account state: AccountValido, UserID and CreditiDisponibili feed the status bar and the pay
  ''' button, and the same object goes to CheckOut.
  ''' </summary>
  Private _mainData As DataLink
  Private _criteri As CriteriRicerca
  ''' <summary>
  ''' Kept for the form's lifetime, so its filter values persist between dialogs. Its UpdateSearch
  ''' event triggers a new search.
  ''' </summary>
  Friend WithEvents FormFiltri As Filtri
  Private _puntoInteresse As PointLatLng
  ''' <summary>
  ''' Overlay holding the point-of-interest pin and the station markers. Cerca rebuilds it on each
  ''' search.
  ''' </summary>
  Private ReadOnly _stazioni As New GMapOverlay("stazioni")
  ' Codice -> stazione; la selezione resta fra una ricerca e l'altra.
  Private ReadOnly _selezione As New Dictionary(Of Integer, Stazione)
  Private _datiDisponibili As Boolean = False
  Private _datiSelezionati As SelezionePluviografi

#Region " Properties "

  Public ReadOnly Property DatiDisponibili() As Boolean
    Get
      Return _datiDisponibili
    End Get
  End Property

  Public ReadOnly Property DatiSelezionati() As SelezionePluviografi
    Get
      Return _datiSelezionati
    End Get
  End Property

#End Region

  Public Sub New(ByVal main As DataLink)
    InitializeComponent()
    _mainData = main
    ' Initial criteria are cnd_numStazioni 10, the minimum series length from settings and
    ' cnd_diffQuota 200. They go to Filtri and to every web service call.
    _criteri = New CriteriRicerca With {.cnd_numStazioni = 10, .cnd_numMinimo = My.Settings.DimMinimaSerie, .cnd_diffQuota = 200}
    FormFiltri = New Filtri(_criteri, 0)
    ' Starting point of interest and map centre, latitude 44.5 and longitude 9.5. The first search
    ' runs from here in MainForm_Load.
    _puntoInteresse = New PointLatLng(44.5, 9.5)
    GMapControl1.Position = _puntoInteresse
    GMapControl1.Overlays.Add(_stazioni)
  End Sub

  Private Sub MainForm_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
    Cerca()
  End Sub

  Private Sub MainForm_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
    ' PerformClick reuses the StatDati button handler, so the notice opens only after the form is
    ' visible.
    If My.Settings.MostraAvvisoStato Then ToolStripButtonStatDati.PerformClick()
  End Sub

#Region " Ricerca e selezione "

  ''' <summary>
  ''' Mostra il punto di interesse e le stazioni trovate, più quelle già selezionate.
  ''' </summary>
  Private Sub Cerca()
    Dim ws As New it.valdedor.www.HydroService
    Dim trovate As List(Of Stazione) = ws.CercaStazioni(_puntoInteresse.Lat, _puntoInteresse.Lng, FormFiltri.Quota, _criteri).ToList
    ' Selected stations missing from the new results are appended, matched by Codice, so the
    ' selection stays visible and clickable after the point of interest moves.
    trovate.AddRange(_selezione.Values.Where(Function(s) Not trovate.Any(Function(t) t.Codice = s.Codice)).ToList)

    _stazioni.Markers.Clear()
    ' The first marker is the point of interest. It has no Tag, which is how OnMarkerClick ignores
    ' it.
    _stazioni.Markers.Add(New CustomMarker(_puntoInteresse, My.Resources.pin_red))
    For Each s As Stazione In trovate
      ' Each station marker carries its Stazione in Tag, which the click handler reads back.
      _stazioni.Markers.Add(New CustomMarker(New PointLatLng(s.Latitudine, s.Longitudine), Immagine(s)) With {.Tag = s, .ToolTipText = s.Denominazione})
    Next
    AggiornaStato()
  End Sub

  Private Function Immagine(ByVal s As Stazione) As Bitmap
    ' Selection is checked first, so a selected station is green even with no series. Otherwise,
    ' red means no series and blue means series are present.
    If _selezione.ContainsKey(s.Codice) Then Return My.Resources.bullet_green_24
    If s.Serie.Length = 0 Then Return My.Resources.bullet_red_24
    Return My.Resources.bullet_blue_24
  End Function

  Private Sub AggiornaStato()
    ToolStripStatusLabelUtente.Image = If(_mainData.AccountValido, My.Resources.plug, My.Resources.plug_delete)
    ToolStripStatusLabelUtente.Text = _mainData.UserID
    ToolStripStatusLabelCrediti.Text = _mainData.CreditiDisponibili.ToString
    ToolStripStatusLabelSelezione.Text = _selezione.Count.ToString
    ' Paying needs a valid account and at least one station.
    ToolStripButtonProcedi.Enabled = _mainData.AccountValido AndAlso _selezione.Count > 0
    GMapControl1.Invalidate()
  End Sub

  Private Sub GMapControl1_MouseClick(ByVal sender As Object, ByVal e As MouseEventArgs) Handles GMapControl1.MouseClick
    ' Converts the clicked pixel to coordinates and searches around the new point.
    _puntoInteresse = GMapControl1.FromLocalToLatLng(e.X, e.Y)
    Cerca()
  End Sub

  Private Sub GMapControl1_OnMarkerClick(ByVal item As GMapMarker, ByVal e As MouseEventArgs) Handles GMapControl1.OnMarkerClick
    Dim s As Stazione = TryCast(item.Tag, Stazione)
    ' The point of interest carries no station.
    If s Is Nothing Then Return
    ' Toggles membership. Remove returns False when the code is absent, and only then is the
    ' station added. For example, clicking twice on code 5 adds it and then removes it.
    If Not _selezione.Remove(s.Codice) Then _selezione.Add(s.Codice, s)
    DirectCast(item, CustomMarker).ChangeImage(Immagine(s))
    AggiornaStato()
  End Sub

  Private Sub ToolStripButtonCerca_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButtonCerca.Click
    Cerca()
  End Sub

  Private Sub ToolStripButtonFiltri_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButtonFiltri.Click
    If FormFiltri.ShowDialog(Me) = DialogResult.OK Then Cerca()
  End Sub

  Private Sub FormFiltri_UpdateSearch(ByVal sender As Object, ByVal e As EventArgs) Handles FormFiltri.UpdateSearch
    Cerca()
  End Sub

  Private Sub ToolStripButtonDeseleziona_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButtonDeseleziona.Click
    ' Clearing first lets Cerca drop stations that were shown only because they were selected.
    _selezione.Clear()
    Cerca()
  End Sub

#End Region

#Region " Pagamento "

  ''' <summary>
  ''' Riempie i pluviografi selezionati con le serie e i parametri TCEV e li passa a CheckOut; solo a
  ''' pagamento eseguito diventano i dati della finestra, che si chiude.
  ''' </summary>
  Private Sub ToolStripButtonProcedi_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButtonProcedi.Click
    Dim sel As New SelezionePluviografi
    For Each s As Stazione In _selezione.Values
      Dim p As New Pluviografo(s.Denominazione, s.Codice, s.Latitudine, s.Longitudine, s.Quota)
      For Each x As SerieStazione In s.Serie
        Dim tcev As DatiTCEV = Nothing
        ' TCEV parameters are optional per series. A series without them gets Nothing.
        If x.Tcev IsNot Nothing Then tcev = New DatiTCEV(x.Tcev.Ls, x.Tcev.Ts, x.Tcev.L1, s.Codice, x.IdDurata, x.Tcev.NomeZona, x.Tcev.NomeSottoZona, x.Tcev.Territorio)
        Dim serie As New Serie(x.IdDurata, x.DescrDurata, x.DurataMinuti, tcev)
        ' Years and heights are paired by index over Altezze, so Anni must be at least as long.
        ' The middle Dato argument is always Nothing here.
        For i As Integer = 0 To x.Altezze.Length - 1
          serie.SerieDati.Add(New Dato(x.Anni(i), Nothing, x.Altezze(i)))
        Next
        p.Serie.Add(serie)
      Next
      sel.Add(p)
    Next

    ' CheckOut receives the account and the full selection. If payment does not happen, nothing
    ' here changes and the selection stays for another try.
    Using co As New CheckOut(_mainData, sel)
      co.ShowDialog(Me)
      If co.PagamentoEseguito Then
        _datiSelezionati = sel
        _datiDisponibili = True
        ' Setting DialogResult closes the form when it is shown modally. The caller then reads
        ' DatiDisponibili and DatiSelezionati.
        Me.DialogResult = DialogResult.OK
      End If
    End Using
  End Sub

#End Region

#Region " Servizi "

  Private Sub ToolStripButtonStatDati_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButtonStatDati.Click
    Using f As New StatDati
      f.ShowDialog(Me)
    End Using
  End Sub

  Private Sub ToolStripButtonRegistrazione_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButtonRegistrazione.Click
    Try
      ' UseShellExecute opens the address with the system's default handler. Any failure is shown
      ' in a message box rather than propagated.
      Process.Start(New ProcessStartInfo(My.Settings.UrlRegistrazione) With {.UseShellExecute = True})
    Catch ex As Exception
      MessageBox.Show(ex.Message, "Errore", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Try
  End Sub

  Private Sub ToolStripButtonRimuoviCredenziali_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButtonRimuoviCredenziali.Click
    ' The status bar reflects this only on the next AggiornaStato call, after a search or a marker
    ' click.
    _mainData.ResetCredentials()
  End Sub

#End Region

End Class
