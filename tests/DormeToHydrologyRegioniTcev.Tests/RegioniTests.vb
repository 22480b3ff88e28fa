Imports System.IO
Imports Xunit

Public Class ZonaTests

    <Fact>
    Sub Add_LsTs_registra_Ls_e_Ts_per_durata_e_rifiuta_NaN()
        Dim zona As New Zona
        ' Add_LsTs returns True when stored. The zone indexer gives Ls and Ts gives Ts for the
        ' same duration.
        Assert.True(zona.Add_LsTs(60, 20.5, 0.3))
        Assert.Equal(20.5, zona(60))
        Assert.Equal(0.3, zona.Ts(60))

        ' A NaN Ls refuses the whole pair, so Ts at 60 min keeps its earlier 0.3.
        Assert.False(zona.Add_LsTs(60, Double.NaN, 0.4))
        Assert.Equal(0.3, zona.Ts(60))
    End Sub

    <Fact>
    Sub Sottozona_Add_L1_e_RemoveParameter()
        Dim sz = New Zona().AddSottozona()
        Assert.True(sz.Add_L1(60, 0.25))
        ' An infinite L1 is refused like NaN, and the 60 min value stays.
        Assert.False(sz.Add_L1(180, Double.PositiveInfinity))
        Assert.Equal(0.25, sz(60))

        ' RemoveParameter returns True only when a value was there. A removed duration reads back
        ' as NaN, so a second removal returns False.
        Assert.True(sz.RemoveParameter(60))
        Assert.True(Double.IsNaN(sz(60)))
        Assert.False(sz.RemoveParameter(60))
    End Sub

End Class

Public Class RegioniTests

    Private Shared Function Esempio() As Regioni
        ' One zone with each kind of content: name, Ls/Ts at 60 min, a 4×3 map and one subzone
        ' with L1.
        Dim r As New Regioni
        Dim z = r.AddZona()
        z.Nome = "A"
        z.Add_LsTs(60, 20.5, 0.3)
        z.Mappa = New Bitmap(4, 3)
        z.AddSottozona().Add_L1(60, 0.25)
        Return r
    End Function

    Private Shared Sub VerificaEsempio(ByVal r As Regioni)
        ' Single fails if loading added or dropped zones.
        Dim z = r.Elenco.Single()
        Assert.Equal("A", z.Nome)
        Assert.Equal(20.5, z(60))
        Assert.Equal(0.3, z.Ts(60))
        Assert.Equal(New Size(4, 3), z.Mappa.Size)
        Dim sz = z.ElencoSottozone.Single()
        ' The subzone's link back to its zone must point to the loaded zone, not to a separate
        ' copy.
        Assert.Same(z, sz.ZonaParent)
        Assert.Equal(0.25, sz(60))
    End Sub

    <Fact>
    Sub Save_e_Load_conservano_zone_sottozone_e_mappa()
        NuovoFileDati()
        ' The new data file does not exist yet, so no data is present before Save.
        Assert.False(Regioni.DatiPresenti)
        Assert.True(Esempio().Save())

        Assert.True(Regioni.DatiPresenti)
        VerificaEsempio(Regioni.LoadDefault())
    End Sub

    <Fact>
    Sub Export_poi_Import_riportano_i_dati()
        Dim cartella = NuovoFileDati()
        Esempio().Save()
        Dim esportato = Path.Combine(cartella, "esportato.rgn")
        ' Risponditore answers the file dialog with the given path, so Export writes there without
        ' a user.
        Using New Risponditore(esportato)
            Regioni.Export()
        End Using
        Assert.True(File.Exists(esportato))

        ' Deleting the default file proves that the data seen afterwards come from the imported
        ' copy.
        File.Delete(Regioni.Percorso)
        Assert.False(Regioni.DatiPresenti)
        Using New Risponditore(esportato)
            Regioni.Import()
        End Using

        Assert.True(Regioni.DatiPresenti)
        ' Import both writes the default file and fills Regioni.Dati, which is checked here.
        VerificaEsempio(Regioni.Dati)
    End Sub

End Class
