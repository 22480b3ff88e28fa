''' <summary>
''' Apre i file di progetto della riga di comando come fa Main all'avvio, dalla cartella del test
''' (dove MainSerializationBinder trova le librerie), e scrive di ciascun progetto aperto nome, ID,
''' numero di elementi dei cinque gruppi, stato di salvataggio, codice e prima serie della prima
''' stazione e altezza a 4 ore della prima curva.
''' </summary>
Module Apertura
    Sub Main()
        Dim area As New ElencoProgetti
        area.OpenProgetto(Environment.GetCommandLineArgs)
        For Each p As Project In area.Progetti
            Dim s = CType(p.StazioniMisura(0), DormeTo.Hydrology.Runoff.StazioneMisura)
            Console.WriteLine(String.Join("|", p.Nome, p.ID, p.StazioniMisura.Count, p.ElabStatistiche.Count, p.CurvePioggia.Count, p.Pluviogrammi.Count, p.Idrogrammi.Count, p.Saved,
                                          s.CodiceStazione, String.Join(";", s.SerieDati(0).Dati), p.CurvePioggia(0).AltezzaPioggia(4)))
        Next
    End Sub
End Module
