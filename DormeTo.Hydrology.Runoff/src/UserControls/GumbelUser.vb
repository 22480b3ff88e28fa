' Edits one Gumbel estimation object (ElabGumbel): its name, its estimation method (moments or MV)
' and the measurement station whose series feed it. SetData binds the object and the undo manager,
' and it must run before Load, because Load replays a station-replacement change that reads the
' bound object. After that, every ElaborazioneModificata notification from the object refreshes
' several parts of the control: the station box, the toolbar, a menu of chart items, one tab per
' StatisticaGumbel, and the status label. Station choices made here are written to the object and
' announced through ChangeRef, and the go-to-reference button raises RefLinkInvoke.
Imports DormeTo.Hydrology.Runoff.Dialogs
Imports DormeTo.Hydrology.Runoff.Interfaces
Imports DormeTo.Hydrology.Runoff.UserControls
Imports System.Globalization
Imports DormeTo.Hydrology.Runoff.RunoffEventArgs
Imports DormeTo.Hydrology.Runoff.Common
Imports DormeTo.Hydrology.Common.HydrologicGraph
Imports DormeTo.Hydrology.Common.HydrologicGraph.UserControls
Imports DormeTo.HydrologicRisk.Tcev.Enums
Imports DormeTo.Hydrology.Runoff.Delegates

Namespace UserControls
Public Class GumbelUser : Implements ICtrl
    Implements ICtrlStimaMista
    ''' <summary>
    ''' The bound estimation, which Gumbel and Elab both return: once typed as ElabGumbel and once
    ''' as ElabStimaMista.
    ''' </summary>
    Private WithEvents mOgg As ElabGumbel
    ''' <summary>
    ''' Number format with no group separator and the invariant decimal separator, built once in the
    ''' constructor.
    ''' </summary>
    Private nFi As NumberFormatInfo
    Private oUndo As DormeTo.Common.Undo.MainUndoRedo
    Private m_oss As BaseObjectCollection(Of IStazioneMisura)
    Public Event ChangeRef(ByVal sender As Object, ByVal e As System.EventArgs) Implements ICtrl.ChangeRef
    Public Event RefLinkInvoke(ByVal sender As Object, ByVal e As System.EventArgs) Implements ICtrl.RefLinkInvoke
    ''' <summary>
    ''' Stays True until Load ends, so the change handler called from Load skips rebuilding the tabs
    ''' that SetData has already filled.
    ''' </summary>
    Private mbInit As Boolean = True
    Sub New()

        ' Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()

        ' Aggiungere le eventuali istruzioni di inizializzazione dopo la chiamata a InitializeComponent().
        nFi = New NumberFormatInfo
        nFi.NumberGroupSeparator = ""
        nFi.NumberDecimalSeparator = NumberFormatInfo.InvariantInfo.NumberDecimalSeparator

    End Sub

    Public ReadOnly Property Gumbel() As ElabGumbel
        Get
            Return mOgg
        End Get
    End Property
    Public ReadOnly Property Elab() As ElabStimaMista Implements ICtrlStimaMista.Elab
        Get
            Return mOgg
        End Get
    End Property
    Public Property Stazioni() As BaseObjectCollection(Of IStazioneMisura)
        Get
            Return m_oss
        End Get
        Set(ByVal value As BaseObjectCollection(Of IStazioneMisura))
            m_oss = value
        End Set
    End Property
    Public ReadOnly Property ToolStripTextBoxStazioneMisura() As System.Windows.Forms.ToolStripTextBox
        Get
            Return ToolStripTextBoxStazione
        End Get
    End Property

#Region "PaintUserControl"
    Private Sub GumbelUser_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Helper.SetHelp(HelpProvider1)
        AddHandler TextBoxNome.KeyPress, AddressOf Helper.StringName_TextBox_KeyPress
        ' The station box takes no keystrokes; a station is dropped on it.
        AddHandler ToolStripTextBoxStazione.KeyPress, AddressOf Helper.Numbers_KeyPress
        ToolStripTextBoxStazione.AllowDrop = True
        ' Replays a station replacement so that the station box, toolbar buttons, chart menu and
        ' status label match the bound object; this throws if SetData has not bound one yet.
        mOgg_ElaborazioneModificata(mOgg, New ElaborazioneModificataEventArgs(Enums.TipoModificaElaborazione.SostituzioneStazione))
        mbInit = False
    End Sub
    Private Sub GumbelUser_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PictureBox1.Paint
        If Not mOgg Is Nothing Then Helper.DrawWindowTitle(e.Graphics, mOgg.NomeGenerico)
    End Sub
    Private Sub ImpostaGestore(ByVal value As Boolean)
        If Not mOgg Is Nothing Then mOgg.ElaborazioneModificata(value) = AddressOf mOgg_ElaborazioneModificata
    End Sub
