Imports DormeTo.HydrologicRisk.Tcev.Enums
Imports DormeTo.HydrologicRisk.Tcev.TcevEventArgs

''' <summary>
''' Stima dei parametri e calcolo delle distribuzioni dei massimi annuali:
''' Gumbel (EV1) F(x) = exp(-exp(-α·(x - ε))) e
''' TCEV F(x) = exp(-Λ1·exp(-x/θ1) - Λ2·exp(-x/θ2)), con θ* = θ2/θ1 e Λ* = Λ2/Λ1^(1/θ*).
''' Ogni stima termina sollevando StimaCompletata oppure StimaFallita, senza ritornare valori.
''' </summary>
Public Class Tcev

#Region "Costanti"
    ''' <summary>Costante di Eulero-Mascheroni</summary>
    Private Const Eulero As Double = 0.57721566490153287
    ' Numero minimo di dati del campione per ciascuna stima
    Private Const MinDatiGumbel As Integer = 2
    Private Const MinDatiLiv0 As Integer = 5
    Private Const MinDatiLiv1 As Integer = 2
    Private Const MinDatiLiv2 As Integer = 1
    ' Motivi di una stima fallita, mostrati nel pannello di avanzamento
    Private Const MotivoDatiInsufficienti As String = "Dati insufficienti per la stima"
    Private Const MotivoParametriNonValidi As String = "Parametri non validi"
    Private Const MotivoNonConvergenza As String = "La stima di massima verosimiglianza non converge"
#End Region

#Region "Campi"
    Private _campione As New Campione
    Private _l1, _t1, _l2, _t2, _ls, _ts, _media, _eta As Double
    Private _alfa, _epsilon As Double
    Private _distribuzione As TipoDistribuzione = TipoDistribuzione.TCEV
#End Region

#Region "Eventi"
    Public Event StimaAvviata(ByVal sender As Object, ByVal e As EventArgs)
    Public Event StimaCompletata(ByVal sender As Object, ByVal e As StimaCompletataEventArgs)
    Public Event StimaFallita(ByVal sender As Object, ByVal e As StimaFallitaEventArgs)
#End Region

#Region "Costruttori"
    Public Sub New()
        Reset()
    End Sub
#End Region

#Region "Proprietà"
    Public ReadOnly Property Campione As Campione
        Get
            Return _campione
        End Get
    End Property

    Public ReadOnly Property L1 As Double
        Get
            Return _l1
        End Get
    End Property

    Public ReadOnly Property T1 As Double
        Get
            Return _t1
        End Get
    End Property

    Public ReadOnly Property L2 As Double
        Get
            Return _l2
        End Get
    End Property

    Public ReadOnly Property T2 As Double
        Get
            Return _t2
        End Get
    End Property

    ''' <summary>Λ* = Λ2 / Λ1^(1/θ*)</summary>
    Public ReadOnly Property Ls As Double
        Get
            Return _ls
        End Get
    End Property

    ''' <summary>θ* = θ2 / θ1</summary>
    Public ReadOnly Property Ts As Double
        Get
            Return _ts
        End Get
    End Property

    ''' <summary>
    ''' Media del campione (livelli 0-2) o media assegnata (livello 3).
    ''' </summary>
    Public ReadOnly Property Media As Double
        Get
            Return _media
        End Get
    End Property

    ''' <summary>η dell'ultimo CalcoloEta o della stima di livello 2 e 3.</summary>
    Public ReadOnly Property Eta As Double
        Get
            Return _eta
        End Get
    End Property

    Public ReadOnly Property Alfa As Double
        Get
            Return _alfa
        End Get
    End Property

    Public ReadOnly Property Epsilon As Double
        Get
            Return _epsilon
        End Get
    End Property

    Public ReadOnly Property DistribuzioneCorrente As TipoDistribuzione
        Get
            Return _distribuzione
        End Get
    End Property
#End Region

#Region "Stime"
    ''' <summary>
    ''' Azzera i risultati (NaN); il campione resta.
    ''' </summary>
    Public Sub Reset()
        _l1 = Double.NaN : _t1 = Double.NaN : _l2 = Double.NaN : _t2 = Double.NaN
        _ls = Double.NaN : _ts = Double.NaN : _media = Double.NaN : _eta = Double.NaN
        _alfa = Double.NaN : _epsilon = Double.NaN
    End Sub

    ''' <summary>
    ''' Gumbel con il metodo dei momenti (α = π/(σ·√6), ε = μ - 0.5772/α) oppure di massima
    ''' verosimiglianza (le equazioni risolte numericamente a partire dai momenti).
    ''' </summary>
    Public Sub StimaGumbel(ByVal tipo As TipoStima)
        _distribuzione = TipoDistribuzione.Gumbel
        RaiseEvent StimaAvviata(Me, EventArgs.Empty)
        If _campione.Dati.Count < MinDatiGumbel Then Fallita(MotivoDatiInsufficienti) : Return
        Dim media As Double = _campione.Media
        Dim sigma As Double = _campione.ScartoQuadratico
        If Not sigma > 0 Then Fallita(MotivoDatiInsufficienti) : Return
        Dim beta As Double = sigma * Math.Sqrt(6) / Math.PI
        Dim eps As Double = media - Eulero * beta
        If tipo <> TipoStima.Moment Then
            If Not RisolviGumbelMV(beta) Then Fallita(MotivoNonConvergenza) : Return
            ' ε = -β·ln(Σ exp(-x/β) / n), con i dati riferiti al minimo per non andare in underflow
            Dim xMin As Double = _campione.Dati.Min()
            eps = xMin - beta * Math.Log(_campione.Dati.Sum(Function(x) Math.Exp(-(x - xMin) / beta)) / _campione.Dati.Count)
        End If
        _alfa = 1 / beta
        _epsilon = eps
        _media = media
        RaiseEvent StimaCompletata(Me, New StimaCompletataEventArgs())
    End Sub

    ''' <summary>
    ''' Livello 0: Λ1, θ1, Λ2, θ2 tutti di massima verosimiglianza dal campione.
    ''' </summary>
    Public Sub StimaTcevLiv0()
        _distribuzione = TipoDistribuzione.TCEV
        RaiseEvent StimaAvviata(Me, EventArgs.Empty)
        If _campione.Dati.Count < MinDatiLiv0 Then Fallita(MotivoDatiInsufficienti) : Return
        Dim sigma As Double = _campione.ScartoQuadratico
        If Not sigma > 0 Then Fallita(MotivoDatiInsufficienti) : Return
        ' Partenza: la componente di base è la Gumbel dei momenti; la componente straordinaria
        ' parte da alcune coppie (Λ*, θ*) e si tiene la stima di verosimiglianza maggiore.
        Dim tg As Double = sigma * Math.Sqrt(6) / Math.PI
        Dim e1 As Double = _campione.Media - Eulero * tg
        ' Incognite: ε1 = θ1·ln Λ1, ln θ1, ε2 = θ2·ln Λ2, ln(θ* - 1): le posizioni ε restano nella
        ' scala dei dati, θ > 0 e θ2 > θ1.
        Dim f As Func(Of Double(), Double) =
            Function(q)
                Dim t1 As Double = Math.Exp(q(1)), t2 As Double = t1 * (1 + Math.Exp(q(3)))
                Return MenoLogVerosimiglianza(q(0) / t1, t1, q(2) / t2, t2)
            End Function
        Dim migliore() As Double = Nothing
        Dim fMigliore As Double = Double.PositiveInfinity
        For Each lsIniz As Double In {0.05, 0.5}
            For Each tsIniz As Double In {2.0, 4.0}
                Dim q0() As Double = {e1, Math.Log(tg), e1 + tsIniz * tg * Math.Log(lsIniz), Math.Log(tsIniz - 1)}
                Dim q() As Double = NelderMead(f, q0, tg)
                If q IsNot Nothing AndAlso f(q) < fMigliore Then migliore = q : fMigliore = f(q)
            Next
        Next
        If migliore Is Nothing Then Fallita(MotivoNonConvergenza) : Return
        Dim t1Stima As Double = Math.Exp(migliore(1)), t2Stima As Double = t1Stima * (1 + Math.Exp(migliore(3)))
        SetTcev(Math.Exp(migliore(0) / t1Stima), t1Stima, Math.Exp(migliore(2) / t2Stima), t2Stima)
        _ts = _t2 / _t1
        _ls = _l2 / Math.Pow(_l1, 1 / _ts)
        ' Un Λ infinito (componente collassata, θ → 0) non è una stima
        If Not ParametriValidi() Then Fallita(MotivoNonConvergenza) : Return
        _media = _campione.Media
        RaiseEvent StimaCompletata(Me, New StimaCompletataEventArgs())
    End Sub

    ''' <summary>
    ''' Livello 1: Λ* = ls e θ* = ts regionali; Λ1 e θ1 di massima verosimiglianza, poi
    ''' θ2 = θ*·θ1 e Λ2 = Λ*·Λ1^(1/θ*).
    ''' </summary>
    Public Sub StimaTcevLiv1(ByVal ls As Double, ByVal ts As Double)
        _distribuzione = TipoDistribuzione.TCEV
        RaiseEvent StimaAvviata(Me, EventArgs.Empty)
        If Not (ls > 0 AndAlso ts > 1) Then Fallita(MotivoParametriNonValidi) : Return
        If _campione.Dati.Count < MinDatiLiv1 Then Fallita(MotivoDatiInsufficienti) : Return
        Dim sigma As Double = _campione.ScartoQuadratico
        If Not sigma > 0 Then Fallita(MotivoDatiInsufficienti) : Return
        Dim tg As Double = sigma * Math.Sqrt(6) / Math.PI
        ' Incognite: ε1 = θ1·ln Λ1 e ln θ1; ln Λ2 = ln Λ* + ln Λ1 / θ*
        Dim f As Func(Of Double(), Double) =
            Function(q)
                Dim t1 As Double = Math.Exp(q(1))
                Return MenoLogVerosimiglianza(q(0) / t1, t1, Math.Log(ls) + q(0) / t1 / ts, ts * t1)
            End Function
        Dim q1() As Double = NelderMead(f, New Double() {_campione.Media - Eulero * tg, Math.Log(tg)}, tg)
        If q1 Is Nothing Then Fallita(MotivoNonConvergenza) : Return
        ImpostaTcev(Math.Exp(q1(0) / Math.Exp(q1(1))), Math.Exp(q1(1)), ls, ts)
        If Not ParametriValidi() Then Fallita(MotivoNonConvergenza) : Return
        _media = _campione.Media
        RaiseEvent StimaCompletata(Me, New StimaCompletataEventArgs())
    End Sub

    ''' <summary>
    ''' Livello 2: Λ*, θ* e Λ1 regionali; θ1 = media del campione / η.
    ''' </summary>
    Public Sub StimaTcevLiv2(ByVal ls As Double, ByVal ts As Double, ByVal l1 As Double)
        _distribuzione = TipoDistribuzione.TCEV
        RaiseEvent StimaAvviata(Me, EventArgs.Empty)
        If _campione.Dati.Count < MinDatiLiv2 Then Fallita(MotivoDatiInsufficienti) : Return
        StimaDaMedia(ls, ts, l1, _campione.Media)
    End Sub

    ''' <summary>
    ''' Livello 3: nessun campione; Λ*, θ*, Λ1 regionali e θ1 = media / η.
    ''' </summary>
    Public Sub StimaTcevLiv3(ByVal ls As Double, ByVal ts As Double, ByVal l1 As Double, ByVal media As Double)
        _distribuzione = TipoDistribuzione.TCEV
        RaiseEvent StimaAvviata(Me, EventArgs.Empty)
        StimaDaMedia(ls, ts, l1, media)
    End Sub

    ''' <summary>
    ''' Carica i parametri TCEV già stimati, senza stima e senza eventi.
    ''' </summary>
    Public Sub SetParametri(ByVal l1 As Double, ByVal t1 As Double, ByVal l2 As Double, ByVal t2 As Double)
        _distribuzione = TipoDistribuzione.TCEV
        SetTcev(l1, t1, l2, t2)
        _ts = t2 / t1
        _ls = l2 / Math.Pow(l1, 1 / _ts)
        _eta = Double.NaN
    End Sub

    ''' <summary>
    ''' Carica i parametri di Gumbel già stimati, senza stima e senza eventi.
    ''' </summary>
    Public Sub SetParametriGumbel(ByVal alfa As Double, ByVal eps As Double)
        _distribuzione = TipoDistribuzione.Gumbel
        _alfa = alfa
        _epsilon = eps
    End Sub
#End Region

#Region "Calcoli"
    ''' <summary>Probabilità di non superamento TCEV di x.</summary>
    Public Function CDF(ByVal x As Double) As Double
        Return Math.Exp(-_l1 * Math.Exp(-x / _t1) - _l2 * Math.Exp(-x / _t2))
    End Function

    ''' <summary>Probabilità di non superamento di Gumbel di x.</summary>
    Public Function CDFGumbel(ByVal x As Double) As Double
        Return Math.Exp(-Math.Exp(-_alfa * (x - _epsilon)))
    End Function

    ''' <summary>
    ''' Frattile TCEV del tempo di ritorno t (anni): F(x) = 1 - 1/t, per bisezione fino alla
    ''' precisione di macchina.
    ''' </summary>
    Public Function Frattile(ByVal t As Double) As Double
        Dim p As Double = 1 - 1 / t
        If Not (p > 0 AndAlso p < 1) Then Return Double.NaN
        ' h(x) = Λ1·exp(-x/θ1) + Λ2·exp(-x/θ2) decresce e vale c = -ln p nel frattile. Dove il
        ' termine maggiore vale c si ha h >= c; dove entrambi valgono al più c/2 si ha h <= c.
        Dim c As Double = -Math.Log(p)
        Dim xInf As Double = Math.Max(_t1 * Math.Log(_l1 / c), _t2 * Math.Log(_l2 / c))
        Dim xSup As Double = Math.Max(_t1 * Math.Log(2 * _l1 / c), _t2 * Math.Log(2 * _l2 / c))
        If Double.IsNaN(xInf) OrElse Double.IsNaN(xSup) Then Return Double.NaN
        For i As Integer = 1 To 2000
            Dim xMed As Double = (xInf + xSup) / 2
            If xMed <= xInf OrElse xMed >= xSup Then Exit For
            If _l1 * Math.Exp(-xMed / _t1) + _l2 * Math.Exp(-xMed / _t2) > c Then xInf = xMed Else xSup = xMed
        Next
        Return (xInf + xSup) / 2
    End Function

    ''' <summary>Frattile di Gumbel del tempo di ritorno t (anni).</summary>
    Public Function FrattileGumbel(ByVal t As Double) As Double
        Return _epsilon - Math.Log(-Math.Log(1 - 1 / t)) / _alfa
    End Function

    ''' <summary>
    ''' η = ln Λ1 + 0.5772 - T0, T0 = Σ(j>=1) (-1)^j·Λ*^j·Γ(j/θ*)/j!; la media della TCEV è θ1·η.
    ''' Il valore resta per FattoreCrescita.
    ''' </summary>
    Public Function CalcoloEta() As Double
        _eta = EtaDa(_l1, _ls, _ts)
        Return _eta
    End Function

    ''' <summary>
    ''' Fattore di crescita: frattile del tempo di ritorno t diviso la media θ1·η (η del
    ''' CalcoloEta precedente).
    ''' </summary>
    Public Function FattoreCrescita(ByVal t As Double) As Double
        Return Frattile(t) / (_t1 * _eta)
    End Function
#End Region

#Region "Metodi privati"
    Private Sub Fallita(ByVal motivo As String)
        Reset()
        RaiseEvent StimaFallita(Me, New StimaFallitaEventArgs(motivo))
    End Sub

    Private Sub SetTcev(ByVal l1 As Double, ByVal t1 As Double, ByVal l2 As Double, ByVal t2 As Double)
        _l1 = l1 : _t1 = t1 : _l2 = l2 : _t2 = t2
    End Sub

    ''' <summary>
    ''' Parametri da Λ1, θ1 e dai regionali: θ2 = θ*·θ1, Λ2 = Λ*·Λ1^(1/θ*).
    ''' </summary>
    Private Sub ImpostaTcev(ByVal l1 As Double, ByVal t1 As Double, ByVal ls As Double, ByVal ts As Double)
        SetTcev(l1, t1, ls * Math.Pow(l1, 1 / ts), ts * t1)
        _ls = ls : _ts = ts
    End Sub

    Private Function ParametriValidi() As Boolean
        For Each v As Double In {_l1, _t1, _l2, _t2}
            If Not (v > 0 AndAlso v < Double.PositiveInfinity) Then Return False
        Next
        Return True
    End Function

    ''' <summary>
    ''' Livelli 2 e 3: θ1 = media / η.
    ''' </summary>
    Private Sub StimaDaMedia(ByVal ls As Double, ByVal ts As Double, ByVal l1 As Double, ByVal media As Double)
        If Not (ls > 0 AndAlso ts > 1 AndAlso l1 > 0 AndAlso media > 0) Then Fallita(MotivoParametriNonValidi) : Return
        Dim eta As Double = EtaDa(l1, ls, ts)
        If Not eta > 0 Then Fallita(MotivoParametriNonValidi) : Return
        ImpostaTcev(l1, media / eta, ls, ts)
        If Not ParametriValidi() Then Fallita(MotivoParametriNonValidi) : Return
        _media = media
        _eta = eta
        RaiseEvent StimaCompletata(Me, New StimaCompletataEventArgs())
    End Sub

    Private Shared Function EtaDa(ByVal l1 As Double, ByVal ls As Double, ByVal ts As Double) As Double
        ' I termini si calcolano in logaritmi; la serie converge per θ* > 1.
        Dim t0 As Double = 0
        For j As Integer = 1 To 10000
            Dim termine As Double = Math.Exp(j * Math.Log(ls) + LnGamma(j / ts) - LnGamma(j + 1))
            t0 += If(j Mod 2 = 1, -termine, termine)
            If Not termine > 0.000000000000000001 * Math.Max(1, Math.Abs(t0)) Then Return Math.Log(l1) + Eulero - t0
        Next
        ' Con θ* vicino a 1 e Λ* > 1 i termini non calano in tempo utile: η non si calcola.
        Return Double.NaN
    End Function

    ''' <summary>
    ''' ln Γ(x) per x > 0 (approssimazione di Lanczos, g = 7).
    ''' </summary>
    Private Shared Function LnGamma(ByVal x As Double) As Double
        Static c() As Double = {0.99999999999980993, 676.5203681218851, -1259.1392167224028, 771.32342877765313,
                                -176.61502916214059, 12.507343278686905, -0.13857109526572012, 0.0000099843695780195716,
                                0.00000015056327351493116}
        If x < 0.5 Then Return Math.Log(Math.PI / Math.Sin(Math.PI * x)) - LnGamma(1 - x)
        x -= 1
        Dim a As Double = c(0)
        For i As Integer = 1 To 8
            a += c(i) / (x + i)
        Next
        Dim t As Double = x + 7.5
        Return 0.5 * Math.Log(2 * Math.PI) + (x + 0.5) * Math.Log(t) - t + Math.Log(a)
    End Function

    ''' <summary>
    ''' -ln L del campione per la TCEV; f(x) = F(x)·(Λ1/θ1·exp(-x/θ1) + Λ2/θ2·exp(-x/θ2)).
    ''' Riceve ln Λ1 e ln Λ2, così Λ molto grandi non vanno in overflow.
    ''' </summary>
    Private Function MenoLogVerosimiglianza(ByVal lnL1 As Double, ByVal t1 As Double, ByVal lnL2 As Double, ByVal t2 As Double) As Double
        Dim lnT1 As Double = Math.Log(t1), lnT2 As Double = Math.Log(t2)
        Dim somma As Double = 0
        For Each x As Double In _campione.Dati
            Dim a1 As Double = lnL1 - x / t1
            Dim a2 As Double = lnL2 - x / t2
            Dim b1 As Double = a1 - lnT1, b2 As Double = a2 - lnT2
            Dim m As Double = Math.Max(b1, b2)
            somma += -Math.Exp(a1) - Math.Exp(a2) + m + Math.Log(Math.Exp(b1 - m) + Math.Exp(b2 - m))
        Next
        Return -somma
    End Function

    ''' <summary>
    ''' Equazione di massima verosimiglianza di Gumbel in β = 1/α:
    ''' β - media + Σ x·exp(-x/β) / Σ exp(-x/β) = 0, crescente in β. Newton dentro un intervallo
    ''' che contiene la radice, con bisezione quando il passo ne esce.
    ''' </summary>
    Private Function RisolviGumbelMV(ByRef beta As Double) As Boolean
        Dim dati As List(Of Double) = _campione.Dati
        Dim media As Double = _campione.Media, xMin As Double = dati.Min()
        Dim g As Func(Of Double, Double()) =
            Function(b)
                Dim sw As Double = 0, swx As Double = 0, swx2 As Double = 0
                For Each x As Double In dati
                    Dim w As Double = Math.Exp(-(x - xMin) / b)
                    sw += w : swx += w * x : swx2 += w * x * x
                Next
                Dim mw As Double = swx / sw
                ' valore e derivata 1 + varianza pesata / β²
                Return {b - media + mw, 1 + (swx2 / sw - mw * mw) / (b * b)}
            End Function
        Dim inf As Double = beta, sup As Double = beta
        Do While g(inf)(0) > 0 : inf /= 2 : Loop
        Do While g(sup)(0) < 0 : sup *= 2 : Loop
        For i As Integer = 1 To My.Settings.MaxIterazioni
            Dim v() As Double = g(beta)
            If v(0) > 0 Then sup = beta Else inf = beta
            Dim nuovo As Double = beta - v(0) / v(1)
            If Not (nuovo > inf AndAlso nuovo < sup) Then nuovo = (inf + sup) / 2
            Dim passo As Double = Math.Abs(nuovo - beta)
            beta = nuovo
            If passo <= My.Settings.Tolleranza * beta Then Return True
        Next
        Return False
    End Function

    ''' <summary>
    ''' Minimo di f con il simplesso di Nelder-Mead, ripartendo dal minimo trovato finché un nuovo
    ''' simplesso non lo migliora. Arresto quando i valori del simplesso differiscono meno della
    ''' tolleranza relativa; Nothing se il limite di iterazioni si raggiunge prima. Il simplesso
    ''' iniziale si scosta di 0.2·scala sulle posizioni (indici pari) e di 0.2 sui logaritmi.
    ''' </summary>
    Private Shared Function NelderMead(ByVal f As Func(Of Double(), Double), ByVal q0() As Double, ByVal scala As Double) As Double()
        Dim maxIter As Integer = My.Settings.MaxIterazioni
        Dim tol As Double = My.Settings.Tolleranza
        Dim n As Integer = q0.Length
        Dim valuta As Func(Of Double(), Double) = Function(q)
                                                     Dim v As Double = f(q)
                                                     Return If(Double.IsNaN(v), Double.PositiveInfinity, v)
                                                 End Function
        Dim migliore() As Double = q0, fMigliore As Double = valuta(q0)
        Dim iter As Integer = 0
        Do
            Dim p(n)() As Double, fp(n) As Double
            For i As Integer = 0 To n
                p(i) = CType(migliore.Clone(), Double())
                If i > 0 Then p(i)(i - 1) += If(i Mod 2 = 1, 0.2 * scala, 0.2)
                fp(i) = valuta(p(i))
            Next
            Do
                Array.Sort(fp, p)
                If Math.Abs(fp(n) - fp(0)) <= tol * (Math.Abs(fp(0)) + tol) Then Exit Do
                If iter >= maxIter Then Return Nothing
                iter += 1
                Dim c(n - 1) As Double
                For i As Integer = 0 To n - 1
                    For k As Integer = 0 To n - 1
                        c(k) += p(i)(k) / n
                    Next
                Next
                Dim punto As Func(Of Double, Double()) = Function(coeff) c.Select(Function(ck, k) ck + coeff * (p(n)(k) - ck)).ToArray()
                Dim qr() As Double = punto(-1), fr As Double = valuta(qr)
                If fr < fp(0) Then
                    Dim qe() As Double = punto(-2), fe As Double = valuta(qe)
                    If fe < fr Then p(n) = qe : fp(n) = fe Else p(n) = qr : fp(n) = fr
                ElseIf fr < fp(n - 1) Then
                    p(n) = qr : fp(n) = fr
                Else
                    Dim qc() As Double = punto(If(fr < fp(n), -0.5, 0.5)), fc As Double = valuta(qc)
                    If fc < Math.Min(fr, fp(n)) Then
                        p(n) = qc : fp(n) = fc
                    Else
                        For i As Integer = 1 To n
                            For k As Integer = 0 To n - 1
                                p(i)(k) = p(0)(k) + 0.5 * (p(i)(k) - p(0)(k))
                            Next
                            fp(i) = valuta(p(i))
                        Next
                    End If
                End If
            Loop
            Dim miglioramento As Double = fMigliore - fp(0)
            migliore = p(0) : fMigliore = fp(0)
            If Double.IsInfinity(fMigliore) Then Return Nothing
            If miglioramento <= tol * (Math.Abs(fMigliore) + tol) Then Return migliore
        Loop
    End Function
#End Region

End Class
