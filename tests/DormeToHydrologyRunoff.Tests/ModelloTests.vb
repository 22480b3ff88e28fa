Imports System.IO
Imports System.Runtime.Serialization.Formatters.Binary
Imports DormeTo.Common.Report
Imports DormeTo.Common.Report.Enums
Imports DormeTo.Common.Undo.UndoEventArgs
Imports DormeTo.Hydrology.Runoff
Imports DormeTo.Hydrology.Runoff.Enums
Imports DormeTo.Hydrology.Runoff.Interfaces
Imports DormeTo.Hydrology.Runoff.RunoffEventArgs
Imports Xunit

Public Class ModelloTests

#Region "Dati"
    ''' <summary>
    ''' Stazione con tre serie valide (durate 60, 180, 360 min) di 30 massimi annuali, ciascuno il
    ''' massimo di due Gumbel (campione TCEV) da una sequenza pseudo-casuale fissa.
    ''' </summary>
    Friend Shared Function NuovaStazione() As StazioneMisura
        ' Every call rebuilds the same station, because the seed is fixed, so the numbers in every
        ' test can be repeated.
        Dim st As New StazioneMisura
        st.Nome = "Stazione"
        Dim seme As Long = 12345
        For Each durata As Integer In {60, 180, 360}
            Dim s As SerieOsservazioni = st.AddSerie()
            s.Durata = durata
            For i As Integer = 1 To 30
                ' This is the minimal standard generator: seed × 48271 mod (2^31 − 1). Long keeps
                ' the product, below 2^47, from overflowing, and a nonzero seed never gives 0, so
                ' u stays strictly between 0 and 1.
                seme = (seme * 48271) Mod 2147483647
                Dim u As Double = seme / 2147483647.0
                ' Each term inverts a Gumbel CDF, −ln(−ln u). The first has scale 10 and location
                ' 10·ln 20, the second scale 25 and u raised to 0.7. Their maximum gives the
                ' two-component sample.
                Dim x As Double = Math.Max(10 * Math.Log(20) - 10 * Math.Log(-Math.Log(u)), 25 * Math.Log(1.2) - 25 * Math.Log(-Math.Log(u ^ 0.7)))
                ' Values grow with duration as (d/60)^0.3: 60 min keeps x, and 180 min multiplies
                ' it by 3^0.3 ≈ 1.39.
                s.Dati.Add(x * (durata / 60) ^ 0.3)
            Next
        Next
        Return st
    End Function

    Private Shared Function Curva(a As Double, n As Double) As CurvaPioggia
        Dim c As New CurvaPioggia
        For Each t As Double In {1, 2, 4}
            ' The points lie exactly on h = a·t^n at 1, 2 and 4 h, so a log-log fit recovers a and
            ' n exactly.
            c.AddPunto(t, a * t ^ n)
        Next
        Return c
    End Function

    Private Shared Function DeviazioneStandard(dati As List(Of Double)) As Double
        Dim m As Double = dati.Average()
        ' This is the sample deviation, with the n − 1 divisor, that the moment estimates are
        ' compared against.
        Return Math.Sqrt(dati.Sum(Function(x) (x - m) ^ 2) / (dati.Count - 1))
    End Function
#End Region