#End Region
    Public Sub SetData(ByVal elab As ElabGumbel, ByVal undo As DormeTo.Common.Undo.MainUndoRedo)
        mOgg = elab
        oUndo = undo
        ' Binding attaches the change handler, and the Disposed handler detaches it.
        ImpostaGestore(False)
        TextBoxNome.Text = mOgg.Nome
        Dim s As IStazioneMisura = mOgg.Dati
        If (Not s Is Nothing) Then
            ToolStripTextBoxStazione.Text = mOgg.Dati.Nome
        Else
            ToolStripTextBoxStazione.Text = ""
        End If
        ' A computed object shows its own method; otherwise the user default is shown, and because
        ' checking a button raises CheckedChanged, that default is also written into the object.
        If mOgg.IsCalcolato Then
            MomentiRadioButton.Checked = mOgg.Tipo = TipoStima.Moment
            MVRadioButton.Checked = mOgg.Tipo = TipoStima.MV
        Else
            MomentiRadioButton.Checked = My.Settings.default_stimaEV1 = TipoStima.Moment
            MVRadioButton.Checked = My.Settings.default_stimaEV1 = TipoStima.MV
        End If
        DescrUser1.Element = mOgg
        RiempiGrafici()
        ' AddPage selects each tab it adds, which leaves the last one selected, so the first tab
        ' is reselected here.
        If TabControl1.TabPages.Count > 0 Then TabControl1.SelectedTab = TabControl1.TabPages(0)
    End Sub


#Region "Parameteri"
    Private Sub TextBoxNome_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxNome.TextChanged
        mOgg.Nome = TextBoxNome.Text
    End Sub
    ''' <summary>
    ''' Both buttons share this handler and only the moments button is read: if the settings default
    ''' matches neither method, both buttons stay unchecked and Tipo becomes MV.
    ''' </summary>
    Private Sub MomentiRadioButton_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MomentiRadioButton.CheckedChanged, MVRadioButton.CheckedChanged
        Dim isMomenti As Boolean = MomentiRadioButton.Checked
        If Not isMomenti Then
            mOgg.Tipo = TipoStima.MV
            Exit Sub
        End If
        mOgg.Tipo = TipoStima.Moment
    End Sub
#End Region
#Region "Stazioni"
    Private Sub mOgg_ElaborazioneModificata(ByVal sender As Object, ByVal e As ElaborazioneModificataEventArgs)
        Select Case e.Stato
            Case Enums.TipoModificaElaborazione.SostituzioneStazione
                ' The sender must be an ElabStimaMista, and the station is read from the sender
                ' rather than from mOgg.
                Dim hasVal As Boolean = Not (DirectCast(sender, ElabStimaMista).Dati Is Nothing)
                If hasVal Then
                    ToolStripTextBoxStazione.Text = DirectCast(sender, ElabStimaMista).Dati.Nome
                Else
                    ToolStripTextBoxStazione.Text = ""
                End If
                ToolStripButtonGoRef.Enabled = hasVal
                ToolStripDropDownButtonGrafico.Enabled = hasVal
                ToolStripButtonAnnullaSelezione.Enabled = hasVal
                ' The menu is rebuilt with one item per series; each item is tagged with its
                ' series for mnuGrafici_Click and disabled when that series holds no data. Each
                ' series must be a SerieOsservazioni, whose chart settings are linked to undo.
                If hasVal Then
                    ToolStripDropDownButtonGrafico.DropDownItems.Clear()
                    For Each oSerie As ISerie In DirectCast(sender, ElabStimaMista).Dati.SerieDati
                        Dim it As New ToolStripMenuItem With {.Size = New System.Drawing.Size(152, 22)}
                        it.Text = oSerie.Nome
                        it.Tag = oSerie
                        oUndo.LinkToUndoMethod(DirectCast(oSerie, SerieOsservazioni).ImpostazioniGrafico)
                        it.Enabled = oSerie.Dati.Count > 0
                        ToolStripDropDownButtonGrafico.DropDownItems.Add(it)
                        AddHandler it.Click, AddressOf mnuGrafici_Click
                    Next
                End If
                ' While Load runs, SetData has already built the tabs, so they are rebuilt only
                ' for later changes.
                If Not mbInit Then
                    RiempiGrafici()
                End If
        End Select
        ' The status icon and text are refreshed for every kind of change, not only for station
        ' replacement.
        If Not mOgg.ElaborazioneStatisticaValida Then
            ToolStripStatusLabel1.Image = My.Resources.bei
        Else
            ToolStripStatusLabel1.Image = My.Resources.beh
        End If
        ToolStripStatusLabel1.Text = DirectCast(mOgg, ElabStimaMista).StatoElaborazione
    End Sub
    Private Sub RiempiGrafici()
        TabControl1.TabPages.Clear()
        For Each oElab As StatisticaGumbel In mOgg.Elaborazioni
            AddPage(oElab)
        Next
    End Sub
    ''' <summary>
    ''' Links the statistic to undo, then hosts a StatGumbelUser for it in a new tab named by the
    ''' series ID and titled with the series name; the tab's Tag keeps the statistic.
    ''' </summary>
    Private Sub AddPage(ByVal oElab As StatisticaGumbel)
        oUndo.LinkToUndoMethod(oElab)
        Dim oTab As New TabPage
        oTab.Name = oElab.SerieDati.ID.ToString
        oTab.Text = oElab.SerieDati.Nome
        oTab.AutoScroll = True
        oTab.Tag = oElab
        Dim oUser As New StatGumbelUser
        oUser.SetData(oElab)
        oUser.Dock = DockStyle.Fill
        oTab.Controls.Add(oUser)
        TabControl1.TabPages.Add(oTab)
        TabControl1.SelectedTab = oTab
    End Sub
