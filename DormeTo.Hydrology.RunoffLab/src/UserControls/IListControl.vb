Namespace UserControls
Public Interface IListControl
    ''' <summary>
    ''' counts Real Element in listview.
    ''' </summary>
    ReadOnly Property Count As Integer
    ''' <summary>
    ''' counts selected Elements in listview.
    ''' </summary>
    ReadOnly Property CountSelected As Integer
    ''' <summary>
    ''' True when list have 1 element selected.
    ''' </summary>
    ReadOnly Property HasElementSelected As Boolean
    Event CutCopyAction(ByVal sender As Object, ByVal e As EventArgs)
    ''' <summary>
    ''' Gets All Elements in listview column 0
    ''' </summary>
    Function GetSelected() As List(Of Object)
    ''' <summary>
    ''' Gets listview in an UserControl.
    ''' </summary>
    ReadOnly Property ListView() As ListView
    ''' <summary>
    ''' Gets if listview there is at least 1 element.
    ''' </summary>
    ReadOnly Property HasElement As Boolean
    ''' <summary>
    ''' Select All Element in ListView
    ''' </summary>
    Sub SelectAll()
    ''' <summary>
    ''' Gets Group Description
    ''' </summary>
    ReadOnly Property GroupDescription As String
End Interface
End Namespace
