Imports Xunit
Imports DormeTo.Hydrology.RegioniTcev.Dialogs
Imports DormeTo.Hydrology.RegioniTcev.Enums

Public Class DialogsTests

    <Fact>
    Sub Selezione_tre_parametri_restituisce_Ls_Ts_L1_della_zona_scelta()
        ' A fresh data file isolates this test, so Selezione reads only the regions saved below.
        NuovoFileDati()
        Dim r As New Regioni
        ' Zone 0 has Ls/Ts at 60 min but no subzone. Zone "B" at index 1 has both Ls/Ts and a
        ' subzone L1 at 60 min.
        r.AddZona().Add_LsTs(60, 9, 9)
        Dim z = r.AddZona()
        z.Nome = "B"
        z.Add_LsTs(60, 20.5, 0.3)
        z.AddSottozona().Add_L1(60, 0.25)
        r.Save()

        Using d As New Selezione(NumParametriReg.TreParametri, 60)
            d.Show()
            d.ZonaCombo.SelectedIndex = 1
            ' With only the zone chosen, OK stays disabled, because the third parameter, L1, comes
            ' from a subzone.
            Assert.False(d.OkButton.Enabled)
            d.SottozonaCombo.SelectedIndex = 0

            Assert.True(d.OkButton.Enabled)
            Assert.Equal("B", d.RetZonaNome)
            Assert.Equal(20.5, d.RetLs)
            Assert.Equal(0.3, d.RetTs)
            Assert.Equal(0.25, d.RetL1)
            Assert.Equal(60, d.RetDurata)
        End Using
    End Sub

    <Fact>
    Sub Selezione_tre_parametri_senza_Ls_Ts_della_zona_non_accetta_il_solo_L1()
        ' The zone has Ls/Ts only at 180 min, while its subzone has L1 at 60 and at 0, so the
        ' requested 60 min finds L1 but no Ls/Ts.
        NuovoFileDati()
        Dim r As New Regioni
        Dim z = r.AddZona()
        z.Add_LsTs(180, 20.5, 0.3)
        Dim sz = z.AddSottozona()
        sz.Add_L1(60, 0.25)
        sz.Add_L1(0, 0.2)
        r.Save()

        Using d As New Selezione(NumParametriReg.TreParametri, 60)
            d.Show()
            d.ZonaCombo.SelectedIndex = 0
            d.SottozonaCombo.SelectedIndex = 0

            ' L1 for 60 min is read, but without the zone's Ls/Ts at that duration the choice
            ' cannot be confirmed.
            Assert.Equal(0.25, d.RetL1)
            Assert.False(d.OkButton.Enabled)
            Assert.False(d.SingleDurationCheck.Enabled)
        End Using
    End Sub

    <Fact>
    Sub EditZona_aggiunge_Ls_Ts_e_segna_il_numero_non_valido()
        Dim z As New Zona
        Using f As New EditZona(z)
            f.Show()
            ' The editor stores the pair under 60 min, which the zone indexer then returns as Ls.
            f.LsTextBox.Text = "20.5"
            f.TsTextBox.Text = "0.3"
            f.AddButton.PerformClick()
            Assert.Equal(20.5, z(60))
            Assert.Equal(1, f.ListView1.Items.Count)

            ' A non-numeric Ls sets an error on the text box and leaves the stored 20.5 unchanged.
            f.LsTextBox.Text = "x"
            f.AddButton.PerformClick()
            Assert.NotEqual("", f.ErrorProvider1.GetError(f.LsTextBox))
            Assert.Equal(20.5, z(60))
        End Using
    End Sub

    <Fact>
    Sub EditSottozona_aggiunge_L1_per_una_durata_della_zona()
        Dim z As New Zona
        z.Add_LsTs(60, 20.5, 0.3)
        Dim sz = z.AddSottozona()
        Using f As New EditSottozona(sz)
            f.Show()
            ' Item 0 is the zone's only duration, 60 min, taken from its Ls/Ts.
            f.DurateCheckedListBox.SetItemChecked(0, True)
            f.L1TextBox.Text = "0.25"
            f.AddButton.PerformClick()
        End Using

        ' This is checked after the form is disposed: the L1 value lives in the subzone, not in
        ' the form.
        Assert.Equal(0.25, sz(60))
    End Sub

    <Fact>
    Sub RgnManager_aggiunge_una_zona_e_la_salva()
        NuovoFileDati()
        Using m As New RgnManager
            m.Show()
            ' Adding a zone takes no input and lists it at once.
            m.AddZonaButton.PerformClick()
            Assert.Equal(1, m.ZoneListView.Items.Count)
            m.OkButton.PerformClick()
        End Using

        ' OK saves to FileDati, so LoadDefault reads the new zone back from disk.
        Assert.Equal(1, Regioni.LoadDefault().Elenco.Count)
    End Sub

End Class
