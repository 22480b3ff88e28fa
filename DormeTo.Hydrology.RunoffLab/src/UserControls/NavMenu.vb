' Builds the right-click menu for a Navigation tree and carries out the command the user picks.
' The constructor creates every item and separator but adds to the menu only the groups that fit
' the node selected at that moment. SetProprietàMenu then gives names, sizes, captions and icons
' only to the items that were actually added. Each time the menu is about to show, _menu_Opening
' refreshes captions, tooltips and enabled flags and lets the Navigation fill the add-element
' item. A click goes to a single handler that dispatches on the sender to work-area, project,
' clipboard or report calls, all through the Navigation reference stored at construction.
Imports System.ComponentModel
Imports DormeTo.Hydrology.Runoff
Imports DormeTo.Hydrology.Runoff.Common
Imports DormeTo.Hydrology.Runoff.Enums
Imports DormeTo.Hydrology.Runoff.Interfaces

Namespace UserControls
    ''' <summary>
    ''' Items are added only in the constructor, so one instance reflects the selection it was built
    ''' for; later openings can change captions and enabled flags but never which items are listed.
    ''' </summary>
    Friend Class NavMenu

        ''' <summary>
        ''' Riferimento al NavControl che ha generato l'istanza di questo menu contestuale
        ''' </summary>
        Private _nav As Navigation

        ''' <summary>
        ''' Oggetto ContextMenuStrip
        ''' </summary>
        Private WithEvents _menu As ContextMenuStrip

        ''' <summary>
        ''' Riferimento al Toolstripmenuitem nuovo progetto
        ''' </summary>
        Private WithEvents NuovoProgettoStripMenuItem As ToolStripMenuItem

        ''' <summary>
        ''' Riferimento al Toolstripmenuitem Apri progetto
        ''' </summary>
        Private WithEvents ApriProgettoStripMenuItem As ToolStripMenuItem

        ''' <summary>
        ''' Riferimento al Toolstripmenuitem Incolla progetto
        ''' </summary>
        Private WithEvents IncollaProgettoStripMenuItem As ToolStripMenuItem

        ''' <summary>
        ''' Riferimento al Toolstripmenuitem salva tutto
        ''' </summary>
        Private WithEvents SalvaTuttoStripMenuItem As ToolStripMenuItem

        ''' <summary>
        ''' Riferimento al Toolstripmenuitem chiudi tutto
        ''' </summary>
        Private WithEvents ChiudiTuttoStripMenuItem As ToolStripMenuItem

        ''' <summary>
        ''' Riferimento al Toolstripmenuitem comprimi progetti
        ''' </summary>
        Private WithEvents ComprimiProgettiStripMenuItem As ToolStripMenuItem

        ''' <summary>
        ''' Riferimento al Toolstripmenuitem espandi progetti
        ''' </summary>
        Private WithEvents EspandiProgettiStripMenuItem As ToolStripMenuItem

        ''' <summary>
        ''' Riferimento al Toolstripmenuitem Salva
        ''' </summary>
        Private WithEvents SalvaProgettoStripMenuItem As ToolStripMenuItem

        ''' <summary>
        ''' Riferimento al Toolstripmenuitem Copia progetto
        ''' </summary>
        Private WithEvents CopiaProgettoStripMenuItem As ToolStripMenuItem

        ''' <summary>
        ''' Riferimento al Toolstripmenuitem chiudi progetto
        ''' </summary>
        Private WithEvents ChiudiProgettoStripMenuItem As ToolStripMenuItem

        ''' <summary>
        ''' Riferimento al Toolstripmenuitem duplica progetto
        ''' </summary>
        Private WithEvents DuplicaProgettoStripMenuItem As ToolStripMenuItem

        ''' <summary>
        ''' Riferimento al Toolstripmenuitem Aggiungi elemento (stazione, ....)
        ''' </summary>
        Private WithEvents AggiungiElementoStripMenuItem As ToolStripMenuItem

        ''' <summary>
        ''' Riferimento al Toolstripmenuitem Taglia elemento (stazione, ....)
        ''' </summary>
        Private WithEvents TagliaElementoStripMenuItem As ToolStripMenuItem

        ''' <summary>
        ''' Riferimento al Toolstripmenuitem Copia elemento (stazione, ....)
        ''' </summary>
        Private WithEvents CopiaElementoStripMenuItem As ToolStripMenuItem

        ''' <summary>
        ''' Riferimento al Toolstripmenuitem Incolla elemento (stazione, ....)
        ''' </summary>
        Private WithEvents IncollaElementoStripMenuItem As ToolStripMenuItem

        ''' <summary>
        ''' Riferimento al Toolstripmenuitem Rimuovi tutto
        ''' </summary>
        Private WithEvents RimuoviTuttoStripMenuItem As ToolStripMenuItem

        ''' <summary>
        ''' Riferimento al Toolstripmenuitem Rimuovi elemento (stazione, ....)
        ''' </summary>
        Private WithEvents RimuoviElementoStripMenuItem As ToolStripMenuItem

        ''' <summary>
        ''' Riferimento al Toolstripmenuitem duplica elemento (stazione, ....) clona l'elemento selezionato
        ''' e lo aggiunge alla collection corrente e al progetto corrente
        ''' </summary>
        Private WithEvents DuplicaElementoStripMenuItem As ToolStripMenuItem

        ''' <summary>
        ''' Riferimento al Toolstripmenuitem che permette di aggiornare il rapporto dell'elemento corrente
        ''' </summary>
        Private WithEvents RapportoElementoStripMenuItem As ToolStripMenuItem

        ''' <summary>
        ''' Separator numbers do not follow display order; which separators appear, and where,
        ''' depends entirely on the branches taken in the constructor.
        ''' </summary>
        Private sep1 As ToolStripSeparator
        Private sep2 As ToolStripSeparator
        Private sep3 As ToolStripSeparator
        Private sep4 As ToolStripSeparator
        Private sep5 As ToolStripSeparator
        Private sep6 As ToolStripSeparator
        Private sep7 As ToolStripSeparator
        Private sep8 As ToolStripSeparator
        Private sep9 As ToolStripSeparator

        ''' <summary>
        ''' Riferimento al ContextMenuStrip di questo oggetto
        ''' </summary>
        Friend ReadOnly Property Menu() As ContextMenuStrip
            Get
                ' SetProprietàMenu reads this property to find out which items were added, so it
                ' only gives the right answer after the constructor has filled the menu.
                Return _menu
            End Get
        End Property

        ''' <summary>
        ''' Costruttore del menu contestuale dell'Navigation
        ''' </summary>
        ''' <param name="navControl">Riferimento al navigation controll chiamante</param>
        Public Sub New(ByVal navControl As Navigation)
            'Riferimento al <Navigation/> chiamante
            _nav = navControl

            '  Inizializzazione del ContextMenuStrip e dei ToolStripMenuItem del navigation
            _menu = New ContextMenuStrip
            ' livello 0 (main)
            NuovoProgettoStripMenuItem = New ToolStripMenuItem
            ' Every item is created even if it will not be listed. Assigning the WithEvents fields
            ' hooks them to the click handler, and it lets _menu_Opening set Enabled and Text on
            ' items such as SalvaProgetto or RapportoElemento without null checks when they are
            ' not in the menu.
            ApriProgettoStripMenuItem = New ToolStripMenuItem
            sep6 = New ToolStripSeparator
            IncollaProgettoStripMenuItem = New ToolStripMenuItem
            sep3 = New ToolStripSeparator
            SalvaTuttoStripMenuItem = New ToolStripMenuItem
            sep5 = New ToolStripSeparator
            ChiudiTuttoStripMenuItem = New ToolStripMenuItem
            sep1 = New ToolStripSeparator
            ComprimiProgettiStripMenuItem = New ToolStripMenuItem
            EspandiProgettiStripMenuItem = New ToolStripMenuItem
            SalvaProgettoStripMenuItem = New ToolStripMenuItem
            CopiaProgettoStripMenuItem = New ToolStripMenuItem
            ChiudiProgettoStripMenuItem = New ToolStripMenuItem
            sep4 = New ToolStripSeparator
            DuplicaProgettoStripMenuItem = New ToolStripMenuItem
            AggiungiElementoStripMenuItem = New ToolStripMenuItem
            sep2 = New ToolStripSeparator
            TagliaElementoStripMenuItem = New ToolStripMenuItem
            CopiaElementoStripMenuItem = New ToolStripMenuItem
            sep8 = New ToolStripSeparator
            IncollaElementoStripMenuItem = New ToolStripMenuItem
            sep7 = New ToolStripSeparator
            RimuoviTuttoStripMenuItem = New ToolStripMenuItem
            RimuoviElementoStripMenuItem = New ToolStripMenuItem
            DuplicaElementoStripMenuItem = New ToolStripMenuItem
            sep9 = New ToolStripSeparator
            RapportoElementoStripMenuItem = New ToolStripMenuItem
            ' Layout stays suspended while groups are appended and SetProprietàMenu runs, so the
            ' strip is not re-measured after each addition.
            _menu.SuspendLayout()

            '///// Preparazione voci menu /////
            If _nav.IsRootNodeSelected Then 'Sono sulla root
                ' The root node gets the project-level commands first: new, open, paste project
                ' and save all, with separators between them.
                _menu.Items.AddRange(New ToolStripItem() _
                                         {NuovoProgettoStripMenuItem, ApriProgettoStripMenuItem, sep6, _
                                          IncollaProgettoStripMenuItem, sep5, _
                                          SalvaTuttoStripMenuItem} _
                                    )
            End If
            ' Close-all is offered only when the work area holds at least one project; with an
            ' empty work area both sep3 and the close item are left out, and the collapse group
            ' follows save-all directly.
            If _nav.IsRootNodeSelected AndAlso _nav.MyWorkArea.Count > 0 Then
                _menu.Items.AddRange(New ToolStripItem() _
                                         {sep3, _
                                          ChiudiTuttoStripMenuItem} _
                                    )
            End If
            ' This is a second root-only block, placed after the close-all test so that collapse
            ' and expand always come last in the root menu.
            If _nav.IsRootNodeSelected Then 'Sono sulla root
                _menu.Items.AddRange(New ToolStripItem() _
                                         {sep1, _
                                          ComprimiProgettiStripMenuItem, EspandiProgettiStripMenuItem} _
                                    )
            End If
            ' A project node gets save, copy, close and duplicate for that project; SalvaProgetto
            ' can still end up disabled in _menu_Opening.
            If _nav.IsProjectNodeSelected Then 'Sono sul nodo di un progetto
                _menu.Items.AddRange(New ToolStripItem() _
                                         {SalvaProgettoStripMenuItem, CopiaProgettoStripMenuItem, ChiudiProgettoStripMenuItem, _
                                          sep4, _
                                          DuplicaProgettoStripMenuItem} _
                                    )
            End If
            ' The add-element item depends only on ActiveCollectionType not being 0, not on the
            ' kind of node, so it can appear under project, collection or element groups alike.
            If Not _nav.ActiveCollectionType = 0 Then
                _menu.Items.Add(AggiungiElementoStripMenuItem)
            End If
            ' Paste into a collection is offered on collection nodes only; whether it is enabled
            ' is decided later from the clipboard contents.
            If _nav.IsCollectionNodeSelected Then 'Sono sul nodo di una collezione
                _menu.Items.AddRange(New ToolStripItem() _
                                         {sep8, IncollaElementoStripMenuItem} _
                                    )
            End If
            'inserisci il separatore SOLO se ci sta davvero
            If Not _nav.ActiveCollectionType = 0 AndAlso _nav.IsCollectionNodeSelected AndAlso Me._nav.ActiveProject(Me._nav.ObjectSelected) > 0 Then
                ' Both conditions here match the remove-all test below, and add-element must also
                ' be present, so the separator appears only when there is an item above it and
                ' Rimuovi tutto below it.
                _menu.Items.Add(sep2)
            End If

            ' Remove-all needs a collection node and a value greater than 0 from ActiveProject for
            ' the selected object; for example, a value of 0 leaves only add and paste in the
            ' menu.
            If _nav.IsCollectionNodeSelected AndAlso Me._nav.ActiveProject(Me._nav.ObjectSelected) > 0 Then 'Sono sul nodo di una collezione
                _menu.Items.Add(RimuoviTuttoStripMenuItem)
            End If
            ' An element node gets cut, copy, remove, duplicate and report. Their captions end
            ' with the active collection type name, which is set in SetProprietàMenu.
            If _nav.IsBaseObjectNodeSelected Then 'Sono sul nodo di un elemento 
                _menu.Items.AddRange(New ToolStripItem() _
                                         {sep2, _
                                          TagliaElementoStripMenuItem, CopiaElementoStripMenuItem, sep7, _
                                          RimuoviElementoStripMenuItem, DuplicaElementoStripMenuItem, _
                                          sep9, RapportoElementoStripMenuItem} _
                                    )
            End If
            ' This must run after all AddRange calls, because every block in SetProprietàMenu is
            ' guarded by Items.Contains and would skip items not yet added.
            SetProprietàMenu()
            ' Passing False resumes without forcing an immediate layout; the strip is laid out
            ' when it is shown.
            _menu.ResumeLayout(False)
        End Sub

        ''' <summary>
        ''' Imposta tutte le proprietà dei toolstripmenuitem
        ''' </summary>
        Private Sub SetProprietàMenu()
            ' Each block below is guarded by Contains, so items left out of the menu keep their
            ' default properties. Every listed item gets the same 152x22 size and a resource icon.
            _menu.Name = "ContextMenuStrip1"
            If Menu.Items.Contains(Me.NuovoProgettoStripMenuItem) Then
                Me.NuovoProgettoStripMenuItem.Name = "NuovoProgettoStripMenuItem"
                Me.NuovoProgettoStripMenuItem.Size = New System.Drawing.Size(152, 22)
                Me.NuovoProgettoStripMenuItem.Text = "Nuovo progetto"
                Me.NuovoProgettoStripMenuItem.Image = My.Resources._new
            End If
            If Menu.Items.Contains(Me.ApriProgettoStripMenuItem) Then
                Me.ApriProgettoStripMenuItem.Name = "ApriProgettoStripMenuItem"
                Me.ApriProgettoStripMenuItem.Size = New System.Drawing.Size(152, 22)
                Me.ApriProgettoStripMenuItem.Text = "Apri progetto..."
                Me.ApriProgettoStripMenuItem.Image = My.Resources.open
            End If
            If Menu.Items.Contains(Me.IncollaProgettoStripMenuItem) Then
                Me.IncollaProgettoStripMenuItem.Name = "IncollaProgettoStripMenuItem"
                Me.IncollaProgettoStripMenuItem.Size = New System.Drawing.Size(152, 22)
                Me.IncollaProgettoStripMenuItem.Text = "Incolla progetto..."
                Me.IncollaProgettoStripMenuItem.Image = My.Resources.paste
            End If

            If Menu.Items.Contains(Me.SalvaTuttoStripMenuItem) Then
                Me.SalvaTuttoStripMenuItem.Name = "SalvaTuttoStripMenuItem"
                Me.SalvaTuttoStripMenuItem.Size = New System.Drawing.Size(152, 22)
                Me.SalvaTuttoStripMenuItem.Text = "Salva tutto"
                Me.SalvaTuttoStripMenuItem.Image = My.Resources.save_all
            End If

            ' Close-all is the only configured item that gets no image.
            If Menu.Items.Contains(Me.ChiudiTuttoStripMenuItem) Then
                Me.ChiudiTuttoStripMenuItem.Name = "ChiudiTuttoStripMenuItem"
                Me.ChiudiTuttoStripMenuItem.Size = New System.Drawing.Size(152, 22)
                Me.ChiudiTuttoStripMenuItem.Text = "Chiudi tutti i progetti"
            End If

            If Menu.Items.Contains(Me.ComprimiProgettiStripMenuItem) Then
                Me.ComprimiProgettiStripMenuItem.Name = "ComprimiProgettiStripMenuItem"
                Me.ComprimiProgettiStripMenuItem.Size = New System.Drawing.Size(152, 22)
                Me.ComprimiProgettiStripMenuItem.Text = "Comprimi nodi progetti"
                Me.ComprimiProgettiStripMenuItem.Image = My.Resources.collapse
            End If
            If Menu.Items.Contains(Me.EspandiProgettiStripMenuItem) Then
                Me.EspandiProgettiStripMenuItem.Name = "EspandiProgettiStripMenuItem"
                Me.EspandiProgettiStripMenuItem.Size = New System.Drawing.Size(152, 22)
                Me.EspandiProgettiStripMenuItem.Text = "Espandi nodi progetti"
                Me.EspandiProgettiStripMenuItem.Image = My.Resources.expand
            End If
            If Menu.Items.Contains(Me.SalvaProgettoStripMenuItem) Then
                Me.SalvaProgettoStripMenuItem.Name = "SalvaProgettoStripMenuItem"
                Me.SalvaProgettoStripMenuItem.Size = New System.Drawing.Size(152, 22)
                Me.SalvaProgettoStripMenuItem.Text = "Salva progetto"
                Me.SalvaProgettoStripMenuItem.Image = My.Resources.save
            End If

            If Menu.Items.Contains(Me.CopiaProgettoStripMenuItem) Then
                Me.CopiaProgettoStripMenuItem.Name = "CopiaProgettoStripMenuItem"
                Me.CopiaProgettoStripMenuItem.Size = New System.Drawing.Size(152, 22)
                Me.CopiaProgettoStripMenuItem.Text = "Copia progetto"
                Me.CopiaProgettoStripMenuItem.Image = My.Resources.copy
            End If
            If Menu.Items.Contains(Me.ChiudiProgettoStripMenuItem) Then
                Me.ChiudiProgettoStripMenuItem.Name = "ChiudiProgettoStripMenuItem"
                Me.ChiudiProgettoStripMenuItem.Size = New System.Drawing.Size(152, 22)
                Me.ChiudiProgettoStripMenuItem.Text = "Chiudi progetto"
                Me.ChiudiProgettoStripMenuItem.Image = My.Resources.prj_close
            End If
            If Menu.Items.Contains(Me.DuplicaProgettoStripMenuItem) Then
                Me.DuplicaProgettoStripMenuItem.Name = "DuplicaProgettoStripMenuItem"
                Me.DuplicaProgettoStripMenuItem.Size = New System.Drawing.Size(152, 22)
                Me.DuplicaProgettoStripMenuItem.Text = "Duplica progetto"
                Me.DuplicaProgettoStripMenuItem.Image = My.Resources.copy
            End If

            ' The caption set here is generic; _menu_Opening replaces it with a type-specific text
            ' when a collection node of a known category is selected.
            If Menu.Items.Contains(AggiungiElementoStripMenuItem) Then
                Me.AggiungiElementoStripMenuItem.Name = "AggiungiElementoStripMenuItem"
                Me.AggiungiElementoStripMenuItem.Size = New System.Drawing.Size(152, 22)
                Me.AggiungiElementoStripMenuItem.Text = "Aggiungi elemento"
                Me.AggiungiElementoStripMenuItem.Image = My.Resources.add
            End If
            If Menu.Items.Contains(Me.TagliaElementoStripMenuItem) Then
                Me.TagliaElementoStripMenuItem.Name = "TagliaElementoStripMenuItem"
                Me.TagliaElementoStripMenuItem.Size = New System.Drawing.Size(152, 22)
                ' The caption is built once, at construction, from the collection type name; for a
                ' type named "stazione" it reads "Taglia stazione", and it does not change if the
                ' name changes later.
                Me.TagliaElementoStripMenuItem.Text = "Taglia " & Me._nav.ActiveCollectionTypeName
                Me.TagliaElementoStripMenuItem.Image = My.Resources.cut
            End If
            If Menu.Items.Contains(Me.CopiaElementoStripMenuItem) Then
                Me.CopiaElementoStripMenuItem.Name = "CopiaElementoStripMenuItem"
                Me.CopiaElementoStripMenuItem.Size = New System.Drawing.Size(152, 22)
                Me.CopiaElementoStripMenuItem.Text = "Copia " & Me._nav.ActiveCollectionTypeName
                Me.CopiaElementoStripMenuItem.Image = My.Resources.copy
            End If
            If Menu.Items.Contains(Me.IncollaElementoStripMenuItem) Then
                Me.IncollaElementoStripMenuItem.Name = "IncollaElementoStripMenuItem"
                Me.IncollaElementoStripMenuItem.Size = New System.Drawing.Size(152, 22)
                Me.IncollaElementoStripMenuItem.Text = "Incolla " & Me._nav.ActiveCollectionTypeName
                Me.IncollaElementoStripMenuItem.Image = My.Resources.copy
            End If
            If Menu.Items.Contains(Me.RimuoviTuttoStripMenuItem) Then
                Me.RimuoviTuttoStripMenuItem.Name = "RimuoviTuttoStripMenuItem"
                Me.RimuoviTuttoStripMenuItem.Size = New System.Drawing.Size(152, 22)
                Me.RimuoviTuttoStripMenuItem.Text = "Rimuovi tutto"
                Me.RimuoviTuttoStripMenuItem.Image = My.Resources.delete
            End If
            If Menu.Items.Contains(Me.RimuoviElementoStripMenuItem) Then
                Me.RimuoviElementoStripMenuItem.Name = "RimuoviElementoStripMenuItem"
                Me.RimuoviElementoStripMenuItem.Size = New System.Drawing.Size(152, 22)
                Me.RimuoviElementoStripMenuItem.Text = "Rimuovi " & Me._nav.ActiveCollectionTypeName
                Me.RimuoviElementoStripMenuItem.Image = My.Resources.delete
            End If
            If Menu.Items.Contains(Me.DuplicaElementoStripMenuItem) Then
                Me.DuplicaElementoStripMenuItem.Name = "DuplicaElementoStripMenuItem"
                Me.DuplicaElementoStripMenuItem.Size = New System.Drawing.Size(152, 22)
                Me.DuplicaElementoStripMenuItem.Text = "Duplica " & Me._nav.ActiveCollectionTypeName
                Me.DuplicaElementoStripMenuItem.Image = My.Resources.copy
            End If
            If Menu.Items.Contains(Me.RapportoElementoStripMenuItem) Then
                Me.RapportoElementoStripMenuItem.Name = "RapportoElementoStripMenuItem"
                Me.RapportoElementoStripMenuItem.Size = New System.Drawing.Size(152, 22)
                Me.RapportoElementoStripMenuItem.Text = "Rapporto " & Me._nav.ActiveCollectionTypeName
                Me.RapportoElementoStripMenuItem.Image = My.Resources.report
            End If

        End Sub

        ''' <summary>
        ''' Metodo che viene richiamato al click degli items che compongono il menù contestuale
        ''' </summary>
        Private Sub ToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
                NuovoProgettoStripMenuItem.Click, ApriProgettoStripMenuItem.Click, SalvaTuttoStripMenuItem.Click, _
                ChiudiTuttoStripMenuItem.Click, SalvaProgettoStripMenuItem.Click, ChiudiProgettoStripMenuItem.Click, _
                DuplicaProgettoStripMenuItem.Click, AggiungiElementoStripMenuItem.Click, TagliaElementoStripMenuItem.Click, _
                CopiaElementoStripMenuItem.Click, _
                IncollaElementoStripMenuItem.Click, RimuoviElementoStripMenuItem.Click, DuplicaElementoStripMenuItem.Click, _
                RapportoElementoStripMenuItem.Click, EspandiProgettiStripMenuItem.Click, ComprimiProgettiStripMenuItem.Click, _
                RimuoviTuttoStripMenuItem.Click, CopiaProgettoStripMenuItem.Click, IncollaProgettoStripMenuItem.Click

            ' One handler serves every item and identifies the clicked one by reference comparison
            ' with the fields, so the menu-item objects created in the constructor are what these
            ' tests match against.
            If sender Is Me.NuovoProgettoStripMenuItem Then
                _nav.MyWorkArea.AddProgetto()
            ElseIf sender Is Me.ApriProgettoStripMenuItem Then
                _nav.MyWorkArea.OpenProgetto()
            ElseIf sender Is Me.SalvaTuttoStripMenuItem Then
                _nav.MyWorkArea.SaveAll()
            ElseIf sender Is Me.ChiudiTuttoStripMenuItem Then
                ' Close-all passes True to the work area; the single-project close below instead
                ' passes the active project.
                _nav.MyWorkArea.ChiudiTutto(True)
            ElseIf sender Is Me.SalvaProgettoStripMenuItem Then
                ' Save acts on ActiveProject directly; the menu item exists only on project nodes
                ' and is disabled in _menu_Opening when there is no active project or it is
                ' already saved.
                _nav.ActiveProject.Save()
            ElseIf sender Is Me.ChiudiProgettoStripMenuItem Then
                _nav.MyWorkArea.ChiudiProgetto(_nav.ActiveProject)
            ElseIf (sender Is Me.DuplicaProgettoStripMenuItem) Then
                ' Duplicating a project is delegated to the work area's CopyProgetto, unlike the
                ' clipboard-based copy further down.
                _nav.MyWorkArea.CopyProgetto(_nav.ActiveProject)
            ElseIf sender Is Me.AggiungiElementoStripMenuItem Then
                'ho cliccato il menu item principale di aggiungi elemento
            ElseIf sender Is Me.RimuoviElementoStripMenuItem Then
                'ho cliccato il menu'item principale per eliminare un elemento
                _nav.ActiveProject.RemoveElement(_nav.BaseObjectSelected, True)
            ElseIf sender Is Me.DuplicaElementoStripMenuItem Then
                'ho cliccato il menu'item principale per duplicare un elemento
                _nav.MyWorkArea.CopyElement(_nav.BaseObjectSelected, _nav.ActiveProject)
            ElseIf sender Is Me.ComprimiProgettiStripMenuItem Then
                _nav.ComprimiNodiProgetti()
            ElseIf sender Is Me.EspandiProgettiStripMenuItem Then
                _nav.EspandiNodiProgetti()
            ElseIf sender Is Me.RimuoviTuttoStripMenuItem Then
                ' Remove-all passes the selected node object with False, while single-element
                ' removal passes BaseObjectSelected with True; both go through the same
                ' RemoveElement call.
                _nav.ActiveProject.RemoveElement(_nav.ObjectSelected, False)
            ElseIf sender Is Me.CopiaProgettoStripMenuItem Then
                'creo un oggetto PasteArgs contenente il il progetto selezionato in Nav
                Dim l As New List(Of Object)
                ' Copy project wraps the active project in a one-item list, builds PasteArgs with
                ' the Copy operation and puts it on the clipboard as a DataObject;
                ' ClipboardHasProjectData later enables paste based on this content.
                l.Add(_nav.ActiveProject)
                Dim opts As New PasteArgs(PasteArgs.OpType.Copy, l)
                'lo inserisco nella clipboard come testo (ad un oggetto) con un formato particolare
                Clipboard.SetDataObject(New DataObject(opts))
                ' The main form's edit menu is refreshed right after the clipboard changes so that
                ' its paste state matches the new contents.
                _nav.MainForm.EditMenuState()
            ElseIf sender Is Me.IncollaProgettoStripMenuItem Then
                ' Pasting is left entirely to the work area; the edit menu is refreshed afterwards
                ' because the clipboard or the open projects may have changed.
                _nav.MyWorkArea.IncollaProgetti()
                _nav.MainForm.EditMenuState()
            ElseIf sender Is Me.TagliaElementoStripMenuItem Then
                'creo un oggetto PasteArgs contenente la stazione selezionata (sellected) in Nav
                Dim l As New List(Of Object)
                l.Add(_nav.BaseObjectSelected)
                ' Cut and copy of an element build the same one-item PasteArgs; the Cut operation
                ' type is the only difference, and the code that pastes reads it.
                Dim opts As New PasteArgs(PasteArgs.OpType.Cut, l)
                'lo inserisco nella clipboard come testo (ad un oggetto) con un formato particolare
                Clipboard.SetDataObject(New DataObject(opts))
                _nav.MainForm.EditMenuState()
            ElseIf sender Is Me.CopiaElementoStripMenuItem Then
                'creo un oggetto PasteArgs contenente la stazione selezionata (sellected) in Nav
                Dim l As New List(Of Object)
                l.Add(_nav.BaseObjectSelected)
                ' Copy uses OpType.Copy with the selected element, mirroring the cut branch above.
                Dim opts As New PasteArgs(PasteArgs.OpType.Copy, l)
                'lo inserisco nella clipboard come testo (ad un oggetto) con un formato particolare
                Clipboard.SetDataObject(New DataObject(opts))
                _nav.MainForm.EditMenuState()
            ElseIf sender Is Me.IncollaElementoStripMenuItem Then
                ' Elements are pasted into the active project, and the work area reads what to
                ' paste from the clipboard.
                _nav.MyWorkArea.IncollaElementi(_nav.ActiveProject)
                _nav.MainForm.EditMenuState()
            ElseIf sender Is Me.RapportoElementoStripMenuItem Then
                ' The report is generated for the selected element using three user settings; the
                ' item is enabled only when that element exists and IsCalcolato is true.
                _nav.BaseObjectSelected.CreateReport(My.Settings.AddReferenceReport, My.Settings.AddImageToReport, My.Settings.AddTheoryCalls)
            End If
            ' This runs after every branch, including the add-element click that does nothing, so
            ' the main form's save button always reflects the latest saved state.
            _nav.MainForm.SaveButtonState()
        End Sub

        ''' <summary>
        ''' Evento generato dopo l'apertura del menu contestuale ma prima 
        ''' della visualizzazione dello stesso
        ''' </summary>
        ''' <remarks>In questo caso "personalizzo" il testo e le tooltip di alcuni
        ''' ToolStripMenuItem in funzione della selezione del navigation control</remarks>
        Private Sub _menu_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles _menu.Opening
            ' Opening fires before each display, so these captions and flags follow the current
            ' state even though the item list was fixed when the menu was built.
            If _nav.IsCollectionNodeSelected Then
                ' Collection types not listed here leave the generic "Aggiungi elemento" caption
                ' set in SetProprietàMenu.
                Select Case _nav.ActiveCollectionType
                    Case Enums.CategoriaOggetto.Acquisizione
                        Me.AggiungiElementoStripMenuItem.Text = "Aggiungi stazione di misura"
                    Case Enums.CategoriaOggetto.Elaborazione
                        Me.AggiungiElementoStripMenuItem.Text = "Aggiungi elaborazione probabilistica"
                    Case Enums.CategoriaOggetto.CurvePioggia
                        Me.AggiungiElementoStripMenuItem.Text = "Aggiungi curva di pioggia"
                    Case Enums.CategoriaOggetto.IetoGramma
                        Me.AggiungiElementoStripMenuItem.Text = "Aggiungi pluviogramma"
                    Case Enums.CategoriaOggetto.IdroGramma
                        Me.AggiungiElementoStripMenuItem.Text = "Aggiungi idrogramma"
                End Select
            End If

            ' The save item is enabled only off the root and only while the active project has
            ' unsaved changes; the tooltip shows the project name, or just "Salva" when no project
            ' is active.
            If Not _nav.ActiveProject Is Nothing Then
                Me.SalvaProgettoStripMenuItem.Enabled = (Not _nav.IsRootNodeSelected AndAlso Not _nav.ActiveProject.Saved)
                Me.SalvaProgettoStripMenuItem.ToolTipText = "Salva " & _nav.ActiveProject.Nome
            Else
                Me.SalvaProgettoStripMenuItem.Enabled = False
                Me.SalvaProgettoStripMenuItem.ToolTipText = "Salva"
            End If
            ' Save-all follows the work area's Saved flag, so it stays disabled until something
            ' has changed.
            Me.SalvaTuttoStripMenuItem.Enabled = Not _nav.MyWorkArea.Saved
            ' Paste enablement is recomputed from the clipboard on every opening, so data copied
            ' elsewhere in the application since the menu was built is taken into account.
            Me.IncollaProgettoStripMenuItem.Enabled = ElencoProgetti.ClipboardHasProjectData
            Me.IncollaElementoStripMenuItem.Enabled = ElencoProgetti.ClipboardHasBaseObjectData(_nav.ActiveCollectionType)
            ' AndAlso keeps IsCalcolato from being read when no element is selected; on project or
            ' root nodes the report item is simply disabled.
            Me.RapportoElementoStripMenuItem.Enabled = Not _nav.BaseObjectSelected Is Nothing AndAlso _nav.BaseObjectSelected.IsCalcolato
            ' The add-element item is passed to the Navigation on every opening, after its caption
            ' has been set above.
            _nav.PopulateAddElementMenu(Me.AggiungiElementoStripMenuItem)
        End Sub
    End Class
End Namespace
