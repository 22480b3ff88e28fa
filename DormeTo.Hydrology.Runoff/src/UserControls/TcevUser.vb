' Hosts the editor for one TCEV computation: it names it, picks the measuring station it draws
' data from, and shows one tab per statistic the computation holds. SetData must run before the
' control loads, because the Load handler and the change handler both read the computation's
' station data. The shared handler elaborazione_ModificatoEvent keeps the toolbar, the chart menu,
' the tabs and the status label in step with the station. Station choices and navigation requests
' go back to the host through the ChangeRef, ModifyStation and RefLinkInvoke events.
Imports DormeTo.Common.Undo.Interfaces
Imports DormeTo.Hydrology.Common.HydrologicGraph.UserControls
Imports DormeTo.Hydrology.Runoff.Common
Imports DormeTo.Hydrology.Runoff.Delegates
Imports DormeTo.Hydrology.Runoff.Interfaces
Namespace UserControls
Public Class TcevUser
    Implements ICtrl, ICtrlStimaMista
#Region "Variables"
    Private _elaborazione As ElabTcev
    Private _undo As DormeTo.Common.Undo.MainUndoRedo
    Dim myUSNInfo As System.Globalization.NumberFormatInfo
    Private _stazioni As BaseObjectCollection(Of IStazioneMisura)
    ''' <summary>
    ''' Stays True until Load has finished, so the change handler Load calls does not rebuild the
    ''' tabs SetData has just built; after that, each station replacement rebuilds them.
    ''' </summary>
    Private bndAgg As Boolean = True
    Public Event ChangeRef(ByVal sender As Object, ByVal e As EventArgs) Implements ICtrl.ChangeRef
    Public Event RefLinkInvoke(ByVal sender As Object, ByVal e As EventArgs) Implements ICtrl.RefLinkInvoke 'Navigazione
    Public Event ModifyStation(elab As ElabTcev, staz As IStazioneMisura)
