' Builds and runs the navigation tree of the hydrology lab, and keeps it in step with the open
' projects and the undo/redo history. The root node stands for the project list. Each project node
' gets five group nodes, one per element category, and each group node lists its elements; every
' node's Tag holds the model object it shows. Model delegates added in the constructor and in the
' project-added handler keep the tree updated as projects and elements are added, removed or
' renamed. Selecting a node rebuilds the editor in the main form, and drag and drop copies
' elements between projects or links them to other elements. Undo and redo swap in a whole
' restored project list and rebuild the tree from it.
Imports DormeTo.Hydrology.Runoff
Imports DormeTo.Hydrology.Runoff.Interfaces
Imports DormeTo.Hydrology.Runoff.Common
Imports DormeTo.Hydrology.Runoff.UserControls
Imports DormeTo.Hydrology.RunoffLab.RunoffEventArgs
Imports DormeTo.Hydrology.RunoffLab.UserControls
Imports DormeTo.Common.Undo
Imports DormeTo.Common.Undo.UndoEventArgs

Namespace UserControls

    Partial Friend Class Navigation

#Region "Dichiarazioni"

        ''' <summary>
        ''' Main form that hosts the editor for the selected node and owns the undo, redo and save
        ''' buttons that this control enables.
        ''' </summary>
        Private _mainForm As Main
        ''' <summary>
        ''' Root node of the tree, created in the Load handler; its Tag is the current project list,
        ''' so it must be updated whenever undo or redo swaps that list.
        ''' </summary>
        Private _mainNode As TreeNode
        ''' <summary>
        ''' Project list shown by the tree. Undo and redo replace this instance, so callers should
        ''' read it through MyWorkArea instead of keeping their own reference.
        ''' </summary>
        Private _myWorkArea As ElencoProgetti
        ''' <summary>
        ''' Nodes currently drawn in red as references of the selected element. They are tracked
        ''' here so AnnullaEvidenziazione can set them back to black before a new selection or drop.
        ''' </summary>
        Private _selNode As List(Of TreeNode)
        ''' <summary>
        ''' Undo/redo manager for the project list. WithEvents connects its HistoryChange,
        ''' ObjectChanged and UpdateMainObject events to the handlers below.
        ''' </summary>
        Private WithEvents _undoRedo As MainUndoRedo
        ''' <summary>
        ''' Tab to open in the next station or TCEV editor. AfterSelect resets it to Guid.Empty, so
        ''' each value serves one selection only.
        ''' </summary>
        Private _guidToSelect As Guid
        ''' <summary>
        ''' Raised at the end of every selection with the new editor as sender, or Nothing when no
        ''' editor matches the selected node.
        ''' </summary>
        Friend Event ControlChanged(ByVal sender As Object, ByVal e As System.EventArgs)

#End Region

#Region "Metodi"
#Region "Pubblici"


        ''' <summary>
        ''' Product: UI Runoff lab
        ''' Name: Public Sub New
        ''' Created: 01/12/2008
        ''' Target: Metodo di accesso alle risorse messe a disposizione dal controllo
        ''' </summary>
        Public Sub New(ByVal mainForm As Main)
            InitializeComponent()
            ' The main form must be stored before anything else here, because the undo history
            ' handler reads its buttons.
            _mainForm = mainForm
            _myWorkArea = New ElencoProgetti
            _selNode = New List(Of TreeNode)
            ' The fixed size only applies until the control is docked; Dock Fill on the next line
            ' makes it follow its container.
            Size = New Size(500, 1200)
            Dock = DockStyle.Fill
            _undoRedo = New MainUndoRedo
            ' The undo manager is linked to the project list before the add and remove delegates
            ' are set, so changes to the list can be recorded.
            _undoRedo.LinkToUndoMethod(_myWorkArea)
            ' The list calls these delegates directly when a project is opened or closed; they are
            ' its only route to the tree.
            _myWorkArea.ProjectAdded = AddressOf _myWorkArea_ProjectAdded
            _myWorkArea.ProjectRemoved = AddressOf _myWorkArea_ProjectRemoved
            Trace.WriteLineIf(_myWorkArea.ProjectAdded IsNot Nothing, "_myWorkArea.ProjectAdded non nullo")
            Trace.WriteLineIf(_myWorkArea.ProjectAdded Is Nothing, "_myWorkArea.ProjectAdded nullo")
            Trace.WriteLine("Fine inizializzazione ambiente di navigazione")
        End Sub

        ''' <summary>
        ''' Registers every image key used by the nodes, then creates the root node; node images
        ''' assigned by key before this runs would find no image.
        ''' </summary>
        Private Sub Navigation_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
            Start.SetHelp(Me.HelpProvider1)
            ImageList1.Images.Add("desktop", My.Resources.desktop)
            ImageList1.Images.Add("prj", My.Resources.prj)
            ImageList1.Images.Add("prjopen", My.Resources.prj_open)
            ImageList1.Images.Add("close", My.Resources.closed)
            ImageList1.Images.Add("open", My.Resources.open)
            ImageList1.Images.Add("curvapioggia", My.Resources.CurvaPioggia)
            ImageList1.Images.Add("pluviogramma", My.Resources.Pluviogramma)
            ImageList1.Images.Add("idrogramma", My.Resources.Idrogramma)
            ImageList1.Images.Add("stazionemisura", My.Resources.StazioneMisura)
            ImageList1.Images.Add("elaborazione", My.Resources.Elaborazione)

            ' The root is added under key "root" with the name from settings. Its Tag is the
            ' project list, so selecting it makes AfterSelect show the work area editor.
            _mainNode = TreeViewNav.Nodes.Add("root", My.Settings.RootNodeName, "desktop")
            _mainNode.Tag = _myWorkArea
            _mainNode.Expand()
            ' The history event is raised by hand with an Initialized stack operation, so the undo
            ' and redo buttons get their first enabled state and tooltips before any change
            ' happens.
            _undoRedo_HistoryChange(_undoRedo, New StackEventArgs(DormeTo.Common.Undo.Enums.StackOperation.Initialized))
        End Sub

