' Main window of the runoff application: a navigation control sits in the left split panel, and
' one working user control at a time is shown in MainPanel. The Active* properties always read
' MainPanel.Controls(0), so menu, toolbar and status-bar logic follows whatever control the
' navigation has put there. Menu and toolbar commands are sent on to the navigation, its work area
' or the active project, and afterwards SaveButtonState and EditMenuState recompute enabled states
' and tooltips. Main_Load must run first, because it creates _nav and the service manager that
' almost every handler uses.
Imports DormeTo.Hydrology.Runoff
Imports DormeTo.Hydrology.Runoff.Common
Imports DormeTo.Hydrology.RunoffLab.UserControls

Public Class Main
    Friend Shared _faseStartup As Boolean = True
    ''' <summary>
    ''' Declared WithEvents so that Navigation_ControlChanged can handle its ControlChanged event;
    ''' it stays Nothing until Main_Load, and every handler below dereferences it without a check.
    ''' </summary>
    Private WithEvents _nav As UserControls.Navigation

    ''' <summary>
    ''' Looks only at the first control in MainPanel and returns Nothing when the panel is empty or
    ''' that control does not implement the interface.
    ''' </summary>
    Friend ReadOnly Property ActiveIControl() As Runoff.UserControls.ICtrl
        Get
            If MainPanel.Controls.Count > 0 AndAlso TypeOf MainPanel.Controls(0) Is Runoff.UserControls.ICtrl Then
                Return MainPanel.Controls(0)
            End If
            Return Nothing
        End Get
    End Property

    ''' <summary>
    ''' Same rule as ActiveIControl. Callers such as EditMenuState read it several times in one
    ''' pass, and each read checks MainPanel.Controls(0) again.
    ''' </summary>
    Friend ReadOnly Property ActiveIListControl() As IListControl
        Get
            If MainPanel.Controls.Count > 0 Then
                If TypeOf MainPanel.Controls(0) Is IListControl Then
                    Return MainPanel.Controls(0)
                End If
            End If
            Return Nothing

        End Get
    End Property

    ''' <summary>
    ''' Used by the resize logic; when it returns Nothing, SplitContainer1_Resize hits an exception
    ''' that its empty Catch absorbs, so the layout is left as it is.
    ''' </summary>
    Friend ReadOnly Property ActiveUserControl() As UserControl
        Get
            If MainPanel.Controls.Count > 0 Then
                If TypeOf MainPanel.Controls(0) Is UserControl Then
                    Return MainPanel.Controls(0)
                End If
            End If
            Return Nothing

        End Get
    End Property

    ''' <summary>
    ''' Disposing a Windows Forms control also removes it from its parent, so after this call the
    ''' panel is empty and ready for AddUserControl.
    ''' </summary>
    Friend Sub DestroyUserControl()
        If MainPanel.Controls.Count > 0 Then MainPanel.Controls(0).Dispose()
    End Sub

    ''' <summary>
    ''' Appends to the panel. The Active* properties see only index 0, so the new control becomes
    ''' the active one only if the previous control was destroyed first.
    ''' </summary>
    Friend Sub AddUserControl(ByVal uc As UserControl)
        MainPanel.Controls.Add(uc)
    End Sub

    ''' <summary>
    ''' Order matters: the navigation must exist before the command-line projects are opened, and
    ''' LicenseAction and _sm must be set before any status-bar or licence handler runs.
    ''' </summary>
    Private Sub Main_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Trace.WriteLine("Creazione ambiente di navigazione")
        ' The navigation receives this form so it can place its controls in MainPanel, and is
        ' docked into the left-hand split panel.
        _nav = New Navigation(Me)
        SplitContainer1.Panel1.Controls.Add(_nav)
        Start.SetHelp(HelpProvider1)
        DormeTo.Hydrology.Common.HydrologicGraph.Grafico.HelpFileName = My.Settings.helpFile
        Welcome.CanClose = True
        ' Hands SetStatusBar to Start as a callback; ToolStripMenuItem1_Click later invokes it to
        ' refresh the licence label.
        Start.LicenseAction = New Start.GenericEventDelegate(AddressOf SetStatusBar)
        Start._sm = New AlroNix.Common.Service.ServiceManager(8, My.Application.Info.Version.Build, True)
        ' GetCommandLineArgs returns the executable path as its first element, so the whole array,
        ' executable included, is passed to OpenProgetto.
        _nav.MyWorkArea.OpenProgetto(Environment.GetCommandLineArgs)
    End Sub

    ''' <summary>
    ''' Asks only when the work area reports unsaved changes. Yes saves and closes every project, No
    ''' exits without saving, and Cancel (also returned when the box is dismissed) keeps the window
    ''' open.
    ''' </summary>
    Private Sub Main_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        If Not _nav.MyWorkArea.Saved Then
            Dim result As DialogResult = MessageBox.Show("Salvare il progetto/i modificato/i prima di uscire?", "Conferma salvataggio progetto", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
            If result = Windows.Forms.DialogResult.Yes Then
                _nav.MyWorkArea.SaveAll()
                _nav.MyWorkArea.ChiudiTutto()
                e.Cancel = False
            ElseIf result = Windows.Forms.DialogResult.No Then
                e.Cancel = False
            Else
                e.Cancel = True
            End If
        End If
    End Sub

    Private Sub ExitToolsStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub ToolBarToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolBarToolStripMenuItem.Click
        ' Visibility mirrors the item's Checked state as it stands when the click is handled.
        ToolStrip.Visible = ToolBarToolStripMenuItem.Checked
    End Sub

    Private Sub StatusBarToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StatusBarToolStripMenuItem.Click
        StatusStrip.Visible = StatusBarToolStripMenuItem.Checked
    End Sub

    Private Sub BarraStrumentiNavigazioneToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BarraStrumentiNavigazioneToolStripMenuItem.Click
        _nav.ToolStrip1.Visible = BarraStrumentiNavigazioneToolStripMenuItem.Checked
    End Sub

    ''' <summary>
    ''' Recomputed just before the menu drops down, so Cut/Copy/Paste match the current tree or list
    ''' selection rather than a stale state.
    ''' </summary>
    Private Sub EditMenu_DropDownOpening(sender As Object, e As EventArgs) Handles EditMenu.DropDownOpening
        EditMenuState()
    End Sub

    ''' <summary>
    ''' Sources are checked in priority order: a selected tree node (object or project), then a
    ''' selection in the active list control, then nothing. A project node or the UserWorkArea list
    ''' can be copied but not cut. The toolbar buttons copy the menu items' Enabled values and
    ''' tooltips so both stay in step.
    ''' </summary>
    Friend Sub EditMenuState()
        Dim tooltipCut As String, tooltipCopy As String, tooltipPaste As String
        If _nav.IsBaseObjectNodeSelected OrElse _nav.IsProjectNodeSelected Then
            CutToolStripMenuItem.Enabled = Not _nav.IsProjectNodeSelected
            CopyToolStripMenuItem.Enabled = True
            If _nav.IsBaseObjectNodeSelected Then
                tooltipCut = "Taglia " & _nav.BaseObjectSelected.Nome
                tooltipCopy = "Copia " & _nav.BaseObjectSelected.Nome
            Else
                tooltipCut = "Taglia " & _nav.ActiveProject.Nome
                tooltipCopy = "Copia " & _nav.ActiveProject.Nome
            End If
        ElseIf ActiveIListControl IsNot Nothing AndAlso ActiveIListControl.HasElementSelected Then
            CutToolStripMenuItem.Enabled = TypeOf ActiveIListControl IsNot UserWorkArea
            CopyToolStripMenuItem.Enabled = True
            tooltipCut = "Taglia " & ActiveIListControl.GroupDescription
            tooltipCopy = "Copia " & ActiveIListControl.GroupDescription
        Else
            CutToolStripMenuItem.Enabled = False
            CopyToolStripMenuItem.Enabled = False
            tooltipCut = "Taglia"
            tooltipCopy = "Copia"
        End If
        ' Paste is enabled when the clipboard holds projects, or when a project is active and the
        ' clipboard holds base objects. With no active project, object data alone leaves Paste
        ' disabled.
        If ElencoProgetti.ClipboardHasProjectData OrElse _
            (_nav.ActiveProject IsNot Nothing AndAlso (ElencoProgetti.ClipboardHasProjectData OrElse ElencoProgetti.ClipboardHasBaseObjectData)) Then
            PasteToolStripMenuItem.Enabled = True
            ' The tooltip names the first category that matches, in this fixed order: projects,
            ' stations, elaborations, rain curves, pluviograms, hydrograms; anything else falls
            ' back to the generic label.
            If ElencoProgetti.ClipboardHasProjectData Then
                tooltipPaste = "Incolla progetto/i"
            ElseIf ElencoProgetti.ClipboardHasBaseObjectData(Enums.CategoriaOggetto.Pluviometro) Then
                tooltipPaste = "Incolla stazione/i di misura"
            ElseIf ElencoProgetti.ClipboardHasBaseObjectData(Enums.CategoriaOggetto.Elaborazione) Then
                tooltipPaste = "Incolla elaborazione/i probabilistica"
            ElseIf ElencoProgetti.ClipboardHasBaseObjectData(Enums.CategoriaOggetto.CurvaPioggia) Then
                tooltipPaste = "Incolla curva/e pioggia"
            ElseIf ElencoProgetti.ClipboardHasBaseObjectData(Enums.CategoriaOggetto.Pluviogramma) Then
                tooltipPaste = "Incolla pluviogramma/i"
            ElseIf ElencoProgetti.ClipboardHasBaseObjectData(Enums.CategoriaOggetto.Idrogramma) Then
                tooltipPaste = "Incolla idrogramma/i"
            Else
                tooltipPaste = "Incolla"
            End If
        Else
            PasteToolStripMenuItem.Enabled = False
            tooltipPaste = "Incolla"
        End If
        ' Select All needs a list control that actually contains elements, which is also the
        ' precondition of the SelectAll call in Menu_Click.
        SelectAllToolStripMenuItem.Enabled = (ActiveIListControl IsNot Nothing) AndAlso ActiveIListControl.HasElement
        CutToolStripButton.Enabled = CutToolStripMenuItem.Enabled
        CutToolStripMenuItem.ToolTipText = tooltipCut
        CutToolStripButton.ToolTipText = tooltipCut
        CopyToolStripButton.Enabled = CopyToolStripMenuItem.Enabled
        CopyToolStripMenuItem.ToolTipText = tooltipCopy
        CopyToolStripButton.ToolTipText = tooltipCopy
        PasteToolStripButton.Enabled = PasteToolStripMenuItem.Enabled
        PasteToolStripMenuItem.ToolTipText = tooltipPaste
        PasteToolStripButton.ToolTipText = tooltipPaste
    End Sub

    ''' <summary>
    ''' One dispatcher for all file and edit commands from both menu and toolbar; the sender
    ''' identifies the command, and every branch ends with the state refresh at the bottom.
    ''' </summary>
    Private Sub Menu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewToolStripMenuItem.Click, _
                OpenToolStripMenuItem.Click, _
                SaveToolStripMenuItem.Click, _
                UndoToolStripMenuItem.Click, _
                RedoToolStripMenuItem.Click, _
                CutToolStripMenuItem.Click, CopyToolStripMenuItem.Click, PasteToolStripMenuItem.Click, SelectAllToolStripMenuItem.Click, _
                NewToolStripButton.Click, OpenToolStripButton.Click, _
                SaveToolStripButton.Click, SaveAllToolStripMenuItem.Click, _
                SaveAllToolStripButton.Click, _
                UndoToolStripButton.Click, _
                RedoToolStripButton.Click, _
                CutToolStripButton.Click, CopyToolStripButton.Click, PasteToolStripButton.Click, _
                ChiudiToolStripMenuItem.Click, _
                ReportToolStripMenuItem.Click, _
                SaveAsToolStripMenuItem.Click
        If sender Is UndoToolStripButton OrElse sender Is UndoToolStripMenuItem Then
            _nav.Undo()
        ElseIf sender Is RedoToolStripButton OrElse sender Is RedoToolStripMenuItem Then
            _nav.Redo()
            'APRI
        ElseIf sender Is OpenToolStripButton OrElse sender Is OpenToolStripMenuItem Then
            _nav.MyWorkArea.OpenProgetto()
            'SALVA
        ElseIf sender Is SaveToolStripButton OrElse sender Is SaveToolStripMenuItem Then
            ' Relies on an active project; SaveButtonState enables this command only when one
            ' exists.
            _nav.ActiveProject.Save()
            SaveButtonState()
        ElseIf sender Is SaveAllToolStripButton OrElse sender Is SaveAllToolStripMenuItem Then
            _nav.MyWorkArea.SaveAll()
        ElseIf sender Is SaveAsToolStripMenuItem Then
            _nav.ActiveProject.SaveAs()
            'NUOVO PROGETTO
        ElseIf sender Is NewToolStripButton OrElse sender Is NewToolStripMenuItem Then
            _nav.MyWorkArea.AddProgetto()
            'TAGLIA
        ElseIf sender Is CutToolStripMenuItem OrElse sender Is CutToolStripButton Then
            ' A selected tree object is cut as a single-item list. Otherwise the list control's
            ' current selection is used, and with neither nothing reaches the clipboard.
            If _nav.IsBaseObjectNodeSelected Then
                Dim objs As New List(Of Object)
                objs.Add(_nav.BaseObjectSelected)
                ' The clipboard holds a PasteArgs recording whether this was a cut or a copy.
                ' ElencoProgetti.ClipboardHas* checks for that data when paste is enabled and run.
                Clipboard.SetDataObject(New DataObject(New PasteArgs(PasteArgs.OpType.Taglia, objs)))
            ElseIf ActiveIListControl IsNot Nothing Then
                Clipboard.SetDataObject(New DataObject(New PasteArgs(PasteArgs.OpType.Taglia, ActiveIListControl.GetSelected)))
            End If
            'COPIA
        ElseIf sender Is CopyToolStripMenuItem OrElse sender Is CopyToolStripButton Then
            If _nav.IsBaseObjectNodeSelected OrElse _nav.IsProjectNodeSelected Then
                Dim objs As New List(Of Object)
                If _nav.IsBaseObjectNodeSelected Then
                    objs.Add(_nav.BaseObjectSelected)
                Else
                    objs.Add(_nav.ActiveProject)
                End If
                Clipboard.SetDataObject(New DataObject(New PasteArgs(PasteArgs.OpType.Copia, objs)))
            ElseIf ActiveIListControl IsNot Nothing Then
                Clipboard.SetDataObject(New DataObject(New PasteArgs(PasteArgs.OpType.Copia, ActiveIListControl.GetSelected)))
            End If
            'INCOLLA
        ElseIf sender Is PasteToolStripMenuItem OrElse sender Is PasteToolStripButton Then
            ' Project data wins over object data. Objects are pasted into the project that was
            ' active when the command ran.
            Dim prj As Project = _nav.ActiveProject
            If ElencoProgetti.ClipboardHasProjectData Then
                _nav.MyWorkArea.IncollaProgetti()
            ElseIf ElencoProgetti.ClipboardHasBaseObjectData Then
                _nav.MyWorkArea.IncollaElementi(prj)
            End If
        ElseIf sender Is SelectAllToolStripMenuItem Then
            ActiveIListControl.SelectAll()
        ElseIf sender Is ChiudiToolStripMenuItem Then
            _nav.MyWorkArea.ChiudiProgetto(_nav.ActiveProject)
        ElseIf sender Is ReportToolStripMenuItem Then
            ' A report is produced only for an object that has already been calculated, and the
            ' three user settings decide its optional contents.
            If _nav.IsBaseObjectNodeSelected AndAlso _nav.BaseObjectSelected.IsCalcolato Then _
            _nav.BaseObjectSelected.CreateReport( _
             My.MySettings.Default.AddReferenceReport, My.MySettings.Default.AddImageToReport, _
                                            My.MySettings.Default.AddTheoryCalls)
        End If
        ' Runs after every command, even when no branch matched, so buttons reflect any save,
        ' paste or close just done.
        SaveButtonState()
        EditMenuState()
    End Sub

    ''' <summary>
    ''' Save needs an active project that is not saved while the root node is not selected. Example:
    ''' project "A" active, modified, its node selected gives an enabled "Salva A"; selecting the
    ''' root disables it but keeps the tooltip.
    ''' </summary>
    Friend Sub SaveButtonState()
        If _nav.ActiveProject IsNot Nothing Then
            SaveToolStripButton.Enabled = Not _nav.IsRootNodeSelected AndAlso Not _nav.ActiveProject.Saved
            SaveToolStripButton.ToolTipText = "Salva " & _nav.ActiveProject.Nome
            SaveToolStripMenuItem.Enabled = Not _nav.IsRootNodeSelected AndAlso Not _nav.ActiveProject.Saved
            SaveToolStripMenuItem.ToolTipText = "Salva " & _nav.ActiveProject.Nome
        Else
            SaveToolStripButton.Enabled = False
            SaveToolStripButton.ToolTipText = "Salva"
            SaveToolStripMenuItem.Enabled = False
            SaveToolStripMenuItem.ToolTipText = "Salva"
        End If
        ' Save As needs at least one open project and a non-root selection; Save All follows the
        ' work area's combined Saved flag.
        SaveAsToolStripMenuItem.Enabled = Not _nav.IsRootNodeSelected AndAlso _nav.MyWorkArea.Progetti.Count > 0
        SaveAllToolStripButton.Enabled = Not _nav.MyWorkArea.Saved
        SaveAllToolStripMenuItem.Enabled = Not _nav.MyWorkArea.Saved
    End Sub

    ''' <summary>
    ''' One handler for the three regional-parameter commands: the manager dialog opens modally over
    ''' this form, while import and export are delegated to Regioni.
    ''' </summary>
    Private Sub ParTcevToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ParTcevToolStripMenuItem.Click, _
                        ImportParameterToolStripMenuItem.Click, ExportParameterToolStripMenuItem.Click
        If sender Is ParTcevToolStripMenuItem Then
            Call New DormeTo.Hydrology.RegioniTcev.Dialogs.RgnManager().ShowDialog(Me)
        ElseIf sender Is ImportParameterToolStripMenuItem Then
            DormeTo.Hydrology.RegioniTcev.Regioni.Import()
        ElseIf sender Is ExportParameterToolStripMenuItem Then
            DormeTo.Hydrology.RegioniTcev.Regioni.Export()
        End If

    End Sub

    Private Sub ToolsMenu_DropDownOpening(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolsMenu.DropDownOpening
        ' Export makes sense only when parameter data exist. The two station-service items need an
        ' active project because their handlers write into it.
        ExportParameterToolStripMenuItem.Enabled = DormeTo.Hydrology.RegioniTcev.Regioni.DatiPresenti
        ToolStripMenuItemImportHydronline.Enabled = (_nav.ActiveProject IsNot Nothing)
        ToolStripMenuItemOpenHydronline.Enabled = (_nav.ActiveProject IsNot Nothing)
    End Sub

    ''' <summary>
    ''' Refreshed on each opening, so Close and Report carry the name of the current project or
    ''' object.
    ''' </summary>
    Private Sub FileMenu_DropDownOpening(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FileMenu.DropDownOpening
        'Chiudi
        ChiudiToolStripMenuItem.Enabled = (_nav.ActiveProject IsNot Nothing)
        If ChiudiToolStripMenuItem.Enabled Then
            ChiudiToolStripMenuItem.Text = "Chiudi " & _nav.ActiveProject.Nome
        End If
        'Rapporto
        ReportToolStripMenuItem.Enabled = _nav.IsBaseObjectNodeSelected AndAlso _nav.BaseObjectSelected.IsCalcolato
        If _nav.IsBaseObjectNodeSelected Then
            ReportToolStripMenuItem.Text = "Genera rapporto " & _nav.BaseObjectSelected.Nome
        Else
            ReportToolStripMenuItem.Text = "Genera rapporto"
        End If
        'UltimoProgetto
        LastFileToolStripMenuItem.Enabled = False
        If My.Settings.LastFile <> String.Empty Then
            Dim info As New IO.FileInfo(My.Settings.LastFile)
            LastFileToolStripMenuItem.Enabled = info.Exists
            If info.Exists Then
                LastFileToolStripMenuItem.Text = "&Ultimo progetto aperto (" & Project.GetProjectName(My.Settings.LastFile) & ")"
            End If
        End If
    End Sub

    Private Sub LastFileToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LastFileToolStripMenuItem.Click
        ' Wraps the stored path in a one-element array so it goes through the same OpenProgetto
        ' overload used at startup.
        _nav.MyWorkArea.OpenProgetto(New String() {My.Settings.LastFile})
    End Sub

    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        Dim AboutBox As New About()
        AboutBox.ShowDialog(Me)
    End Sub

    Private Sub OptionsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OptionsToolStripMenuItem.Click
        Dim d As New DormeTo.Hydrology.RunoffLab.Dialogs.Options
        d.ShowDialog(Me)
    End Sub

    Private Sub HelpToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles IndexToolStripMenuItem.Click, _
                ContentsToolStripMenuItem.Click, _
                HelpToolStripButton.Click, SearchToolStripMenuItem.Click
        ' Contents and the toolbar help button share the table of contents; Search opens the Find
        ' page with an empty query.
        If sender Is ContentsToolStripMenuItem OrElse sender Is HelpToolStripButton Then
            Help.ShowHelp(Me, HelpProvider1.HelpNamespace, HelpNavigator.TableOfContents)
        ElseIf sender Is IndexToolStripMenuItem Then
            Help.ShowHelp(Me, HelpProvider1.HelpNamespace, HelpNavigator.Index)
        ElseIf sender Is SearchToolStripMenuItem Then
            Help.ShowHelp(Me, HelpProvider1.HelpNamespace, HelpNavigator.Find, String.Empty)
        End If
    End Sub

    Private Sub WebPageToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles WebPageToolStripMenuItem.Click, UpdateToolStripMenuItem.Click
        If sender Is WebPageToolStripMenuItem Then
            ViewURL(My.Settings.UrlWebPage)
        ElseIf sender Is UpdateToolStripMenuItem Then
            Try
                ' The version check needs an initialised service manager and a non-evaluation
                ' licence; any exception from the check becomes the same generic warning.
                If Start._sm.IsServizioInizializzato AndAlso Not Start.IsDemo(1000) Then
                    Start._sm.ShowVersioneDisponibile(My.Application.Info.Version.ToString)
                Else
                    MessageBox.Show(String.Format("{0}: {1}", "Versione di valutazione", "Impossibile verificare la disponibilità di nuove versioni."), My.Settings.MessageboxCaption, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End If
            Catch ex As Exception
                MessageBox.Show("Impossibile verificare la disponibilità di nuove versioni.", My.Settings.MessageboxCaption, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End Try
        End If

    End Sub

    ''' <summary>
    ''' UseShellExecute lets the operating system open the URL with its default handler; any failure
    ''' is reported with the exception message instead of being thrown.
    ''' </summary>
    Private Sub ViewURL(ByVal url As String)
        Try
            Dim myProcess As New System.Diagnostics.Process()
            myProcess.StartInfo.FileName = url
            myProcess.StartInfo.WindowStyle = ProcessWindowStyle.Maximized
            myProcess.StartInfo.UseShellExecute = True
            myProcess.Start()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Errore", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    ''' <summary>
    ''' Fits the active control to the right panel against its MinimumSize. Example: panel 400x300,
    ''' minimum 500x200, so width is short and height fits; the control is undocked, 300 high,
    ''' anchored left/top/bottom and keeps its width, leaving the panel to scroll horizontally.
    ''' </summary>
    Private Sub SplitContainer1_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles SplitContainer1.Resize
        Try
            Dim cActiveControl As UserControl = ActiveUserControl
            Dim sz As Size = SplitContainer1.Panel2.ClientSize
            If sz.Width < cActiveControl.MinimumSize.Width Then
                If sz.Height < cActiveControl.MinimumSize.Height Then
                    ' Both dimensions are too small, so the control is held at its minimum size,
                    ' pinned to the top-left corner.
                    cActiveControl.Dock = DockStyle.None
                    cActiveControl.Height = cActiveControl.MinimumSize.Height
                    cActiveControl.Width = cActiveControl.MinimumSize.Width
                    cActiveControl.Anchor = AnchorStyles.Left Or AnchorStyles.Top
                    Exit Sub
                End If
            End If
            If sz.Width < cActiveControl.MinimumSize.Width Then
                If sz.Height >= cActiveControl.MinimumSize.Height Then
                    cActiveControl.Dock = DockStyle.None
                    cActiveControl.Height = sz.Height
                    cActiveControl.Anchor = AnchorStyles.Left Or AnchorStyles.Top Or AnchorStyles.Bottom
                    Exit Sub
                End If
            End If
            If sz.Width >= cActiveControl.MinimumSize.Width Then
                If sz.Height < cActiveControl.MinimumSize.Height Then
                    ' Only the height is too small: the control takes the panel width and
                    ' stretches sideways with it, while its height stays as it was.
                    cActiveControl.Dock = DockStyle.None
                    cActiveControl.Width = sz.Width
                    cActiveControl.Anchor = AnchorStyles.Left Or AnchorStyles.Top Or AnchorStyles.Right
                    Exit Sub
                End If
            End If
            ' Both dimensions fit, so the control fills the panel again; this also undoes an
            ' earlier undocked state.
            cActiveControl.Dock = DockStyle.Fill
        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Runs whenever the navigation swaps the working control: lay out the new control, refresh
    ''' save and edit states, show the tree path, hook list events, then update the status bar.
    ''' </summary>
    Private Sub Navigation_ControlChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles _nav.ControlChanged
        SplitContainer1_Resize(Me, EventArgs.Empty)
        SaveButtonState()
        TextBoxPath.Text = _nav.TreeViewNav.SelectedNode.FullPath
        EditMenuState()
        If ActiveIListControl IsNot Nothing Then
            ' Both list events trigger EditMenuState, so Cut/Copy/Paste follow selection changes
            ' and completed cut/copy actions in the list.
            AddHandler ActiveIListControl.ListView.ItemSelectionChanged, AddressOf ListControlSelectionChanged
            AddHandler ActiveIListControl.CutCopyAction, AddressOf ListControlSelectionChanged
        End If
        SetStatusBar(Me, EventArgs.Empty)
    End Sub

    Private Sub TextBoxPath_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBoxPath.KeyPress
        ' Replacing every typed character with Chr(0) discards the key, so the path box cannot be
        ' typed into.
        e.KeyChar = Chr(0)
    End Sub

    Private Sub ListControlSelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        EditMenuState()
    End Sub

    ''' <summary>
    ''' Shows the active project's properties, or else a count of open projects: 1 gives "1 Progetto
    ''' aperto", while 0 or 2 give the plural form.
    ''' </summary>
    Private Sub SetStatusBar(ByVal sender As Object, ByVal e As System.EventArgs)
        If _nav.ActiveProject IsNot Nothing Then
            ToolStripStatusLabel.Image = My.Resources.prj
            ToolStripStatusLabel.Text = _nav.ActiveProject.ProprietàProgetto
        Else
            ToolStripStatusLabel.Image = My.Resources.desktop
            If _nav.MyWorkArea.Count = 1 Then
                ToolStripStatusLabel.Text = _nav.MyWorkArea.Count.ToString & " Progetto aperto"
            Else
                ToolStripStatusLabel.Text = _nav.MyWorkArea.Count.ToString & " Progetti aperti"
            End If
        End If
        ' The licence label shows the licensee text unless the silent demo check reports an
        ' evaluation copy.
        If Not Start.IsDemoSilent(1000) Then
            ToolStripStatusLabelLicenza.Text = String.Format("Licenziato a: {0}", Start.TestoLicenza)
        Else
            ToolStripStatusLabelLicenza.Text = String.Format("Licenziato a: {0}", "VERSIONE DI VALUTAZIONE")
        End If
    End Sub

    Private Sub ToolStripMenuItemAttivazione_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItemAttivazione.Click
        ' The service manager loads licence data in the background, so the user is asked to retry
        ' until it reports being initialised.
        If Start._sm.IsServizioInizializzato Then
            Start._sm.ShowStatoAttivazione2()
        Else
            MessageBox.Show("Lettura dati licenza non completata. Attendere qualche istante prima di riprovare", My.Settings.MessageboxCaption, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
        SetStatusBar(Me, EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' Open returns the selected stations, or Nothing when nothing was chosen. The stations are
    ''' imported into the active project and merged into its stored list by Codice: with stored
    ''' codes {10, 20} and a selection {20, 30}, only 30 is added.
    ''' </summary>
    Private Sub ToolStripMenuItemOpenHydronline_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItemOpenHydronline.Click
        Dim sc As AlroNix.HydroService.Service.Stazioni.SelezionePluviografi
        sc = AlroNix.HydroService.DataLink.Open
        If sc IsNot Nothing Then
            _nav.ActiveProject.ImportaStazioni(sc)
            If _nav.ActiveProject.DatiHydronline Is Nothing Then
                _nav.ActiveProject.DatiHydronline = sc
            Else
                For Each p As AlroNix.HydroService.Service.Stazioni.Pluviografo In sc
                    Dim i As Integer = 0
                    For Each dp As AlroNix.HydroService.Service.Stazioni.Pluviografo In _nav.ActiveProject.DatiHydronline
                        If dp.Codice = p.Codice Then i += 1
                    Next
                    ' The inner loop runs over the list as it grows, so a repeated code inside the
                    ' same selection is added only once.
                    If i = 0 Then _nav.ActiveProject.DatiHydronline.Add(p)
                Next
            End If
        End If
        ' The station collection node is selected whether or not anything was imported, which
        ' brings the stations view forward.
        _nav.MainNode.TreeView.SelectedNode = _nav.GetCollectionNode(_nav.ActiveProject, Enums.CategoriaOggetto.Pluviometro)
    End Sub

    ''' <summary>
    ''' Same merge as the open variant, but the data come from a map session: the account is
    ''' checked, the map is shown, and the result is used only if data are available.
    ''' </summary>
    Private Sub ToolStripMenuItemImportHydronline_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItemImportHydronline.Click
        Dim dl As New AlroNix.HydroService.DataLink
        dl.CheckAccount()
        dl.ShowMap()
        If dl.DatiDisponibili Then
            Dim sc As AlroNix.HydroService.Service.Stazioni.SelezionePluviografi
            sc = dl.DatiSelezionati
            _nav.ActiveProject.ImportaStazioni(sc)
            If _nav.ActiveProject.DatiHydronline Is Nothing Then
                _nav.ActiveProject.DatiHydronline = sc
            Else
                For Each p As AlroNix.HydroService.Service.Stazioni.Pluviografo In sc
                    Dim i As Integer = 0
                    For Each dp As AlroNix.HydroService.Service.Stazioni.Pluviografo In _nav.ActiveProject.DatiHydronline
                        If dp.Codice = p.Codice Then i += 1
                    Next
                    If i = 0 Then _nav.ActiveProject.DatiHydronline.Add(p)
                Next
            End If
        End If
        _nav.MainNode.TreeView.SelectedNode = _nav.GetCollectionNode(_nav.ActiveProject, Enums.CategoriaOggetto.Pluviometro)
    End Sub

    ''' <summary>
    ''' LicenseAction was set to SetStatusBar in Main_Load, so this refreshes the licence label
    ''' after the activation dialog closes.
    ''' </summary>
    Private Sub ToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem1.Click
        Start._sm.ShowStatoAttivazione()
        Start.LicenseAction.Invoke(Nothing, EventArgs.Empty)
    End Sub
End Class
