Imports Xunit
Imports DormeTo.Hydrology.RegioniTcev.Dialogs
Imports DormeTo.Hydrology.RegioniTcev.Enums

Public Class DialogsTests

    <Fact>
    Sub Selezione_tre_parametri_restituisce_Ls_Ts_L1_della_zona_scelta()
        NuovoFileDati()
        Dim r As New Regioni
        r.AddZona().Add_LsTs(60, 9, 9)
        Dim z = r.AddZona()
        z.Nome = "B"
        z.Add_LsTs(60, 20.5, 0.3)
        z.AddSottozona().Add_L1(60, 0.25)
        r.Save()

        Using d As New Selezione(NumParametriReg.TreParametri, 60)
            d.Show()
            d.ZonaCombo.SelectedIndex = 1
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
    Sub RgnManager_aggiunge_una_zona_e_la_salva()
        NuovoFileDati()
        Using m As New RgnManager
            m.Show()
            m.AddZonaButton.PerformClick()
            Assert.Equal(1, m.ZoneListView.Items.Count)
            m.OkButton.PerformClick()
        End Using

        Assert.Equal(1, Regioni.LoadDefault().Elenco.Count)
    End Sub

End Class
