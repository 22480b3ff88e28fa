Imports System.IO
Imports Xunit
Imports DormeTo.Hydrology.RegioniTcev.Common

' I test usano tutti lo stesso file dei dati (Settings.tp.FileDati): niente esecuzione in parallelo.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Cartella temporanea dei dati: FileDati punta a un Regioni.rgn nuovo per ogni test.
''' </summary>
Friend Module Cartella
    Friend Function NuovoFileDati() As String
        Dim cartella = Path.Combine(Path.GetTempPath(), "RegioniTcevTest", Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(cartella)
        Settings.tp("FileDati") = Path.Combine(cartella, "Regioni.rgn")
        Return cartella
    End Function

    ''' <summary>
    ''' Risponde alle finestre modali che un lavoro apre, perche' non blocchino: nella finestra dei
    ''' file (Mono) scrive il nome e preme il pulsante Apri/Salva, i messaggi li chiude.
    ''' </summary>
    Friend Sub RispondiDialoghi(ByVal nomeFile As String, ByVal lavoro As Action)
        Dim risposta As EventHandler =
            Sub()
                For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                    If Not f.Modal Then Continue For
                    Dim nome = f.Controls.OfType(Of ComboBox).FirstOrDefault(Function(c) c.DropDownStyle <> ComboBoxStyle.DropDownList)
                    If nome Is Nothing Then
                        f.Close()
                    Else
                        nome.Text = nomeFile
                        f.Controls.OfType(Of Button)()(1).PerformClick()
                    End If
                Next
            End Sub
        AddHandler Application.Idle, risposta
        Try
            lavoro()
        Finally
            RemoveHandler Application.Idle, risposta
        End Try
    End Sub
End Module
