' Event data that passes a System.Drawing.Graphics reference to event handlers; the reference is
' stored when the object is built and can only be read afterwards.
Imports DormeTo.Hydrology.Common.HydrologicGraph.Common
Imports System.Drawing
Namespace GraphEventArgs
Public Class RescaleGraphEventArgs
    Inherits System.EventArgs

    Private _graphics As System.Drawing.Graphics

    Public Sub New(ByVal g As System.Drawing.Graphics)
        _graphics = g
    End Sub
    Public ReadOnly Property Graphics() As System.Drawing.Graphics
        Get
            Return _graphics
        End Get
    End Property
End Class
End Namespace
