Option Strict On
Option Explicit On

Imports GMap.NET
Imports GMap.NET.WindowsForms

Namespace Service
Class CustomMarker
    Inherits GMapMarker

    Private _image As Drawing.Bitmap

    Public Sub New(ByVal p As PointLatLng, ByVal img As Drawing.Bitmap)
        MyBase.New(p)
        ChangeImage(img)
    End Sub

    ''' <summary>
    ''' Draws the bitmap centred on LocalPosition: a 32×20 image at (100, 50) is drawn from (84,
    ''' 40).
    ''' </summary>
    Public Overrides Sub OnRender(ByVal g As System.Drawing.Graphics)
        MyBase.OnRender(g)
        g.DrawImageUnscaled(_image, Convert.ToInt32(LocalPosition.X) - Convert.ToInt32(_image.Size.Width / 2.0), Convert.ToInt32(LocalPosition.Y) - Convert.ToInt32(_image.Size.Height / 2.0))
    End Sub

    ''' <summary>
    ''' Size and a negative half-size Offset keep the marker's area aligned with the centred
    ''' drawing. Convert.ToInt32 rounds halves to even, so a width of 5 gives an offset of -2.
    ''' </summary>
    Public Sub ChangeImage(ByVal img As Drawing.Bitmap)
        _image = img
        Size = New Drawing.Size(_image.Size.Width, _image.Size.Height)
        Offset = New Drawing.Point(0 - Convert.ToInt32(_image.Size.Width / 2.0), 0 - Convert.ToInt32(_image.Size.Height / 2.0))
    End Sub

End Class
End Namespace
