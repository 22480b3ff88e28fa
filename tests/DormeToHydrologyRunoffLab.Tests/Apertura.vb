''' <summary>
''' Apre i file di progetto della riga di comando come fa Main all'avvio, dalla cartella del test
''' (dove MainSerializationBinder trova le librerie), e scrive di ciascun progetto aperto nome, ID,
''' se il primo oggetto di ciascuno dei cinque gruppi è calcolato, la somma della prima serie della
''' stazione e la portata al colmo dell'idrogramma.
''' </summary>
Module Apertura
    Sub Main()
        Dim area As New ElencoProgetti
        area.OpenProgetto(Environment.GetCommandLineArgs)
        For Each p As Project In area.Progetti
            Dim calcolati = New DormeTo.Hydrology.Runoff.Interfaces.IBaseObject() {p.StazioniMisura(0), p.ElabStatistiche(0), p.CurvePioggia(0), p.Pluviogrammi(0), p.Idrogrammi(0)}.Select(Function(el) el.IsCalcolato)
            Console.WriteLine(String.Join("|", p.Nome, p.ID, String.Join(",", calcolati), CType(p.StazioniMisura(0), DormeTo.Hydrology.Runoff.StazioneMisura).SerieDati(0).Dati.Sum,
                                          CType(p.Idrogrammi(0), DormeTo.Hydrology.Runoff.SCSCN).Qmax))
        Next
    End Sub
End Module
