Imports System.IO
Imports Xunit

' I test usano tutti lo stesso file dei dati (MySettings.Default.FileDati): niente esecuzione in parallelo.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Cartella temporanea dei dati: FileDati punta a un Regioni.rgn nuovo per ogni test.
''' </summary>
Friend Module Cartella
    Friend Function NuovoFileDati() As String
        Dim cartella = Path.Combine(Path.GetTempPath(), "RegioniTcevTest", Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(cartella)
        DormeTo.Hydrology.RegioniTcev.My.MySettings.Default("FileDati") = Path.Combine(cartella, "Regioni.rgn")
        Return cartella
    End Function

End Module
