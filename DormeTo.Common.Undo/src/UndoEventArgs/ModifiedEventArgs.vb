' Two event-argument types carry undo data that is fixed at construction and read through
' read-only properties. ModifiedEventArgs holds a message, a change kind, a value and a stack
' mode, while StackEventArgs holds only a stack operation.
Imports DormeTo.Common.Undo.Enums

Namespace UndoEventArgs

	Public Class ModifiedEventArgs
		Inherits EventArgs
		Private _message As String
		Private _change As ChangeType
		Private _value As Object
		Private _stackOp As Mode
		
		''' <summary>
		''' Builds an empty change: String.Empty message, ChangeType.None and no value, so only the
		''' stack mode carries information.
		''' </summary>
		Public Sub New(stackOp As Mode)
			_message = String.Empty
			_change = ChangeType.None
			_value = Nothing
			_stackOp = stackOp
		End Sub
		
		''' <summary>
		''' Stores every argument unchecked, so a Nothing message or value passes through unchanged.
		''' </summary>
		Public Sub New(message As String, change As ChangeType, value As Object, stackOp As Mode)
			_message = message
			_change = change
			_value = value
			_stackOp = stackOp
		End Sub
		
		''' <summary>
		''' Modifica da registrare (Mode.Add).
		''' </summary>
		Public Sub New(message As String, change As ChangeType, value As Object)
			' Delegates so all field assignment happens in the four-argument constructor.
			Me.New(message, change, value, Mode.Add)
		End Sub
		
		Public ReadOnly Property Message() As String
			Get
				Return _message
			End Get
		End Property
		
		Public ReadOnly Property Change() As ChangeType
			Get
				Return _change
			End Get
		End Property
		
		Public ReadOnly Property Value() As Object
			Get
				Return _value
			End Get
		End Property
		
		Public ReadOnly Property StackOp() As Mode
			Get
				Return _stackOp
			End Get
		End Property
	End Class
	
	Public Class StackEventArgs
		Inherits EventArgs
		Private _operation As StackOperation
		
		Public Sub New(op As StackOperation)
			_operation = op
		End Sub
		
		''' <summary>
		''' Returns the operation given to the constructor, which cannot change afterwards.
		''' </summary>
		Public ReadOnly Property Operazione() As StackOperation
			Get
				Return _operation
			End Get
		End Property
	End Class
	
End Namespace
