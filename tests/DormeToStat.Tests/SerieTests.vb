Imports System.IO
Imports DormeTo.Common.Undo
Imports DormeTo.Common.Undo.Interfaces
Imports DormeTo.Stat.Delegates
Imports DormeTo.Stat.Enums
Imports Xunit

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Tests Serie on its own: its sample statistics, the state each change reports through its
''' StatoSerie delegate, the entries those changes leave in a MainUndoRedo history, and a save and
''' reload through a text file whose dialogs Risponditore answers. Parallel test runs are off for
''' the whole assembly, so these tests and the control tests run one at a time.
''' </summary>
Public Class SerieTests

    ''' <summary>
    ''' Minimal IMainObject whose Clone returns a fresh instance, which is all MainUndoRedo needs as
    ''' its main object.
    ''' </summary>
    Private Class Principale : Implements IMainObject
        Public Function Clone() As IMainObject Implements IMainObject.Clone
            Return New Principale
        End Function
    End Class

    <Fact>
    Public Sub StatisticheCampione_MediaSqmCvSommaAsimmetria()
        Dim s As New Serie(New List(Of Double) From {2, 4, 6}, Nothing)
        s.StatisticheCampione()
        ' For {2, 4, 6} the mean is 4 and the squared deviations sum to 8; 8/(n−1) = 4 gives Sqm
        ' 2, and 2/4 gives the coefficient 0.5.
        Assert.Equal(4.0, s.Media, 10)
        Assert.Equal(2.0, s.Sqm, 10)
        Assert.Equal(0.5, s.CoeffVariazione, 10)
        Assert.Equal(12.0, s.Somma, 10)
        Assert.Equal(2.0, s.Min) : Assert.Equal(6.0, s.Max)
        ' For {1, 2, 6}: s = √7 and the cubed deviations sum to 18, so 3/(2·1)·18/s³ ≈ 1.4579. It
        ' is read without another StatisticheCampione call.
        s.EraseAndAdd(New List(Of Double) From {1, 2, 6})
        Assert.Equal(1.4579, s.CoeffAsimmetria, 4)
    End Sub

    <Fact>
    Public Sub Modifiche_SegnalanoStatoERegistranoUndo()
        Dim undo As New MainUndoRedo With {.MainObject = New Principale}
        Dim s As New Serie(Nothing)
        undo.LinkToUndoMethod(s)
        Dim stati As New List(Of TipoStatoSerie)
        s.StatoSerie = New StatoSerieDelegate(Sub(o, e) stati.Add(e.Stato))
        ' The sample goes {3}, {3,5,1}, {4,5,1}, {4,1}, and the descending sort leaves {4,1}.
        s.AddDato(3)
        s.AddDato(New List(Of Double) From {5, 1})
        s.ChangeDato(0, 4)
        s.RemoveDato(1)
        s.Ordina(TipoOrdinamento.Decrescente)
        Assert.Equal({4.0, 1.0}, s.Campione)
        s.EraseAndAdd(New List(Of Double) From {2, 3})
        s.ResetDati()
        Assert.Equal(New TipoStatoSerie() {TipoStatoSerie.DatoImmesso, TipoStatoSerie.GruppoDatiImmessi, TipoStatoSerie.DatoModificato,
                      TipoStatoSerie.DatoRimosso, TipoStatoSerie.DatiOrdinati, TipoStatoSerie.Azzerata,
                      TipoStatoSerie.GruppoDatiModificati, TipoStatoSerie.Azzerata}, stati.ToArray())
        ' EraseAndAdd registra una sola voce: l'azzeramento al suo interno non entra nella cronologia.
        Assert.Equal(7, undo.VersionList.ListaUndo.Count)
        Assert.True(MainUndoRedo.AddToHistory)
        ' Un gruppo vuoto non aggiunge nulla e ritira la voce appena registrata.
        s.AddDato(New List(Of Double))
        ' Index 5 on the series emptied by ResetDati neither records an undo entry nor raises a
        ' state.
        s.RemoveDato(5)
        Assert.Equal(7, undo.VersionList.ListaUndo.Count)
        Assert.Equal(8, stati.Count)
    End Sub

    <Fact>
    Public Sub SalvaTxtLeggiTxt_AndataERitornoDaFile()
        ' A unique name inside Risponditore.Cartella keeps the dialog folder small and avoids
        ' clashes between runs.
        Dim nome As String = Path.Combine(Risponditore.Cartella, "serie" & Guid.NewGuid().ToString("N") & ".txt")
        Try
            Dim s As New Serie(New List(Of Double) From {1.5, 0, 2.25}, Nothing)
            ' The 9 it starts with is gone after LeggiTxt, so reading replaces the sample rather
            ' than appending to it.
            Dim letta As New Serie(New List(Of Double) From {9}, Nothing)
            Using New Risponditore(nome)
                s.SalvaTxt()
                Assert.Equal({"1.5", "0", "2.25"}, File.ReadAllLines(nome))
                letta.LeggiTxt()
            End Using
            ' Lo zero non viene riletto.
            Assert.Equal({1.5, 2.25}, letta.Campione)
            ' (1.5 + 2.25) / 2 = 1.875 shows that statistics are recomputed after the load.
            Assert.Equal(1.875, letta.Media, 10)
        Finally
            If File.Exists(nome) Then File.Delete(nome)
        End Try
    End Sub

    <Fact>
    Public Sub StatisticheCampione_NonTengonoValoriDeiDatiPrecedenti()
        ' Statistics are computed once, then the data becomes {2, 2, 2}. Sqm 0 and a NaN skewness
        ' (a zero spread divides zero by zero) show they follow the current data, not the cached
        ' values.
        Dim s As New Serie(New List(Of Double) From {1, 2, 6}, Nothing)
        s.StatisticheCampione()
        s.ChangeDato(2, 2)
        s.ChangeDato(0, 2)
        Assert.Equal(0.0, s.Sqm)
        Assert.True(Double.IsNaN(s.CoeffAsimmetria))
        s.ResetDati()
        Assert.Equal(0.0, s.Somma)
    End Sub

End Class
