Imports System.Globalization
Imports DormeTo.Common.Undo
Imports DormeTo.Hydrology.Runoff
Imports DormeTo.Hydrology.Runoff.Dialogs
Imports DormeTo.Hydrology.Runoff.Enums
Imports DormeTo.Hydrology.Runoff.Interfaces
Imports DormeTo.Hydrology.Runoff.UserControls
Imports Xunit

''' <summary>
''' Gli editor degli oggetti guidati come li guida il programma: creati, con l'oggetto assegnato
''' come fa Navigation, e usati attraverso i loro controlli.
''' </summary>
Public Class EditoriTests

#Region "Dati"
    ''' <summary>
    ''' One undo manager per test instance, since xUnit builds a new EditoriTests for each test;
    ''' objects linked through Collega and editors opened with SetData all share it.
    ''' </summary>
    Private ReadOnly _undo As New MainUndoRedo

    ''' <summary>
    ''' AddToHistory is Shared, so it is reset here before every test rather than once, whatever an
    ''' earlier test in the same process left behind.
    ''' </summary>
    Public Sub New()
        ' Senza un progetto (l'oggetto principale dell'undo) le modifiche non si registrano, come
        ' mentre Navigation apre un editor.
        MainUndoRedo.AddToHistory = False
    End Sub

    ''' <summary>
    ''' Returns the same instance after linking it to _undo, typed as T, so a New expression can be
    ''' linked and assigned in one line, e.g. Collega(New CurvaPioggia).
    ''' </summary>
    Private Function Collega(Of T As IBaseObject)(o As T) As T
        _undo.LinkToUndoMethod(o)
        Return o
    End Function

    ''' <summary>
    ''' Docks the control in a 900×700 form, shows it and pumps messages once, so work queued by
    ''' Show is handled before the test reads or clicks the control; the caller owns the returned
    ''' form and closes it inside Using.
    ''' </summary>
    Private Shared Function Ospita(c As Control) As Form
        Dim f As New Form With {.Size = New Size(900, 700)}
        c.Dock = DockStyle.Fill
        f.Controls.Add(c)
        f.Show()
        Application.DoEvents()
        Return f
    End Function

    ''' <summary>
    ''' Reads an editor's numeric text with the invariant culture, so "30.5" parses as 30.5; text
    ''' that is not a number throws FormatException and fails the test.
    ''' </summary>
    Private Shared Function Numero(t As TextBox) As Double
        Return Double.Parse(t.Text, CultureInfo.InvariantCulture)
    End Function

    ''' <summary>
    ''' Builds a station with three series of 30 values each, for durations 60, 180 and 360, from a
    ''' fixed seed, so every run produces identical data and identical computed results.
    ''' </summary>
    Private Function NuovaStazione() As StazioneMisura
        Dim st = Collega(New StazioneMisura)
        st.Nome = "Stazione"
        ' Long is needed because the product in the loop reaches about 2147483646 × 48271 ≈
        ' 1.04e14, beyond the Integer range.
        Dim seme As Long = 12345
        For Each durata As Integer In {60, 180, 360}
            Dim s As SerieOsservazioni = st.AddSerie()
            s.Durata = durata
            For i As Integer = 1 To 30
                ' Multiplicative congruential step modulo the prime 2^31 − 1; with a non-zero seed
                ' it never yields 0 and stays below the modulus, so u lies strictly between 0 and
                ' 1 and both logarithms below are finite.
                seme = (seme * 48271) Mod 2147483647
                Dim u As Double = seme / 2147483647.0
                ' 20 − 8·ln(−ln u) is the inverse Gumbel distribution with location 20 and scale
                ' 8, then scaled by (durata/60)^0.3: factor 1 for 60, 3^0.3 ≈ 1.39 for 180 and
                ' 6^0.3 ≈ 1.71 for 360, so longer durations get larger values.
                s.Dati.Add((20 - 8 * Math.Log(-Math.Log(u))) * (durata / 60) ^ 0.3)
            Next
        Next
        Return st
    End Function

    ''' <summary>
    ''' Three points lying exactly on h = a·t^n at t = 1, 2 and 4; Curva(30, 0.5) gives heights 30,
    ''' about 42.43 and 60, so a power-law fit recovers a and n.
    ''' </summary>
    Private Function Curva(a As Double, n As Double) As CurvaPioggia
        Dim c = Collega(New CurvaPioggia)
        For Each t As Double In {1, 2, 4}
            c.AddPunto(t, a * t ^ n)
        Next
        Return c
    End Function

    ''' <summary>
    ''' Chiude le finestre modali (il MessageBox) che l'azione apre, come farebbe l'utente.
    ''' </summary>
    Private Shared Sub ChiudendoIModali(azione As Action)
        ' A Windows Forms timer ticks on the UI thread only while a message loop runs; the modal
        ' dialog's own loop keeps it ticking, so a tick closes every open modal form and the
        ' blocked action can return.
        Dim t As New Timer With {.Interval = 200}
        AddHandler t.Tick, Sub()
                               ' ToList takes a snapshot because Close removes forms from
                               ' Application.OpenForms during the loop.
                               For Each f As Form In Application.OpenForms.Cast(Of Form).Where(Function(x) x.Modal).ToList()
                                   f.Close()
                               Next
                           End Sub
        t.Start()
        Try
            azione()
        Finally
            ' Disposing stops the timer even if the action throws, so it cannot close modal forms
            ' opened by later code.
            t.Dispose()
        End Try
    End Sub
