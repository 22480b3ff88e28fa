Imports System.IO
Imports Xunit

' Finestre aperte anche da LicenzaTests: niente esecuzione in parallelo.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class DownloadTests

    <Fact>
    Public Sub DownloadNonRiuscito_NonPassaIlFileAllAzioneFinale()
        ' The source file is never created, so downloading from its file URI must fail.
        Dim sorgente As String = Path.Combine(Risponditore.Cartella, "mancante.exe")
        Dim dest As String = Path.Combine(Risponditore.Cartella, "scaricato.exe")
        Dim ricevuto As String = Nothing
        Using r As New Risponditore(String.Empty), p As New DownloadProgress(Sub(f) ricevuto = f) With {.ShowMessage = False}
            p.Download(New Uri(sorgente).AbsoluteUri, dest)
            p.ShowDialog()
        End Using
        ' A failed download must neither call the final action nor leave a partial file at the
        ' destination.
        Assert.Null(ricevuto)
        Assert.False(File.Exists(dest))
    End Sub

End Class
