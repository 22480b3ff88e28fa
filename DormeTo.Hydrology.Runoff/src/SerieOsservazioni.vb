' Holds a list of observed values plus a duration in minutes-agnostic integer units, owned by a
' parent station, and draws them on a chart. The constructor sets a duration of 60 and copies
' chart defaults from application settings with undo history turned off. Setting Durata raises
' ModifiedData before the change and SerieModificata after it. Validity needs a minimum count of
' values and a positive duration. LoadDefaultChart builds a chart with one scatter series, and
' DisegnaSerie fills that first series.
#Region "Imports"

Imports System
Imports System.ComponentModel
Imports System.Windows.Forms
Imports DormeTo.Common.Undo
Imports DormeTo.Hydrology.Common.HydrologicGraph
Imports DormeTo.Hydrology.Common.HydrologicGraph.GraphElements
Imports DormeTo.Hydrology.Runoff.Enums
Imports DormeTo.Hydrology.Runoff.Interfaces
Imports DormeTo.Common.Undo.Enums
Imports DormeTo.Common.Undo.UndoEventArgs
Imports GraphEnums = DormeTo.Hydrology.Common.HydrologicGraph.Enums
#End Region

<Serializable()> Public Class SerieOsservazioni
    Inherits BaseObject
    Implements IPlottable
    Implements ISerie

    Private _impGrafico As Impostazioni
    ''' <summary>
    ''' Integer.MinValue marks a duration that was set to zero or below.
    ''' </summary>
    Private _durata As Integer
    Private _dati As List(Of Double)

    Public Sub New()
        _dati = New List(Of Double)
        _durata = 60
        ' The settings object must exist before LoadDefaultSettings, which writes into it.
        _impGrafico = New Impostazioni(Me)
        LoadDefaultSettings()
    End Sub

#Region "Properties"

	Public ReadOnly Property Nome() As String Implements IPlottable.Nome
		Get
			return _nome
		End Get
	End Property



''' <summary>
''' Get or set the SerieOsservazioni duration
''' </summary>
Public Property Durata() As Integer Implements ISerie.Durata
  Get
    Return _durata
  End Get
  Set (_val_ As Integer)
      ' When PropertyCompare returns True, the setter returns at once, so no notification fires
      ' and nothing is stored.
      If (MainUndoRedo.PropertyCompare(_durata, _val_)) Then
        Return
      End If
      If ModifiedData IsNot Nothing Then
        ' This is raised before the new value is stored, with the parent station as sender.
        ModifiedData.Invoke(StazioneMisura, New ModifiedEventArgs("/" & "Durata" & NomeCompleto, ChangeType.ChangeProperty, ID, Mode.Normal))
      End If
  ' Zero or negative input is stored as Integer.MinValue. For example, setting 0 leaves _durata at
  ' Integer.MinValue, and IsSerieValida then returns False.
  If Not Double.IsNaN(_val_) AndAlso _val_ > 0 Then
    _durata = _val_
  Else
    _durata = Integer.MinValue
  End If
  ' This fires even when the input was replaced by Integer.MinValue.
  If SerieModificata(False) IsNot Nothing Then SerieModificata(False).Invoke(Me, New RunoffEventArgs.SerieModificataEventArgs(Enums.TipoModificaSerie.DurataModificata))
  End Set
End Property


''' <summary>
''' Get dati in serie
''' </summary>
Public ReadOnly Property Dati() As List(Of Double) Implements ISerie.Dati
  Get
    ' Returns the live list, so adding or removing items changes the series directly and raises
    ' neither event.
    Return _dati
  End Get
End Property

Public ReadOnly Property IsSerieValida() As Boolean Implements ISerie.IsSerieValida
  Get
      ' A series is valid only with at least My.Settings.minDimSerieDati values and a positive duration.
      If (Dati.Count < My.Settings.minDimSerieDati) Then
          Return False
      End If
      If (Durata <> Integer.MinValue AndAlso Durata > 0) Then Return True
      Return False
  End Get
End Property

Public ReadOnly Property StazioneMisura() As StazioneMisura
  Get
    ' Yields Nothing when there is no parent. Throws InvalidCastException when the parent is not a
    ' StazioneMisura.
    Return CType(Parent, StazioneMisura)
  End Get
End Property

''' <summary>
''' Subscribers are left out of serialization, so a deserialized series starts with no handlers.
''' </summary>
<NonSerialized()> _
Private _serieModificata As Delegates.SerieModificataDelegate

''' <summary>
''' An SerieModificataDelegate delegate that represents the method
''' to be invoked to add subscribers to the event 
''' SerieModificataEvent: assigning adds the handler, with remove = True it takes it away.
''' </summary>
Default Public Property SerieModificata(ByVal remove As Boolean) As Delegates.SerieModificataDelegate _
      Implements ISerie.SerieModificata
  Get
    Return _serieModificata
  End Get
  Set(value As Delegates.SerieModificataDelegate)
    ' An example: obj.SerieModificata(False) = h adds h, and obj.SerieModificata(True) = h removes
    ' its last occurrence. Removing a handler that is absent leaves the list unchanged.
    If remove Then
      _serieModificata = CType([Delegate].Remove(_serieModificata, value), Delegates.SerieModificataDelegate)
    Else
      _serieModificata = CType([Delegate].Combine(_serieModificata, value), Delegates.SerieModificataDelegate)
    End If
  End Set
End Property

Public Overrides ReadOnly Property IsCalcolato() As Boolean
  Get
      Return IsSerieValida
  End Get
End Property

Public ReadOnly Property ImpostazioniGrafico() As Impostazioni Implements IPlottable.ImpostazioniGrafico
  Get
      Return _impGrafico
  End Get
End Property

#End Region
'End #Region "Properties"

#Region "Methods"

''' <summary>
''' Return a copied SerieOsservazioni.
''' </summary>
Public Overrides Function Copy() As IBaseObject
  Dim tso As SerieOsservazioni = New SerieOsservazioni()

  ' Values are copied one by one, so the copy gets its own list.
  For Each A As Double In _dati
    tso.Dati.Add(A)
  Next
  ' This goes through the setter, so an Integer.MinValue duration stays Integer.MinValue in the
  ' copy.
  tso.Durata = Durata
  CopyProperties(tso)
  return tso