#End Region

    <Fact>
    Public Sub OgniEditore_SiApreSuUnOggettoCalcolato_EdEUnICtrl()
        ' One object of every kind, chained: the station feeds the Gumbel and TCEV analyses,
        ' Gumbel feeds the statistical curve, two curves form the combination, c1 feeds the
        ' pluviogram and that feeds the SCS hydrograph.
        Dim st = NuovaStazione()
        Dim gumbel = Collega(New ElabGumbel With {.Dati = st})
        Dim tcev = Collega(New ElabTcev_Liv0 With {.Dati = st})
        Dim liv3 = Collega(New ElabTcev_Liv3)
        liv3.AggiungiElaborazione(60).SetLiv3(0.3, 2.5, 20, 40, String.Empty, False)
        Dim c1 = Curva(30, 0.5)
        Dim diretta = Collega(New CurvaPioggiaDiretta)
        diretta.Set_a(30) : diretta.Set_n(0.5)
        Dim stat = Collega(New CurvaPioggiaStat With {.TempoDiRitorno = 100, .ElabPioggia = gumbel})
        Dim comb = Collega(New CombinazioneCurve)
        comb.AddCurva(New List(Of ICurvaPioggia) From {c1, Curva(40, 0.5)})
        comb.RipartisciPesi()
        Dim pluv = Collega(New Pluviogramma(c1, 1, 10, PosizionePicco.Centrale))
        Dim scs = Collega(New SCSCN(pluv, 0, 80, 10, 0.5, 10))
        Dim oss = Collega(New PluvOsservato(10))
        oss.Pluviogramma.AddRange({1.0, 3, 2})
        ' Every chained object must already be computed, so the editors below open on computed
        ' data rather than on empty results.
        Assert.True(gumbel.IsCalcolato AndAlso tcev.IsCalcolato AndAlso stat.CurvaCalcolata AndAlso comb.CurvaCalcolata AndAlso scs.IsIdrogrammaCalcolato)
        ' The same collection is the source list of the combination and pluviogram editors, and of
        ' SelezioneOggetti and SelMultipla below.
        Dim curve As New BaseObjectCollection(Of ICurvaPioggia) From {c1, diretta, stat, comb}

        Dim editori As New List(Of Control) From {
            New PioggiaUser With {.Curva = c1},
            New PioggiaDirettaUser With {.Curva = diretta},
            New PioggiaStatUser With {.Curva = stat, .Elaborazioni = New BaseObjectCollection(Of IElaborazione) From {gumbel}},
            New CombCurveUser With {.Curve = comb, .CurveSorgenti = curve},
            New PluvUser With {.CurvePioggia = curve, .Pluv = pluv},
            New ScsUser With {.Pluviogrammi = New BaseObjectCollection(Of IPluviogramma) From {pluv}, .ScsCN = scs}}
        ' These editors get their object and the undo manager through SetData instead of
        ' properties; for the station, SetStartTab is given the ID of its second series.
        Dim po As New PluvOsservUser : po.SetData(oss, _undo) : editori.Add(po)
        Dim su As New StazUser : su.SetData(st, _undo) : su.SetStartTab(st.SerieDati(1).ID) : editori.Add(su)
        Dim gu As New GumbelUser : gu.SetData(gumbel, _undo) : editori.Add(gu)
        Dim tu As New TcevUser : tu.SetData(tcev, _undo) : tu.SetStartTab(Guid.Empty) : editori.Add(tu)
        Dim t3 As New Tcev3User : t3.SetData(liv3, _undo) : t3.SetStartTab(Guid.Empty) : editori.Add(t3)
        Dim errori As New List(Of Exception)
        ' Exceptions thrown inside event handlers while the forms are shown and pumped arrive
        ' through Application.ThreadException; they are collected and checked at the end instead
        ' of being lost.
        Dim gestore As Threading.ThreadExceptionEventHandler = Sub(s, e) errori.Add(e.Exception)
        AddHandler Application.ThreadException, gestore
        Try
            For Each c In editori
                ' Every editor must implement ICtrl, the interface through which ChangeRef is
                ' observed in another test.
                Assert.IsAssignableFrom(Of ICtrl)(c)
                ' Closing the form and disposing it through Using also disposes the docked editor,
                ' so each editor is opened and torn down in turn.
                Using f = Ospita(c)
                    f.Close()
                End Using
            Next
            ' Le pagine delle opzioni e le finestre di dialogo.
            Dim altri As New List(Of Control) From {New OpzDefaultValue}
            ' One options page per TipoGrafico value, so a value added to the enum is covered
            ' without changing the test.
            For Each tipo As TipoGrafico In [Enum].GetValues(GetType(TipoGrafico))
                altri.Add(New OpzGrafico(tipo))
            Next
            For Each c In altri
                Using f = Ospita(c)
                    f.Close()
                End Using
            Next
            ' Dialogs are shown modeless with Show and closed after one round of messages, so none
            ' blocks waiting for an answer.
            Dim dialoghi As New List(Of Form) From {
                New Decimali(TipoCifreDecimali.Tempo, 1.5, New NumberFormatInfo),
                New DescrOggetto(st, 5000),
                New SelezioneOggetti(curve, c1),
                New SelMultipla(curve, New List(Of IBaseObject) From {c1}, comb),
                New CalcoliStat(tcev.Elaborazioni(0).CalcTcev),
                New ConfermaImpGrafico}
            For Each d In dialoghi
                d.Show()
                Application.DoEvents()
                d.Close()
            Next
        Finally
            ' The handler is on a Shared event, so it is removed even when an assertion fails, or
            ' it would keep collecting for later tests.
            RemoveHandler Application.ThreadException, gestore
        End Try
        ' Checked only after the handler is removed, so a failure here reports what the editors
        ' threw.
        Assert.Empty(errori)
    End Sub

    <Fact>
    Public Sub PluvUser_DurataEIntervallo_TabellaEAltezzaTotale_ENome()
        Dim c = Curva(30, 0.5)
        ' Only the curve is set; duration and interval come from the editor's controls below.
        Dim pluv = Collega(New Pluviogramma With {.Pioggia = c})
        Dim pu As New PluvUser With {.CurvePioggia = New BaseObjectCollection(Of ICurvaPioggia) From {c}, .Pluv = pluv}
        Using f = Ospita(pu)
            Assert.Equal(c.Nome, pu.txtCurvaPioggia.Text)
            ' Interval 10 with duration 1 yields 6 rows and a total height of 30, which is a·1^0.5
            ' for the curve built with a = 30.
            pu.nudIntervallo.Value = 10
            pu.txtDurata.Text = "1"
            Assert.Equal(6, pu.lvwPluviogramma.Items.Count)
            Assert.Equal("6", pu.txtNumeroPunti.Text)
            ' Precision 1 compares the values rounded to one decimal place.
            Assert.Equal(30, Numero(pu.txtAltezzaTotale), 1)
            ' Il tipo scelto nella lista resta quello del pluviogramma.
            pu.cmbTipo.SelectedIndex = 1
            Assert.Equal(PosizionePicco.Iniziale, pluv.Tipo)
            Assert.Equal(1, pu.cmbTipo.SelectedIndex)
            pu.txtNome.Text = "Nuovo"
            Assert.Equal("Nuovo", pluv.Nome)
            f.Close()
        End Using
        ' L'editor chiuso si stacca dal pluviogramma.
        Assert.Null(pluv.PluviogrammaCalcolato(False))
        Assert.Null(pluv.PluviogrammaErrore(False))
    End Sub

    <Fact>
    Public Sub ScsUser_TabellaEQmax_ScollegaSvuotaESollevaChangeRef()
        Dim pluv = Collega(New Pluviogramma(Curva(30, 0.5), 1, 10, PosizionePicco.Centrale))
        Dim scs = Collega(New SCSCN(pluv, 0, 80, 10, 0.5, 10))
        Dim su As New ScsUser With {.Pluviogrammi = New BaseObjectCollection(Of IPluviogramma) From {pluv}, .ScsCN = scs}
        Using f = Ospita(su)
            ' One row per hydrograph ordinate.
            Assert.Equal(scs.Portata.Count, su.ListViewIdrogramma.Items.Count)
            ' QMax is expected with as many decimals as the nbDecPortate setting, in the invariant
            ' culture; with 2 decimals, 12.3456 would read "12.35".
            Assert.Equal(scs.QMax.ToString("F" & DormeTo.Hydrology.Runoff.My.MySettings.Default.nbDecPortate.ToString(), CultureInfo.InvariantCulture), su.TextBoxQMax.Text)
            Assert.Equal(pluv.Nome, su.ToolStripTextBoxPluviogramma.Text)
            Assert.True(su.ToolStripButtonAnnullaSelezione.Enabled)
            Dim riferimenti As New List(Of Object)
            ' Records the sender of each ChangeRef the editor raises.
            AddHandler CType(su, ICtrl).ChangeRef, Sub(s, e) riferimenti.Add(s)
            ' Removing the selected pluviogram must unlink it from the hydrograph, raise ChangeRef
            ' exactly once with Nothing as sender, clear the name box and disable the button,
            ' since nothing is left to remove.
            su.ToolStripButtonAnnullaSelezione.PerformClick()
            Assert.Null(scs.InputPioggia)
            Assert.Equal(New Object() {Nothing}, riferimenti.ToArray())
            Assert.Equal("", su.ToolStripTextBoxPluviogramma.Text)
            Assert.False(su.ToolStripButtonAnnullaSelezione.Enabled)
            f.Close()
        End Using
        ' IdrogrammaCalcolato(False) must return Nothing once the editor has been disposed.
        Assert.Null(scs.IdrogrammaCalcolato(False))
    End Sub

    <Fact>
    Public Sub PioggiaUser_TrePunti_MostraAEN()
        Dim c = Collega(New CurvaPioggia)
        Dim pu As New PioggiaUser With {.Curva = c}
        Using f = Ospita(pu)
            ' Heights 20, 40 and 80 at durations 60, 120 and 240: each doubling of duration
            ' doubles the height, so the fitted n is 1, and a is 20, the height at 60.
            For Each p In {(60, "20"), (120, "40"), (240, "80")}
                pu.DurataNumericUpDown.Value = p.Item1
                pu.TextBoxAltezza.Text = p.Item2
                pu.AddToolStripButton.PerformClick()
            Next
            Assert.Equal(3, pu.ListView1.Items.Count)
            Assert.Equal(20, Numero(pu.TextBoxA), 2)
            Assert.Equal(1, Numero(pu.TextBoxN), 2)
            ' The graph button is enabled once the curve has points.
            Assert.True(pu.GraficoToolStripButton.Enabled)
            f.Close()
        End Using
    End Sub

    <Fact>
    Public Sub PioggiaUser_SenzaCurva_IlPuntoAggiuntoSiVedeInTabella()
        Dim pu As New PioggiaUser
        Using f = Ospita(pu)
            pu.DurataNumericUpDown.Value = 60
            pu.TextBoxAltezza.Text = "20"
            pu.AddToolStripButton.PerformClick()
            Assert.Equal(1, pu.ListView1.Items.Count)
            f.Close()
        End Using
    End Sub

    <Fact>
    Public Sub CombCurveUser_ModificaUnPeso()
        ' Both curves have n = 1, with a = 20 and a = 40, so the combination's a is the weighted
        ' mean of 20 and 40.
        Dim c1 = Curva(20, 1), c2 = Curva(40, 1)
        Dim comb = Collega(New CombinazioneCurve)
        comb.AddCurva(New List(Of ICurvaPioggia) From {c1, c2})
        ' Equal weights, 50 each as checked below, give a = 0.5·20 + 0.5·40 = 30.
        comb.RipartisciPesi()
        Dim cu As New CombCurveUser With {.Curve = comb, .CurveSorgenti = New BaseObjectCollection(Of ICurvaPioggia) From {c1, c2}}
        Using f = Ospita(cu)
            Assert.Equal(30, Numero(cu.TextBoxA), 2)
            ' The weight box edits the selected rows.
            cu.ListView1.Items(1).Selected = True
            cu.PesoTextBox.Text = "150"
            ' Oltre 100 il peso è rifiutato.
            Assert.Equal(50, comb.Serie(1).Peso)
            ' Row 1 is still selected, so its weight becomes 0; then only row 0 is selected and
            ' gets 100, leaving a = 1·20 + 0·40 = 20.
            cu.PesoTextBox.Text = "0"
            cu.ListView1.Items(0).Selected = True
            cu.ListView1.Items(1).Selected = False
            cu.PesoTextBox.Text = "100"
            ' The weight column is looked up by the subitem key "XXX".
            Assert.Equal("100", cu.ListView1.Items(0).SubItems("XXX").Text)
            Assert.Equal(20, comb.a, 6)
            Assert.Equal(20, Numero(cu.TextBoxA), 2)
            f.Close()
        End Using
    End Sub

    <Fact>
    Public Sub PioggiaStatUser_TempoDiRitorno10()
        Dim gumbel = Collega(New ElabGumbel With {.Dati = NuovaStazione()})
        Dim stat = Collega(New CurvaPioggiaStat With {.TempoDiRitorno = 100, .ElabPioggia = gumbel})
        ' Height at duration 1 for return period 100, taken before the editor opens, to compare
        ' with the value after the change.
        Dim h100 = stat.AltezzaPioggia(1)
        Dim pu As New PioggiaStatUser With {.Curva = stat, .Elaborazioni = New BaseObjectCollection(Of IElaborazione) From {gumbel}}
        Using f = Ospita(pu)
            ' The 10-year button writes the return period to both the text box and the curve; a
            ' shorter return period must give a lower height.
            pu.T10RadioButton.PerformClick()
            Assert.Equal("10", pu.TempoRitornoTextBox.Text)
            Assert.Equal(10, stat.TempoDiRitorno)
            Assert.True(stat.AltezzaPioggia(1) < h100)
            Assert.Equal(3, pu.ListView1.Items.Count)
            ' The shown a matches the curve's a to one decimal.
            Assert.Equal(stat.a, Numero(pu.TextBoxA), 1)
            f.Close()
        End Using
    End Sub

    <Fact>
    Public Sub StazUser_AggiungeUnaSchedaSerie()
        Dim st = NuovaStazione()
        Dim su As New StazUser
        su.SetData(st, _undo)
        Using f = Ospita(su)
            ' One tab per series of the station.
            Assert.Equal(3, su.TabControl1.TabPages.Count)
            su.AddSerieToolStripButton.PerformClick()
            Assert.Equal(4, su.TabControl1.TabPages.Count)
            Assert.Equal(4, st.SerieDati.Count)
            ' The new tab is selected and its Tag holds the series just added, the fourth.
            Assert.Same(st.SerieDati(3), su.TabControl1.SelectedTab.Tag)
            f.Close()
        End Using
    End Sub

    <Fact>
    Public Sub GumbelUser_CambiaMetodo()
        Dim gumbel = Collega(New ElabGumbel With {.Dati = NuovaStazione()})
        Dim gu As New GumbelUser
        gu.SetData(gumbel, _undo)
        Using f = Ospita(gu)
            ' Alfa is read after switching to the method of moments, so the comparison below is
            ' between the two estimation methods.
            gu.MomentiRadioButton.Checked = True
            Dim alfaMomenti = CType(gumbel.Elaborazioni(0), StatisticaGumbel).DatiDistribuzione.Alfa
            ' Switching to MV updates the analysis type and recomputes the first statistic, so its
            ' alfa differs.
            gu.MVRadioButton.Checked = True
            Assert.Equal(DormeTo.HydrologicRisk.Tcev.Enums.TipoStima.MV, gumbel.Tipo)
            Assert.NotEqual(alfaMomenti, CType(gumbel.Elaborazioni(0), StatisticaGumbel).DatiDistribuzione.Alfa)
            Assert.Equal(3, gu.TabControl1.TabPages.Count)
            f.Close()
        End Using
    End Sub

    <Fact>
    Public Sub Tcev3User_RifiutaUnaDurataGiaPresente()
        Dim liv3 = Collega(New ElabTcev_Liv3)
        ' One analysis, for duration 60, already exists and shows as a single tab.
        liv3.AggiungiElaborazione(60)
        Dim tu As New Tcev3User
        tu.SetData(liv3, _undo)
        Using f = Ospita(tu)
            Assert.Equal(1, tu.TabControl1.TabPages.Count)
            tu.DurataNumericUpDown.Value = 60
            ' A duplicate duration opens a modal message; ChiudendoIModali dismisses it so the
            ' click returns, and neither a tab nor an analysis is added.
            ChiudendoIModali(Sub() tu.AddElabToolStripButton.PerformClick())
            Assert.Equal(1, tu.TabControl1.TabPages.Count)
            Assert.Single(liv3.Elaborazioni)
            tu.DurataNumericUpDown.Value = 180
            ' Not wrapped: a new duration must be added without any modal, and a modal here would
            ' block the test.
            tu.AddElabToolStripButton.PerformClick()
            Assert.Equal(2, tu.TabControl1.TabPages.Count)
            Assert.Equal(2, liv3.Elaborazioni.Count)
            f.Close()
        End Using
        ' ElaborazioneModificata(False) must return Nothing once the editor has been disposed.
        Assert.Null(liv3.ElaborazioneModificata(False))
    End Sub

    <Fact>
    Public Sub StatTcev3User_ParametriRegionali_DannoLsTsL1_EStimano()
        ' Points the regions library at a fresh file in the temp folder, named by a GUID, so the
        ' test neither reads nor overwrites existing regional data.
        DormeTo.Hydrology.RegioniTcev.My.MySettings.Default("FileDati") = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".rgn")
        Dim r As New DormeTo.Hydrology.RegioniTcev.Regioni
        Dim z = r.AddZona()
        z.Nome = "Z1"
        ' Zone Z1 gets the pair 0.418, 2.154 and a subzone with L1 24, all at duration 60; saving
        ' makes them available to the Selezione dialog.
        z.Add_LsTs(60, 0.418, 2.154)
        z.AddSottozona().Add_L1(60, 24)
        r.Save()
        Dim liv3 = Collega(New ElabTcev_Liv3)
        Dim stat = liv3.AggiungiElaborazione(60)
        Dim tu As New Tcev3User
        tu.SetData(liv3, _undo)
        Using f = Ospita(tu)
            Dim su = CType(tu.TabControl1.TabPages(0).Controls(0), StatTcev3User)
            ' Mean 40, the same value as the single sample of the level-2 comparison below.
            su.MediaTextBox.Text = "40"
            ' Nella Selezione si sceglie cio' che l'utente puo' scegliere, poi OK.
            Dim t As New Timer With {.Interval = 200}
            AddHandler t.Tick, Sub()
                                   For Each d In Application.OpenForms.OfType(Of DormeTo.Hydrology.RegioniTcev.Dialogs.Selezione)().ToList()
                                       d.ZonaCombo.SelectedIndex = 0
                                       If d.SottozonaCombo.Enabled Then d.SottozonaCombo.SelectedIndex = 0
                                       d.OkButton.PerformClick()
                                   Next
                               End Sub
            t.Start()
            Try
                su.SelRegToolStripButton.PerformClick()
            Finally
                t.Dispose()
            End Try
            ' L1 = 24 comes from the subzone, and the statistic becomes computed once the regional
            ' parameters arrive.
            Assert.Equal(24, Numero(su.L1TextBox), 3)
            Assert.True(stat.IsCalcolato)
            ' Theta1 = media / eta, come al livello 2 con gli stessi parametri.
            Dim liv2 As New DormeTo.HydrologicRisk.Tcev.Tcev
            liv2.Campione.AddDato(40)
            liv2.StimaTcevLiv2(0.418, 2.154, 24)
            Assert.Equal(liv2.T1, stat.DatiDistribuzione.T1, 9)
            f.Close()
        End Using
        ' Deletes the region file at the path the library reports, the temp file set above.
        IO.File.Delete(DormeTo.Hydrology.RegioniTcev.Regioni.Percorso)
    End Sub

    <Fact>
    Public Sub DescrUser_MostraLaPrimaRigaIntera()
        Dim st = NuovaStazione()
        Dim du As New DescrUser
        st.Descrizione = "Prima riga" & Environment.NewLine & "seconda"
        ' Not hosted in a form: setting Element fills the text box directly.
        du.Element = st
        ' The first line followed by "..."; when the first line is empty only "..." remains.
        Assert.Equal("Prima riga...", du.TextBoxDescrizione.Text)
        st.Descrizione = Environment.NewLine & "seconda"
        du.Element = st
        Assert.Equal("...", du.TextBoxDescrizione.Text)
    End Sub

    <Fact>
    Public Sub OpzDefaultValue_SalvaIlValoreCambiato()
        Dim impostazioni = DormeTo.Hydrology.Runoff.My.MySettings.Default
        ' The original value is kept to restore in Finally, since settings persist outside the
        ' test.
        Dim prima = impostazioni.default_intPluviogramma
        Try
            Using f = Ospita(New OpzDefaultValue)
                Dim pagina = CType(f.Controls(0), OpzDefaultValue)
                Assert.Equal(prima, CInt(pagina.IntervalloNumericUpDown.Value))
                ' Always a different value (7, or 8 when it was already 7), so the change event
                ' fires.
                pagina.IntervalloNumericUpDown.Value = If(prima = 7, 8, 7)
                ' Reload discards unsaved values and rereads the stored ones, so the equality
                ' proves the page saved on change.
                impostazioni.Reload()
                Assert.Equal(CInt(pagina.IntervalloNumericUpDown.Value), impostazioni.default_intPluviogramma)
                f.Close()
            End Using
        Finally
            ' Restored and saved even if an assertion fails.
            impostazioni.default_intPluviogramma = prima
            impostazioni.Save()
        End Try
    End Sub

    <Fact>
    Public Sub Decimali_OK_SalvaIDecimali()
        Dim impostazioni = DormeTo.Hydrology.Runoff.My.MySettings.Default
        Dim prima = impostazioni.nbDecTempi
        ' Dot separator, so the expected preview text is built with a known format.
        Dim nfi As New NumberFormatInfo With {.NumberDecimalSeparator = "."}
        Try
            Using d As New Decimali(TipoCifreDecimali.Tempo, 1.23456, nfi)
                d.Show()
                Application.DoEvents()
                ' Always a change (4, or 3 when it was already 4); with 4 decimals the preview of
                ' 1.23456 reads "1.2346".
                d.NumericUpDown1.Value = If(prima = 4, 3, 4)
                Assert.Equal(1.23456.ToString("F" & d.NumericUpDown1.Value.ToString(), nfi), d.TextBox1.Text)
                d.OK_Button.PerformClick()
                Assert.Equal(DialogResult.OK, d.DialogResult)
                ' As above, Reload proves that OK saved the number of decimals.
                impostazioni.Reload()
                Assert.Equal(CInt(d.NumericUpDown1.Value), impostazioni.nbDecTempi)
            End Using
        Finally
            impostazioni.nbDecTempi = prima
            impostazioni.Save()
        End Try
    End Sub

    <Fact>
    Public Sub CombCurveUser_ApertoSuUnaCombinazione_AbilitaEliminaTuttiERipartisci_EChiudeIlGraficoConSe()
        Dim c1 = Curva(20, 1), c2 = Curva(40, 1)
        Dim comb = Collega(New CombinazioneCurve)
        comb.AddCurva(New List(Of ICurvaPioggia) From {c1, c2})
        comb.RipartisciPesi()
        Dim cu As New CombCurveUser With {.Curve = comb, .CurveSorgenti = New BaseObjectCollection(Of ICurvaPioggia) From {c1, c2}}
        Using f = Ospita(cu)
            Assert.Equal(2, cu.ListView1.Items.Count)
            Assert.True(cu.DeleteAllToolStripButton.Enabled)
            Assert.True(cu.RipartisciPesiToolStripButton.Enabled)
            ' Counts graph windows already open, since earlier tests may have left some.
            Dim prima = Application.OpenForms.OfType(Of DormeTo.Hydrology.Common.HydrologicGraph.UserControls.FormGrafico)().Count()
            ' PerformButtonClick clicks the button part of the split button, opening one graph
            ' window.
            cu.GraficoToolStripButton.PerformButtonClick()
            Application.DoEvents()
            Assert.Equal(prima + 1, Application.OpenForms.OfType(Of DormeTo.Hydrology.Common.HydrologicGraph.UserControls.FormGrafico)().Count())
            ' Come quando Navigation passa a un altro nodo: l'editor si chiude, la finestra resta aperta.
            cu.Dispose()
            Application.DoEvents()
            Assert.Equal(prima, Application.OpenForms.OfType(Of DormeTo.Hydrology.Common.HydrologicGraph.UserControls.FormGrafico)().Count())
            f.Close()
        End Using
    End Sub

    <Fact>
    Public Sub StatTcev3User_NonCalcolata_DopoModificaEAnnulla_RiportaIParametri_GraficoECalcoliRestanoSpenti()
        Dim liv3 = Collega(New ElabTcev_Liv3)
        Dim stat = liv3.AggiungiElaborazione(60)
        Dim tu As New Tcev3User
        tu.SetData(liv3, _undo)
        Using f = Ospita(tu)
            Dim su = CType(tu.TabControl1.TabPages(0).Controls(0), StatTcev3User)
            ' Never computed, so the graph button is off from the start.
            Assert.False(stat.IsCalcolato)
            Assert.False(su.GraficoToolStripButton.Enabled)
            Dim ls As String = su.LsTextBox.Text
            ' Edit, change Ls, then cancel: the previous text must come back, and graph and
            ' calculations stay off because nothing was computed.
            su.EditToolStripButton.PerformClick()
            su.LsTextBox.Text = "0.5"
            su.CancelToolStripButton.PerformClick()
            Assert.Equal(ls, su.LsTextBox.Text)
            Assert.True(su.EditToolStripButton.Enabled)
            Assert.False(su.GraficoToolStripButton.Enabled)
            Assert.False(su.CalcoliToolStripButton.Enabled)
            f.Close()
        End Using
    End Sub

    <Fact>
    Public Sub StatTcevUser_ModificaEAnnulla_RiportaIParametriDellaStatistica()
        Dim tcev = Collega(New ElabTcev_Liv1 With {.Dati = NuovaStazione()})
        Dim tu As New TcevUser
        tu.SetData(tcev, _undo)
        Using f = Ospita(tu)
            ' The first tab hosts the statistic editor of the first analysis.
            Dim su = CType(tu.TabControl1.TabPages(0).Controls(0), StatTcevUser)
            Dim ls As String = su.LsTextBox.Text
            su.EditToolStripButton.PerformClick()
            ' Cancel after an edit must restore Ls from the statistic.
            su.LsTextBox.Text = "0.5"
            su.CancelToolStripButton.PerformClick()
            Assert.Equal(ls, su.LsTextBox.Text)
            f.Close()
        End Using
    End Sub

End Class
