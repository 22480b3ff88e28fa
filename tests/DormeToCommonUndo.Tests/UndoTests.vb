Imports DormeTo.Common.Undo
Imports DormeTo.Common.Undo.Enums
Imports DormeTo.Common.Undo.Interfaces
Imports DormeTo.Common.Undo.UndoEventArgs
Imports Xunit

Public Class UndoTests

    ''' <summary>
    ''' Clone copies Valore, so each snapshot stays independent of later edits to the document.
    ''' </summary>
    Private Class Documento
        Implements IMainObject
        Public Valore As Integer
        Public Function Clone() As IMainObject Implements IMainObject.Clone
            Return New Documento With {.Valore = Valore}
        End Function
    End Class

    ''' <summary>
    ''' LinkToUndoMethod fills both properties: UndoReference is checked directly and ModifiedData
    ''' is then invoked.
    ''' </summary>
    Private Class Elemento
        Implements IRecordable
        Public Property ModifiedData As ModifiedDataDelegate Implements IRecordable.ModifiedData
        Public Property UndoReference As MainUndoRedo Implements IRecordable.UndoReference
    End Class

    ''' <summary>
    ''' MainObject must be set before linking, because the snapshots come from it.
    ''' </summary>
    Private Shared Function Collega(doc As Documento, el As Elemento) As MainUndoRedo
        Dim undo As New MainUndoRedo()
        undo.MainObject = doc
        undo.LinkToUndoMethod(el)
        Return undo
    End Function

    <Fact>
    Public Sub UndoRedoRestoresSnapshots()
        Dim doc As New Documento With {.Valore = 1}
        Dim el As New Elemento()
        Dim undo = Collega(doc, el)
        Assert.Same(undo, el.UndoReference)

        ' The notice comes before the edit, so the version Undo returns holds Valore 1, the value
        ' at that moment.
        el.ModifiedData.Invoke(el, New ModifiedEventArgs("", ChangeType.EditProperty, 1, Mode.Normal))
        doc.Valore = 2
        Assert.True(undo.VersionList.CanUndo())

        Dim indietro = undo.Undo()
        Assert.Equal(1, DirectCast(indietro.Versione, Documento).Valore)
        Assert.Same(el, indietro.OggettoModificato)
        Assert.False(undo.VersionList.CanUndo())
        Assert.True(undo.VersionList.CanRedo())

        ' Redo returns the state that was current when Undo ran, Valore 2.
        Dim avanti = undo.Redo()
        Assert.Equal(2, DirectCast(avanti.Versione, Documento).Valore)
        Assert.True(undo.VersionList.CanUndo())
        Assert.False(undo.VersionList.CanRedo())
    End Sub

    <Fact>
    Public Sub AddToHistoryFalseAndRemove()
        Dim el As New Elemento()
        Dim undo = Collega(New Documento(), el)
        ' AddToHistory is Shared, so Finally restores it even on failure; otherwise every later
        ' test would record nothing.
        MainUndoRedo.AddToHistory = False
        Try
            el.ModifiedData.Invoke(el, New ModifiedEventArgs("", ChangeType.EditProperty, 1))
            Assert.False(undo.VersionList.CanUndo())
        Finally
            MainUndoRedo.AddToHistory = True
        End Try

        el.ModifiedData.Invoke(el, New ModifiedEventArgs("", ChangeType.EditProperty, 1))
        el.ModifiedData.Invoke(el, New ModifiedEventArgs("", ChangeType.EditProperty, 2))
        ' The Cancel notice drops the last recording. One entry remains, and its parameter is 1,
        ' from the first notice.
        el.ModifiedData.Invoke(el, New ModifiedEventArgs(Mode.Cancel))
        Assert.Equal(1, undo.VersionList.ListaUndo.Count)
        Assert.Equal(1, undo.VersionList.GetNextUndoPar().Value)
    End Sub

    <Fact>
    Public Sub PropertyCompareTolerance()
        ' Doubles within a small tolerance match, and Nothing matches the empty string. 1 against
        ' 1.1 differs whether the first is Integer or Double.
        Assert.True(MainUndoRedo.PropertyCompare(1.00000005, 1.0))
        Assert.True(MainUndoRedo.PropertyCompare(Nothing, ""))
        Assert.False(MainUndoRedo.PropertyCompare(1.0, 1.1))
        Assert.False(MainUndoRedo.PropertyCompare(1, 1.1))
    End Sub

End Class
