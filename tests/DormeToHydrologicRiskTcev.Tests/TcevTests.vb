Imports System.Globalization
Imports Impostazioni = DormeTo.HydrologicRisk.Tcev.My.MySettings
Imports DormeTo.HydrologicRisk.Tcev
Imports DormeTo.HydrologicRisk.Tcev.Enums
Imports DormeTo.HydrologicRisk.Tcev.UserControls
Imports Xunit

Public Class TcevTests

    ''' <summary>
    ''' The Euler–Mascheroni constant links the Gumbel mean to its parameters: mean = ε + γ/α.
    ''' </summary>
    Private Const Eulero As Double = 0.57721566490153287

    ''' <summary>Uniforme in (0, 1) dal generatore dato.</summary>
    Private Shared Function U(ByVal r As Random) As Double
        ' Next(1, MaxValue) returns 1 to MaxValue − 1, so the result is strictly between 0 and 1,
        ' and Log(−Log(u)) stays finite.
        Return r.Next(1, Integer.MaxValue) / CDbl(Integer.MaxValue)
    End Function

    ''' <summary>
    ''' Campione TCEV come massimo di due Gumbel indipendenti exp(-Λi·exp(-x/θi)).
    ''' </summary>
    Private Shared Function CampioneTcev(ByVal n As Integer, ByVal l1 As Double, ByVal t1 As Double, ByVal l2 As Double, ByVal t2 As Double) As Tcev
        ' A fixed seed makes the sample, and so the estimates and ranges checked, reproducible.
        Dim r As New Random(7)
        Dim t As New Tcev()
        For i As Integer = 1 To n
            ' Solving exp(−Λ·exp(−x/θ)) = u gives x = θ·(ln Λ − ln(−ln u)). The maximum of two
            ' independent variables has the product of their CDFs, which is the TCEV form.
            t.Campione.AddDato(Math.Max(t1 * (Math.Log(l1) - Math.Log(-Math.Log(U(r)))), t2 * (Math.Log(l2) - Math.Log(-Math.Log(U(r))))))
        Next
        Return t
    End Function

    ''' <summary>Esegue la stima e dice se è arrivata StimaCompletata (True) o StimaFallita (False).</summary>
    Private Shared Function Esito(ByVal t As Tcev, ByVal stima As Action) As Boolean?
        ' The result stays Nothing if neither event fires during the call, so the True/False
        ' assertions also catch a missing or late event.
        Dim risultato As Boolean? = Nothing
        AddHandler t.StimaCompletata, Sub(s, e) risultato = True
        AddHandler t.StimaFallita, Sub(s, e) risultato = False
        stima()
        Return risultato
    End Function

    <Fact>
    Public Sub Frattili_InvertonoLaCdf()
        Dim t As New Tcev()
        ' The quantile for return period T has CDF 1 − 1/T; for example, T = 100 gives 0.99.
        t.SetParametri(20, 10, 0.994, 25)
        Dim g As New Tcev()
        g.SetParametriGumbel(0.1, 30)
        For Each periodo As Double In {2.0, 10, 100, 1000}
            Assert.Equal(1 - 1 / periodo, t.CDF(t.Frattile(periodo)), 12)
            Assert.Equal(1 - 1 / periodo, g.CDFGumbel(g.FrattileGumbel(periodo)), 12)
            ' Gumbel closed form: x = ε − ln(−ln(1 − 1/T))/α. With α = 0.1, ε = 30 and T = 10,
            ' −ln(−ln 0.9) ≈ 2.2504, so x ≈ 52.50.
            Assert.Equal(30 - Math.Log(-Math.Log(1 - 1 / periodo)) / 0.1, g.FrattileGumbel(periodo), 9)
        Next
        ' T = 0.5 gives 1 − 2 = −1, which is not a probability, so the quantile is NaN.
        Assert.True(Double.IsNaN(t.Frattile(0.5)))
    End Sub

    <Fact>
    Public Sub Gumbel_Momenti()
        Dim t As New Tcev()
        Dim dati() As Double = {10, 12, 15, 20, 30}
        For Each d In dati : t.Campione.AddDato(d) : Next
        Assert.True(Esito(t, Sub() t.StimaGumbel(TipoStima.Moment)))
        Dim media As Double = dati.Average()
        ' Sample standard deviation with divisor n − 1 = 4; the mean of the five values is 17.4.
        Dim sigma As Double = Math.Sqrt(dati.Sum(Function(x) (x - media) ^ 2) / 4)
        ' Moment estimates: α = π/(σ√6), then ε = mean − γ/α.
        Dim alfa As Double = Math.PI / (sigma * Math.Sqrt(6))
        Assert.Equal(alfa, t.Alfa, 12)
        Assert.Equal(media - Eulero / alfa, t.Epsilon, 10)
        Assert.Equal(TipoDistribuzione.Gumbel, t.DistribuzioneCorrente)
    End Sub

    <Fact>
    Public Sub Gumbel_MassimaVerosimiglianza_RitrovaIParametri()
        Dim r As New Random(3)
        Dim t As New Tcev()
        For i As Integer = 1 To 2000
            ' The Gumbel sample is drawn by inversion with α = 0.1 and ε = 30, the values the
            ' ranges below expect.
            t.Campione.AddDato(30 - Math.Log(-Math.Log(U(r))) / 0.1)
        Next
        Assert.True(Esito(t, Sub() t.StimaGumbel(TipoStima.MassimaVerosimiglianza)))
        Assert.InRange(t.Alfa, 0.097, 0.103)
        Assert.InRange(t.Epsilon, 29.4, 30.6)
        ' Equazione di verosimiglianza: 1/α = media - Σ x·exp(-αx) / Σ exp(-αx)
        Dim dati = t.Campione.Dati
        ' Shifting by 30 in the exponent scales both sums by the same factor. Their ratio is
        ' unchanged, and the exponentials stay within range.
        Dim sw As Double = dati.Sum(Function(x) Math.Exp(-t.Alfa * (x - 30)))
        Dim swx As Double = dati.Sum(Function(x) x * Math.Exp(-t.Alfa * (x - 30)))
        Assert.Equal(1 / t.Alfa, dati.Average() - swx / sw, 6)
    End Sub

    <Fact>
    Public Sub TcevLiv0_RitrovaTheta1_EFallisceConDueDati()
        ' The sample is drawn from Λ1 = 20, θ1 = 10, Λ2 = 0.994 and θ2 = 25. Level 0 must recover
        ' θ1 and keep Ts = θ2/θ1.
        Dim t As Tcev = CampioneTcev(2000, 20, 10, 0.994, 25)
        Assert.True(Esito(t, Sub() t.StimaTcevLiv0()))
        Assert.InRange(t.T1, 9.5, 10.5)
        Assert.Equal(t.T2 / t.T1, t.Ts, 10)

        Dim poco As New Tcev()
        poco.Campione.AddDato(10) : poco.Campione.AddDato(20)
        ' Avanzamento is linked to the Tcev to check the status text it shows when the estimate
        ' fails.
        Dim avanz As New Avanzamento()
        avanz.SetTcev(poco)
        Assert.False(Esito(poco, Sub() poco.StimaTcevLiv0()))
        Assert.True(Double.IsNaN(poco.T1))
        Assert.NotEqual("Stima completata", avanz.StatoLabel.Text)
        ' After the failure prefix, the label must also carry a reason.
        Assert.True(avanz.StatoLabel.Text.Length > "Stima non riuscita: ".Length)
    End Sub

    <Fact>
    Public Sub TcevLiv1ELiv2_ConParametriRegionali()
        ' Λ2 = Λ*·Λ1^(1/θ*) with Λ* = 0.3 and θ* = 2.5. Since 20^0.4 ≈ 3.314, Λ2 ≈ 0.994, matching
        ' the regional relations asserted below.
        Dim t As Tcev = CampioneTcev(2000, 20, 10, 0.3 * 20 ^ (1 / 2.5), 25)
        Assert.True(Esito(t, Sub() t.StimaTcevLiv1(0.3, 2.5)))
        Assert.InRange(t.L1, 17, 23)
        Assert.InRange(t.T1, 9.5, 10.5)
        Assert.Equal(2.5 * t.T1, t.T2, 10)
        Assert.Equal(0.3 * t.L1 ^ (1 / 2.5), t.L2, 10)
        ' Parametri regionali azzerati (NaN): la stima fallisce
        Assert.False(Esito(t, Sub() t.StimaTcevLiv1(Double.NaN, Double.NaN)))

        ' Level 2 ties θ1 to the sample mean: θ1 = mean/η, as the next assertion checks.
        Assert.True(Esito(t, Sub() t.StimaTcevLiv2(0.3, 2.5, 20)))
        Assert.Equal(t.Campione.Dati.Average() / t.CalcoloEta(), t.T1, 10)
        Assert.Equal(t.Campione.Dati.Average(), t.Media, 10)
    End Sub

    <Fact>
    Public Sub TcevLiv3_MediaEFattoreDiCrescita()
        Dim t As New Tcev()
        ' Level 3 uses no sample: the mean, 50, is given directly, and the distribution must
        ' reproduce it.
        Assert.True(Esito(t, Sub() t.StimaTcevLiv3(0.3, 2.5, 20, 50)))
        ' Media della distribuzione: integrale di x·f(x) (Simpson), f = F·(Λ1/θ1·e^(-x/θ1) + Λ2/θ2·e^(-x/θ2))
        Dim f As Func(Of Double, Double) = Function(x) x * t.CDF(x) * (t.L1 / t.T1 * Math.Exp(-x / t.T1) + t.L2 / t.T2 * Math.Exp(-x / t.T2))
        ' The lower limit is where Λ1·e^(−x/θ1) = 60, so F ≤ e^−60. The upper limit is the
        ' quantile for a period of 1e14. Both tails are negligible.
        Dim a As Double = t.T1 * Math.Log(t.L1 / 60), b As Double = t.Frattile(100000000000000.0)
        ' Simpson's rule needs an even number of intervals; 20000 keeps the error below the
        ' 6-digit check.
        Dim n As Integer = 20000, h As Double = (b - a) / n
        Dim integrale As Double = f(a) + f(b)
        For i As Integer = 1 To n - 1
            ' Simpson weights are 4 on odd nodes and 2 on even inner nodes; the end points count
            ' once.
            integrale += If(i Mod 2 = 1, 4, 2) * f(a + i * h)
        Next
        integrale *= h / 3
        Assert.Equal(integrale, t.T1 * t.CalcoloEta(), 6)
        Assert.Equal(50, integrale, 6)
        For Each periodo As Double In {2.0, 100}
            ' The growth factor is the quantile divided by the mean of 50.
            Assert.Equal(t.Frattile(periodo) / 50, t.FattoreCrescita(periodo), 10)
        Next
    End Sub

    <Fact>
    Public Sub Calcoli_DistribuzioneCorrente()
        Dim t As New Tcev()
        t.SetParametri(20, 10, 0.994, 25)
        Dim c As New Calcoli()
        c.SetTcev(t)
        ' The T = 100 quantile is expected in the "0.###" invariant format.
        c.RitornoTextBox.Text = "100"
        c.FrattileButton.PerformClick()
        Assert.Equal(t.Frattile(100).ToString("0.###", CultureInfo.InvariantCulture), c.FrattileTextBox.Text)
        ' The "R" format lets the T = 10 quantile round-trip exactly, so the probability is 0.9
        ' and the period is 10.
        c.ValoreTextBox.Text = t.Frattile(10).ToString("R", CultureInfo.InvariantCulture)
        c.ProbabilitaButton.PerformClick()
        Assert.Equal("0.900000", c.ProbabilitaTextBox.Text)
        Assert.Equal("10", c.TempoRitornoTextBox.Text)

        ' After switching to Gumbel and rebinding, the same button must use the Gumbel quantile.
        t.SetParametriGumbel(0.1, 30)
        c.SetTcev(t)
        c.FrattileButton.PerformClick()
        Assert.Equal(t.FrattileGumbel(100).ToString("0.###", CultureInfo.InvariantCulture), c.FrattileTextBox.Text)
    End Sub

    <Fact>
    Public Sub OpzioniCalcolo_LimiteIterazioniUsatoDalRisolutore()
        Dim pagina As New OpzioniCalcolo()
        Dim modulo As New Form()
        modulo.Controls.Add(pagina)
        modulo.Show()
        Try
            ' Setting the control writes the setting at once. One iteration is too few for level 1
            ' to converge on 50 data.
            pagina.MaxIterazioniNumericUpDown.Value = 1
            Assert.Equal(1, Impostazioni.Default.MaxIterazioni)
            Dim t As Tcev = CampioneTcev(50, 20, 10, 0.994, 25)
            Assert.False(Esito(t, Sub() t.StimaTcevLiv1(0.3, 2.5)))
            pagina.TolleranzaTextBox.Text = "1E-6"
            Assert.Equal(0.000001, Impostazioni.Default.Tolleranza)
        Finally
            ' Finally restores the defaults (10000 iterations), so later tests are unaffected and
            ' level 1 then succeeds on the same kind of sample.
            pagina.RipristinaButton.PerformClick()
            modulo.Close()
        End Try
        Assert.Equal(10000, Impostazioni.Default.MaxIterazioni)
        Dim t2 As Tcev = CampioneTcev(50, 20, 10, 0.994, 25)
        Assert.True(Esito(t2, Sub() t2.StimaTcevLiv1(0.3, 2.5)))
    End Sub
End Class
