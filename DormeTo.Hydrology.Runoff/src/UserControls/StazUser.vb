' A user control that edits one measuring station: its fields sit in text boxes that write back to
' the station on every change, and each observation series gets its own tab hosting a
' SerieOsservUser. SetData must be called before the control loads; it stores the station and undo
' object, hooks StazioneModificata to refresh the status bar, and builds one tab per series. Tabs
' and series are linked through the tab's Tag, so adding, removing, renaming and selecting a
' series all search the tabs. On Disposed the handlers attached to the station and its series are
' unhooked again.
Imports DormeTo.Common.Undo
Imports DormeTo.Hydrology.Common.HydrologicGraph
Imports DormeTo.Hydrology.Common.HydrologicGraph.UserControls
Imports DormeTo.Hydrology.Runoff.Common
Imports DormeTo.Hydrology.Runoff.Interfaces
Imports DormeTo.Hydrology.Runoff.UserControls

Namespace UserControls

Public Class StazUser

    Implements ICtrl

#Region " Campi "

    Private WithEvents _stz As StazioneMisura
    Private _undo As MainUndoRedo
    Private _nfi As System.Globalization.NumberFormatInfo

    ' grafico generale
    ''' <summary>
    ''' Almacena il grafico generale 
    ''' </summary>
    ''' <remarks></remarks>
    Private grafico As Grafico
    ''' <summary>
    ''' Genitore grafico con una lista di controlli grafici 
    ''' </summary>
    ''' <remarks></remarks>
    Private FormGrafico As FormGrafico ' genitore grafico
#End Region

#Region " Eventi "

    Public Event ChangeRef(ByVal sender As Object, ByVal e As EventArgs) Implements ICtrl.ChangeRef
    Public Event RefLinkInvoke(ByVal sender As Object, ByVal e As EventArgs) Implements ICtrl.RefLinkInvoke

#End Region

