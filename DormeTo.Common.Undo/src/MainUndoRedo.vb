Imports DormeTo.Common.Undo.Interfaces

Public Class MainUndoRedo
    Private WithEvents _versionList As History

    ''' <summary>
    ''' This flag is shared by every instance, so disabling it suspends recording for all of
    ''' them. Each constructor sets it back to True.
    ''' </summary>
    Private Shared _addToHistory As Boolean
    Private _mainObject As IMainObject

    ''' <summary>
    ''' Initializes the object
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New()
        _versionList = New History
        _addToHistory = True
    End Sub

    ''' <summary>
    ''' List of the object versions, this can be used either from undo and redo
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property VersionList() As History
        Get
            Return _versionList
        End Get
    End Property

    Public Property MainObject() As IMainObject
        Get
            Return _mainObject
        End Get
        Set(ByVal value As IMainObject)
            _mainObject = value
        End Set
    End Property

    ''' <summary>
    ''' If is false then the actions are not added to history
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Property AddToHistory() As Boolean
        Get
            Return _addToHistory
        End Get
        Set(ByVal value As Boolean)
            _addToHistory = value
        End Set
    End Property

    ''' <summary>
    ''' Compares property values by type. Strings compare ordinally and case-sensitively.
    ''' Doubles within 1e-7 count as equal, for example 1.00000005 and 1.0, and Singles within
    ''' 1e-5. Mixed types such as Integer and Double fall through to Equals, which returns
    ''' False.
    ''' </summary>
    Public Shared Function PropertyCompare(ByVal p1 As Object, ByVal p2 As Object) As Boolean
        If TypeOf (p1) Is String Then
            If TypeOf (p2) Is String Then
                Return String.Equals(CStr(p1), CStr(p2))
            End If
        End If
        If TypeOf p1 Is DateTime AndAlso TypeOf p2 Is DateTime Then
            Return DateTime.Equals(CDate(p1), CDate(p2))
        End If
        If TypeOf p1 Is Integer AndAlso TypeOf p2 Is Integer Then
            Return CInt(p1) = CInt(p2)
        End If

        'Check for floating point comparison
        If TypeOf p1 Is Double AndAlso TypeOf p2 Is Double Then
            Return (Math.Abs(CDbl(p1) - CDbl(p2)) < 0.0000001)
        End If
        If TypeOf p1 Is Single AndAlso TypeOf p2 Is Single Then
            Return (Math.Abs(CSng(p1) - CSng(p2)) < 0.00001)
        End If

        'Patch for when string is nothing
        If p1 Is Nothing AndAlso TypeOf p2 Is String Then
            Select Case CStr(p2)
                Case "", String.Empty
                    Return True
            End Select
        End If

        If p2 Is Nothing AndAlso TypeOf p1 Is String Then
            If CStr(p1).Length = 0 Then Return True
        End If

        If (p1 Is Nothing) Xor (p2 Is Nothing) Then Return False

        ' Two Nothing values count as reference-equal here, so Equals is only called on a
        ' non-null p1.
        If Not p1 Is p2 Then
            If p1.Equals(p2) = False Then
                Return False
            End If
        End If
        Return True
    End Function
#Region "History Management"
    'I want to do an add of the last modification

    ''' <summary>
    ''' Performes the update of the object
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub ModifiedData(ByVal sender As Object, ByVal e As UndoEventArgs.ModifiedEventArgs)
        ' When AddToHistory is False, neither adds nor removes are recorded. Modes other than
        ' Add and Remove are ignored.
        If (AddToHistory = True) Then

            'Fires the update event
            If e.StackOp = Enums.Mode.Add Then
                ' This is raised before the Clone below so that handlers can bring the main
                ' object up to date for the snapshot.
                RaiseEvent UpdateMainObject(Me, EventArgs.Empty)
                RaiseEvent ObjectChanged(sender, EventArgs.Empty)

                ' MainObject must be set before the first recorded change, otherwise Clone is
                ' called on Nothing.
                Me._versionList.Add(New HistoryInfo(_mainObject.Clone, sender, e))
            ElseIf e.StackOp = Enums.Mode.Remove Then
                ' This drops the latest entry and throws when the undo stack is empty.
                Me._versionList.Remove()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Links an element to the undo method
    ''' </summary>
    ''' <param name="obj"></param>
    ''' <remarks></remarks>
    Public Sub LinkToUndoMethod(ByVal obj As IRecordable)
        obj.ModifiedData = AddressOf ModifiedData
        obj.UndoReference = Me
    End Sub

#End Region

#Region "Undo Implementation"
    Public Event UpdateMainObject(ByVal sender As Object, ByVal e As EventArgs)
    Public Event HistoryChange(ByVal sender As Object, ByVal e As UndoEventArgs.StackEventArgs)
    Public Event ObjectChanged(ByVal sender As Object, ByVal e As EventArgs)

    ''' <summary>
    ''' Performes an undo operation
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Undo() As HistoryInfo
        ' The current state is updated, snapshotted, paired with the top undo entry's object
        ' and details, and moved to the redo stack. GetNextUndoObject peeks first, so an empty
        ' undo stack throws here before History.Undo can return Nothing; check CanUndo.
        RaiseEvent UpdateMainObject(Me, EventArgs.Empty)
        Return Me._versionList.Undo(New HistoryInfo(_mainObject.Clone, _versionList.GetNextUndoObject, _versionList.GetNextUndoPar))
    End Function

    ''' <summary>
    ''' Performes a redo operation
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Redo() As HistoryInfo
        ' This works like Undo in reverse; an empty redo stack throws here, so check CanRedo
        ' first.
        RaiseEvent UpdateMainObject(Me, EventArgs.Empty)
        Return Me._versionList.Redo(New HistoryInfo(_mainObject.Clone, _versionList.GetNextRedoObject, _versionList.GetNextRedoPar))
    End Function

    ''' <summary>
    ''' Relays History events with this instance as the sender.
    ''' </summary>
    Private Sub _versionList_HistoryChange(ByVal sender As Object, ByVal e As UndoEventArgs.StackEventArgs) Handles _versionList.HistoryChange
        RaiseEvent HistoryChange(Me, e)
    End Sub
#End Region

End Class