End Function

''' <summary>
''' Compare if two SerieOsservazioni fields are identical.
''' </summary>
Public Overrides Function Match(el As IBaseObject) As Boolean
  ' Requires the exact same runtime type, so a derived class never matches.
  If Not Me.[GetType]() Is el.[GetType]() Then
    Return (False)
  End If

  Dim tso As SerieOsservazioni = CType(el, SerieOsservazioni)

  If (tso.Durata <> Me.Durata) Then
    Return (False)
  End If

  If (tso.Dati.Count <> Me.Dati.Count) Then
    Return (False)
  End If

  For i As Integer = 0 To tso.Dati.Count - 1
    ' This uses exact Double equality, and NaN never equals NaN.
    If (tso.Dati(i) <> Me.Dati(i)) Then
      Return False
    End If
  Next
  Return (True)
End Function


Friend Sub LoadDefaultSettings()
  ' The flag is saved and restored so the settings writes below do not enter the undo history.
  Dim tmp As Boolean = MainUndoRedo.AddToHistory
  MainUndoRedo.AddToHistory = False
  _impGrafico.DisegnaTitoloGrafico = My.Settings.gr_stz_titolo_presente
  _impGrafico.GrigliaXP = My.Settings.gr_stz_grigliaxP
  _impGrafico.GrigliaXS = My.Settings.gr_stz_grigliaxS
  _impGrafico.GrigliaYP = My.Settings.gr_stz_grigliayP
  _impGrafico.GrigliaYS = My.Settings.gr_stz_grigliayS
  _impGrafico.DisegnaLegenda = My.Settings.gr_stz_draw_legenda
  _impGrafico.TitoloLegenda = My.Settings.gr_stz_legenda_titolo
  _impGrafico.DisegnaTitoloLegenda = My.Settings.gr_stz_draw_titolo_legenda
  _impGrafico.TitoloAsseX = My.Settings.gr_stz_titolo_assex
  _impGrafico.TracciaTitoloX = My.Settings.gr_stz_titolo_presente_assex
  _impGrafico.TracciaEtichetteX = My.Settings.gr_stz_etichette_presenti_assex
  _impGrafico.TitoloAsseY = My.Settings.gr_stz_titolo_assey
  _impGrafico.TracciaTitoloY = My.Settings.gr_stz_titolo_presente_assey
  _impGrafico.TracciaEtichetteY = My.Settings.gr_stz_etichette_presenti_assey
  _impGrafico.Serie1Label = My.Settings.gr_stz_serie1_label
  MainUndoRedo.AddToHistory = tmp
End Sub


Friend Shared Function LoadDefaultChart(g As Panel) As Grafico
  Dim result As New Grafico(GraphEnums.TipoGrafico.Serie, g)
  result.TipoStampa = GraphEnums.ModoStampa.Grafico
  result.LegendaGrafico.StartPos = GraphEnums.StartPosLeg.None
  '' aggiungo la curva creata al grafico
  Dim s As New Serie(GraphEnums.TipoSerie.Scatter, False, True, True, True)
  result.AddSerie(s)
  Return result
End Function

Friend Shared Function LoadDefaultChart(w As Int32, h As Int32) As Grafico
  Dim result As Grafico
  ' The panel exists only to carry the requested size into the chart.
  Dim g As New Panel()
  g.Size = New System.Drawing.Size(w, h)
  result = LoadDefaultChart(g)
  Return result
End Function

''' <summary>
''' Crate serie graphic 
''' </summary>
Public Sub DisegnaSerie(g As Grafico) Implements IPlottable.Plot, ISerie.DisegnaSerie
  ' An empty series leaves the chart as it was.
  If Dati.Count <= 0 Then Return

  Dim tmp As Boolean = MainUndoRedo.AddToHistory
  MainUndoRedo.AddToHistory = False

  ' This assumes the parent is a StazioneMisura; any other parent type throws here.
  g.Titolo = CType(Parent, StazioneMisura).Nome & "  Serie_" & CType(Me, BaseObject).Nome

  Dim osservazioni As Serie = g.ElencoSerie(0)
  osservazioni.DatiSerie.Clear()

  Dim i As Integer = 0
  For Each X As Double In _dati
    ' The X value is the position in the list. For example, values {3.2, 4.1} become points (0,
    ' 3.2) and (1, 4.1).
    osservazioni.DatiSerie.Add(New Punto(i, X))
    i = i + 1
  Next
  osservazioni.NomeSerie = CType(Me, BaseObject).Nome

  g.UpdateSerie(osservazioni)
  ' Settings are applied after the data update and before Refresh redraws the chart.
  g.Settings = _impGrafico
  g.Refresh()
  MainUndoRedo.AddToHistory = tmp

End Sub

''' <summary>
''' The body is empty, so no report is produced for a series, whatever the flags.
''' </summary>
Public Overrides Sub CreateReport(includiDip As Boolean, addGraph As Boolean, theoryRef As Boolean)
End Sub

#End Region
End Class
