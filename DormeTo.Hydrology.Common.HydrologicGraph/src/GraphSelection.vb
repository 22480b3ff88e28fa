' Tracks which graph element is selected on a drawing surface and turns a click location into a
' selection. SelectAt hit-tests each entry of Elements against the region its LimitiOggetto
' returns for DrawArea. Serie elements under the point win over everything else, and the highest
' ZOrder among them decides. Old and new regions are invalidated so the surface repaints them.
' Assigning SelectedElement raises SelectionChanged, so DrawArea and Elements must be set before
' SelectAt runs.
Imports System.Drawing
Imports System.Windows.Forms
Imports DormeTo.Hydrology.Common.HydrologicGraph.Common
Imports DormeTo.Hydrology.Common.HydrologicGraph.GraphEventArgs
Imports DormeTo.Hydrology.Common.HydrologicGraph.GraphElements

Friend Class GraphSelection
    Friend DrawArea As DrawArea
    Friend Elements As New List(Of IGraphElement)
    Private _selection As IGraphElement

    Public Property SelectedElement As IGraphElement
        Get
            Return _selection
        End Get
        Set(value As IGraphElement)
            _selection = value
            ' The event fires on every assignment, even when the value is unchanged; SelectAt
            ' avoids this by skipping reassignment of the current element.
            RaiseEvent SelectionChanged(Me, New SelectionChangedEventArgs(_selection))
        End Set
    End Property
    Private ReadOnly Property RegionOfSelection As Region
        Get
            Return If(_selection IsNot Nothing, _selection.LimitiOggetto(DrawArea), Nothing)
        End Get
    End Property

    Public Event SelectionChanged As SelectionChangedHandler
    ''' <summary>
    ''' Invalidates before clearing because RegionOfSelection reads _selection; it writes the field
    ''' directly, so no SelectionChanged event is raised here.
    ''' </summary>
    Private Sub selection_DeSel()
        If _selection IsNot Nothing Then
            DrawArea.Surface.Invalidate(RegionOfSelection)
            _selection = Nothing
        End If
    End Sub
    Private Sub SelectElement(ByVal g As IGraphElement)
        SelectedElement = g
        DrawArea.Surface.Cursor = Cursors.Default
        ' Invalidation comes after the assignment so the newly selected element's region is the
        ' one repainted.
        DrawArea.Surface.Invalidate(RegionOfSelection)
    End Sub
    Friend Sub SelectAt(ByVal Location As PointF)
        Dim found As Boolean = False
        Dim selected As New List(Of IGraphElement)
        'searching if is in intersection with more serie
        Dim obj As DormeTo.Hydrology.Common.HydrologicGraph.Common.IGraphElement

        For Each obj In Elements
            If obj.LimitiOggetto(DrawArea).IsVisible(Location) AndAlso TypeOf obj Is Serie Then
                selected.Add(obj)
            End If
        Next
        ' max starts at 0. Example: series under the point with ZOrder 1 and 3 give 3, and the
        ' first listed one with ZOrder 3 is chosen. If every ZOrder is negative, none match and
        ' the selection is cleared.
        Dim max As Integer = 0, o As Serie
        If selected.Count > 0 Then
            For Each o In selected
                If o.ZOrder > max Then
                    max = o.ZOrder
                End If
            Next
            For Each o In selected
                If o.ZOrder = max Then
                    ' Clicking the already selected element keeps it, raises no event and only
                    ' resets the cursor.
                    If o Is _selection Then
                        DrawArea.Surface.Cursor = Cursors.Default
                    Else
                        selection_DeSel()
                        SelectElement(o)
                    End If
                    found = True
                    Exit For
                End If
            Next
        Else
            ' With no series under the point, the first element in list order whose region
            ' contains it wins.
            For Each obj In Elements
                If obj.LimitiOggetto(DrawArea).IsVisible(Location) Then
                    If obj Is _selection Then
                        DrawArea.Surface.Cursor = Cursors.Default
                    Else
                        selection_DeSel()
                        SelectElement(obj)
                    End If
                    found = True
                    Exit For
                End If
            Next
        End If
        If Not found Then
            selection_DeSel()
        End If
        ' Update forces the invalidated regions to repaint immediately instead of waiting for the
        ' message loop.
        DrawArea.Surface.Update()

    End Sub

    Friend Function IsSelected(ByVal G As IGraphElement) As Boolean
        Return G Is _selection
    End Function

    Public Delegate Sub SelectionChangedHandler(ByVal sender As Object, ByVal e As SelectionChangedEventArgs)

End Class
