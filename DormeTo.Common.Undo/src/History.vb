' Keeps two stacks of HistoryInfo entries for undo and redo. Add pushes onto the undo stack and
' empties redo. Undo and Redo each move one entry across and store the caller-supplied current
' state on the opposite stack, so a later Redo or Undo can return to it. Every mutating call
' raises HistoryChange with a StackOperation tag. The Peek-based getters let a caller read the
' next entry before calling Undo or Redo, but they throw on an empty stack, so check CanUndo or
' CanRedo first.
Imports System.Collections.Generic
Imports DormeTo.Common.Undo.Enums

Public Class History
    Private _undoElementi As Stack(Of HistoryInfo)
    Private _redoElementi As Stack(Of HistoryInfo)
    Public Const MaxItems As Integer = 100

    Public Sub New()
        ' MaxItems is passed only as the initial capacity, so the stacks still grow past 100
        ' entries when more are pushed.
        _undoElementi = New Stack(Of HistoryInfo)(MaxItems)
        _redoElementi = New Stack(Of HistoryInfo)(MaxItems)
        RaiseEvent HistoryChange(Me, New UndoEventArgs.StackEventArgs(StackOperation.NewIstance))
    End Sub

    Public ReadOnly Property ListaUndo() As Stack(Of HistoryInfo)
        Get
            Return _undoElementi
        End Get
    End Property

    Public ReadOnly Property ListaRedo() As Stack(Of HistoryInfo)
        Get
            Return _redoElementi
        End Get
    End Property

    Public Event HistoryChange(ByVal sender As Object, ByVal e As UndoEventArgs.StackEventArgs)

    ''' <summary>
    ''' Undo operation
    ''' </summary>
    ''' <param name="lastValue">The top value (the last value to push on the history stack)</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Undo(ByVal lastValue As HistoryInfo) As HistoryInfo
        Dim applica As HistoryInfo
        If ListaUndo.Count > 0 Then
            ' The caller's current state goes onto redo before the pop, so a following Redo can
            ' return to it. On an empty undo stack nothing moves and Nothing is returned, yet the
            ' event still fires.
            ListaRedo.Push(lastValue)
            applica = ListaUndo.Pop
        Else
            applica = Nothing
        End If
        RaiseEvent HistoryChange(Me, New UndoEventArgs.StackEventArgs(StackOperation.Undo))
        Return applica
    End Function

    ''' <summary>
    ''' Redo Operation
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Redo(ByVal lastValue As HistoryInfo) As HistoryInfo
        Dim applica As HistoryInfo
        If ListaRedo.Count > 0 Then
            ' This mirrors Undo: the current state is saved for undo before the redo top is taken.
            ListaUndo.Push(lastValue)
            applica = ListaRedo.Pop
        Else
            applica = Nothing
        End If
        RaiseEvent HistoryChange(Me, New UndoEventArgs.StackEventArgs(StackOperation.Redo))
        Return applica
    End Function

    Public Sub Add(ByVal element As HistoryInfo)
        ListaUndo.Push(element)

        'Deletes Redo
        ListaRedo.Clear()
        RaiseEvent HistoryChange(Me, New UndoEventArgs.StackEventArgs(StackOperation.Add))
    End Sub

    Public Sub Remove()
        ' Pop throws InvalidOperationException when the undo stack is empty.
        ListaUndo.Pop()
        RaiseEvent HistoryChange(Me, New UndoEventArgs.StackEventArgs(StackOperation.Remove))
    End Sub

    Public Sub ClearHistory()
        ListaUndo.Clear()
        ListaRedo.Clear()
        RaiseEvent HistoryChange(Me, New UndoEventArgs.StackEventArgs(StackOperation.Clear))
    End Sub

    Public Function CanUndo() As Boolean
        Return ListaUndo.Count > 0
    End Function

    Public Function CanRedo() As Boolean
        Return ListaRedo.Count > 0
    End Function

    Public Function GetNextUndoPar() As UndoEventArgs.ModifiedEventArgs
        ' Peek reads the top entry without removing it and throws when the stack is empty.
        Return ListaUndo.Peek.Parametri
    End Function

    Public Function GetNextRedoPar() As UndoEventArgs.ModifiedEventArgs
        Return ListaRedo.Peek.Parametri
    End Function

    Public Function GetNextUndoObject() As Interfaces.IRecordable
        Return ListaUndo.Peek.OggettoModificato
    End Function

    Public Function GetNextRedoObject() As Interfaces.IRecordable
        Return ListaRedo.Peek.OggettoModificato
    End Function

    Public Function GetNextUndoHistoryInfo() As HistoryInfo
        Return ListaUndo.Peek
    End Function

End Class