#Region "Aggiunta, modifica e rimozione elementi dell'albero"

        ''' <summary>
        ''' Name: _myWorkArea_ProjectAdded
        ''' Created: 10/01/2008
        ''' Modified: 26/03/2014
        ''' Target: Gestione evento aggiunta progetto al desktop
        ''' </summary>
        ''' <param name="sender">Evento invocante</param>
        ''' <param name="e">Oggetto creato dall'evento</param>
        ''' <remarks>
        ''' 1.0 10/01/08 - Codice originale
        ''' 1.1 26/03/14 - Aggiorno nella aggiunta dell'evento di cambiamento del nome del progetto corrente
        ''' </remarks>
        Private Sub _myWorkArea_ProjectAdded(ByVal sender As Object, ByVal e As ProjectEventArgs)
            ' Builds the subtree of a newly added project, fills it with the elements it already
            ' holds, and then subscribes to the project so later changes keep the subtree current.
            Trace.WriteLine("Inizio procedura _myWorkArea_ProjectAdded")
            ' The project node carries the project in its Tag. GetProject, IsProjectNode and
            ' GetProjectNode depend on that Tag to find it again.
            Dim p As TreeNode = _mainNode.Nodes.Add(e.Progetto.Nome)
            p.ImageKey = "prj"
            p.SelectedImageKey = "prjopen"
            p.Tag = e.Progetto
            ' Group nodes are added in the order stations, probabilistic elaborations, rain
            ' curves, pluviograms, hydrograms, under keys p4, p5, p1, p2, p3. The Tag of each is
            ' the project's collection, which is how IsCollectionNode and GetCollectionNode
            ' recognise them.
            Dim sz As TreeNode = p.Nodes.Add("p4", My.Settings.NomeGruppoStz)
            sz.ImageKey = "close"
            sz.SelectedImageKey = "open"
            sz.Tag = e.Progetto.StazioniMisura
            Dim el2 As IStazioneMisura
            For Each el2 In e.Progetto.StazioniMisura
                ' Existing elements are added with the single-insert flag set to False, so loading
                ' a project does not move the selection to each element in turn.
                ElementoAggiunto(e.Progetto, New InsiemeModificatoEventArgs(el2, False))
            Next
            Dim prob As TreeNode = p.Nodes.Add("p5", My.Settings.NomeGruppoPrb)
            prob.ImageKey = "close"
            prob.SelectedImageKey = "open"
            prob.Tag = e.Progetto.ElabStatistiche
            Dim el5 As IElaborazione
            For Each el5 In e.Progetto.ElabStatistiche
                ElementoAggiunto(e.Progetto, New InsiemeModificatoEventArgs(el5, False))
            Next
            Dim cr As TreeNode = p.Nodes.Add("p1", My.Settings.NomeGruppoCur)
            cr.ImageKey = "close"
            cr.SelectedImageKey = "open"
            cr.Tag = e.Progetto.CurvePioggia
            Dim el As ICurvaPioggia
            For Each el In e.Progetto.CurvePioggia
                ElementoAggiunto(e.Progetto, New InsiemeModificatoEventArgs(el, False))
            Next
            Dim pl As TreeNode = p.Nodes.Add("p2", My.Settings.NomeGruppoPlu)
            pl.ImageKey = "close"
            pl.SelectedImageKey = "open"
            pl.Tag = e.Progetto.Pluviogrammi
            Dim el3 As IPluviogramma
            For Each el3 In e.Progetto.Pluviogrammi
                ElementoAggiunto(e.Progetto, New InsiemeModificatoEventArgs(el3, False))
            Next
            Dim id As TreeNode = p.Nodes.Add("p3", My.Settings.NomeGruppoIdr)
            id.ImageKey = "close"
            id.SelectedImageKey = "open"
            id.Tag = e.Progetto.Idrogrammi
            Dim el4 As IIdrogramma
            For Each el4 In e.Progetto.Idrogrammi
                ElementoAggiunto(e.Progetto, New InsiemeModificatoEventArgs(el4, False))
            Next
            ' Both the root and the new project are expanded so that every group and element can
            ' be seen right after opening.
            _mainNode.Expand()
            p.ExpandAll()
            ' The project is linked to the undo manager before its own delegates are set, so
            ' changes made through them can be recorded.
            UndoRedo.LinkToUndoMethod(e.Progetto)
            e.Progetto.ElementoAggiunto(True) = AddressOf ElementoAggiunto
            e.Progetto.ElementoEliminato(True) = AddressOf ElementoEliminato
            ' From here on, elements added to or removed from the project reach the tree through
            ' ElementoAggiunto and ElementoEliminato, and a project rename reaches it through
            ' NomeProgettoChanged.
            e.Progetto.ElementoAggiunto = AddressOf ElementoAggiunto
            e.Progetto.ElementoEliminato = AddressOf ElementoEliminato
            e.Progetto.NomeChanged = AddressOf NomeProgettoChanged
            ' Selecting the new project node raises AfterSelect, which opens the project editor.
            TreeViewNav.SelectedNode = p
            ' Opening or adding a project changes the set of projects that can be saved, so the
            ' save button state is refreshed.
            _mainForm.SaveButtonState()
            Trace.WriteLine("Fine procedura _myWorkArea_ProjectAdded")
        End Sub

        ''' <summary>
        ''' Removes every project node whose Tag is the closed project. The match is by reference,
        ''' not by ID.
        ''' </summary>
        Private Sub _myWorkArea_ProjectRemoved(ByVal sender As Object, ByVal e As ProjectEventArgs)
            Dim node As TreeNode
            For Each node In _mainNode.Nodes
                If node.Tag Is e.Progetto Then node.Remove()
            Next
            ' Mono's tree, unlike Windows', selects no other node when the selected one goes: the
            ' root is selected, and AfterSelect shows the work area.
            If TreeViewNav.SelectedNode Is Nothing OrElse TreeViewNav.SelectedNode.TreeView Is Nothing Then TreeViewNav.SelectedNode = _mainNode
            ' Closing a project changes what can be saved, so the save button state is refreshed
            ' here too.
            _mainForm.SaveButtonState()
        End Sub

        ''' <summary>
        ''' Called both by the project, for each element added, and by the project-added handler
        ''' while it loads. It places the new element under its category group node and sets the
        ''' icon by type. The first TypeOf test that matches decides the icon, and an element that
        ''' matches none of them gets no icon key.
        ''' </summary>
        Private Sub ElementoAggiunto(ByVal sender As Object, ByVal e As RunoffEventArgs.InsiemeModificatoEventArgs)
            ' The sender is the owning project. The element's category picks which of the five
            ' group nodes will hold it.
            Dim p As TreeNode = GetCollectionNode(sender, e.Elemento.CategoriaOggetto)
            Dim n As TreeNode = p.Nodes.Add(e.Elemento.Nome)
            n.Tag = e.Elemento
            If TypeOf e.Elemento Is IStazioneMisura Then
                n.ImageKey = "stazionemisura"
                n.SelectedImageKey = "stazionemisura"
            ElseIf TypeOf e.Elemento Is IElaborazione Then
                n.ImageKey = "elaborazione"
                n.SelectedImageKey = "elaborazione"
            ElseIf TypeOf e.Elemento Is ICurvaPioggia Then
                n.ImageKey = "curvapioggia"
                n.SelectedImageKey = "curvapioggia"
            ElseIf TypeOf e.Elemento Is IPluviogramma Then
                n.ImageKey = "pluviogramma"
                n.SelectedImageKey = "pluviogramma"
            ElseIf TypeOf e.Elemento Is SCSCN Then
                n.ImageKey = "idrogramma"
                n.SelectedImageKey = "idrogramma"
            End If
            ' Each new element is linked to the undo manager so that its own changes enter the
            ' history.
            UndoRedo.LinkToUndoMethod(e.Elemento)
            If Not p.IsExpanded Then p.Expand()
            ' Only an element added on its own becomes the selected node. That selection raises
            ' AfterSelect and opens the element's editor.
            If e.InserimentoSingolo Then TreeViewNav.SelectedNode = n
            ' Subscribing here lets a rename made in the editor change the node's text through
            ' NomeElementoChanged.
            e.Elemento.NomeChanged = AddressOf NomeElementoChanged
        End Sub

        ''' <summary>
        ''' Finds the node of the removed element by reference inside its category group node. If
        ''' the node is already gone, the removal has no effect on the tree.
        ''' </summary>
        Private Sub ElementoEliminato(ByVal sender As Object, ByVal e As RunoffEventArgs.InsiemeModificatoEventArgs)
            Dim p As TreeNode = GetCollectionNode(sender, e.Elemento.CategoriaOggetto)
            Dim n As TreeNode = GetBaseObjectNode(p, e.Elemento)
            If n IsNot Nothing Then
                n.Remove()
            End If
            e.Elemento.NomeChanged(True) = AddressOf NomeElementoChanged
        End Sub

        ''' <summary>
        ''' Keeps node text equal to the object's name. When an element node is selected, only that
        ''' node's text is updated, and only if it belongs to the renamed sender. When the selection
        ''' is not an element, the sender's node is looked up from its project and category.
        ''' </summary>
        Private Sub NomeElementoChanged(ByVal sender As Object, ByVal e As EventArgs)
            If Me.IsBaseObjectNodeSelected Then
                If sender Is Me.BaseObjectSelected Then TreeViewNav.SelectedNode.Text = Me.BaseObjectSelected.Nome
            ElseIf TypeOf sender Is BaseObject Then
                Dim elem As BaseObject = CType(sender, BaseObject)
                Dim n As TreeNode = Me.GetBaseObjectNode(elem)
                If n IsNot Nothing Then n.Text = elem.Nome
            End If
        End Sub

        ''' <summary>
        ''' Updates the project node's text after a rename. GetProjectNode also matches by ID, so a
        ''' project rebuilt by undo or redo is found too.
        ''' </summary>
        Private Sub NomeProgettoChanged(ByVal sender As Object, ByVal e As EventArgs)
            If TypeOf sender Is Project Then
                Dim p As Project = CType(sender, Project)
                Dim n As TreeNode = Me.GetProjectNode(p)
                If n IsNot Nothing Then n.Text = p.Nome
            End If
        End Sub

        ''' <summary>
        ''' Name: TreeViewNav_AfterLabelEdit
        ''' Created: 01/01/2008
        ''' Modified: 10/01/2008
        ''' Target: Gestione dell'evento post modifica etichetta nodo dell'albero
        ''' </summary>
        ''' <param name="sender">Oggetto che ha scatenato l'evento</param>
        ''' <param name="e">Argomenti dell'evento</param>
        ''' <remarks>
        ''' 1.0 01/12/07 - Codice originale
        ''' 1.1 10/01/08 - Aggiornamento al nuovo tipo di etichetta dei nodi
        ''' </remarks>
        Private Sub TreeViewNav_AfterLabelEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.NodeLabelEditEventArgs) Handles TreeViewNav.AfterLabelEdit
            ' Runs when the user finishes editing a node label. It checks the new name, then
            ' passes it to the model object and to the open editor.
            Dim c As Char()
            Dim ctrl As ICtrl
            ' A Nothing label means the edit ended without a new text, so the node keeps its old
            ' name and nothing else happens.
            If e.Label IsNot Nothing Then
                If e.Label.Length > 0 Then
                    ' Only ASCII letters, digits, hyphen, underscore, slash, angle brackets and
                    ' space are allowed, plus character 8. For example "Curva 1" is accepted,
                    ' while "Curva.1" or "Città" is refused at '.' or 'à'.
                    Dim sValidValue As String = "ABCDEFGHIJKLMNOPQRSTUVWXYZabcdefghijklmnopqrstuvwxyz1234567890-_/<> " & ChrW(8)

                    ' Include navigation and editing keys.
                    c = e.Label.ToCharArray()
                    For Each ch As Char In c
                        ' The first character not in the allowed set cancels the edit, shows a
                        ' message and reopens editing, so the user can correct the text without
                        ' starting over.
                        If sValidValue.IndexOf(ch) = -1 Then
                            e.CancelEdit = True
                            MessageBox.Show("Caratteri non validi")
                            e.Node.BeginEdit()
                            Return
                        End If
                    Next
                    ' The label is committed first. After that the name goes to the selected
                    ' element or project, and then to the open editor so its title matches.
                    e.Node.EndEdit(False)
                    If Me.IsBaseObjectNodeSelected Or Me.IsProjectNodeSelected Then
                        If Me.IsBaseObjectNodeSelected Then Me.BaseObjectSelected.Nome = e.Label
                        If Me.IsProjectNodeSelected Then Me.ActiveProject.Nome = e.Label
                        ctrl = Me.ActiveIControl
                        If ctrl IsNot Nothing Then
                            ctrl.SetName(e.Label)
                        End If
                    End If
                Else
                    ' An empty label is refused without a message, and editing starts again on the
                    ' same node.
                    e.CancelEdit = True
                    e.Node.BeginEdit()
                End If
            End If
        End Sub

        ''' <summary>
        ''' Name: TreeViewNav_AfterSelect
        ''' Created: 01/01/2008
        ''' Modified: 27/08/2010
        ''' Target: Gestione dell'evento a seguito di selezione di un nodo dell'albero
        ''' </summary>
        ''' <param name="sender">Istanza invocante</param>
        ''' <param name="e">Parametri dell'evento</param>
        ''' <remarks></remarks>
        Private Sub TreeViewNav_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeViewNav.AfterSelect
            ' Rebuilding the editor can set properties on model objects. History recording is
            ' turned off through the shared flag and the earlier value is put back at the end, so
            ' merely selecting a node adds no undo entries.
            Dim prec As Boolean = MainUndoRedo.AddToHistory
            MainUndoRedo.AddToHistory = False
            ' Red reference highlights belong to the previous selection, so they are cleared
            ' before the branches below mark new ones.
            AnnullaEvidenziazione()
            Dim uc05 As UserControl = Nothing
            ' The old editor is destroyed before a new one is made, because only one editor is
            ' hosted at a time.
            _mainForm.DestroyUserControl()
            ' The first TypeOf test that matches the node's Tag decides which editor is built, so
            ' the order of the tests matters for a Tag that would match more than one of them.
            ' Editors that have a drop text box get this control's drop handler, and the element
            ' each one refers to is highlighted.
            If TypeOf e.Node.Tag Is CurvaPioggiaStat Then
                uc05 = New PioggiaStatUser
                CType(uc05, PioggiaStatUser).Curva = CType(e.Node.Tag, CurvaPioggiaStat)
                CType(uc05, PioggiaStatUser).Elaborazioni = Me.ActiveProject.ElabStatistiche
                AddHandler CType(uc05, PioggiaStatUser).ToolStripTextBoxElaborazioneCalcolo.DragDrop, AddressOf Me.ToolStripTextBox_DragDrop
                ' The elaboration used by the statistical curve is marked red. If it has no node,
                ' EvidenziaNodo gets Nothing and clears the highlights.
                Me.EvidenziaNodo(GetBaseObjectNode(CType(e.Node.Tag, CurvaPioggiaStat).ElabPioggia))
            ElseIf TypeOf e.Node.Tag Is CombinazioneCurve Then
                uc05 = New CombCurveUser
                CType(uc05, CombCurveUser).Curve = CType(e.Node.Tag, CombinazioneCurve)
                CType(uc05, CombCurveUser).CurveSorgenti = Me.ActiveProject.CurvePioggia
                Dim p As CombinazioneCurve = CType(e.Node.Tag, CombinazioneCurve)
                ' Every source curve of the combination is highlighted, so several nodes can be
                ' red together.
                For Each curva As CurvaPonderata In p.Serie
                    Me.EvidenziaNodo(GetBaseObjectNode(curva.Curva))
                Next
            ElseIf TypeOf e.Node.Tag Is CurvaPioggia Then
                uc05 = New PioggiaUser
                CType(uc05, PioggiaUser).Curva = CType(e.Node.Tag, CurvaPioggia)
            ElseIf TypeOf e.Node.Tag Is CurvaPioggiaDiretta Then
                uc05 = New PioggiaDirettaUser
                CType(uc05, PioggiaDirettaUser).Curva = CType(e.Node.Tag, CurvaPioggiaDiretta)
            ElseIf TypeOf e.Node.Tag Is Pluviogramma Then
                uc05 = New PluvUser
                CType(uc05, PluvUser).CurvePioggia = Me.ActiveProject.CurvePioggia
                CType(uc05, PluvUser).Pluv = CType(e.Node.Tag, Pluviogramma)
                AddHandler CType(uc05, PluvUser).ToolStripTextBoxPioggiaCalcolo.DragDrop, AddressOf Me.ToolStripTextBox_DragDrop
                Me.EvidenziaNodo(GetBaseObjectNode(CType(e.Node.Tag, Pluviogramma).Pioggia))
            ElseIf TypeOf e.Node.Tag Is PluvOsservato Then
                uc05 = New PluvOsservUser
                ' Some editors receive the undo manager along with their object, while others get
                ' only the object and supporting collections.
                CType(uc05, PluvOsservUser).SetData(CType(e.Node.Tag, PluvOsservato), _undoRedo)
            ElseIf TypeOf e.Node.Tag Is SCSCN Then
                uc05 = New ScsUser
                CType(uc05, ScsUser).Pluviogrammi = Me.ActiveProject.Pluviogrammi
                CType(uc05, ScsUser).ScsCN = CType(e.Node.Tag, SCSCN)
                AddHandler CType(uc05, ScsUser).ToolStripTextBoxPluviogrammaCalcolo.DragDrop, AddressOf Me.ToolStripTextBox_DragDrop
                Me.EvidenziaNodo(GetBaseObjectNode(CType(e.Node.Tag, SCSCN).InputPioggia))
            ElseIf TypeOf e.Node.Tag Is StazioneMisura Then
                uc05 = New StazUser
                CType(uc05, StazUser).SetData(CType(e.Node.Tag, StazioneMisura), _undoRedo)
                ' The tab stored in _guidToSelect is passed on here; it is reset at the end of
                ' this handler.
                CType(uc05, StazUser).SetStartTab(_guidToSelect)
            ElseIf TypeOf e.Node.Tag Is ElabGumbel Then
                uc05 = New GumbelUser
                CType(uc05, GumbelUser).Stazioni = Me.ActiveProject.StazioniMisura
                CType(uc05, GumbelUser).SetData(CType(e.Node.Tag, ElabGumbel), _undoRedo)
                AddHandler CType(uc05, GumbelUser).ToolStripTextBoxStazioneMisura.DragDrop, AddressOf Me.ToolStripTextBox_DragDrop
                Me.EvidenziaNodo(GetBaseObjectNode(CType(e.Node.Tag, ElabGumbel).Dati))
            ElseIf TypeOf e.Node.Tag Is ElabTcev Then
                uc05 = New TcevUser
                CType(uc05, TcevUser).Stazioni = Me.ActiveProject.StazioniMisura
                CType(uc05, TcevUser).SetData(CType(e.Node.Tag, ElabTcev), _undoRedo)
                AddHandler CType(uc05, TcevUser).ToolStripTextBoxStazioneMisura.DragDrop, AddressOf Me.ToolStripTextBox_DragDrop
                Me.EvidenziaNodo(GetBaseObjectNode(CType(e.Node.Tag, ElabTcev).Dati))
                CType(uc05, TcevUser).SetStartTab(_guidToSelect)
                ' When the TCEV editor asks for a station change, TcevChangeStazione copies the
                ' matching series parameters into its statistics.
                AddHandler CType(uc05, TcevUser).ModifyStation, AddressOf Me.TcevChangeStazione
            ElseIf TypeOf e.Node.Tag Is ElabTcev_Liv3 Then
                uc05 = New Tcev3User
                CType(uc05, Tcev3User).SetData(CType(e.Node.Tag, ElabTcev_Liv3), _undoRedo)
                CType(uc05, Tcev3User).SetStartTab(_guidToSelect)
            ElseIf Me.IsCollectionNodeSelected Then
                uc05 = New CollectionUser(Me, e.Node.Tag)
            ElseIf TypeOf e.Node.Tag Is ElencoProgetti Then
                uc05 = New UserWorkArea(Me)
            ElseIf TypeOf e.Node.Tag Is Project Then
                uc05 = New UserProject(CType(e.Node.Tag, Project))
            End If
            If uc05 IsNot Nothing Then
                ' Only editors that implement ICtrl can raise reference events. ChangeRef
                ' highlights the referenced node, and RefLinkInvoke jumps the selection to the
                ' referenced object.
                If TypeOf uc05 Is ICtrl Then
                    AddHandler CType(uc05, ICtrl).ChangeRef, AddressOf CambiaRifOggetti
                    AddHandler CType(uc05, ICtrl).RefLinkInvoke, AddressOf SelectObject
                End If
                uc05.Dock = DockStyle.Fill
                _mainForm.AddUserControl(uc05)
            End If
            ' Label editing is turned on only for element and project nodes; the root and group
            ' names cannot be changed from the tree.
            TreeViewNav.LabelEdit = Me.IsBaseObjectNodeSelected Or Me.IsProjectNodeSelected
            RaiseEvent ControlChanged(uc05, EventArgs.Empty)
            ' The recording flag is put back before the buttons are refreshed, and the start tab
            ' is cleared last, so a later selection does not reuse it.
            MainUndoRedo.AddToHistory = prec
            SetButtonsState()
            _guidToSelect = Guid.Empty
        End Sub

        ''' <summary>
        ''' Product: UI Runoff lab
        ''' Name: Private Sub TreeViewNav_MouseClick
        ''' Created: 01/12/2008
        ''' Target: Gestione del click del mouse sul controllo TreeView
        ''' </summary>
        Private Sub TreeViewNav_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TreeViewNav.MouseClick
            ' A right click first selects the node under the cursor, which raises AfterSelect. A
            ' new menu is then built for that selection and attached to the tree, so the menu
            ' matches the node just clicked.
            Dim nd As TreeNode = TreeViewNav.GetNodeAt(e.X, e.Y)
            If Not nd Is Nothing Then
                If e.Button = Windows.Forms.MouseButtons.Right Then
                    TreeViewNav.SelectedNode = nd
                    Dim m As New NavMenu(Me)
                    TreeViewNav.ContextMenuStrip = m.Menu
                End If
            End If
        End Sub

        Private Sub TreeViewNav_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TreeViewNav.KeyDown
            ' Delete closes the selected project, or removes the selected element from its
            ' project; on any other node it does nothing.
            If e.KeyCode = Keys.Delete Then
                If Me.IsProjectNodeSelected Then
                    Me.MyWorkArea.ChiudiProgetto(Me.GetProject(TreeViewNav.SelectedNode))
                ElseIf Me.IsBaseObjectNodeSelected Then
                    Me.ActiveProject.RemoveElement(Me.BaseObjectSelected, True)
                End If
            End If
        End Sub