#Region "Curve"
    <Fact>
    Public Sub CurvaPioggia_DaTrePunti_RegressioneLogLog()
        Dim c As New CurvaPioggia
        Dim calcolata As Integer = 0
        ' The counter shows how many times the curve is computed.
        c.CurvaPioggiaCalcolata = Sub(s, e) calcolata += 1
        c.AddPunto(1, 20)
        c.AddPunto(2, 40)
        ' Two points are not enough: the curve is computed only once the third arrives.
        Assert.False(c.CurvaCalcolata)
        c.AddPunto(4, 80)
        ' For 20, 40 and 80 at 1, 2 and 4 h, log h rises by ln 2 per doubling of t, so n = 1 and a
        ' = 20, with a single computation event.
        Assert.Equal(20, c.a, 6)
        Assert.Equal(1, c.n, 6)
        Assert.Equal(1, calcolata)
        ' Una durata già presente non si aggiunge.
        Assert.False(c.AddPunto(2, 50))
        Assert.Equal(3, c.NumeroPunti)
    End Sub

    <Fact>
    Public Sub CurvaPioggiaDiretta_AltezzaDaAeN()
        Dim c As New CurvaPioggiaDiretta
        c.Set_a(30)
        ' a alone does not define the curve; n completes it.
        Assert.False(c.CurvaCalcolata)
        c.Set_n(0.5)
        ' 30 · 4^0.5 = 60.
        Assert.Equal(60, c.AltezzaPioggia(4), 9)
        Assert.Equal(TipoOggetto.CurvaPioggiaDiretta, c.TipoOggetto)
    End Sub

    <Fact>
    Public Sub CombinazioneCurve_PesiUguali_MediaDelleCurve()
        Dim comb As New CombinazioneCurve
        Dim c1 = Curva(20, 1), c2 = Curva(40, 1)
        comb.AddCurva(New List(Of ICurvaPioggia) From {c1, c2})
        ' Curves added without weights leave the combination invalid until RipartisciPesi shares
        ' the weights out.
        Assert.False(comb.IsValid)
        comb.RipartisciPesi()
        Assert.True(comb.IsCalcolato)
        ' Equal weights of 0.5 on 20·t and 40·t give 30·t, so a = 30.
        Assert.Equal(30, comb.a, 6)
        ' Una curva sorgente che cambia ricalcola la combinazione.
        c2.DelPunto(4)
        Assert.False(comb.CurvaCalcolata)
    End Sub

    <Fact>
    Public Sub CurvaPioggia_AltezzaNullaOStessoMinuto_NonAggiunti()
        Dim c = Curva(20, 1)
        ' A zero height is refused.
        Assert.False(c.AddPunto(3, 0))
        ' 1,004 h si arrotonda a 60 min, durata già presente.
        Assert.False(c.AddPunto(1.004, 25))
        Assert.Equal(3, c.NumeroPunti)
        ' The refused points leave the fit at a = 20.
        Assert.Equal(20, c.a, 6)
    End Sub

    <Fact>
    Public Sub CombinazioneCurve_PrimeDueSenzaDurateComuni_NessunPunto()
        Dim c2 As New CurvaPioggia
        ' This curve's durations of 3, 5 and 6 h share none with the first curve's 1, 2 and 4 h.
        For Each t As Double In {3, 5, 6}
            c2.AddPunto(t, 30 * t)
        Next
        Dim comb As New CombinazioneCurve
        comb.AddCurva(New List(Of ICurvaPioggia) From {Curva(20, 1), c2, Curva(40, 1)})
        comb.RipartisciPesi()
        Assert.True(comb.IsValid)
        ' No duration is common to the first two curves, so the combination gets no points even
        ' though the third shares all of the first one's durations. It stays valid but not
        ' computed.
        Assert.Equal(0, comb.NumeroPunti)
        Assert.False(comb.CurvaCalcolata)
    End Sub
#End Region

#Region "Pluviogrammi e idrogramma"
    <Theory>
    <InlineData(PosizionePicco.Iniziale)>
    <InlineData(PosizionePicco.Chicago)>
    Public Sub Pluviogramma_SommaUgualeAllaCurva(tipo As PosizionePicco)
        Dim p As New Pluviogramma
        p.Pioggia = New CurvaPioggia(30, 0.5)
        p.Intervallo = 10
        p.Durata = 2
        p.Tipo = tipo
        Assert.True(p.IsPluviogrammaCalcolato)
        ' 2 h at 10-min steps gives 120 / 10 = 12 values.
        Assert.Equal(12, p.PuntiPluviogramma)
        ' The steps must add up to the curve's height for 2 h: 30 · √2 ≈ 42.43.
        Assert.Equal(30 * 2 ^ 0.5, p.AltezzaTotale, 6)
        ' The Iniziale placement puts the largest step first.
        If tipo = PosizionePicco.Iniziale Then Assert.Equal(p.Pluviogramma.Max(), p.Pluviogramma(0))
    End Sub

    <Fact>
    Public Sub Pluviogramma_SenzaCurva_Errore()
        Dim p As New Pluviogramma
        Dim errori As New List(Of ErroriPluviogramma)
        ' Setting Durata with no rain curve must raise the missing-curve error and leave nothing
        ' computed.
        p.PluviogrammaErrore(False) = Sub(s, e) errori.Add(e.Errore)
        p.Durata = 1
        Assert.Contains(ErroriPluviogramma.CurvaPioggiaNonAssegnata, errori)
        Assert.False(p.IsPluviogrammaCalcolato)
    End Sub

    <Fact>
    Public Sub SCSCN_CN100_TuttaLaPioggiaDefluisce()
        Dim p As New Pluviogramma
        p.Pioggia = New CurvaPioggia(30, 0.5)
        p.Intervallo = 10
        p.Durata = 1
        Dim scs As New SCSCN
        Dim calcolato As Integer = 0
        scs.IdrogrammaCalcolato(False) = Sub(s, e) calcolato += 1
        scs.InputPioggia = p
        scs.Area = 10
        scs.IA = 0
        ' With CN 100 the SCS storage S = 25400/CN − 254 is 0, and IA is 0, so runoff equals
        ' rainfall and the runoff coefficient is 1.
        scs.CN = 100
        scs.Tlag = 0.5
        Assert.True(scs.IsIdrogrammaCalcolato)
        Assert.True(calcolato > 0)
        Assert.Equal(1, scs.CoeffDeflusso, 2)
        Assert.True(scs.QMax > 0)
        ' Il pluviogramma ricalcolato ricalcola l'idrogramma.
        Dim prima As Double = scs.QMax
        ' A new curve with twice the a doubles every rain step. With all rain running off, the
        ' peak flow doubles too, which shows that the hydrograph was recomputed from the new
        ' hyetograph.
        p.Pioggia = New CurvaPioggia(60, 0.5)
        Assert.Equal(2 * prima, scs.QMax, 6)
    End Sub
