' Shows the projects of a work area as items in a list view and turns user actions on that list
' into calls on the work area. The constructor takes the work area from the navigation control,
' subscribes to its project-added and project-removed notifications and then fills the list. Each
' item's Tag holds its Project and its Name holds the project ID, which is the key used for
' removal. Label edits rename the project, file drops open projects, dragging carries the selected
' projects as a list of objects, and the context menu and Delete key act on the current selection.
' The IListControl members expose counts, selection and the list view to other code.
Imports Runoff
Imports DormeTo.Hydrology.Runoff.Interfaces
Imports DormeTo.Hydrology.Runoff.Common
Imports DormeTo.Hydrology.RunoffLab.RunoffEventArgs


Namespace UserControls
Friend Class UserWorkArea
    Implements IListControl
    ''' <summary>
    ''' Navigation control that supplies the work area; used again on double-click to find the tree
    ''' node for a project.
    ''' </summary>
    Private _navControl As Navigation
    ''' <summary>
    ''' Work area whose project collection this list mirrors; adding, removing, opening, copying and
    ''' saving all go through it.
    ''' </summary>
    Private _myWorkArea As ElencoProgetti
    ''' <summary>
    ''' Created once in the constructor and shared by every item added.
    ''' </summary>
    Private _font As Font

    Public Sub New(ByVal nav As Navigation)

        ' Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()

        ' Aggiungere le eventuali istruzioni di inizializzazione dopo la chiamata a InitializeComponent().
        _navControl = nav
        _myWorkArea = nav.MyWorkArea
        _font = New Font("Arial", 14, FontStyle.Regular)
        ' Subscribing comes before Populate, so projects already present are listed by Populate
        ' and later ones arrive through the added notification.
        SetDelegates(False)
        Populate()
    End Sub
    Private Sub UserWorkArea_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Start.SetHelp(HelpProvider1)
    End Sub
    Private Sub Populate()
        For Each p As Project In _myWorkArea.Progetti
            AddProgetto(p)
        Next
    End Sub
    Private Sub SetDelegates(ByVal remove As Boolean)
        ' The flag is passed through as the index of the ProjectAdded and ProjectRemoved
        ' properties; the constructor passes False.
        _myWorkArea.ProjectAdded(remove) = New ProjectEventDelegate(AddressOf _myWorkArea_ProjectAdded)
        _myWorkArea.ProjectRemoved(remove) = New ProjectEventDelegate(AddressOf _myWorkArea_ProjectRemoved)
    End Sub
    Private Sub _myWorkArea_ProjectAdded(ByVal sender As Object, e As ProjectEventArgs)
        AddProgetto(e.Progetto)
    End Sub
    Private Sub AddProgetto(ByVal p As Project)
        Dim it As New ListViewItem(p.Nome, 0)
        it.Tag = p
        ' The item key is the project ID as text, which is how the removed handler finds the item
        ' to drop.
        it.Name = p.ID.ToString
        it.Font = _font
        it.ForeColor = Color.Blue
        ' The second column shows the Count of CurvePioggia, read after casting it to List(Of
        ' ICurvaPioggia).
        Dim subIt As ListViewItem.ListViewSubItem = New ListViewItem.ListViewSubItem(it, CType(p.CurvePioggia, List(Of ICurvaPioggia)).Count.ToString)
        it.SubItems.Add(subIt)
        ListView1.Items.Add(it)
    End Sub
    Private Sub _myWorkArea_ProjectRemoved(sender As Object, e As ProjectEventArgs)
        ' Removal is by key, matching the ID-based Name set in AddProgetto.
        ListView1.Items.RemoveByKey(e.Progetto.ID.ToString())
    End Sub
    Private Sub ListView1_AfterLabelEdit(sender As Object, e As LabelEditEventArgs) Handles ListView1.AfterLabelEdit
        ' Label is Nothing when the edit ends without a change, so the project name is left as is.
        If e.Label Is Nothing Then Exit Sub
        If e.Label.Length > 0 Then
            ' Accepted are ASCII letters, digits, hyphen, underscore, slash, angle brackets, space
            ' and the backspace character; for example "Vasca 1" passes while "Vasca.1" is refused
            ' at the dot.
            Const ok As String = "ABCDEFGHIJKLMNOPQRSTUVWXYZabcdefghijklmnopqrstuvwxyz" & _
                                 "1234567890-_/<> " & Chr(8)
            Dim chars() = e.Label.ToCharArray
            For i As Integer = 0 To chars.Length - 1
                If ok.IndexOf(chars(i)) = -1 Then
                    ' Cancel the label edit action and inform the user.
                    e.CancelEdit = True
                    MessageBox.Show("Caratteri non validi")
                    Exit Sub
                End If
            Next
            ' Only reached when every character passed, so the project name matches the new label.
            CType(ListView1.Items(e.Item).Tag, Project).Nome = e.Label
        Else
            ' An empty label is refused without a message, keeping the previous name.
            e.CancelEdit = True
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Builds the drag payload from the Tag of each selected item.
    ''' </summary>
    Private Function GetSelectedObjectsList() As List(Of Object)
        Dim l As New List(Of Object)
        For Each s As ListViewItem In ListView1.SelectedItems
            l.Add(s.Tag)
        Next
        Return l
    End Function
    Private Sub ListView1_DragOver(sender As Object, e As DragEventArgs) Handles ListView1.DragOver
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            ' Dropped files get the Copy effect only when CheckOpeningProjects on the work area
            ' accepts the array of paths.
            If _myWorkArea.CheckOpeningProjects(CType(e.Data.GetData(DataFormats.FileDrop), Array)) Then
                e.Effect = DragDropEffects.Copy
            Else
                e.Effect = DragDropEffects.None
            End If
        ElseIf e.Data.GetDataPresent(GetType(List(Of Object))) Then
            ' avoid dragging unwanted objects
            Dim l As List(Of Object) = CType(e.Data.GetData(GetType(List(Of Object))), List(Of Object))
            ' Only the first element is inspected to decide whether the payload is a project list;
            ' an empty list gets no drop effect.
            If l.Count > 0 AndAlso TypeOf l(0) Is Project Then
                e.Effect = DragDropEffects.Copy
            Else
                e.Effect = DragDropEffects.None
            End If
        End If
    End Sub

    Private Sub ListView1_DragDrop(sender As Object, e As DragEventArgs) Handles ListView1.DragDrop
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            ' The dropped file paths are handed as an array to OpenProgetto on the work area.
            Dim objList As Array = CType(e.Data.GetData(DataFormats.FileDrop), Array)
            _myWorkArea.OpenProgetto(objList)
        ElseIf e.Data.GetDataPresent(GetType(List(Of Object))) Then
            Dim o As Project = CType(e.Data.GetData(GetType(Project)), Project)
            Dim l As List(Of Object) = CType(e.Data.GetData(GetType(List(Of Object))), List(Of Object))
            Dim projects As New List(Of Project)
            ' Each element of the dragged list is converted to Project so CopyProgetto receives a
            ' typed list.
            For Each it As Project In l
                projects.Add(it)
            Next

            _myWorkArea.CopyProgetto(projects)

        End If
    End Sub

    Dim dragBoxFromMouseDown As Rectangle
    Private Sub ListView1_MouseDown(sender As Object, e As MouseEventArgs) Handles ListView1.MouseDown

        Dim dragSize As Size = SystemInformation.DragSize

        ' The box is DragSize wide and high, centred on the press point; with a 4 by 4 DragSize
        ' and a press at (100, 50) it spans x from 98 up to 102, so a move to (103, 50) leaves it
        ' and can start a drag.
        dragBoxFromMouseDown = New Rectangle(New Point(e.X - (dragSize.Width / 2), e.Y - (dragSize.Height / 2)), dragSize)

    End Sub

    Private Sub ListView1_MouseUp(sender As Object, e As MouseEventArgs) Handles ListView1.MouseUp
        ' Clearing the box on release means a later move cannot start a drag until the next press
        ' records a new box.
        dragBoxFromMouseDown = Rectangle.Empty
    End Sub
    Private Sub ListView1_MouseMove(sender As Object, e As MouseEventArgs) Handles ListView1.MouseMove
        ' The tooltip is rebuilt on every move over an item, from the project's current fields.
        Dim lvi As ListViewItem = ListView1.GetItemAt(e.X, e.Y)
        If lvi Is Nothing Then Exit Sub
        Dim prgData As Project = DirectCast(lvi.Tag, Project)
        'imposta il tooltip in modo da restituire dei dati sul progetto
        lvi.ToolTipText = "Progetto: " & prgData.Nome & Environment.NewLine & _
                           "Descrizione: " & prgData.Descrizione & Environment.NewLine & _
                            "Data creazione: " & prgData.DataCreazione.ToLongDateString & Environment.NewLine & _
                            "Ultima modifica: " & prgData.DataUltimaModifica.ToLongDateString & Environment.NewLine & _
                            "Progettista: " & prgData.Progettista & Environment.NewLine & _
                            "Committente: " & prgData.Committente
        ' A drag starts only with the left button down, a box recorded by the last press, and the
        ' pointer outside that box; the payload is every selected project, not only the one under
        ' the pointer.
        If (e.Button = MouseButtons.Left) AndAlso ((dragBoxFromMouseDown <> Rectangle.Empty) And (Not dragBoxFromMouseDown.Contains(e.X, e.Y))) Then
            ListView1.DoDragDrop(GetSelectedObjectsList(), DragDropEffects.Copy)
        End If
    End Sub
    Private Sub ListView1_MouseDoubleClick(ByVal sender As Object,
                                     ByVal e As MouseEventArgs) Handles ListView1.MouseDoubleClick
        ' Ottieni l'oggetto sottostante il puntatore del mouse
        Dim lvi As ListViewItem = ListView1.GetItemAt(e.X, e.Y)
        If lvi Is Nothing Then Exit Sub
        'ottiene il progetto sottostante il puntatore del mouse
        Dim p As Project = lvi.Tag
        ' Double-clicking selects the project's node in the navigation tree; nothing happens when
        ' no node is returned.
        Dim n As TreeNode = _navControl.GetProjectNode(p)
        If n Is Nothing Then Exit Sub
        _navControl.TreeViewNav.SelectedNode = n
    End Sub

    Private Sub StripMenuItem_Click(sender As Object, e As EventArgs) Handles ApriProgettoToolStripMenuItem.Click, _
                                                                               ChiudiProgettoToolStripMenuItem.Click, CopyToolStripMenuItem.Click, _
                                                                               SaveToolStripMenuItem.Click, CopiaToolStripMenuItem.Click, IncollaToolStripMenuItem.Click, NuovoToolStripMenuItem.Click
        ' One handler serves every context-menu item, comparing sender with each item to pick the
        ' work-area action.
        If sender Is NuovoToolStripMenuItem Then
            _myWorkArea.AddProgetto()
        ElseIf sender Is ApriProgettoToolStripMenuItem Then
            _myWorkArea.OpenProgetto()
        ElseIf sender Is ChiudiProgettoToolStripMenuItem Then
            _myWorkArea.ChiudiProgetto(GetSelectedProjects())
        ElseIf sender Is CopyToolStripMenuItem Then
            _myWorkArea.CopyProgetto(GetSelectedProjects())
        ElseIf sender Is SaveToolStripMenuItem Then
            _myWorkArea.Save(GetSelectedProjects())
        ElseIf sender Is CopiaToolStripMenuItem Then
            ' Copia puts a PasteArgs marked as Copy, holding the selected projects, on the
            ' clipboard, then raises CutCopyAction so listeners can react.
            Clipboard.SetDataObject(New DataObject(New PasteArgs(PasteArgs.OpType.Copy, GetSelectedProjectsObjectList())))
            RaiseEvent CutCopyAction(Me, EventArgs.Empty)
        ElseIf sender Is IncollaToolStripMenuItem Then
            ' Pasting is delegated to IncollaProgetti with no arguments; CutCopyAction is raised
            ' afterwards as for Copia.
            _myWorkArea.IncollaProgetti()
            RaiseEvent CutCopyAction(Me, EventArgs.Empty)
        End If
    End Sub

    Private Sub ContextMenuStrip1_Opening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip1.Opening
        ' Items that act on a selection are disabled when nothing is selected.
        ChiudiProgettoToolStripMenuItem.Enabled = ListView1.SelectedItems.Count > 0
        ' Save also requires that the work area's default member, indexed by the selected project
        ' list, returns False.
        SaveToolStripMenuItem.Enabled = (ListView1.SelectedItems.Count > 0) AndAlso _
        Not _myWorkArea(GetSelectedProjects())
        CopyToolStripMenuItem.Enabled = ListView1.SelectedItems.Count > 0
        CopiaToolStripMenuItem.Enabled = ListView1.SelectedItems.Count > 0
        '#1 Cambia il testo di menu in base alla selezione attuale
        If ListView1.SelectedItems.Count > 1 Then
            ChiudiProgettoToolStripMenuItem.Text = "Chiudi progetti"
            SaveToolStripMenuItem.Text = "Salva progetti"
            SaveToolStripMenuItem.Image = My.Resources.save_all
            CopyToolStripMenuItem.Text = "Duplica progetti"
        Else
            ChiudiProgettoToolStripMenuItem.Text = "Chiudi progetto"
            SaveToolStripMenuItem.Text = "Salva progetto"
            SaveToolStripMenuItem.Image = My.Resources.save
            CopyToolStripMenuItem.Text = "Duplica progetto"
        End If
        'mostra incolla in base alla disponiblità della clipboard
        IncollaToolStripMenuItem.Enabled = ElencoProgetti.ClipboardHasProjectData
    End Sub

    Private Sub ListView1_KeyDown(sender As Object, e As KeyEventArgs) Handles ListView1.KeyDown
        ' Delete closes the selected projects rather than removing files; with no selection an
        ' empty list is passed.
        If e.KeyCode = Keys.Delete Then _myWorkArea.ChiudiProgetto(GetSelectedProjects())
    End Sub
    ''' <summary>
    ''' Typed twin of GetSelectedProjectsObjectList, used for work-area calls; both read the Tag of
    ''' each selected item.
    ''' </summary>
    Private Function GetSelectedProjects() As List(Of Project)
        Dim l As New List(Of Project)
        For Each s As ListViewItem In ListView1.SelectedItems
            l.Add(s.Tag)
        Next
        Return l
    End Function
    Private Function GetSelectedProjectsObjectList() As List(Of Object)
        Dim l As New List(Of Object)
        For Each s As ListViewItem In ListView1.SelectedItems
            l.Add(s.Tag)
        Next
        Return l
    End Function
    ''' <summary>
    ''' These counts read the list view directly, so they reflect the items and selection as shown.
    ''' </summary>
    Public ReadOnly Property Count As Integer Implements IListControl.Count
        Get
            Return Me.ListView1.Items.Count
        End Get
    End Property
    Public ReadOnly Property CountSelected As Integer Implements IListControl.CountSelected
        Get
            Return Me.ListView1.SelectedItems.Count
        End Get
    End Property
    Public Function GetSelected() As List(Of Object) Implements IListControl.GetSelected
        Return GetSelectedProjectsObjectList()
    End Function

    Public ReadOnly Property HasElement As Boolean Implements IListControl.HasElement
        Get
            Return Count > 0
        End Get
    End Property

    Public ReadOnly Property HasElementSelected As Boolean Implements IListControl.HasElementSelected
        Get
            Return CountSelected > 0
        End Get
    End Property

    Public ReadOnly Property GroupDescription As String Implements IListControl.GroupDescription
        Get
            Return "insieme progetti"
        End Get
    End Property
    ''' <summary>
    ''' Takes focus first, then marks every current item selected.
    ''' </summary>
    Public Sub SelectAll() Implements IListControl.SelectAll
        Me.Focus()
        For Each it As ListViewItem In ListView1.Items
            it.Selected = True
        Next

    End Sub
    Public ReadOnly Property ListView As ListView Implements IListControl.ListView
        Get
            Return Me.ListView1
        End Get
    End Property
    ''' <summary>
    ''' Raised after the Copia and Incolla menu actions, with EventArgs.Empty.
    ''' </summary>
    Public Event CutCopyAction As IListControl.CutCopyActionEventHandler Implements IListControl.CutCopyAction
End Class
End Namespace
