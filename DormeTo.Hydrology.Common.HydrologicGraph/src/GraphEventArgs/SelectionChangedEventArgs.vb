' Event data holding the IGraphElement given to the constructor and exposed read-only through
' SelectedObject; the value is never checked for Nothing.
Imports DormeTo.Hydrology.Common.HydrologicGraph.Common
Namespace GraphEventArgs
Public Class SelectionChangedEventArgs
    Inherits System.EventArgs

    Private _selectedObject As IGraphElement

    Public Sub New(ByVal g As IGraphElement)
        _selectedObject = g
    End Sub

    Public ReadOnly Property SelectedObject() As IGraphElement
        Get
            Return _selectedObject
        End Get
    End Property

End Class
End Namespace