#End Region

#Region "Stazione ed elaborazioni"
    <Fact>
    Public Sub StazioneMisura_TreSerieValide_DurataRipetutaSegnalata()
        Dim st = NuovaStazione()
        Assert.True(st.IsStazioneValida)
        Assert.Equal(String.Empty, st.StatoSerie)
        ' A fourth series with the 60 min duration of the first is flagged as a repeat and makes
        ' the station invalid.
        Dim s = st.AddSerie()
        s.Durata = 60
        Assert.True(st.DurateRipetute)
        Assert.False(st.IsStazioneValida)
    End Sub

    <Fact>
    Public Sub ElabGumbel_MetodoDeiMomenti()
        Dim st = NuovaStazione()
        Dim el As New ElabGumbel
        el.Dati = st
        Assert.Equal(3, el.ElaborazioniValide)
        Assert.True(el.ElaborazioneStatisticaValida)
        For Each sg As StatisticaGumbel In el.Elaborazioni
            Dim sigma = DeviazioneStandard(sg.SerieDati.Dati)
            ' These are the moment estimates α = π/(σ√6) and ε = mean − γ/α, with γ the
            ' Euler–Mascheroni constant 0.5772…
            Assert.Equal(Math.PI / (sigma * Math.Sqrt(6)), sg.DatiDistribuzione.Alfa, 9)
            Assert.Equal(sg.SerieDati.Dati.Average() - 0.5772156649 / sg.DatiDistribuzione.Alfa, sg.DatiDistribuzione.Epsilon, 6)
        Next
        ' Una serie modificata azzera e ristima la sua elaborazione.
        Dim eventi As New List(Of TipoModificaElaborazione)
        el.ElaborazioneModificata(False) = Sub(s, e) eventi.Add(e.Stato)
        ' Moving the first series from 60 to 30 min must report its elaboration as modified.
        st.SerieDati(0).Durata = 30
        Assert.Contains(TipoModificaElaborazione.ModificataElaborazione, eventi)
    End Sub

    <Fact>
    Public Sub ElabTcevLiv0_PuntiCurvaUnoPerDurata()
        Dim el As New ElabTcev_Liv0
        el.Dati = NuovaStazione()
        Assert.True(el.IsCalcolato)
        Assert.Equal(3, el.ElaborazioniValide)
        ' At a 100-year return period there is one point per valid duration, in the order 60, 180,
        ' 360. The longer duration gives the greater height, and a NaN return period gives no
        ' points.
        Dim punti = el.PuntiCurva(100)
        Assert.Equal(3, punti.Count)
        Assert.Equal({60, 180, 360}, punti.Select(Function(p) p.DurataMinuti).ToArray())
        Assert.True(punti(2).Altezza > punti(0).Altezza)
        Assert.Empty(el.PuntiCurva(Double.NaN))
    End Sub

    <Fact>
    Public Sub ElabTcevLiv3_Theta2UgualeThetaStellaPerTheta1()
        Dim el As New ElabTcev_Liv3
        Dim st = el.AggiungiElaborazione(60)
        ' A second elaboration for a duration already present returns Nothing.
        Assert.Null(el.AggiungiElaborazione(60))
        Assert.False(st.IsCalcolato)
        ' After SetLiv3, the test expects T2 = 2.5 × T1, and T1 times the computed η equals 40.
        st.SetLiv3(0.3, 2.5, 20, 40, String.Empty, False)
        Assert.True(st.IsCalcolato)
        Assert.Equal(2.5 * st.DatiDistribuzione.T1, st.DatiDistribuzione.T2, 6)
        Assert.Equal(40, st.CalcTcev.T1 * st.CalcTcev.CalcoloEta(), 6)
        Assert.Single(el.PuntiCurva(100))
        Dim g = ElabTcev_Liv3.CreaGrafico(400, 300)
        st.Plot(g)
        ' Plotting draws the fitted distribution as a curve of at least 20 points.
        Assert.True(g.ElencoSerie(0).DatiSerie.Count >= 20)
    End Sub

    <Fact>
    Public Sub CurvaPioggiaStat_DaGumbelATr100()
        Dim el As New ElabGumbel
        el.Dati = NuovaStazione()
        Dim c As New CurvaPioggiaStat
        c.TempoDiRitorno = 100
        ' The curve is computed once both the return period and the elaboration are set, with one
        ' point per station duration.
        c.ElabPioggia = el
        Assert.True(c.CurvaCalcolata)
        Assert.Equal(3, c.NumeroPunti)
        Assert.Equal(TipoOggetto.CurvaPioggiaDaElaborazione, c.TipoOggetto)
        Dim h100 = c.AltezzaPioggia(1)
        c.TempoDiRitorno = 10
        ' A 10-year return period must give a lower 1 h height than 100 years.
        Assert.True(c.AltezzaPioggia(1) < h100)
    End Sub

    ''' <summary>
    ''' Il report della curva con le dipendenze scrive anche quello dell'elaborazione di Gumbel e
    ''' della stazione, con grafici e formule.
    ''' </summary>
    <Fact>
    Public Sub ElabGumbel_Report_ScriveRtf()
        Dim el As New ElabGumbel
        el.Nome = "Gumbel"
        el.Dati = NuovaStazione()
        Dim c As New CurvaPioggiaStat With {.TempoDiRitorno = 100, .ElabPioggia = el}
        ' A unique temp name keeps runs from sharing a file, and Finally removes it even when an
        ' assert fails.
        Dim path = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString() & ".rtf")
        Try
            Dim rep As New Report(path, Orientamento.Portrait, "Gumbel", True)
            ' The curve writes its report with its dependencies, so the Gumbel elaboration and the
            ' station add their charts and formulas, which should take well over 1000 bytes.
            c.GenerateReport(rep, True, True, True, True)
            ChiudiReport(rep)
            Assert.True(New FileInfo(path).Length > 1000)
        Finally
            File.Delete(path)
        End Try
    End Sub

    ''' <summary>
    ''' Il report di un pluviogramma senza curva di pioggia, con le dipendenze, si scrive.
    ''' </summary>
    <Fact>
    Public Sub Pluviogramma_SenzaCurva_ReportScritto()
        Dim p As New Pluviogramma With {.Intervallo = 10, .Durata = 1}
        Dim path = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString() & ".rtf")
        Try
            Dim rep As New Report(path, Orientamento.Portrait, "Pluviogramma", True)
            ' Even with no rain curve assigned, the report must write something rather than fail.
            p.GenerateReport(rep, True, True, False, True)
            ChiudiReport(rep)
            Assert.True(New FileInfo(path).Length > 0)
        Finally
            File.Delete(path)
        End Try
    End Sub

    ''' <summary>
    ''' Close chiede se aprire il file: il timer chiude la finestra di domanda.
    ''' </summary>
    Private Shared Sub ChiudiReport(rep As Report)
        ' rep.Close shows a modal question and returns only once it is closed, so the timer has to
        ' be started first. Its ticks are handled while the modal dialog pumps messages, and every
        ' open form is closed on each tick.
        Dim t As New Timer With {.Interval = 200}
        AddHandler t.Tick, Sub()
                               For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                   f.Close()
                               Next
                           End Sub
        t.Start()
        rep.Close()
        ' The timer is disposed so it cannot close forms of later tests.
        t.Dispose()
    End Sub
