' Event data that carries one coordinate string, stored once by the constructor and exposed
' read-only through Coordinate.
Namespace GraphEventArgs
Public Class CoordinateGraficoEventArgs
    Inherits System.EventArgs
    Private _coordinate As String
    Public Sub New(ByVal coords As String)
        Me._coordinate = coords
    End Sub
    Public ReadOnly Property Coordinate() As String
        Get
            Return _coordinate
        End Get
    End Property
End Class
End Namespace
