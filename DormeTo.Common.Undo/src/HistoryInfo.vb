' Holds one history step: a version of the main object, the recorded object that changed, and the
' event arguments describing that change. All three values are set once in the constructor and
' exposed through read-only properties. History keeps these entries on its undo and redo stacks.
Imports DormeTo.Common.Undo.Interfaces
Public Class HistoryInfo
    Private _versione As IMainObject
    Private _oggettoModificato As IRecordable
    Private _parametri As UndoEventArgs.ModifiedEventArgs

    Public Sub New(ByVal vers As IMainObject, ByVal oggettoModificato As IRecordable, _
                   ByVal parametri As UndoEventArgs.ModifiedEventArgs)
        _versione = vers
        _oggettoModificato = oggettoModificato
        _parametri = parametri
    End Sub

    Public ReadOnly Property Versione() As IMainObject
        Get
            Return _versione
        End Get
    End Property

    Public ReadOnly Property OggettoModificato() As IRecordable
        Get
            Return _oggettoModificato
        End Get
    End Property

    Public ReadOnly Property Parametri() As UndoEventArgs.ModifiedEventArgs
        Get
            Return _parametri
        End Get
    End Property
End Class
