Imports DormeTo.Hydrology.Common.HydrologicGraph
Imports DormeTo.Hydrology.Common.HydrologicGraph.Enums
Imports DormeTo.Hydrology.Common.HydrologicGraph.GraphElements
Imports Xunit

' Charts and editors share the settings object, the undo switch and the WinForms thread.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class GraficoTests

    Friend Shared Function NuovoGrafico(tipo As TipoGrafico) As Grafico
        Return New Grafico(tipo, New Panel With {.Size = New Size(640, 480)})
    End Function

    ''' <summary>Una serie dai punti (x0, y0, x1, y1, ...).</summary>
    Friend Shared Function NuovaSerie(tipo As TipoSerie, ParamArray xy As Double()) As Serie
        Dim s As New Serie(tipo, False, True, True, True)
        For i = 0 To xy.Length - 2 Step 2
            s.DatiSerie.Add(New Punto(xy(i), xy(i + 1)))
        Next
        Return s
    End Function

    Friend Shared Function Quadrati() As Serie
        Dim xy As New List(Of Double)
        For i = 0 To 9
            xy.Add(i) : xy.Add(i * i)
        Next
        Return NuovaSerie(TipoSerie.Punti, xy.ToArray())
    End Function

    <Fact>
    Public Sub LinearChartFitsAxesToData()
        Dim g = NuovoGrafico(TipoGrafico.Lineare)
        g.AddSerie(Quadrati())

        Assert.Equal(1, g.NumeroSeriePresenti)
        Assert.Equal(0.0, g.AsseX.Min)
        Assert.Equal(9.0, g.AsseX.Max)
        ' 81 is rounded up to the next multiple of its leading power of ten.
        Assert.Equal(0.0, g.AsseY.Min)
        Assert.Equal(90.0, g.AsseY.Max)
        Assert.True(g.AsseX.AsseImpostato AndAlso g.AsseY.AsseImpostato)
    End Sub

    <Fact>
    Public Sub GumbelPaperTakesOnlyProbabilities()
        Dim g = NuovoGrafico(TipoGrafico.Gumbel)
        g.AddSerie(NuovaSerie(TipoSerie.Punti, 10, 0.5, 20, 1.0))
        Assert.Equal(0, g.NumeroSeriePresenti)
        g.AddSerie(NuovaSerie(TipoSerie.Punti, 10, 0.2, 20, 0.9))
        Assert.Equal(1, g.NumeroSeriePresenti)
        ' The probability axis spans the whole Gumbel table.
        Assert.Equal(0.001, g.AsseY.MinValue, 6)
        Assert.Equal(0.999, g.AsseY.MaxValue, 6)
    End Sub

    <Fact>
    Public Sub LogLogAxesSpanDecades()
        Dim g = NuovoGrafico(TipoGrafico.LogX_LogY)
        g.AddSerie(NuovaSerie(TipoSerie.Linee, 1, 1, 10, 10, 100, 100, 1000, 1000))
        Assert.Equal(1, g.NumeroSeriePresenti)
        For Each a In {g.AsseX, g.AsseY}
            Assert.Equal(0.0, a.Min)
            Assert.Equal(3.0, a.Max)
            Assert.Equal(1000.0, a.MaxValue, 6)
        Next
        ' A log axis has no place for zero.
        g.AddSerie(NuovaSerie(TipoSerie.Linee, 0, 1, 10, 10))
        Assert.Equal(1, g.NumeroSeriePresenti)
    End Sub

    <Fact>
    Public Sub GetGraficoDrawsPanelSizedBitmap()
        Dim g = NuovoGrafico(TipoGrafico.Lineare)
        g.AddSerie(Quadrati())
        Using bmp = g.GetGrafico()
            Assert.Equal(New Size(640, 480), bmp.Size)
            ' The chart clears its background to white before drawing.
            Assert.Equal(Color.White.ToArgb(), bmp.GetPixel(2, 2).ToArgb())
        End Using
    End Sub

    <Fact>
    Public Sub SalvaRasterWritesTheChartAsBmp()
        Dim g = NuovoGrafico(TipoGrafico.Lineare)
        g.AddSerie(Quadrati())
        Dim file = IO.Path.Combine(Risponditore.Cartella, Guid.NewGuid().ToString("N") & ".bmp")
        Try
            ' The dialog's filter is a hidden text, so no format is chosen: the first one, BMP.
            Using New Risponditore(file)
                g.SalvaRaster()
            End Using
            Using img = Image.FromFile(file)
                Assert.Equal(Imaging.ImageFormat.Bmp, img.RawFormat)
                Assert.Equal(New Size(640, 480), img.Size)
            End Using
        Finally
            IO.File.Delete(file)
        End Try
    End Sub

    <Fact>
    Public Sub TwelfthSeriesCanBeAdded()
        Dim g = NuovoGrafico(TipoGrafico.Lineare)
        For i = 1 To Serie.MaxNumSerie
            g.AddSerie(NuovaSerie(TipoSerie.Linee, 0, i, 1, i))
        Next
        Assert.Equal(Serie.MaxNumSerie, g.NumeroSeriePresenti)
        ' The last series takes the last palette colour on the first one's background.
        Assert.Equal(g.ElencoSerie(0).ColPrimoPiano, g.ElencoSerie(11).ColSfondo)
    End Sub

    <Fact>
    Public Sub ConstantSeriesIsDrawnWithoutError()
        Dim g = NuovoGrafico(TipoGrafico.Lineare)
        ' Every Y is 0, so the Y axis runs from 0 to 0.
        g.AddSerie(NuovaSerie(TipoSerie.Linee, 1, 0, 2, 0))
        Using bmp = g.GetGrafico()
            Assert.Equal(New Size(640, 480), bmp.Size)
        End Using
    End Sub

    <Fact>
    Public Sub PositiveSeriesKeepsEarlierNegativeRange()
        Dim g = NuovoGrafico(TipoGrafico.Lineare)
        g.AddSerie(NuovaSerie(TipoSerie.Linee, 0, -5, 1, -3))
        g.AddSerie(NuovaSerie(TipoSerie.Linee, 0, 2, 1, 4))
        Assert.Equal(-5.0, g.AsseY.Min)
        Assert.Equal(4.0, g.AsseY.Max)
    End Sub

    <Fact>
    Public Sub SinglePointSeriesCanBeHitTested()
        Dim g = NuovoGrafico(TipoGrafico.Lineare)
        Dim s = NuovaSerie(TipoSerie.Punti, 1, 1)
        g.AddSerie(s)
        Using r = s.LimitiOggetto(g.SupDisegno)
            Assert.False(r.IsVisible(320, 240))
        End Using
    End Sub

End Class