#End Region

    ''' <summary>
    ''' The argument is ignored; the box is reloaded from the object's current name, which
    ''' TextChanged then writes back unchanged.
    ''' </summary>
    Public Sub SetName(ByVal value As String) Implements ICtrl.SetName
        TextBoxNome.Text = mOgg.Nome
    End Sub

    Private Sub GumbelUser_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        ImpostaGestore(True)
    End Sub

    Private Sub ToolStripTextBoxStazione_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles ToolStripTextBoxStazione.DragEnter
        ' Only the first dragged object is checked, and the copy effect is offered only when it is
        ' a station.
        Dim checked As Boolean = e.Data.GetDataPresent(GetType(List(Of Object)))
        If Not checked Then Exit Sub
        Dim oggs As List(Of Object) = e.Data.GetData(GetType(List(Of Object)))
        Dim oSta As IStazioneMisura = TryCast(oggs.Item(0), Interfaces.IStazioneMisura)
        If oSta Is Nothing Then
            e.Effect = DragDropEffects.None
            Exit Sub
        End If
        e.Effect = DragDropEffects.Copy
    End Sub
    Private Sub ToolStripButtonSelezione_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonSelezione.Click
        ' The dialog receives the available stations and the current one; its result is ignored,
        ' and a Nothing selection counts as cancel.
        Dim oSel As New SelezioneOggetti(m_oss, mOgg.Dati)
        Dim res As DialogResult = oSel.ShowDialog(Me)
        Dim v As Interfaces.IBaseObject = oSel.Selezione
        oSel.Dispose()
        If v Is Nothing Then Exit Sub
        ToolStripTextBoxStazione.Text = oSel.Selezione.Nome
        mOgg.Dati = oSel.Selezione
        ' The newly chosen station is passed as the event sender.
        RaiseEvent ChangeRef(mOgg.Dati, EventArgs.Empty)
    End Sub
    Private Sub ToolStripButtonAnnullaSelezione_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonAnnullaSelezione.Click
        mOgg.Dati = Nothing
        ' ChangeRef is raised with Nothing as sender, which marks that the station was removed.
        RaiseEvent ChangeRef(mOgg.Dati, EventArgs.Empty)
    End Sub
    Private Sub mnuGrafici_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim g As Grafico
        Dim fg As New FormGrafico
        ' Each click opens a new modeless chart window owned by this control, using the default
        ' chart layout and the series taken from the menu item's Tag.
        g = SerieOsservazioni.LoadDefaultChart(fg.PanelGrafico)
        fg.Graph = g
        DirectCast(CType(sender, ToolStripMenuItem).Tag, SerieOsservazioni).DisegnaSerie(g)
        fg.Show(Me)
    End Sub
    Private Sub ToolStripButtonGoRef_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonGoRef.Click
        Dim oRef As IStazioneMisura = mOgg.Dati
        ' RefLinkInvoke is raised only when a station is set, with that station as the sender.
        If Not oRef Is Nothing Then
            RaiseEvent RefLinkInvoke(mOgg.Dati, EventArgs.Empty)
        End If
    End Sub
End Class
End Namespace