#Region " Metodi "

    Sub New()

        InitializeComponent()

        ' Quota is shown and parsed with this same format info, so the text round-trips whatever
        ' the user's locale: the decimal separator is always the invariant dot and no thousands
        ' grouping is used.
        Me._nfi = New System.Globalization.NumberFormatInfo
        Me._nfi.NumberDecimalSeparator = System.Globalization.NumberFormatInfo.InvariantInfo.NumberDecimalSeparator
        Me._nfi.NumberGroupSeparator = ""

        ' grafico
        Me.FormGrafico = New FormGrafico
        ' con PluvBase.GraficoUndoRedo creo il Grafico
        Me.grafico = PluvBase.CreaGrafico(Me.FormGrafico.PanelGrafico)
        ' gli passo il grafico da mostrare 
        Me.FormGrafico.Graph = Me.grafico

    End Sub

    Private Sub StazUser_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        AddHandler Me.QuotaTextBox.KeyPress, AddressOf Helper.NumericKeyPress
        ' Sets the status icon and text once at load; this reads _stz directly, so SetData has to
        ' have run before the control is shown.
        Me.StazioneModificata(Me._stz, New RunoffEventArgs.StazioneModificataEventArgs(Enums.TipoModificaStazione.Nessuna, Nothing))
    End Sub

    Private Sub StazUser_Disposed(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Disposed
        ' The True flag is used wherever a handler is unhooked (as with NomeChanged in
        ' RimuoviSerie), so the station no longer calls back into a disposed control.
        Me.RaisePModifica(True)
        Me.StaccaNomiSerie()
    End Sub

    Public Sub SetStartTab(ByVal guidRef As Guid)
        Dim sr As TabPage = Me.TrovaTabControl(guidRef)
        ' If no tab carries that ID, the current selection is left as it is.
        If Not sr Is Nothing Then Me.TabControl1.SelectedTab = sr
    End Sub

    ''' <summary>
    ''' Disegna il titolo del progetto a Sx in alto nel grafico
    ''' </summary>
    ''' <param name="sender">Non in uso</param>
    ''' <param name="e">Oggetto grafico dove viene posto il titolo</param>
    ''' <remarks></remarks>
    Private Sub PictureBoxPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PictureBox1.Paint
        If Me._stz IsNot Nothing Then Helper.DrawWindowTitle(e.Graphics, Me._stz.NomeGenerico)
    End Sub

    ' Impostazione modifica: descrive la modifica per evidenziare nel Form il Tab interessato
    Private Sub RaisePModifica(ByVal b As Boolean)
        If Not Me._stz Is Nothing Then
            ' The boolean selects between hooking and unhooking: SetData passes False and Disposed
            ' passes True, the same pairing used for NomeChanged on the series.
            Me._stz.StazioneModificata(b) = AddressOf StazioneModificata
        End If
    End Sub

    ''' <summary>
    ''' Inizializzazione dati
    ''' </summary>
    ''' <param name="stz">Oggetto Stazione</param>
    ''' <param name="undo">oggetto UndoRedo</param>
    ''' <remarks></remarks>
    Public Sub SetData(ByVal stz As StazioneMisura, ByVal undo As MainUndoRedo)

        ' The station must be stored before the text boxes are filled, because each assignment
        ' below fires a TextChanged handler that writes the value back into _stz.
        Me._stz = stz

        Me.CodiceTextBox.Text = Me._stz.CodiceStazione
        Me.ComuneTextBox.Text = Me._stz.Comune
        Me.BacinoTextBox.Text = Me._stz.Bacino
        Me.TextBoxNome.Text = Me._stz.Nome
        ' Goes through the QuotaTextBox TextChanged handler, which parses it back with GetDouble
        ' and the same _nfi.
        Me.QuotaTextBox.Text = Me._stz.Quota.ToString(Helper.StringaFormato(2), Me._nfi)
        Me.LatTextBox.Text = Me._stz.Latitudine
        Me.LonTextBox.Text = Me._stz.Longitudine
        Me.DescrUser1.Element = Me._stz

        ' The undo object must be set before the tabs are built, because AggiungiTabSerie calls _undo for
        ' every series.
        Me._undo = undo

        Me.RaisePModifica(False)

        Dim ss As SerieOsservazioni
        For Each ss In Me._stz.SerieDati
            Me.AggiungiTabSerie(ss)
        Next

        ' AggiungiTabSerie selects every tab it adds, which would leave the last series showing. This
        ' reselects the first one.
        If Me.TabControl1.TabPages.Count > 0 Then
            Me.TabControl1.SelectedTab = Me.TabControl1.TabPages(0)
        End If

    End Sub

    Public Sub SetName(ByVal value As String) Implements ICtrl.SetName
        ' The box is refreshed from the station's own Nome, not from the argument;
        ' TextBoxNome_TextChanged then writes that same name back.
        Me.TextBoxNome.Text = Me._stz.Nome
    End Sub

    Private Sub TextBoxNome_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxNome.TextChanged
        Me._stz.Nome = Me.TextBoxNome.Text
    End Sub

    Private Sub AggiungiTabSerie(ByVal sr As SerieOsservazioni)
        'Aggiunge Undo
        Me._undo.LinkToUndoMethod(sr)

        Dim sru As New SerieOsservUser()

        Dim tb As New TabPage
        Me.TabControl1.TabPages.Add(tb)
        tb.Text = sr.Nome
        tb.Tag = sr
        ' The name holds the series ID, while lookups go through Tag: CercaTabPage by reference
        ' and TrovaTabControl by ID.
        tb.Name = sr.ID.ToString
        ' SerieRimossa is raised with the series as sender, which is how RimuoviSerie finds the
        ' tab.
        AddHandler sru.SerieRimossa, AddressOf Me.RimuoviSerie

        sru.Dock = DockStyle.Fill
        sru.SetData(sr, Me._undo)
        tb.AutoScroll = True
        tb.Controls.Add(sru)
        Me.TabControl1.SelectedTab = tb

        ' Hooked last, so renames keep the tab caption in step; unhooked with True in RimuoviSerie
        ' and StaccaNomiSerie.
        sr.NomeChanged(False) = AddressOf Me.SerieNomeCambiato

    End Sub

    Private Sub RimuoviSerie(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim sr As SerieOsservazioni = sender
        ' The tab is found while it is still in the collection; only then is it removed, the name
        ' handler detached and the series dropped from the station.
        Dim tb As TabPage = Me.CercaTabPage(sr)
        Me.TabControl1.TabPages.Remove(tb)
        sr.NomeChanged(True) = AddressOf Me.SerieNomeCambiato
        Me._stz.RemoveSerie(sr)
    End Sub

    Private Sub SerieNomeCambiato(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Senders that are not a series are ignored, as are series with no tab.
        Dim s As SerieOsservazioni = TryCast(sender, SerieOsservazioni)
        If s IsNot Nothing Then
            Dim tb As TabPage = Me.CercaTabPage(s)
            If tb IsNot Nothing Then
                tb.Text = s.Nome
            End If
        End If
    End Sub

    Private Sub StaccaNomiSerie()
        If Me._stz Is Nothing Then Return
        For Each ss As SerieOsservazioni In Me._stz.SerieDati
            ss.NomeChanged(True) = AddressOf Me.SerieNomeCambiato
        Next
    End Sub

    ''' <summary>
    ''' Ricerca la tabpage per l'oggetto specificato
    ''' </summary>
    ''' <param name="sr">Oggetto da ricercare</param>
    ''' <returns>Tabpage trovata</returns>
    ''' <remarks></remarks>
    Private Function CercaTabPage(ByVal sr As SerieOsservazioni) As TabPage
        For Each tb As TabPage In Me.TabControl1.TabPages
            ' Matches by reference identity, not by ID or name; returns Nothing when the series
            ' has no tab.
            If tb.Tag Is sr Then Return tb
        Next
        Return Nothing
    End Function

    Private Function TrovaTabControl(ByVal id As Guid) As TabPage
        For Each tb As TabPage In Me.TabControl1.TabPages
            ' Every tab's Tag is read as a series, which holds because AggiungiTabSerie is the
            ' only place that adds tabs.
            If CType(tb.Tag, SerieOsservazioni).ID = id Then
                Return tb
            End If
        Next
        Return Nothing
    End Function

    Private Sub StazioneModificata(ByVal sender As Object, ByVal c As DormeTo.Hydrology.Runoff.RunoffEventArgs.StazioneModificataEventArgs)
        ' A red or green style icon is chosen from IsStazioneValida, and the text comes from
        ' StatoSerie, whatever kind of change was reported.
        If Not Me._stz.IsStazioneValida Then
            Me.ToolStripStatusLabel1.Image = My.Resources.bei
        Else
            Me.ToolStripStatusLabel1.Image = My.Resources.beh
        End If
        Me.ToolStripStatusLabel1.Text = Me._stz.StatoSerie
    End Sub

    Private Sub ControlError(ByVal sender As Object, ByVal e As EventArgs) Handles CodiceTextBox.TextChanged, BacinoTextBox.TextChanged, ComuneTextBox.TextChanged, QuotaTextBox.TextChanged, LatTextBox.TextChanged, LonTextBox.TextChanged

        ' Select Case True runs the first branch whose test is true, so exactly the property
        ' behind the sending box is updated.
        Select Case True
            Case sender Is Me.CodiceTextBox : Me._stz.CodiceStazione = Me.CodiceTextBox.Text
            Case sender Is Me.BacinoTextBox : Me._stz.Bacino = Me.BacinoTextBox.Text
            Case sender Is Me.ComuneTextBox : Me._stz.Comune = Me.ComuneTextBox.Text
            ' GetDouble parses with _nfi and reports bad input on ErrorProvider1.
            Case sender Is Me.QuotaTextBox : Me._stz.Quota = Helper.GetDouble(Me.QuotaTextBox, Me._nfi, Me.ErrorProvider1)
            Case sender Is Me.LatTextBox : Me._stz.Latitudine = Me.LatTextBox.Text
            Case sender Is Me.LonTextBox : Me._stz.Longitudine = Me.LonTextBox.Text
        End Select
    End Sub

#End Region

    Private Sub AddSerieToolStripButton_Click_1(ByVal sender As Object, ByVal e As EventArgs) Handles AddSerieToolStripButton.Click
        ' AddSerie returns the new series, which gets its undo link, its tab and the selection.
        Me.AggiungiTabSerie(Me._stz.AddSerie())
    End Sub

    Private Sub ToolStripButtonRemoveAllSerie_Click(ByVal sender As Object, ByVal e As EventArgs) Handles RemoveAllToolStripButton.Click
        ' Must run before RemoveAll, because StaccaNomiSerie walks SerieDati to find the series to
        ' unhook; afterwards they would no longer be listed.
        Me.StaccaNomiSerie()
        Me._stz.RemoveAll()
        Me.TabControl1.TabPages.Clear()
    End Sub
End Class
End Namespace