#End Region

        ''' <summary>
        ''' Draws a reference node in red and records it for later reset. A Nothing node clears all
        ''' current highlights.
        ''' </summary>
        Private Sub EvidenziaNodo(ByVal n As TreeNode)
            If n IsNot Nothing Then
                n.ForeColor = Color.Red
                _selNode.Add(n)
            Else
                AnnullaEvidenziazione()
            End If
        End Sub

        ''' <summary>
        ''' Puts every recorded node back to black and empties the list, so each node is reset only
        ''' once.
        ''' </summary>
        Private Sub AnnullaEvidenziazione()
            For Each n As TreeNode In _selNode
                n.ForeColor = Color.Black
            Next
            _selNode.Clear()
        End Sub

        ''' <summary>
        ''' Handler for the editors' ChangeRef event; the sender is the newly referenced model
        ''' object. Its node is highlighted on top of any highlights already shown.
        ''' </summary>
        Private Sub CambiaRifOggetti(ByVal sender As Object, ByVal e As EventArgs)
            Dim valore As BaseObject = CType(sender, BaseObject)
            Dim n As TreeNode = GetBaseObjectNode(valore)
            EvidenziaNodo(n)
        End Sub

#End Region

#Region "Undo - Redo"

        ''' <summary>
        ''' Esegue l'Undo di una versione.
        ''' </summary>
        ''' <remarks></remarks>
        Friend Sub Undo()
            ' UndoRedo.Undo returns the version to restore, or Nothing when there is nothing to
            ' undo; ChangeWorkArea ignores Nothing.
            ChangeWorkArea(UndoRedo.Undo)
        End Sub

        ''' <summary>
        ''' Esegue il Redo di una versione.
        ''' </summary>
        ''' <remarks></remarks>
        Friend Sub Redo()
            ' Works the same way as Undo, but moves forward in the history.
            ChangeWorkArea(UndoRedo.Redo)
        End Sub

        ''' <summary>
        ''' cambia l'area di lavoro in uso con un versione annullata o ripristinata
        ''' </summary>
        ''' <param name="newVersion">Area di lavoto annullata o ripristinata da utilizzare</param>
        ''' <remarks></remarks>
        Private Sub ChangeWorkArea(ByVal newVersion As DormeTo.Common.Undo.HistoryInfo)
            ' Rebuilds the whole tree from the restored project list. The root Tag is updated
            ' first so the root node points at the new list.
            If newVersion IsNot Nothing Then
                _myWorkArea = newVersion.Versione
                MainNode.Tag = _myWorkArea
                MainNode.Nodes.Clear()
                ' AfterSelect is detached while the projects are added again, so selections made
                ' during the rebuild do not build an editor for each project. The real selection
                ' is made once, in ShowUndoRedoAction.
                RemoveHandler TreeViewNav.AfterSelect, AddressOf TreeViewNav_AfterSelect
                MyWorkArea.AddExistingProject()
                AddHandler TreeViewNav.AfterSelect, AddressOf TreeViewNav_AfterSelect
                ShowUndoRedoAction(newVersion.OggettoModificato, newVersion.Parametri)
            End If
        End Sub

        ''' <summary>
        ''' Dopo un annullamento o un ripristino seleziona il nodo dell'oggetto modificato, o di
        ''' quello aggiunto o tolto (il valore della modifica). Le istanze dell'area di lavoro
        ''' ripristinata sono nuove, per cui l'oggetto si cerca per ID nel suo progetto (per una
        ''' serie, la sua stazione). Se non c'è più si seleziona il progetto o, in mancanza, la radice.
        ''' </summary>
        Private Sub ShowUndoRedoAction(ByVal oggetto As DormeTo.Common.Undo.Interfaces.IRecordable, ByVal e As ModifiedEventArgs)
            ' The object to show is the modified one if it is an element, or else the added or
            ' removed value. Climbing through element parents turns an object held by a station
            ' into that station, for example a series becomes its station.
            Dim el As IBaseObject = If(TryCast(oggetto, IBaseObject), TryCast(e.Value, IBaseObject))
            Do While el IsNot Nothing AndAlso TypeOf el.Parent Is IBaseObject
                el = CType(el.Parent, IBaseObject)
            Loop
            ' A project found here is only used when no element was found. Otherwise the element's
            ' own parent gives the project.
            Dim prj As Project = If(TryCast(oggetto, Project), TryCast(e.Value, Project))
            If el IsNot Nothing Then prj = TryCast(el.Parent, Project)
            Dim n As TreeNode = GetProjectNode(prj)
            If n IsNot Nothing AndAlso el IsNot Nothing Then
                ' Only nodes two levels below the project node are checked, that is the elements
                ' in its groups. They are matched by ID, and when more than one matches, the last
                ' one found is kept.
                For Each cn As TreeNode In n.Nodes
                    For Each en As TreeNode In cn.Nodes
                        If CType(en.Tag, IBaseObject).ID = el.ID Then n = en
                    Next
                Next
            End If
            ' With no project node either, the root is selected instead.
            If n Is Nothing Then n = MainNode
            ' Un nodo già selezionato non genera AfterSelect: l'editor si ricrea qui.
            If TreeViewNav.SelectedNode Is n Then
                TreeViewNav_AfterSelect(TreeViewNav, New TreeViewEventArgs(n))
            Else
                TreeViewNav.SelectedNode = n
            End If
        End Sub

        ''' <summary>
        ''' Questo evento viene scatenato quando l'ultima azione del Redo o Undo change
        ''' </summary>
        ''' <param name="sender"></param>
        ''' <param name="e"></param>
        ''' <remarks></remarks>
        Private Sub _undoRedo_HistoryChange(ByVal sender As Object, ByVal e As StackEventArgs) Handles _undoRedo.HistoryChange
            ' The buttons and menu items follow the history stack, and their tooltips show the
            ' message of the next step. A tooltip is changed only while its action is available,
            ' so a disabled button keeps its last text.
            _mainForm.UndoToolStripButton.Enabled = UndoRedo.VersionList.CanUndo()
            _mainForm.RedoToolStripButton.Enabled = UndoRedo.VersionList.CanRedo()
            _mainForm.UndoToolStripMenuItem.Enabled = UndoRedo.VersionList.CanUndo()
            _mainForm.RedoToolStripMenuItem.Enabled = UndoRedo.VersionList.CanRedo()
            If UndoRedo.VersionList.CanUndo Then _
            _mainForm.UndoToolStripButton.ToolTipText = "Annulla " & UndoRedo.VersionList.GetNextUndoPar().Message
            If UndoRedo.VersionList.CanRedo Then _
            _mainForm.RedoToolStripButton.ToolTipText = "Ripristina " & UndoRedo.VersionList.GetNextRedoPar.Message
        End Sub

        ''' <summary>
        ''' Any recorded change marks the owning project as unsaved. For an object whose parent is a
        ''' station, the project is found two levels up: object, then station, then project.
        ''' </summary>
        Private Sub _undoRedo_ObjectChanged(ByVal sender As Object, ByVal e As EventArgs) Handles _undoRedo.ObjectChanged
            If TypeOf sender Is BaseObject Then
                If TypeOf CType(sender, BaseObject).Parent Is IStazioneMisura Then
                    CType(CType(CType(sender, BaseObject).Parent, StazioneMisura).Parent, Project).Saved = False
                Else
                    CType(CType(sender, BaseObject).Parent, Project).Saved = False
                End If
            ElseIf TypeOf sender Is Project Then
                CType(sender, Project).Saved = False
            End If
            ' The save button is refreshed after every recorded change, so it reflects the Saved
            ' flags just changed.
            _mainForm.SaveButtonState()
        End Sub

        ''' <summary>
        ''' Gives the undo manager the current project list whenever it asks for it. This matters
        ''' after undo or redo has replaced _myWorkArea.
        ''' </summary>
        Private Sub _undoRedo_UpdateMainObject(ByVal sender As Object, ByVal e As EventArgs) Handles _undoRedo.UpdateMainObject
            UndoRedo.MainObject = _myWorkArea
        End Sub

#End Region

#Region "Drag and Drop"

        ''' <summary>
        ''' Dragging with the left button starts a copy drag from an element or project node. The
        ''' payload is always a one-item list holding the node's Tag, which is the format the drop
        ''' handlers look for.
        ''' </summary>
        Private Sub TreeViewNav_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TreeViewNav.MouseMove
            Dim currentNode As TreeNode
            If e.Button = Windows.Forms.MouseButtons.Left Then
                currentNode = TreeViewNav.GetNodeAt(e.X, e.Y)
                If currentNode IsNot Nothing AndAlso (TypeOf currentNode.Tag Is IBaseObject OrElse IsProjectNode(currentNode)) Then
                    Dim l As New List(Of Object)
                    l.Add(currentNode.Tag)
                    TreeViewNav.DoDragDrop(l, DragDropEffects.Copy)
                End If
            End If
        End Sub

        Private Sub TreeViewNav_DragOver(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles TreeViewNav.DragOver
            ' The drag coordinates are in screen space, so the tree's screen origin is subtracted.
            ' For example, with the tree at screen (100, 200) and the mouse at (150, 260), the
            ' node is looked up at (50, 60).
            Dim loc As Point = TreeViewNav.PointToScreen(New Point(0, 0))
            Dim dropNode As TreeNode = TreeViewNav.GetNodeAt(e.X - loc.X, e.Y - loc.Y)
            Dim currentData As List(Of Object)
            If e.Data.GetDataPresent(GetType(List(Of Object))) Then
                currentData = CType(e.Data.GetData(GetType(List(Of Object))), List(Of Object))
                ' An empty payload, or a position with no node under it, refuses the drop.
                If currentData.Count = 0 OrElse dropNode Is Nothing Then
                    e.Effect = DragDropEffects.None
                ElseIf TypeOf currentData(0) Is IStazioneMisura Then
                    ' A station can be dropped on a mixed-estimate elaboration only when it is the
                    ' only item dragged, while the station group accepts any number of items.
                    ' Elaborations, curves and pluviograms follow the same rule with their own
                    ' targets.
                    If (TypeOf dropNode.Tag Is ElabStimaMista AndAlso currentData.Count = 1) OrElse _
                        (TypeOf dropNode.Tag Is BaseObjectCollection(Of IStazioneMisura)) Then
                        e.Effect = DragDropEffects.Copy
                    Else
                        e.Effect = DragDropEffects.None
                    End If
                ElseIf TypeOf currentData(0) Is IElaborazione Then
                    If (TypeOf dropNode.Tag Is CurvaPioggiaStat AndAlso currentData.Count = 1) OrElse _
                        (TypeOf dropNode.Tag Is BaseObjectCollection(Of IElaborazione)) Then
                        e.Effect = DragDropEffects.Copy
                    Else
                        e.Effect = DragDropEffects.None
                    End If
                ElseIf TypeOf currentData(0) Is ICurvaPioggia Then
                    If (TypeOf dropNode.Tag Is Pluviogramma AndAlso currentData.Count = 1) OrElse _
                        (TypeOf dropNode.Tag Is BaseObjectCollection(Of ICurvaPioggia) OrElse _
                        (TypeOf dropNode.Tag Is CombinazioneCurve AndAlso Not currentData(0) Is dropNode.Tag)) Then
                        e.Effect = DragDropEffects.Copy
                    Else
                        e.Effect = DragDropEffects.None
                    End If
                ElseIf TypeOf currentData(0) Is IPluviogramma Then
                    If (TypeOf dropNode.Tag Is SCSCN AndAlso currentData.Count = 1) OrElse _
                        (TypeOf dropNode.Tag Is BaseObjectCollection(Of IPluviogramma)) Then
                        e.Effect = DragDropEffects.Copy
                    Else
                        e.Effect = DragDropEffects.None
                    End If
                ElseIf TypeOf currentData(0) Is IIdrogramma Then
                    If TypeOf dropNode.Tag Is BaseObjectCollection(Of IIdrogramma) Then
                        e.Effect = DragDropEffects.Copy
                    Else
                        e.Effect = DragDropEffects.None
                    End If
                ElseIf TypeOf currentData(0) Is Project Then
                    ' Projects can only be dropped on the root node, where they are duplicated.
                    If IsRootNode(dropNode) Then
                        e.Effect = DragDropEffects.Copy
                    Else
                        e.Effect = DragDropEffects.None
                    End If
                End If
            ElseIf e.Data.GetDataPresent(DataFormats.FileDrop) Then
                ' Files from outside the program are accepted only if the project list judges them
                ' openable.
                If Me.MyWorkArea.CheckOpeningProjects(DirectCast(e.Data.GetData(DataFormats.FileDrop), System.Array)) Then
                    e.Effect = DragDropEffects.Copy
                Else
                    e.Effect = DragDropEffects.None
                End If
            End If
        End Sub

        Private Sub TreeViewNav_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles TreeViewNav.DragDrop
            'Recupero il nodo su cui effettuare il drop
            Dim loc As Point = TreeViewNav.PointToScreen(New Point(0, 0))
            ' The node under the drop point is found the same way as in DragOver. DragOver has
            ' already refused drops with no node here.
            Dim dropNode As TreeNode = TreeViewNav.GetNodeAt(e.X - loc.X, e.Y - loc.Y)

            ' Highlights from the earlier selection are cleared so that only the newly linked
            ' references are shown in red.
            AnnullaEvidenziazione()
            'Recupero sorgenti
            If e.Data.GetDataPresent(GetType(List(Of Object))) Then
                Dim dragNode As List(Of Object)
                dragNode = CType(e.Data.GetData(GetType(List(Of Object))), List(Of Object))
                If TypeOf dragNode.Item(0) Is IStazioneMisura Then
                    If TypeOf dropNode.Tag Is ElabStimaMista Then
                        Dim st As IStazioneMisura = CType(dragNode(0), IStazioneMisura)
                        ' A station from another project is first copied into the target's
                        ' project, so the elaboration always refers to a station of its own
                        ' project. Elaborations, curves and pluviograms do the same below.
                        If CType(st, IBaseObject).Parent IsNot GetProject(dropNode) Then
                            st = _myWorkArea.CopyElement(st, GetProject(dropNode))
                        End If
                        CType(dropNode.Tag, ElabStimaMista).Dati = st
                        EvidenziaNodo(Me.GetBaseObjectNode(CType(st, IBaseObject)))
                    ElseIf TypeOf dropNode.Tag Is BaseObjectCollection(Of IStazioneMisura) Then
                        Dim l As New List(Of IBaseObject)
                        For Each el As IBaseObject In dragNode
                            l.Add(el)
                        Next
                        ' A drop on a group node copies all dragged items into that group's
                        ' project, even when they already belong to it.
                        _myWorkArea.CopyElement(l, GetProject(dropNode))
                    End If
                ElseIf TypeOf dragNode.Item(0) Is IElaborazione Then
                    If TypeOf dropNode.Tag Is CurvaPioggiaStat Then
                        Dim el As IElaborazione = CType(dragNode(0), IElaborazione)
                        If CType(el, IBaseObject).Parent IsNot GetProject(dropNode) Then
                            el = _myWorkArea.CopyElement(el, GetProject(dropNode))
                        End If
                        CType(dropNode.Tag, CurvaPioggiaStat).ElabPioggia = el
                        EvidenziaNodo(Me.GetBaseObjectNode(CType(el, IBaseObject)))
                    ElseIf TypeOf dropNode.Tag Is BaseObjectCollection(Of IElaborazione) Then
                        Dim l As New List(Of IBaseObject)
                        For Each el As IBaseObject In dragNode
                            l.Add(el)
                        Next
                        _myWorkArea.CopyElement(l, GetProject(dropNode))
                    End If
                ElseIf TypeOf dragNode.Item(0) Is ICurvaPioggia Then
                    If TypeOf dropNode.Tag Is Pluviogramma Then
                        Dim curva As ICurvaPioggia = CType(dragNode(0), ICurvaPioggia)
                        If CType(curva, IBaseObject).Parent IsNot GetProject(dropNode) Then
                            curva = _myWorkArea.CopyElement(curva, GetProject(dropNode))
                        End If
                        CType(dropNode.Tag, Pluviogramma).Pioggia = curva
                        EvidenziaNodo(Me.GetBaseObjectNode(CType(curva, IBaseObject)))
                    ElseIf TypeOf dropNode.Tag Is CombinazioneCurve Then
                        'Controllo che è possibile aggiungere l'elemento
                        Dim p As CombinazioneCurve = CType(dropNode.Tag, CombinazioneCurve)
                        ' One history entry is recorded for the whole drop. Recording is then
                        ' turned off, so each copy and each added curve inside the loop adds
                        ' nothing more, and the earlier flag is put back afterwards.
                        If p.ModifiedData IsNot Nothing Then _
                        p.ModifiedData.Invoke(p, New ModifiedEventArgs("Aggiunta curve di pioggia alla combinazione di curve " & p.Nome, DormeTo.Common.Undo.Enums.ChangeType.ObjectSpec, "Copia", DormeTo.Common.Undo.Enums.Mode.InPlace))
                        Dim prec As Boolean = MainUndoRedo.AddToHistory
                        MainUndoRedo.AddToHistory = False
                        For Each curva As IBaseObject In dragNode
                            ' Each curve is copied into the combination's project when it comes
                            ' from another one, and the copy is what gets added and highlighted.
                            If Not CType(curva, IBaseObject).Parent Is GetProject(dropNode) Then
                                curva = _myWorkArea.CopyElement(curva, GetProject(dropNode))
                            End If
                            CType(dropNode.Tag, CombinazioneCurve).AddCurva(CType(curva, ICurvaPioggia))
                            EvidenziaNodo(Me.GetBaseObjectNode(CType(curva, IBaseObject)))
                        Next
                        MainUndoRedo.AddToHistory = prec
                    ElseIf TypeOf dropNode.Tag Is BaseObjectCollection(Of ICurvaPioggia) Then
                        Dim l As New List(Of IBaseObject)
                        For Each el As IBaseObject In dragNode
                            l.Add(el)
                        Next
                        _myWorkArea.CopyElement(l, GetProject(dropNode))
                    End If
                ElseIf TypeOf dragNode.Item(0) Is IPluviogramma Then
                    Dim psoursec As IPluviogramma = CType(dragNode(0), IPluviogramma)
                    If TypeOf dropNode.Tag Is SCSCN Then
                        If CType(psoursec, IBaseObject).Parent IsNot GetProject(dropNode) Then
                            psoursec = _myWorkArea.CopyElement(psoursec, GetProject(dropNode))
                        End If
                        CType(dropNode.Tag, SCSCN).InputPioggia = psoursec
                        EvidenziaNodo(Me.GetBaseObjectNode(CType(psoursec, IBaseObject)))
                    ElseIf TypeOf dropNode.Tag Is BaseObjectCollection(Of IPluviogramma) Then
                        Dim l As New List(Of IBaseObject)
                        For Each el As IBaseObject In dragNode
                            l.Add(el)
                        Next
                        _myWorkArea.CopyElement(l, GetProject(dropNode))
                    End If
                ElseIf TypeOf dragNode.Item(0) Is IIdrogramma Then
                    If TypeOf dropNode.Tag Is BaseObjectCollection(Of IIdrogramma) Then
                        'Creo la collection negli oggetti sorgente
                        Dim l As New List(Of IBaseObject)
                        For Each el As IBaseObject In dragNode
                            'Aggiungo gli elementi sorgente
                            l.Add(el)
                        Next
                        _myWorkArea.CopyElement(l, GetProject(dropNode))
                    End If
                ElseIf TypeOf dragNode.Item(0) Is Project Then
                    If Me.IsRootNode(dropNode) Then
                        Dim l As New List(Of Project)
                        ' Dropping projects on the root duplicates each of them as a new project
                        ' in the list.
                        For Each prj As Project In dragNode
                            l.Add(prj)
                        Next
                        _myWorkArea.CopyProgetto(l)
                    End If
                End If
            ElseIf e.Data.GetDataPresent(DataFormats.FileDrop) Then
                Dim projectFileNames As System.Array = CType(e.Data.GetData(DataFormats.FileDrop), System.Array)
                ' Dropped files are opened as projects. DragOver has already checked them with
                ' CheckOpeningProjects.
                Me.MyWorkArea.OpenProgetto(projectFileNames)
            End If
        End Sub

        ''' <summary>
        ''' Drop handler attached in AfterSelect to the reference text boxes of the editors. Going
        ''' up three Parent levels from the text box control reaches the hosting editor, which
        ''' supplies the target object. Like the tree drop, it copies a source from another project
        ''' into the target's project before linking it, then highlights the source.
        ''' </summary>
        Private Sub ToolStripTextBox_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs)
            Dim toolText As ToolStripTextBox = CType(sender, ToolStripTextBox)
            AnnullaEvidenziazione()
            If e.Data.GetDataPresent(GetType(List(Of Object))) Then
                Dim dragNode As List(Of Object)
                dragNode = CType(e.Data.GetData(GetType(List(Of Object))), List(Of Object))
                If TypeOf dragNode.Item(0) Is ICurvaPioggia Then
                    Dim l As ICurvaPioggia = CType(dragNode.Item(0), ICurvaPioggia)
                    Dim psoursec As Pluviogramma = CType(CType(toolText.Control.Parent.Parent.Parent, PluvUser).Pluv, Pluviogramma)
                    Dim prj As Project = CType(psoursec.Parent, Project)
                    If CType(l, IBaseObject).Parent IsNot prj Then
                        l = _myWorkArea.CopyElement(l, prj)
                    End If
                    CType(CType(toolText.Control.Parent.Parent.Parent, PluvUser).Pluv, Pluviogramma).Pioggia = l
                    EvidenziaNodo(Me.GetBaseObjectNode(CType(l, IBaseObject)))
                ElseIf TypeOf dragNode.Item(0) Is IStazioneMisura Then
                    Dim elaboraz As IStazioneMisura = CType(dragNode.Item(0), IStazioneMisura)
                    ' A station dropped here is linked through the editor's ICtrlStimaMista
                    ' interface, so any editor that implements it can take stations.
                    Dim elabsm As ElabStimaMista = CType(toolText.Control.Parent.Parent.Parent, ICtrlStimaMista).Elab
                    Dim prj As Project = CType(elabsm.Parent, Project)
                    If CType(elaboraz, IBaseObject).Parent IsNot prj Then
                        elaboraz = _myWorkArea.CopyElement(elaboraz, prj)
                    End If
                    elabsm.Dati = elaboraz
                    EvidenziaNodo(Me.GetBaseObjectNode(CType(elaboraz, IBaseObject)))
                ElseIf TypeOf dragNode.Item(0) Is IPluviogramma Then
                    Dim elaboraz As IPluviogramma = CType(dragNode.Item(0), IPluviogramma)
                    Dim elabsm As SCSCN = CType(CType(toolText.Control.Parent.Parent.Parent, ScsUser).ScsCN, SCSCN)
                    Dim prj As Project = CType(elabsm.Parent, Project)
                    If CType(elaboraz, IBaseObject).Parent IsNot prj Then
                        elaboraz = _myWorkArea.CopyElement(elaboraz, prj)
                    End If
                    CType(CType(toolText.Control.Parent.Parent.Parent, ScsUser).ScsCN, SCSCN).InputPioggia = elaboraz
                    EvidenziaNodo(Me.GetBaseObjectNode(CType(elaboraz, IBaseObject)))
                ElseIf TypeOf dragNode.Item(0) Is IElaborazione Then
                    Dim elaboraz As IElaborazione = CType(dragNode.Item(0), IElaborazione)
                    Dim curva As CurvaPioggiaStat = CType(CType(toolText.Control.Parent.Parent.Parent, PioggiaStatUser).Curva, CurvaPioggiaStat)
                    Dim prj As Project = CType(curva.Parent, Project)
                    If CType(elaboraz, IBaseObject).Parent IsNot prj Then
                        elaboraz = _myWorkArea.CopyElement(elaboraz, prj)
                    End If
                    CType(CType(toolText.Control.Parent.Parent.Parent, PioggiaStatUser).Curva, CurvaPioggiaStat).ElabPioggia = elaboraz
                    EvidenziaNodo(Me.GetBaseObjectNode(CType(elaboraz, IBaseObject)))
                End If
            End If
        End Sub

