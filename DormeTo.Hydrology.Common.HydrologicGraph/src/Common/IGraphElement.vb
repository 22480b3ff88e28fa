Namespace Common

    ''' <summary>
    ''' An element of the chart that can be selected with the mouse: the chart itself, its axes,
    ''' its legend and its series.
    ''' </summary>
    Public Interface IGraphElement
        ''' <summary>Zona di selezione dell'oggetto nell'area di disegno.</summary>
        ReadOnly Property LimitiOggetto(ByVal area As GraphElements.DrawArea) As Region
        ReadOnly Property Descrizione As String
    End Interface

End Namespace
