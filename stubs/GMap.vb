' Sostituto di GMap.NET (controllo mappa, non servito da alcun registro): solo i membri che
' AlroNix.HydroService chiama (CustomMarker, MainForm). Nessuna tessera cartografica: i marcatori
' sono posti per latitudine/longitudine su un controllo semplice e si selezionano col clic.

Namespace Global.GMap.NET

  ''' <summary>
  ''' Punto geografico in gradi decimali.
  ''' </summary>
  Public Structure PointLatLng
    Public Property Lat As Double
    Public Property Lng As Double

    Public Sub New(ByVal lat As Double, ByVal lng As Double)
      Me.Lat = lat
      Me.Lng = lng
    End Sub
  End Structure

End Namespace

Namespace Global.GMap.NET.WindowsForms

  ''' <summary>
  ''' Marcatore posto sulla mappa. LocalPosition è il punto del controllo che corrisponde a
  ''' Position; l'area sensibile al clic è Size a partire da LocalPosition + Offset.
  ''' </summary>
  Public Class GMapMarker
    Public Property Position As GMap.NET.PointLatLng
    Public Property LocalPosition As Point
    Public Property Size As Size
    Public Property Offset As Point
    Public Property ToolTipText As String
    Public Property Tag As Object

    Protected Sub New(ByVal pos As GMap.NET.PointLatLng)
      Position = pos
    End Sub

    ''' <summary>
    ''' Il marcatore base non disegna nulla.
    ''' </summary>
    Public Overridable Sub OnRender(ByVal g As Graphics)
    End Sub
  End Class

  ''' <summary>
  ''' Livello di marcatori della mappa.
  ''' </summary>
  Public Class GMapOverlay
    Public ReadOnly Property Id As String
    Public ReadOnly Property Markers As New List(Of GMapMarker)

    Public Sub New(ByVal id As String)
      Me.Id = id
    End Sub
  End Class

  ''' <summary>
  ''' Mappa piana (proiezione equirettangolare) centrata su Position; Zoom come in GMap.NET
  ''' (256 * 2^Zoom pixel per 360 gradi). Disegna i marcatori e il loro ToolTipText; il clic su un
  ''' marcatore alza OnMarkerClick, altrove il normale MouseClick.
  ''' </summary>
  Public Class GMapControl
    Inherits UserControl

    Public ReadOnly Property Overlays As New List(Of GMapOverlay)
    Public Property Position As GMap.NET.PointLatLng
    Public Property Zoom As Double = 6
    Public Event OnMarkerClick(ByVal item As GMapMarker, ByVal e As MouseEventArgs)

    Public Sub New()
      DoubleBuffered = True
      BackColor = Color.Azure
    End Sub

    Private ReadOnly Property PixelPerGrado As Double
      Get
        Return 256 * Math.Pow(2, Zoom) / 360
      End Get
    End Property

    Public Function FromLatLngToLocal(ByVal p As GMap.NET.PointLatLng) As Point
      Return New Point(CInt(Width / 2 + (p.Lng - Position.Lng) * PixelPerGrado), CInt(Height / 2 - (p.Lat - Position.Lat) * PixelPerGrado))
    End Function

    Public Function FromLocalToLatLng(ByVal x As Integer, ByVal y As Integer) As GMap.NET.PointLatLng
      Return New GMap.NET.PointLatLng(Position.Lat - (y - Height / 2) / PixelPerGrado, Position.Lng + (x - Width / 2) / PixelPerGrado)
    End Function

    ''' <summary>
    ''' Area sensibile del marcatore: la sua immagine o l'etichetta del ToolTipText.
    ''' </summary>
    Private Function Area(ByVal m As GMapMarker, ByVal g As Graphics, ByVal etichetta As Boolean) As Rectangle
      m.LocalPosition = FromLatLngToLocal(m.Position)
      If Not etichetta Then Return New Rectangle(m.LocalPosition.X + m.Offset.X, m.LocalPosition.Y + m.Offset.Y, m.Size.Width, m.Size.Height)
      If String.IsNullOrEmpty(m.ToolTipText) Then Return Rectangle.Empty
      Return Me.Etichetta(m, g)
    End Function

    Private Function Etichetta(ByVal m As GMapMarker, ByVal g As Graphics) As Rectangle
      Dim s As Size = Size.Ceiling(g.MeasureString(m.ToolTipText, Font))
      Return New Rectangle(m.LocalPosition.X + 6, m.LocalPosition.Y - s.Height - 6, s.Width + 4, s.Height + 2)
    End Function

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
      MyBase.OnPaint(e)
      For Each o As GMapOverlay In Overlays
        For Each m As GMapMarker In o.Markers
          m.LocalPosition = FromLatLngToLocal(m.Position)
          m.OnRender(e.Graphics)
          If Not String.IsNullOrEmpty(m.ToolTipText) Then
            Dim r As Rectangle = Etichetta(m, e.Graphics)
            e.Graphics.DrawLine(Pens.Gray, m.LocalPosition, New Point(r.Left, r.Bottom))
            e.Graphics.FillRectangle(Brushes.White, r)
            e.Graphics.DrawRectangle(Pens.Gray, r)
            e.Graphics.DrawString(m.ToolTipText, Font, Brushes.Black, r.Left + 2, r.Top + 1)
          End If
        Next
      Next
    End Sub

    Protected Overrides Sub OnMouseClick(ByVal e As MouseEventArgs)
      Using g As Graphics = CreateGraphics()
        ' Le immagini dei marcatori prima delle etichette, che possono coprire un marcatore vicino.
        For Each etichetta As Boolean In {False, True}
          For Each o As GMapOverlay In Overlays
            For Each m As GMapMarker In o.Markers
              If Area(m, g, etichetta).Contains(e.Location) Then
                RaiseEvent OnMarkerClick(m, e)
                Return
              End If
            Next
          Next
        Next
      End Using
      MyBase.OnMouseClick(e)
    End Sub
  End Class

End Namespace