#End Region
#Region "Properties"
    Public ReadOnly Property Tcev As ElabTcev
        Get
            Return _elaborazione
        End Get
    End Property
    ''' <summary>
    ''' Returns the same instance as Tcev, exposed through the ICtrlStimaMista interface.
    ''' </summary>
    Public ReadOnly Property Elab As ElabStimaMista Implements ICtrlStimaMista.Elab
        Get
            Return _elaborazione
        End Get
    End Property

    ''' <summary>
    ''' Supplied by the host and passed to the selection dialog as the list of stations to choose
    ''' from.
    ''' </summary>
    Public Property Stazioni As BaseObjectCollection(Of IStazioneMisura)
        Get
            Return _stazioni
        End Get
        Set(value As BaseObjectCollection(Of IStazioneMisura))
            _stazioni = value
        End Set
    End Property
    Public ReadOnly Property ToolStripTextBoxStazioneMisura As ToolStripTextBox
        Get
            Return Me.ToolStripTextBoxStazione
        End Get
    End Property
#End Region
#Region "Methods"
    Public Sub New()
        InitializeComponent()
        ' Builds a format with no group separator and the invariant decimal point, so 1234.5 would
        ' format as "1234.5" rather than "1,234.5".
        myUSNInfo = New System.Globalization.NumberFormatInfo()
        myUSNInfo.NumberGroupSeparator = ""
        myUSNInfo.NumberDecimalSeparator = System.Globalization.NumberFormatInfo.InvariantInfo.NumberDecimalSeparator
    End Sub
    Public Sub SetStartTab(ByVal guidRef As Guid)
        Dim selTp As TabPage = Me.GetTabPage(guidRef)
        If selTp IsNot Nothing Then
            Me.TabControl1.SelectedTab = selTp
        End If
    End Sub
    Private Sub Tcev_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Helper.SetHelp(Me.HelpProvider1)
        AddHandler TextBoxNome.KeyPress, AddressOf DormeTo.Hydrology.Runoff.Common.Helper.StringName_TextBox_KeyPress
        AddHandler ToolStripTextBoxStazione.KeyPress, AddressOf DormeTo.Hydrology.Runoff.Common.Helper.KeyPress_ToolStripTextBox
        Me.ToolStripTextBoxStazione.AllowDrop = True
        ' Runs the station-replacement branch once to set the station text, button states and
        ' chart menu from the current data; bndAgg is still True here, so the tabs are left as
        ' SetData built them.
        elaborazione_ModificatoEvent(_elaborazione, New DormeTo.Hydrology.Runoff.RunoffEventArgs.ElaborazioneModificataEventArgs(DormeTo.Hydrology.Runoff.Enums.TipoModificaElaborazione.SostituzioneStazione))
        bndAgg = False
    End Sub
    Private Sub Tcev_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PictureBox1.Paint
        If _elaborazione IsNot Nothing Then DormeTo.Hydrology.Runoff.Common.Helper.DrawWindowTitle(e.Graphics, _elaborazione.NomeGenerico)
    End Sub
    Private Sub SetModificata(ByVal value As Boolean)
        ' Hands the change handler to the computation through its ElaborazioneModificata property,
        ' keyed by the flag: SetData passes False and disposal passes True.
        If Not _elaborazione Is Nothing Then _elaborazione.ElaborazioneModificata(value) = AddressOf elaborazione_ModificatoEvent
    End Sub
    Public Sub SetData(ByVal elab As ElabTcev, ByVal undo As DormeTo.Common.Undo.MainUndoRedo)
        _elaborazione = elab
        _undo = undo
        Me.SetModificata(False)
        TextBoxNome.Text = _elaborazione.Nome
        If _elaborazione.Dati IsNot Nothing Then
            Me.ToolStripTextBoxStazione.Text = _elaborazione.Dati.Nome
        Else
            Me.ToolStripTextBoxStazione.Text = "Nessun Dato selezionato"
        End If
        Me.DescrUser1.Element = _elaborazione
        ' Each added tab selects itself, so the last one ends up selected; the next lines reselect
        ' the first.
        Call aggiornaListaTabPage()
        If Me.TabControl1.TabPages.Count > 0 Then
            Me.TabControl1.SelectedTab = Me.TabControl1.TabPages(0)
        End If
    End Sub
    Private Sub TextBoxNome_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxNome.TextChanged
        ' Writes on every keystroke; SetName and SetData fill this box, which round-trips the same
        ' name back.
        Me._elaborazione.Nome = Me.TextBoxNome.Text
    End Sub
    Private Sub elaborazione_ModificatoEvent(ByVal sender As Object, ByVal e As DormeTo.Hydrology.Runoff.RunoffEventArgs.ElaborazioneModificataEventArgs)
        Select Case e.Stato
            Case DormeTo.Hydrology.Runoff.Enums.TipoModificaElaborazione.SostituzioneStazione
                ' Sender is cast to the base type, so any computation with a Dati station can
                ' raise this; a missing station disables the go-to, chart and clear buttons.
                Dim canModify As Boolean = Not CType(sender, ElabStimaMista).Dati Is Nothing
                If Not CType(sender, ElabStimaMista).Dati Is Nothing Then
                    Dim staz = CType(sender, ElabStimaMista).Dati
                    Me.ToolStripTextBoxStazione.Text = staz.Nome
                Else
                    Me.ToolStripTextBoxStazione.Text = "Nessun Dato selezionato"
                End If
                Me.ToolStripButtonGoRef.Enabled = canModify
                Me.ToolStripDropDownButtonGrafico.Enabled = canModify
                Me.ToolStripButtonAnnullaSelezione.Enabled = canModify
                If canModify Then
                    ' The menu is rebuilt only when a station exists; each series becomes one item
                    ' whose Tag holds the series for grafico_Elaborazione.
                    Me.ToolStripDropDownButtonGrafico.DropDownItems.Clear()
                    For Each serie In CType(sender, ElabStimaMista).Dati.SerieDati
                        Dim voce As New System.Windows.Forms.ToolStripMenuItem()
                        ' Registers each series' chart settings with the undo manager before the
                        ' item is added.
                        _undo.LinkToUndoMethod(CType(serie, SerieOsservazioni).ImpostazioniGrafico)
                        Me.ToolStripDropDownButtonGrafico.DropDownItems.Add(voce)
                        voce.Tag = serie
                        voce.Size = New System.Drawing.Size(152, 22)
                        voce.Text = serie.Nome
                        ' Series with no observations get a disabled item, so grafico_Elaborazione
                        ' never draws an empty series.
                        voce.Enabled = serie.Dati.Count > 0
                        AddHandler voce.Click, AddressOf Me.grafico_Elaborazione
                    Next
                End If
                If Not Me.bndAgg Then
                    Call aggiornaListaTabPage()
                End If
            ' Adding a computation changes nothing here, but the status label below is still
            ' refreshed.
            Case DormeTo.Hydrology.Runoff.Enums.TipoModificaElaborazione.AggiuntaElaborazione
        End Select
        ' The status icon and text are refreshed for every kind of change.
        If _elaborazione.ElaborazioneStatisticaValida Then
            ToolStripStatusLabel1.Image = My.Resources.beh
        Else
            ToolStripStatusLabel1.Image = My.Resources.bei
        End If
        ToolStripStatusLabel1.Text = CType(_elaborazione, ElabStimaMista).StatoElaborazione
    End Sub
    Private Sub aggiornaListaTabPage()
        ' Existing tabs are discarded and recreated from the computation's statistics in order.
        Me.TabControl1.TabPages.Clear()
        For Each stat As StatisticaTcev In _elaborazione.Elaborazioni
            Me.AddtabPage(stat)
        Next
    End Sub
    Private Sub AddtabPage(ByVal stat As StatisticaTcev)
        ' Each statistic is registered with the undo manager as its tab is created.
        _undo.LinkToUndoMethod(stat)
        Dim tst As New StatTcevUser
        Dim tp As New TabPage
        ' The Tag holds the statistic so both GetTabPage overloads can find the tab; the Name uses
        ' the series ID.
        tp.Tag = stat
        tp.Controls.Add(tst)
        tst.SetData(stat)
        tp.AutoScroll = True
        tp.Name = stat.SerieDati.ID.ToString()
        tp.Text = CType(stat.SerieDati, BaseObject).Nome
        tst.Dock = DockStyle.Fill
        Me.TabControl1.TabPages.Add(tp)
        Me.TabControl1.SelectedTab = tp
    End Sub
    Private Function GetTabPage(ByVal stat As StatisticaTcev) As TabPage
        For Each Tp In Me.TabControl1.TabPages
            ' Matches by reference, not by ID.
            If CType(Tp, TabPage).Tag Is stat Then Return CType(Tp, TabPage)
        Next
        Return Nothing
    End Function
    Private Function GetTabPage(ByVal id As Guid) As TabPage
        For Each Tp In Me.TabControl1.TabPages
            ' Returns Nothing when no statistic has that ID, and SetStartTab then keeps the
            ' current selection.
            If CType(CType(Tp, TabPage).Tag, StatisticaTcev).ID = id Then Return CType(Tp, TabPage)
        Next
        Return Nothing
    End Function
    Public Sub SetName(ByVal value As String) Implements ICtrl.SetName
        ' Reloads the computation's current name; the passed value is not used.
        TextBoxNome.Text = _elaborazione.Nome
    End Sub
    Private Sub Modify(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Disposed
        Me.SetModificata(True)
    End Sub
    Private Sub ToolStripTextBoxStazione_DragEnter(ByVal sender As Object, e As System.Windows.Forms.DragEventArgs) Handles ToolStripTextBoxStazione.DragEnter
        ' Only a List(Of Object) payload is considered, and only its first element decides whether
        ' the drop is accepted as a copy.
        Dim res As Boolean = e.Data.GetDataPresent(GetType(List(Of Object)))
        If res Then
            Dim oggetti As List(Of Object) = CType(e.Data.GetData(GetType(List(Of Object))), List(Of Object))
            Dim staz As DormeTo.Hydrology.Runoff.Interfaces.IStazioneMisura = TryCast(oggetti(0), DormeTo.Hydrology.Runoff.Interfaces.IStazioneMisura)
            If staz Is Nothing Then
                e.Effect = DragDropEffects.None
            Else
                e.Effect = DragDropEffects.Copy
                ' Reports the computation with its current station, not the dragged one.
                RaiseEvent ModifyStation(_elaborazione, _elaborazione.Dati)
            End If
        End If
    End Sub
    Private Sub ToolStripButtonSelezione_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonSelezione.Click
        ' The dialog starts from the current station; its result code is ignored and only a
        ' non-null Selezione changes anything.
        Dim dlg As New DormeTo.Hydrology.Runoff.Dialogs.SelezioneOggetti(_stazioni, Me._elaborazione.Dati)
        Dim ris As DialogResult = dlg.ShowDialog(Me)
        If Not dlg.Selezione Is Nothing Then
            Me.ToolStripTextBoxStazione.Text = dlg.Selezione.Nome
            Me._elaborazione.Dati = CType(dlg.Selezione, IStazioneMisura)
            ' ChangeRef is raised with the new station as sender, then ModifyStation with the
            ' computation and that station.
            RaiseEvent ChangeRef(Me._elaborazione.Dati, EventArgs.Empty)
            RaiseEvent ModifyStation(_elaborazione, Me._elaborazione.Dati)
        End If
        dlg.Dispose()
    End Sub
    Private Sub GoCancelSelRef(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonAnnullaSelezione.Click
        ' Clears the station and reports the change with Nothing as sender.
        Me._elaborazione.Dati = Nothing
        RaiseEvent ChangeRef(Me._elaborazione.Dati, EventArgs.Empty)
    End Sub
    Private Sub grafico_Elaborazione(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim gr As DormeTo.Hydrology.Common.HydrologicGraph.Grafico
        Dim frm As New FormGrafico()
        ' Each click opens a new non-modal form owned by this control, with a default chart built
        ' on its panel.
        gr = SerieOsservazioni.LoadDefaultChart(frm.PanelGrafico)
        frm.Graph = gr
        ' Draws the series stored in the clicked menu item's Tag.
        CType(CType(sender, ToolStripMenuItem).Tag, SerieOsservazioni).DisegnaSerie(gr)
        frm.Show(Me)

    End Sub
    Private Sub ToolStripButtonGoRef_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonGoRef.Click
        Dim stazione As IStazioneMisura = _elaborazione.Dati
        ' Navigation is requested only when a station is set, with the station as the event
        ' sender.
        If Not stazione Is Nothing Then
            RaiseEvent RefLinkInvoke(_elaborazione.Dati, EventArgs.Empty)
        End If

    End Sub
#End Region
End Class
End Namespace