#End Region

#Region "Metodi Friend"
#Region "Versioning targets"

#Region "Proprietà"
#Region "UndoRedo"

        ''' <summary>
        ''' Undo manager shared with the editors; it is the same instance for the whole life of this
        ''' control.
        ''' </summary>
        Friend ReadOnly Property UndoRedo() As MainUndoRedo
            Get
                Return _undoRedo
            End Get
        End Property

#End Region

        ''' <summary>
        ''' Project that holds the selected node, found by climbing from the selection. It is
        ''' Nothing when nothing or the root is selected.
        ''' </summary>
        Friend ReadOnly Property ActiveProject() As Project
            Get
                Return GetProject(TreeViewNav.SelectedNode)
            End Get
        End Property

#End Region

#End Region

#End Region

#Region "Friend"
        ''' <summary>
        ''' Expands each project node by one level; its group nodes keep their own expanded state.
        ''' </summary>
        Friend Sub EspandiNodiProgetti()
            Dim n As TreeNode
            For Each n In MainNode.Nodes
                n.Expand()
            Next
        End Sub

        ''' <summary>
        ''' Collapses every project node with all its descendants, then selects the root so the
        ''' selection is not left on a hidden node.
        ''' </summary>
        Friend Sub ComprimiNodiProgetti()
            Dim n As TreeNode
            For Each n In MainNode.Nodes
                n.Collapse(True)
            Next
            TreeViewNav.SelectedNode = MainNode
        End Sub

        Private Sub EspandiComprimiToolStripButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles EspandiToolStripButton.Click, ComprimiToolStripButton.Click
            If sender Is EspandiToolStripButton Then
                EspandiNodiProgetti()
            ElseIf sender Is ComprimiToolStripButton Then
                ComprimiNodiProgetti()
            End If
        End Sub

        ''' <summary>
        ''' Shared handler for the tree toolbar and for the menu items this control builds. Clicking
        ''' the add button itself does nothing; additions come from its drop-down items, which reach
        ''' the ToolStripMenuItem branch.
        ''' </summary>
        Private Sub ToolStrip_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonDuplicaProgetto.Click, ToolStripButtonChiudiProgetto.Click, ToolStripButtonCopyElement.Click, ToolStripButtonChiudiElemento.Click, ToolStripButtonAddElement.Click, ReportToolStripButton.ButtonClick, ToolStripButtonElementExport.Click
            If sender Is ToolStripButtonAddElement Then
            ElseIf sender Is ToolStripButtonDuplicaProgetto Then
                Me.MyWorkArea.CopyProgetto(Me.ActiveProject)
            ElseIf sender Is ToolStripButtonChiudiProgetto Then
                Me.MyWorkArea.ChiudiProgetto(Me.ActiveProject)
            ElseIf sender Is ToolStripButtonCopyElement Then
                Me.MyWorkArea.CopyElement(Me.BaseObjectSelected, Me.ActiveProject)
            ElseIf sender Is ToolStripButtonChiudiElemento Then
                Me.ActiveProject.RemoveElement(Me.BaseObjectSelected, True)
            ElseIf sender Is ReportToolStripButton Then
                ' A report is built only for a selected element that has been calculated. The
                ' three report options are read from the stored settings.
                If Me.BaseObjectSelected IsNot Nothing AndAlso Me.BaseObjectSelected.IsCalcolato Then
                    Me.BaseObjectSelected.CreateReport(My.Settings.AddReferenceReport, _
                                                       My.Settings.AddImageToReport, _
                                                       My.Settings.AddTheoryCalls)
                Else
                    MessageBox.Show("Rapporto non disponibile", "Azione annullata", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            ElseIf TypeOf sender Is ToolStripMenuItem Then
                Dim m As ToolStripMenuItem = CType(sender, ToolStripMenuItem)
                ' Items from the export menu carry the target project and copy the selected
                ' element into it. Items from the add menu carry an object type and create a new
                ' element in the active project.
                If TypeOf m.Tag Is Project Then
                    Me.MyWorkArea.CopyElement(Me.BaseObjectSelected, CType(m.Tag, Project))
                ElseIf TypeOf m.Tag Is Enums.TipoOggetto Then
                    Me.ActiveProject.AddElement(m.Tag)
                End If
            End If
        End Sub

        ''' <summary>
        ''' Enables each toolbar button according to the current selection and puts names in the
        ''' tooltips. It runs at the end of every AfterSelect.
        ''' </summary>
        Private Sub SetButtonsState()
            ToolStripButtonAddElement.Enabled = Me.IsCollectionNodeSelected
            If Me.IsCollectionNodeSelected Then
                ' The tooltip of the add button names the category of the selected group and its
                ' project.
                Select Case Me.ActiveCollectionType
                    Case Enums.CategoriaOggetto.Stazioni
                        ToolStripButtonAddElement.ToolTipText = "Aggiungi stazione di misura al progetto " & Me.ActiveProject.Nome
                    Case Enums.CategoriaOggetto.Elaborazione
                        ToolStripButtonAddElement.ToolTipText = "Aggiungi elaborazione probabilistica al progetto " & Me.ActiveProject.Nome
                    Case Enums.CategoriaOggetto.CurvaPioggia
                        ToolStripButtonAddElement.ToolTipText = "Aggiungi curva di pioggia al progetto " & Me.ActiveProject.Nome
                    Case Enums.CategoriaOggetto.Pluviogramma
                        ToolStripButtonAddElement.ToolTipText = "Aggiungi pluviogramma al progetto " & Me.ActiveProject.Nome
                    Case Enums.CategoriaOggetto.Idrogramma
                        ToolStripButtonAddElement.ToolTipText = "Aggiungi Idrogramma al progetto " & Me.ActiveProject.Nome
                End Select
            End If
            ToolStripButtonDuplicaProgetto.Enabled = Me.ActiveProject IsNot Nothing
            If Me.ActiveProject IsNot Nothing Then ToolStripButtonDuplicaProgetto.ToolTipText = "Duplica progetto: " & Me.ActiveProject.Nome
            ToolStripButtonChiudiProgetto.Enabled = Me.ActiveProject IsNot Nothing
            If Me.ActiveProject IsNot Nothing Then ToolStripButtonChiudiProgetto.ToolTipText = "Chiudi progetto: " & Me.ActiveProject.Nome
            ToolStripButtonCopyElement.Enabled = Me.IsBaseObjectNodeSelected
            If Me.IsBaseObjectNodeSelected Then ToolStripButtonCopyElement.ToolTipText = "Duplica elemento: " & Me.BaseObjectSelected.NomeCompleto
            ToolStripButtonChiudiElemento.Enabled = Me.IsBaseObjectNodeSelected
            If Me.IsBaseObjectNodeSelected Then ToolStripButtonChiudiElemento.ToolTipText = "Rimuovi elemento: " & Me.BaseObjectSelected.NomeCompleto
            ' Exporting needs another project to copy to, so it is enabled only when more than one
            ' project is open. PopulateExportButtonMenu then lists every project except the active
            ' one.
            ToolStripButtonElementExport.Enabled = Me.IsBaseObjectNodeSelected AndAlso Me.MyWorkArea.Progetti.Count > 1
            ' Move up needs an earlier sibling and move down a later one. For example, with three
            ' elements and the third one selected (index 2), up is enabled and down is not.
            NodeUpToolStripButton.Enabled = Me.IsBaseObjectNodeSelected AndAlso Me.TreeViewNav.SelectedNode.Index > 0
            NodeDownToolStripButton.Enabled = Me.IsBaseObjectNodeSelected AndAlso Me.TreeViewNav.SelectedNode.Index < Me.TreeViewNav.SelectedNode.Parent.Nodes.Count - 1
            ReportToolStripButton.Enabled = Me.IsBaseObjectNodeSelected
            If Me.IsBaseObjectNodeSelected Then ReportToolStripButton.ToolTipText = "Genera rapporto su " & Me.BaseObjectSelected.NomeCompleto
        End Sub

        Private Sub ToolStripButtonElementExport_DropDownOpening(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonElementExport.DropDownOpening
            PopulateExportButtonMenu(CType(sender, ToolStripDropDownButton))
        End Sub

        Private Sub ToolStripButtonAddElement_DropDownOpening(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonAddElement.DropDownOpening
            PopulateAddElementMenu(CType(sender, ToolStripDropDownButton))
        End Sub

        ''' <summary>
        ''' Rebuilds the export drop-down each time it opens. It is cleared first so items do not
        ''' pile up, and it gets one item per project other than the active one, with the project in
        ''' its Tag.
        ''' </summary>
        Friend Sub PopulateExportButtonMenu(ByVal b As ToolStripDropDownItem)
            b.DropDownItems.Clear()
            Dim m As ToolStripMenuItem
            For Each p As Project In Me.MyWorkArea.Progetti
                If p IsNot Me.ActiveProject Then
                    m = New ToolStripMenuItem
                    m.Size = New Size(152, 22)
                    m.Text = "Incolla in " & p.Nome
                    m.Tag = p
                    b.DropDownItems.Add(m)
                    AddHandler m.Click, AddressOf ToolStrip_Click
                End If
            Next
        End Sub

        ''' <summary>
        ''' Rebuilds the add drop-down for the category of the active group, with one item per
        ''' element type that can be created there. The type goes in the item's Tag and is passed to
        ''' AddElement on click.
        ''' </summary>
        Friend Sub PopulateAddElementMenu(ByVal p As ToolStripDropDownItem)
            p.DropDownItems.Clear()
            Dim t As ToolStripMenuItem
            Select Case Me.ActiveCollectionType
                Case Enums.CategoriaOggetto.Stazioni
                    t = New ToolStripMenuItem
                    t.Size = New Size(152, 22)
                    t.Text = "Stazione di misura"
                    t.Tag = Enums.TipoOggetto.Stazione
                    p.DropDownItems.Add(t)
                    AddHandler t.Click, AddressOf ToolStrip_Click
                Case Enums.CategoriaOggetto.Elaborazione
                    t = New ToolStripMenuItem
                    t.Size = New Size(152, 22)
                    t.Text = "Gumbel"
                    t.Tag = Enums.TipoOggetto.ElaborazioneGumbel
                    p.DropDownItems.Add(t)
                    AddHandler t.Click, AddressOf ToolStrip_Click
                    Dim s As New ToolStripSeparator
                    p.DropDownItems.Add(s)
                    t = New ToolStripMenuItem
                    t.Size = New Size(152, 22)
                    t.Text = "TCEV stima livello zero"
                    t.Tag = Enums.TipoOggetto.ElaborazioneTcev
                    p.DropDownItems.Add(t)
                    AddHandler t.Click, AddressOf ToolStrip_Click
                    t = New ToolStripMenuItem
                    t.Size = New Size(152, 22)
                    t.Text = "TCEV stima primo livello"
                    t.Tag = Enums.TipoOggetto.ElaborazioneTcev2
                    p.DropDownItems.Add(t)
                    AddHandler t.Click, AddressOf ToolStrip_Click
                    t = New ToolStripMenuItem
                    t.Size = New Size(152, 22)
                    t.Text = "TCEV stima secondo livello"
                    t.Tag = Enums.TipoOggetto.ElaborazioneTcev3
                    p.DropDownItems.Add(t)
                    AddHandler t.Click, AddressOf ToolStrip_Click
                    s = New ToolStripSeparator
                    p.DropDownItems.Add(s)
                    t = New ToolStripMenuItem
                    t.Size = New Size(152, 22)
                    t.Text = "TCEV stima terzo livello"
                    t.Tag = Enums.TipoOggetto.ElaborazioneTcev4
                    p.DropDownItems.Add(t)
                    AddHandler t.Click, AddressOf ToolStrip_Click
                Case Enums.CategoriaOggetto.CurvaPioggia
                    t = New ToolStripMenuItem
                    t.Size = New Size(152, 22)
                    t.Text = "Curva di pioggia calcolata"
                    t.Tag = Enums.TipoOggetto.CurvaPioggiaCalc
                    p.DropDownItems.Add(t)
                    AddHandler t.Click, AddressOf ToolStrip_Click
                    t = New ToolStripMenuItem
                    t.Size = New Size(152, 22)
                    t.Text = "Curva di pioggia da punti"
                    t.Tag = Enums.TipoOggetto.CurvaPioggiaPunti
                    p.DropDownItems.Add(t)
                    AddHandler t.Click, AddressOf ToolStrip_Click
                    t = New ToolStripMenuItem
                    t.Size = New Size(152, 22)
                    t.Text = "Curva di pioggia diretta"
                    t.Tag = Enums.TipoOggetto.CurvaPioggiaDiretta
                    p.DropDownItems.Add(t)
                    AddHandler t.Click, AddressOf ToolStrip_Click
                    Dim s As New ToolStripSeparator
                    p.DropDownItems.Add(s)
                    t = New ToolStripMenuItem
                    t.Size = New Size(152, 22)
                    t.Text = "Combinazione curve di pioggia"
                    t.Tag = Enums.TipoOggetto.CurvePioggiaComb
                    p.DropDownItems.Add(t)
                    AddHandler t.Click, AddressOf ToolStrip_Click
                Case Enums.CategoriaOggetto.Pluviogramma
                    t = New ToolStripMenuItem
                    t.Size = New Size(152, 22)
                    t.Text = "Pluviogramma osservato"
                    t.Tag = Enums.TipoOggetto.PluviogrammaOsservato
                    p.DropDownItems.Add(t)
                    AddHandler t.Click, AddressOf ToolStrip_Click
                    t = New ToolStripMenuItem
                    t.Size = New Size(152, 22)
                    t.Text = "Pluviogramma sintetico"
                    t.Tag = Enums.TipoOggetto.PluviogrammaSintetico
                    p.DropDownItems.Add(t)
                    AddHandler t.Click, AddressOf ToolStrip_Click
                Case Enums.CategoriaOggetto.Idrogramma
                    t = New ToolStripMenuItem
                    t.Size = New Size(152, 22)
                    t.Text = "Idrogramma SCS"
                    t.Tag = Enums.TipoOggetto.IdrogrammaScs
                    p.DropDownItems.Add(t)
                    AddHandler t.Click, AddressOf ToolStrip_Click
            End Select
        End Sub

        ''' <summary>
        ''' Name: MoveNode
        ''' Created: 01/01/2008
        ''' Modified: 13/01/2008
        ''' Target: Sposta la posizione all'interno della collezione dell'oggetto contenuto nel nodo
        ''' </summary>
        ''' <param name="n">Nodo da spostare</param>
        ''' <param name="dir">Direzione di spostamento</param>
        ''' <returns>Nuova posizione o -1 se non è possibile muovere</returns>
        ''' <remarks>Lo spostamento non è possibile per le reti di stazioni e i progetti</remarks>
        Friend Function MoveNode(ByVal n As TreeNode, ByVal dir As Direction, ByVal selectAfter As Boolean) As Integer
            ' Moves an element one place within its group, first in the model collection and then
            ' in the tree. Returns the new index, or -1 when the target is out of range or the
            ' collection refuses the move.
            Dim p As TreeNodeCollection = n.Parent.Nodes
            Dim i As Integer = p.Count
            Dim typeCol As Enums.CategoriaOggetto = BaseObjectCollection(Of IBaseObject).GetCollectionType(n.Parent.Tag)
            Dim pos1 As Integer = n.Index
            ' The target index is one less for Up and one more for Down. For example, index 2 of 5
            ' moving Up gives 1, which lies in 0..4, while index 0 moving Up gives -1 and the
            ' method returns -1 without changing anything.
            Dim pos2 As Integer = IIf(dir = Direction.Up, pos1 - 1, pos1 + 1)
            If pos2 >= 0 AndAlso pos2 <= i - 1 Then
                ' The change is announced to the active project's history before the collection is
                ' reordered.
                CType(Me.ActiveProject, Project).ModifiedData.Invoke(n.Tag, New ModifiedEventArgs("Spostamento nodo " & CType(n.Tag, IBaseObject).Nome, DormeTo.Common.Undo.Enums.ChangeType.ObjectSpec, n.Parent.Tag, DormeTo.Common.Undo.Enums.Mode.InPlace))
                Dim move As Boolean = False
                ' The group node's collection is reached through the movable interface of its
                ' category; a category not listed leaves move at False.
                Select Case typeCol
                    Case Enums.CategoriaOggetto.Stazioni
                        If DirectCast(n.Parent.Tag, ICollMovable(Of IStazioneMisura)).Move(n.Tag, pos2) Then move = True
                    Case Enums.CategoriaOggetto.Elaborazione
                        If DirectCast(n.Parent.Tag, ICollMovable(Of IElaborazione)).Move(n.Tag, pos2) Then move = True
                    Case Enums.CategoriaOggetto.CurvaPioggia
                        If DirectCast(n.Parent.Tag, ICollMovable(Of ICurvaPioggia)).Move(n.Tag, pos2) Then move = True
                    Case Enums.CategoriaOggetto.Pluviogramma
                        If DirectCast(n.Parent.Tag, ICollMovable(Of IPluviogramma)).Move(n.Tag, pos2) Then move = True
                    Case Enums.CategoriaOggetto.Idrogramma
                        If DirectCast(n.Parent.Tag, ICollMovable(Of IIdrogramma)).Move(n.Tag, pos2) Then move = True
                End Select
                If move Then
                    ' The tree node is taken out and put back at the new index only after the
                    ' model accepted the move, so the tree order follows the collection order.
                    n.Remove()
                    p.Insert(pos2, n)
                    If selectAfter Then TreeViewNav.SelectedNode = n
                    Return pos2
                Else
                    Return -1
                End If
            End If
            Return -1
        End Function

        Private Sub NodeUpToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NodeUpToolStripButton.Click, NodeDownToolStripButton.Click
            If sender Is NodeUpToolStripButton Then
                MoveNode(TreeViewNav.SelectedNode, Direction.Up, True)
            Else
                MoveNode(TreeViewNav.SelectedNode, Direction.Down, True)
            End If
        End Sub

        ''' <summary>
        ''' The check marks are set from the stored settings each time the menu opens, so they show
        ''' the values that will be used for the next report.
        ''' </summary>
        Private Sub ReportToolStripButton_DropDownOpening(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReportToolStripButton.DropDownOpening
            AggiungiGraficiToolStripMenuItem.Checked = My.Settings.AddImageToReport
            AggiungiTeoriaToolStripMenuItem.Checked = My.Settings.AddTheoryCalls
            RapportiOggettiCollegatiToolStripMenuItem.Checked = My.Settings.AddReferenceReport

        End Sub

        ''' <summary>
        ''' Each of these option items stores its current Checked state in the settings and saves it
        ''' right away.
        ''' </summary>
        Private Sub AggiungiGraficiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AggiungiGraficiToolStripMenuItem.Click
            My.Settings.AddImageToReport = AggiungiGraficiToolStripMenuItem.Checked
            My.Settings.Save()
        End Sub

        Private Sub RapportiOggettiCollegatiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RapportiOggettiCollegatiToolStripMenuItem.Click
            My.Settings.AddReferenceReport = RapportiOggettiCollegatiToolStripMenuItem.Checked
            My.Settings.Save()
        End Sub

        Private Sub AggiungiTeoriaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AggiungiTeoriaToolStripMenuItem.Click
            My.Settings.AddTheoryCalls = AggiungiTeoriaToolStripMenuItem.Checked
            My.Settings.Save()
        End Sub

        ''' <summary>
        ''' Copies TCEV parameters from the project's station records into the statistics of a TCEV
        ''' elaboration. A record matches when its code equals the elaboration's station code read
        ''' as a number. For example, code "123" matches a record with code 123, while a non-numeric
        ''' code never matches.
        ''' </summary>
        Private Sub TcevChangeStazione(ByVal elab As ElabTcev, ByVal staz As IStazioneMisura)
            If Me.ActiveProject.DatiHydronline IsNot Nothing Then
                For Each elem As AlroNix.HydroService.Service.Stazioni.Pluviografo In Me.ActiveProject.DatiHydronline
                    Dim newStationId As Integer = elem.Codice
                    Dim inputStationCode As String = CType(elab.Dati, StazioneMisura).CodiceStazione
                    If IsNumeric(inputStationCode) AndAlso newStationId = Convert.ToInt32(inputStationCode) Then
                        For Each temp As StatisticaTcev In elab.Elaborazioni
                            ' Each statistic's duration picks a series id, and the first series
                            ' with that id and with TCEV parameters is used. Elaborations of type
                            ' Liv1 get Ls, Ts and the zone name; type Liv2 also gets L1 and the
                            ' subzone name instead.
                            Dim idDuration As Integer = GetIdDurataFomDurata(temp.SerieDati.Durata)
                            Dim serie As AlroNix.HydroService.Service.Stazioni.Serie = (From x In elem.Serie Where x.IdDurata = idDuration AndAlso Not x.ParametriTcev Is Nothing Select x).FirstOrDefault
                            If Not serie Is Nothing Then
                                If elab.Tipo = Enums.TipoStimaTcev.Liv1 Then
                                    temp.SetLiv1(serie.ParametriTcev.Ls, serie.ParametriTcev.Ts, serie.ParametriTcev.NomeZona, True)
                                ElseIf elab.Tipo = Enums.TipoStimaTcev.Liv2 Then
                                    temp.SetLiv2(serie.ParametriTcev.Ls, serie.ParametriTcev.Ts, serie.ParametriTcev.L1, serie.ParametriTcev.NomeSottoZona, True)
                                End If
                            End If
                        Next
                    End If
                Next
            End If
        End Sub


        ''' <summary>
        ''' Maps a duration in minutes to a series id, using the fixed pairs below: for example 60
        ''' gives 6 and 2880 gives 12. Any other duration falls through and returns the Integer
        ''' default of 0.
        ''' </summary>
        Private Function GetIdDurataFomDurata(ByVal durataMinuti As Integer) As Integer
            If durataMinuti = 5 Then
                Return 1
            ElseIf durataMinuti = 10 Then
                Return 2
            ElseIf durataMinuti = 15 Then
                Return 3
            ElseIf durataMinuti = 20 Then
                Return 4
            ElseIf durataMinuti = 30 Then
                Return 5
            ElseIf durataMinuti = 60 Then
                Return 6
            ElseIf durataMinuti = 180 Then
                Return 7
            ElseIf durataMinuti = 360 Then
                Return 8
            ElseIf durataMinuti = 720 Then
                Return 9
            ElseIf durataMinuti = 1440 Then
                Return 10
            ElseIf durataMinuti = 2880 Then
                Return 12
            ElseIf durataMinuti = 4320 Then
                Return 13
            End If
        End Function


#End Region

#End Region

#Region "Proprietà"

        ''' <summary>
        ''' Current project list. Undo and redo replace it, so read it here each time it is needed.
        ''' </summary>
        Friend ReadOnly Property MyWorkArea() As ElencoProgetti
            Get
                Return _myWorkArea
            End Get
        End Property

        Friend ReadOnly Property MainForm() As Main
            Get
                Return _mainForm
            End Get
        End Property

        Friend ReadOnly Property MainNode() As TreeNode
            Get
                Return _mainNode
            End Get
        End Property

#Region "Oggetto selezionato"

        ''' <summary>
        ''' The element held by the selected node, or Nothing when the selection is not an element
        ''' node.
        ''' </summary>
        Friend ReadOnly Property BaseObjectSelected() As BaseObject
            Get
                If IsBaseObjectNodeSelected Then
                    Return CType(TreeViewNav.SelectedNode.Tag, BaseObject)
                Else
                    Return Nothing
                End If
            End Get
        End Property

        ''' <summary>
        ''' The raw Tag of the selected node, which may be the project list, a project, a collection
        ''' or an element.
        ''' </summary>
        Friend ReadOnly Property ObjectSelected() As Object
            Get
                If TreeViewNav.SelectedNode Is Nothing Then Return Nothing
                Return TreeViewNav.SelectedNode.Tag
            End Get
        End Property

#End Region

#Region "Oggetto selezionato"

        ''' <summary>
        ''' Restituisce un enumeratore che identifica il tipo della collezione cui appartiene l'elemento selezionato
        ''' </summary>
        ''' <remarks>Se non c'è elemento selezionato restituisce il valore Nothing</remarks>
        Public ReadOnly Property ActiveCollectionType() As Enums.CategoriaOggetto
            Get
                ' With no selection, Nothing is returned, which for an enum means its zero value.
                ' A selected group node gives its own category. For any other node the method
                ' climbs to the nearest group node; from a project or the root it reaches level 0
                ' without finding one and returns that zero value too.
                Dim n As TreeNode = TreeViewNav.SelectedNode
                If n Is Nothing Then
                    Return Nothing
                ElseIf Me.IsCollectionNodeSelected Then
                    Return BaseObjectCollection(Of BaseObject).GetCollectionType(ObjectSelected)
                Else
                    Do While n.Level <> 0 AndAlso Not Me.IsCollectionNode(n)
                        n = n.Parent
                    Loop
                    If Me.IsCollectionNode(n) Then Return BaseObjectCollection(Of BaseObject).GetCollectionType(n.Tag)
                End If
            End Get
        End Property

        Public ReadOnly Property ActiveCollectionTypeName() As String
            Get
                ' Turns the active category into a display name; any value not listed gives an
                ' empty string.
                Select Case ActiveCollectionType()
                    Case Enums.CategoriaOggetto.Stazioni
                        Return "Stazione di misura"
                    Case Enums.CategoriaOggetto.Elaborazione
                        Return "Elaborazione probabilistica"
                    Case Enums.CategoriaOggetto.CurvaPioggia
                        Return "Curva di pioggia"
                    Case Enums.CategoriaOggetto.Pluviogramma
                        Return "Pluviogramma"
                    Case Enums.CategoriaOggetto.Idrogramma
                        Return "Idrogramma"
                    Case Enums.CategoriaOggetto.Osservazioni
                        Return "Osservazioni stazione di misura"
                    Case Else
                        Return String.Empty
                End Select
            End Get
        End Property

#End Region

#End Region

#Region "Metodi Friend"

#Region "Ottenimento informazioni TreeNode"

        ''' <summary>
        ''' Climbs from any node below the root to the node whose Tag is a project. Nothing and the
        ''' root both give Nothing.
        ''' </summary>
        Friend Function GetProject(ByVal n As TreeNode) As Project
            If n Is Nothing Then
                Return Nothing
            ElseIf n.Level = 0 Then
                Return Nothing
            Else
                Do While Not TypeOf n.Tag Is Project AndAlso n.Level <> 0
                    n = n.Parent
                Loop
                Return CType(n.Tag, Project)
            End If
        End Function

        ''' <summary>
        ''' Compared by reference with the stored root node.
        ''' </summary>
        Friend Function IsRootNode(ByVal n As TreeNode) As Boolean
            If n Is Nothing Then
                Return False
            Else
                Return n Is _mainNode
            End If
        End Function

        Friend Function IsProjectNode(ByVal n As TreeNode) As Boolean
            If n Is Nothing Then
                Return False
            Else
                If TypeOf n.Tag Is Project Then
                    Return True
                Else
                    Return False
                End If
            End If
        End Function

        ''' <summary>
        ''' A group node is recognised by the exact runtime type of its Tag being in the registered
        ''' collection types, not by its place in the tree.
        ''' </summary>
        Friend Function IsCollectionNode(ByVal n As TreeNode) As Boolean
            If n Is Nothing Then
                Return False
            Else
                Dim l As List(Of Type) = BaseObjectCollection(Of IBaseObject).Types
                If Not n.Tag Is Nothing AndAlso l.Contains(n.Tag.[GetType]) Then Return True
                Return False
            End If
        End Function

        ''' <summary>
        ''' Any node whose Tag derives from BaseObject counts as an element node.
        ''' </summary>
        Friend Function IsBaseObjectNode(ByVal n As TreeNode) As Boolean
            If n Is Nothing Then
                Return False
            Else
                If TypeOf n.Tag Is BaseObject Then Return True
                Return False
            End If
        End Function

        Friend ReadOnly Property IsNodeSelected() As Boolean
            Get
                Return TreeViewNav.SelectedNode IsNot Nothing
            End Get
        End Property

        Friend ReadOnly Property IsRootNodeSelected() As Boolean
            Get
                Return IsRootNode(TreeViewNav.SelectedNode)
            End Get
        End Property

        Friend ReadOnly Property IsProjectNodeSelected() As Boolean
            Get
                Return IsProjectNode(TreeViewNav.SelectedNode)
            End Get
        End Property

        Friend ReadOnly Property IsBaseObjectNodeSelected() As Boolean
            Get
                Return IsBaseObjectNode(TreeViewNav.SelectedNode)
            End Get
        End Property

        Friend ReadOnly Property IsCollectionNodeSelected() As Boolean
            Get
                Return IsCollectionNode(TreeViewNav.SelectedNode)
            End Get
        End Property

        ''' <summary>
        ''' Finds a project node by reference or by ID. The ID match lets a project object rebuilt
        ''' by undo or redo find the node built for it.
        ''' </summary>
        Friend Function GetProjectNode(ByVal p As Project) As TreeNode
            If p Is Nothing Then
                Return Nothing
            Else
                Dim n As TreeNode
                For Each n In _mainNode.Nodes
                    If n.Tag Is p OrElse CType(n.Tag, Project).ID = p.ID Then
                        Return n
                    End If
                Next
            End If
            Return Nothing
        End Function

        ''' <summary>
        ''' Scans the group nodes of the project's node and returns the one whose Tag is the
        ''' collection of the given category.
        ''' </summary>
        Friend Function GetCollectionNode(ByVal p As Project, ByVal tipo As Enums.CategoriaOggetto) As TreeNode
            If p Is Nothing Then
                Return Nothing
            Else
                Dim n As TreeNode
                For Each n In GetProjectNode(p).Nodes
                    Select Case tipo
                        Case Enums.CategoriaOggetto.Stazioni
                            If TypeOf n.Tag Is BaseObjectCollection(Of IStazioneMisura) Then Return n
                        Case Enums.CategoriaOggetto.Elaborazione
                            If TypeOf n.Tag Is BaseObjectCollection(Of IElaborazione) Then Return n
                        Case Enums.CategoriaOggetto.CurvaPioggia
                            If TypeOf n.Tag Is BaseObjectCollection(Of ICurvaPioggia) Then Return n
                        Case Enums.CategoriaOggetto.Pluviogramma
                            If TypeOf n.Tag Is BaseObjectCollection(Of IPluviogramma) Then Return n
                        Case Enums.CategoriaOggetto.Idrogramma
                            If TypeOf n.Tag Is BaseObjectCollection(Of IIdrogramma) Then Return n
                    End Select
                Next
            End If
            Return Nothing
        End Function

        ''' <summary>
        ''' Picks the category from the element's interface and returns that group node, or Nothing
        ''' for any other type.
        ''' </summary>
        Friend Function GetCollectionNode(ByVal p As Project, ByVal b As IBaseObject) As TreeNode
            If TypeOf b Is IStazioneMisura Then
                Return GetCollectionNode(p, Enums.CategoriaOggetto.Stazioni)
            ElseIf TypeOf b Is IElaborazione Then
                Return GetCollectionNode(p, Enums.CategoriaOggetto.Elaborazione)
            ElseIf TypeOf b Is ICurvaPioggia Then
                Return GetCollectionNode(p, Enums.CategoriaOggetto.CurvaPioggia)
            ElseIf TypeOf b Is IPluviogramma Then
                Return GetCollectionNode(p, Enums.CategoriaOggetto.Pluviogramma)
            ElseIf TypeOf b Is IIdrogramma Then
                Return GetCollectionNode(p, Enums.CategoriaOggetto.Idrogramma)
            Else
                Return Nothing
            End If
        End Function

        ''' <summary>
        ''' Finds the group node for a collection object through the collection's parent project and
        ''' its element type.
        ''' </summary>
        Friend Function GetCollectionNode(ByVal value As Object) As TreeNode
            If TypeOf value Is BaseObjectCollection(Of IStazioneMisura) Then
                Dim p As Project = CType(CType(value, BaseObjectCollection(Of IStazioneMisura)).Parent, Project)
                Return GetCollectionNode(p, Enums.CategoriaOggetto.Stazioni)
            ElseIf TypeOf value Is BaseObjectCollection(Of IElaborazione) Then
                Dim p As Project = CType(CType(value, BaseObjectCollection(Of IElaborazione)).Parent, Project)
                Return GetCollectionNode(p, Enums.CategoriaOggetto.Elaborazione)
            ElseIf TypeOf value Is BaseObjectCollection(Of ICurvaPioggia) Then
                Dim p As Project = CType(CType(value, BaseObjectCollection(Of ICurvaPioggia)).Parent, Project)
                Return GetCollectionNode(p, Enums.CategoriaOggetto.CurvaPioggia)
            ElseIf TypeOf value Is BaseObjectCollection(Of IPluviogramma) Then
                Dim p As Project = CType(CType(value, BaseObjectCollection(Of IPluviogramma)).Parent, Project)
                Return GetCollectionNode(p, Enums.CategoriaOggetto.Pluviogramma)
            ElseIf TypeOf value Is BaseObjectCollection(Of IIdrogramma) Then
                Dim p As Project = CType(CType(value, BaseObjectCollection(Of IIdrogramma)).Parent, Project)
                Return GetCollectionNode(p, Enums.CategoriaOggetto.Idrogramma)
            Else
                Return Nothing
            End If
        End Function

        ''' <summary>
        ''' Looks only at the direct children of the given node and matches by reference.
        ''' </summary>
        Friend Function GetBaseObjectNode(ByVal parentNode As TreeNode, ByVal value As IBaseObject) As TreeNode
            Dim n As TreeNode
            For Each n In parentNode.Nodes
                If n.Tag Is value Then Return n
            Next
            Return Nothing
        End Function

        ''' <summary>
        ''' Finds an element's node from its parent project and its category. It returns Nothing
        ''' when the element is Nothing, when its project has no node, or when the type fits no
        ''' category.
        ''' </summary>
        Friend Function GetBaseObjectNode(ByVal value As IBaseObject) As TreeNode
            If value Is Nothing Then
                Return Nothing
            End If
            Dim p As Project = CType(value.Parent, Project)
            If GetProjectNode(p) Is Nothing Then Return Nothing
            Dim cn As TreeNode = Nothing
            If TypeOf value Is IStazioneMisura Then
                cn = GetCollectionNode(p, Enums.CategoriaOggetto.Stazioni)
            ElseIf TypeOf value Is IElaborazione Then
                cn = GetCollectionNode(p, Enums.CategoriaOggetto.Elaborazione)
            ElseIf TypeOf value Is ICurvaPioggia Then
                cn = GetCollectionNode(p, Enums.CategoriaOggetto.CurvaPioggia)
            ElseIf TypeOf value Is IPluviogramma Then
                cn = GetCollectionNode(p, Enums.CategoriaOggetto.Pluviogramma)
            ElseIf TypeOf value Is IIdrogramma Then
                cn = GetCollectionNode(p, Enums.CategoriaOggetto.Idrogramma)
            End If
            If cn Is Nothing Then
                Return Nothing
            Else
                Return GetBaseObjectNode(cn, value)
            End If
        End Function

        ''' <summary>
        ''' Finds the node for any object a node can hold: the project list gives the root, then
        ''' projects, then collections, then elements. The collection test comes before the element
        ''' test.
        ''' </summary>
        Friend Function GetObjectNode(ByVal value As Object) As TreeNode
            If TypeOf value Is ElencoProgetti Then
                Return MainNode
            ElseIf TypeOf value Is Project Then
                Return GetProjectNode(CType(value, Project))
            ElseIf TypeOf value Is Runoff.BaseObjectCollection(Of Interfaces.ICurvaPioggia) OrElse _
                TypeOf value Is Runoff.BaseObjectCollection(Of Interfaces.IPluviogramma) OrElse _
                TypeOf value Is Runoff.BaseObjectCollection(Of Interfaces.IIdrogramma) OrElse _
                TypeOf value Is Runoff.BaseObjectCollection(Of Interfaces.IStazioneMisura) OrElse _
                TypeOf value Is Runoff.BaseObjectCollection(Of Interfaces.IElaborazione) Then
                Return GetCollectionNode(value)
            ElseIf TypeOf value Is Interfaces.IBaseObject Then
                Return GetBaseObjectNode(CType(value, Interfaces.IBaseObject))
            End If
            Return Nothing
        End Function

#End Region

        ''' <summary>
        ''' Handler for the editors' RefLinkInvoke event. Selecting the node of the referenced
        ''' object raises AfterSelect, which opens that object's editor.
        ''' </summary>
        Friend Sub SelectObject(ByVal value As Object, ByVal e As EventArgs)
            Dim n As TreeNode
            n = GetObjectNode(value)
            If n IsNot Nothing Then TreeViewNav.SelectedNode = n
        End Sub

        ''' <summary>
        ''' The main form's active editor is returned only when an element or project node is
        ''' selected, because only those editors take a new name from the label edit.
        ''' </summary>
        Private Function ActiveIControl() As ICtrl
            If IsBaseObjectNodeSelected OrElse IsProjectNodeSelected Then
                Return MainForm.ActiveIControl
            End If
            Return Nothing
        End Function

#End Region

#Region "Types"

        ''' <summary>
        ''' Direction for MoveNode: Up moves a node one index earlier and Down one index later.
        ''' </summary>
        Enum Direction
            Up
            Down
        End Enum

#End Region
    End Class

End Namespace