#End Region

#Region "Undo, collezioni, salvataggio"
    <Fact>
    Public Sub Setter_UnaModificaUndo_NessunaSeUguale()
        Dim st As New StazioneMisura
        Dim modifiche As New List(Of ModifiedEventArgs)
        ' Each real change of a setter raises ModifiedData once, and setting the same value again
        ' raises nothing.
        st.ModifiedData = Sub(s, e) modifiche.Add(e)
        st.CodiceStazione = "A1"
        st.CodiceStazione = "A1"
        Assert.Single(modifiche)
        st.Nome = "Nuova"
        st.Nome = "Nuova"
        Assert.Equal(2, modifiche.Count)
    End Sub

    <Fact>
    Public Sub BaseObjectCollection_RinominaDuplicatoESposta()
        Dim col As New BaseObjectCollection(Of ICurvaPioggia)
        Dim a = Curva(20, 1), b = Curva(30, 1), c As New CurvaPioggiaDiretta
        CType(a, IBaseObject).Nome = "Curva"
        CType(b, IBaseObject).Nome = "Curva"
        col.Add(a)
        col.Add(b)
        col.Add(c)
        ' A duplicate name is changed on the later item, keeping "Curva" as a prefix. An unnamed
        ' item is given a name.
        Assert.Equal("Curva", a.Nome)
        Assert.NotEqual("Curva", b.Nome)
        Assert.StartsWith("Curva", b.Nome)
        Assert.False(String.IsNullOrEmpty(CType(c, IBaseObject).Nome))
        ' Index 2 is the last position of three items, so the move succeeds, while index 3 is out
        ' of range and returns False.
        Assert.True(col.Move(a, 2))
        Assert.Same(a, col(2))
        Assert.False(col.Move(a, 3))
        Assert.Equal(CategoriaOggetto.CurvaPioggia, BaseObjectCollection(Of ICurvaPioggia).GetCollectionType(CObj(col)))
    End Sub

    <Fact>
    Public Sub Stazione_SalvataERiletta_DatiEdEventi()
        Dim st = NuovaStazione()
        st.CodiceStazione = "S1"
        Dim el As New ElabTcev_Liv0
        el.Dati = st
        ' I gestori dell'interfaccia non vengono salvati con il progetto.
        Dim visti As New List(Of Object)
        ' These handlers are attached before serializing. After reload, only the handlers attached
        ' to the copy should react.
        st.StazioneModificata(False) = Sub(s, e) visti.Add(s)
        st.SerieDati(0).SerieModificata(False) = Sub(s, e) visti.Add(s)
        el.ElaborazioneModificata(False) = Sub(s, e) visti.Add(s)
        Dim copia As ElabTcev_Liv0
        Using ms As New MemoryStream
            Dim bf As New BinaryFormatter
            ' Serializing the elaboration also carries its station, which is read back through
            ' copia.Dati.
            bf.Serialize(ms, el)
            ms.Position = 0
            copia = CType(bf.Deserialize(ms), ElabTcev_Liv0)
        End Using
        Dim st2 = CType(copia.Dati, StazioneMisura)
        Assert.True(st2.Match(st))
        Assert.Equal(st.SerieDati(1).Dati, st2.SerieDati(1).Dati)
        Dim eventi As New List(Of TipoModificaStazione)
        st2.StazioneModificata(False) = Sub(s, e) eventi.Add(e.Stato)
        ' Changing one series' duration on the copy raises exactly one station event, of type
        ' SerieModificata.
        st2.SerieDati(1).Durata = 120
        Assert.Equal({TipoModificaStazione.SerieModificata}, eventi.ToArray())
        ' La stima riletta, ripetuta su dati cambiati, conserva i nuovi parametri.
        Dim stima = copia.Elaborazioni(0)
        Dim t1 = stima.DatiDistribuzione.T1
        Dim serie = CType(st2.SerieDati(0), SerieOsservazioni)
        ' Data are doubled in place. The duration change after them is the edit that reaches the
        ' reloaded estimate.
        For i As Integer = 0 To serie.Dati.Count - 1
            serie.Dati(i) *= 2
        Next
        serie.Durata = 30
        Assert.True(stima.IsCalcolato)
        ' Doubling every value doubles the re-estimated T1, which shows that the reloaded estimate
        ' fits the new data and not the values it was saved with.
        Assert.Equal(2 * t1, stima.DatiDistribuzione.T1, 3)
    End Sub
#End Region

End Class
