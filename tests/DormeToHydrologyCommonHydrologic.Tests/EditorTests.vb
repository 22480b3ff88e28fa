Imports DormeTo.Common.Undo
Imports DormeTo.Common.Undo.Interfaces
Imports DormeTo.Hydrology.Common.HydrologicGraph
Imports DormeTo.Hydrology.Common.HydrologicGraph.UserControls
Imports Xunit

Public Class EditorTests

    Private Class Progetto
        Implements IMainObject
        Public Function Clone() As IMainObject Implements IMainObject.Clone
            Return New Progetto()
        End Function
    End Class

    <Fact>
    Public Sub ImpostazioniRecordOneUndoStepPerRealChange()
        ' MainObject is set before LinkToUndoMethod, so the undo manager already holds a Progetto
        ' when the first change of the settings object is recorded.
        Dim undo As New MainUndoRedo() With {.MainObject = New Progetto()}
        Dim imp As New Impostazioni(Nothing)
        undo.LinkToUndoMethod(imp)

        ' Five assignments must leave exactly two undo steps. The repeated GrigliaXP and MaxY
        ' assignments write the value just set and add nothing, so one of the three distinct
        ' assignments must also leave its property unchanged.
        imp.GrigliaXP = False
        imp.GrigliaXP = False
        imp.MaxY = 50.0
        imp.MaxY = 50.0
        imp.TitoloAsseX = String.Empty

        Assert.Equal(2, undo.VersionList.ListaUndo.Count)
        ' Recording undo steps must not alter the value the setter stores.
        Assert.False(imp.GrigliaXP)
    End Sub

    <Fact>
    Public Sub ImpostazioniRecordLegendPosition()
        Dim undo As New MainUndoRedo() With {.MainObject = New Progetto()}
        Dim imp As New Impostazioni(Nothing)
        undo.LinkToUndoMethod(imp)

        ' Each of the two legend coordinates is its own change, so each adds one undo step.
        imp.Legenda_posX = 0.25F
        imp.Legenda_posY = 0.75F

        Assert.Equal(2, undo.VersionList.ListaUndo.Count)
    End Sub

    <Fact>
    Public Sub UsrSerieKeepsHistogramTypeWhenBoundAfterLines()
        ' One chart holds a line series and a histogram series with the same two points, so the
        ' editor can be bound to one and then the other.
        Dim g = GraficoTests.NuovoGrafico(Enums.TipoGrafico.Lineare)
        Dim linee = GraficoTests.NuovaSerie(Enums.TipoSerie.Linee, 0, 1, 1, 2)
        Dim istogramma = GraficoTests.NuovaSerie(Enums.TipoSerie.Istogramma, 0, 1, 1, 2)
        g.AddSerie(linee)
        g.AddSerie(istogramma)
        ' Not shown: on Mono, clearing a shown owner-drawn combo can make a later test's file dialog close at once.
        Using u As New UsrSerie With {.SerieDati = linee}
            ' Rebinding from the line series must not copy the line type onto the histogram. The
            ' hatch list must end up with one entry per HatchStyle name, not a second copy.
            u.SerieDati = istogramma
            Assert.Equal(Enums.TipoSerie.Istogramma, istogramma.Tipo)
            ' The count uses enum names, not distinct values, because some HatchStyle members are
            ' aliases of others.
            Assert.Equal([Enum].GetNames(GetType(Drawing2D.HatchStyle)).Length, u.HatchStyleBox.Items.Count)
        End Using
    End Sub

    <Fact>
    Public Sub OptSerieResetKeepsOneHatchListEntryPerStyle()
        ' After Reset, the hatch combo must hold each style once, not the list appended a second
        ' time.
        Dim u As New Options.optSerie()
        Using Ospita(u)
            u.ResetButton.PerformClick()
            Assert.Equal([Enum].GetNames(GetType(Drawing2D.HatchStyle)).Length, u.HatchStyleComboBox.Items.Count)
        End Using
    End Sub

    ''' <summary>Hosts an editor in a shown form, so its buttons and bindings work.</summary>
    Private Shared Function Ospita(c As Control) As Form
        ' The form owns the control, so disposing the returned form through Using also disposes
        ' the hosted editor.
        Dim f As New Form()
        f.Controls.Add(c)
        f.Show()
        Return f
    End Function

    <Fact>
    Public Sub UsrAsseAppliesValidRangeAndRefusesLargerSecondaryTick()
        ' The squares series puts Y between 0 and 81, so a range of 0 to 200 covers all the data.
        Dim g = GraficoTests.NuovoGrafico(Enums.TipoGrafico.Lineare)
        g.AddSerie(GraficoTests.Quadrati())
        Dim u As New UsrAsse With {.AsseGrafico = g.AsseY}
        Using Ospita(u)
            ' The values sit on the scale page, as a user would open it.
            Dim pagina = CType(u.ButtonApplicaValori.Parent.Parent, TabPage)
            CType(pagina.Parent, TabControl).SelectedTab = pagina
            ' The first apply is consistent: 0 to 200, with a major tick of 20 and a smaller minor
            ' tick of 5.
            u.TextBoxMin.Text = "0" : u.TextBoxMax.Text = "200"
            u.TextBoxTickP.Text = "20" : u.TextBoxTickS.Text = "5"
            u.ButtonApplicaValori.PerformClick()
            Assert.Equal(200.0, g.AsseY.Max)
            Assert.Equal(20.0, g.AsseY.TickP)
            Assert.Equal(5.0, g.AsseY.TickS)

            ' The second apply asks for a minor tick of 40, larger than the major tick of 20. The
            ' whole apply is refused, so the new maximum of 300 is dropped as well, as the next
            ' asserts check.
            u.TextBoxMax.Text = "300" : u.TextBoxTickS.Text = "40"
            u.ButtonApplicaValori.PerformClick()
            Assert.Equal(200.0, g.AsseY.Max)
            Assert.Equal(5.0, g.AsseY.TickS)
        End Using
    End Sub

    <Fact>
    Public Sub UsrGraficoListsSeriesAndAxesByName()
        Dim g = GraficoTests.NuovoGrafico(Enums.TipoGrafico.Lineare)
        Dim s = GraficoTests.Quadrati()
        s.NomeSerie = "quadrati"
        g.AddSerie(s)
        ' Assigning DatiGrafico fills both lists from the chart, series by name and axes by
        ' DescrizioneTipo.
        Dim u As New UsrGrafico With {.DatiGrafico = g}
        Using Ospita(u)
            Assert.Equal("quadrati", u.SeriesListBox.GetItemText(u.SeriesListBox.Items(0)))
            ' The X axis is the first entry in the axis combo.
            Assert.Equal(g.AsseX.DescrizioneTipo, u.AxisComboBox.GetItemText(u.AxisComboBox.Items(0)))
        End Using
    End Sub

    <Fact>
    Public Sub UsrAsseFollowsEachAxisItIsGiven()
        Dim gumbel = GraficoTests.NuovoGrafico(Enums.TipoGrafico.Gumbel)
        ' This starts from the Gumbel chart's secondary Y axis, where the minor tick option stays
        ' disabled.
        Dim u As New UsrAsse With {.AsseGrafico = gumbel.AsseY2}
        Using Ospita(u)
            ' Toggling the major tick off and on must not enable the minor tick box on this axis.
            u.CheckBoxTickP.Checked = False
            u.CheckBoxTickP.Checked = True
            Assert.False(u.CheckBoxTickS.Enabled)
            ' Each new AsseGrafico must set the enabled states again for that axis, not keep those
            ' of the axis before it.
            u.AsseGrafico = gumbel.AsseY
            Assert.True(u.ComboBoxMin.Enabled)
            u.AsseGrafico = GraficoTests.NuovoGrafico(Enums.TipoGrafico.Lineare).AsseY
            Assert.True(u.TextBoxTickP.Enabled)
            Assert.True(u.TextBoxTickS.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub UsrGraficoListsOnlyTheCurrentChartsAxes()
        Dim u As New UsrGrafico
        Using Ospita(u)
            ' No chart yet: the legend button does nothing.
            u.LegendButton.PerformClick()
            ' After two charts are assigned, only the second one's two axes may be listed, not the
            ' four from both.
            u.DatiGrafico = GraficoTests.NuovoGrafico(Enums.TipoGrafico.Lineare)
            Dim g = GraficoTests.NuovoGrafico(Enums.TipoGrafico.Lineare)
            u.DatiGrafico = g
            Assert.Equal(2, u.AxisComboBox.Items.Count)
            ' Items are the axis objects themselves, so the first one is the same instance as the
            ' new chart's X axis.
            Assert.Same(g.AsseX, u.AxisComboBox.Items(0))
        End Using
    End Sub

End Class
