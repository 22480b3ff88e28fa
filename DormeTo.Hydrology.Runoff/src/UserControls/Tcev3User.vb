' Edits one ElabTcev_Liv3 elaboration and shows one tab for each of its StatisticaTcevLiv3
' statistics, each tab hosting a StatTcev3User. SetData stores the model and the undo manager,
' fills the name box and builds the tabs. Adding, removing and clearing statistics change the
' model and the tab pages together, and the tabs stay in ascending Durata order. A duration is
' picked with DurataNumericUpDown or with preset radio buttons, and the two are kept in step by
' detaching the radio handlers while one side updates the other. SetData must run before Load,
' because the Load handler reads the model to fill the status strip.
Imports DormeTo.Hydrology.Runoff.FunzioniMatematiche3
Imports System.Linq
Imports DormeTo.Hydrology.Runoff.Common
Imports DormeTo.Hydrology.Runoff.RunoffEventArgs
Imports DormeTo.Common.Undo
Imports DormeTo.Hydrology.Runoff.Enums
Imports DormeTo.Hydrology.Runoff.Delegates

Namespace UserControls
Public Class Tcev3User
    Implements ICtrl

    ''' <summary>
    ''' The edited model, assigned only in SetData; most handlers use it without a null check.
    ''' </summary>
    Dim _genericTcev As ElabTcev_Liv3
#Region " Undo "
    ''' <summary>
    ''' Comes from SetData; each statistic shown in a tab is linked to it through LinkToUndoMethod.
    ''' </summary>
    Dim _undo As MainUndoRedo
#End Region

    Public Event ChangeRef(ByVal sender As Object, ByVal e As EventArgs) Implements ICtrl.ChangeRef
    Public Event RefLinkInvoke(ByVal sender As Object, ByVal e As EventArgs) Implements ICtrl.RefLinkInvoke
    ''' <summary>
    ''' Selects the tab whose statistic has this ID; an unknown GUID leaves the current selection
    ''' unchanged.
    ''' </summary>
    Public Sub SetStartTab(ByVal guidRef As Guid)
        Dim r As TabPage
        r = FindTab(guidRef)

        If r IsNot Nothing Then
            TabControl1.SelectedTab = r
        End If
    End Sub

#Region " Form Events "
    Private Sub Tcev3User_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Helper.SetHelp(Me.HelpProvider1)
        AddHandler Me.TextBoxNome.KeyPress, AddressOf Helper.StringName_TextBox_KeyPress
        ' Fills the status strip once at load by calling the change handler directly with
        ' TipoModificaElaborazione.Nessuna.
        Tcev3User_ElaborazioneModificata(Me._genericTcev, New ElaborazioneModificataEventArgs(TipoModificaElaborazione.Nessuna))
    End Sub

    Private Sub PictureBox1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PictureBox1.Paint
        If _genericTcev IsNot Nothing Then
            Common.Helper.DrawWindowTitle(e.Graphics, _genericTcev.NomeGenerico)
        End If
    End Sub

    Private Sub SetSaveNeeded(ByVal value As Boolean)
        If _genericTcev IsNot Nothing Then
            ' SetData passes False and Disposed passes True; each time
            ' Tcev3User_ElaborazioneModificata is assigned through the model's indexed
            ' ElaborazioneModificata property, and with no model nothing happens.
            _genericTcev.ElaborazioneModificata(value) = New ElaborazioneModificataDelegate(AddressOf Tcev3User_ElaborazioneModificata)
        End If
    End Sub

    Private Sub Tcev3User_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        SetSaveNeeded(True)
    End Sub
#End Region

#Region " InitControl "
    Public Sub SetData(ByVal elab As ElabTcev_Liv3, ByVal undo As MainUndoRedo)
        ' The model is assigned before TextBoxNome.Text is set, because the TextChanged handler
        ' writes back into _genericTcev.Nome.
        Me._genericTcev = elab
        Me._undo = undo
        SetSaveNeeded(False)
        Me.TextBoxNome.Text = Me._genericTcev.Nome
        Me.DescrUser1.Element = Me._genericTcev

        ' addTab selects each page it adds, which leaves the last one selected; the next lines
        ' select the first page instead, which has the shortest duration.
        TabControlInit()
        If TabControl1.TabPages.Count > 0 Then
            TabControl1.SelectedTab = TabControl1.TabPages(0)
        End If
    End Sub

#Region " On Appearance Nome changed "
    Private Sub TextBoxTitolo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxNome.TextChanged
        _genericTcev.Nome = Me.TextBoxNome.Text
    End Sub
    Private Sub Tcev3User_ElaborazioneModificata(ByVal sender As Object, ByVal e As ElaborazioneModificataEventArgs)
        ' The icon depends on ElaborazioneStatisticaValida, and the text always comes from
        ' StatoElaborazione; the event arguments are not read.
        If Not _genericTcev.ElaborazioneStatisticaValida Then

            Me.ToolStripStatusLabel1.Image = My.Resources.Resources.bei
        Else
            Me.ToolStripStatusLabel1.Image = My.Resources.Resources.beh
        End If
        Me.ToolStripStatusLabel1.Text = Me._genericTcev.StatoElaborazione

    End Sub
#End Region

#Region " On Add Elab "
    Private Sub TabControlInit()
        ' Clearing first lets SetData run again without duplicating pages.
        TabControl1.TabPages.Clear()
        Dim esa As StatisticaTcevLiv3
        For Each esa In Me._genericTcev.Elaborazioni
            addTab(esa)
        Next
    End Sub

    Private Sub addTab(ByVal esa As StatisticaTcevLiv3)
        Me._undo.LinkToUndoMethod(esa)
        Dim tb As New TabPage
        ' The page Name holds the ID, while the Tag holds the statistic object itself;
        ' GetTabFromTag matches the Tag by reference and FindTab matches it by ID.
        tb.Name = esa.ID.ToString
        With tb
            .Text = Common.Helper.TestoDurata(esa.Durata)
            .AutoScroll = True
            .Tag = esa
        End With
        Dim cs As New StatTcev3User
        cs.SetData(esa)
        cs.Dock = DockStyle.Fill
        ' StatTcev3User raises SerieRimossa with the statistic as sender, which
        ' TabPage_SerieRimossa casts back.
        AddHandler cs.SerieRimossa, AddressOf TabPage_SerieRimossa
        tb.Controls.Add(cs)
        If TabControl1.TabPages.Count = 0 Then
            TabControl1.TabPages.Add(tb)
        Else
            ' With pages of 10, 30 and 60, a new duration of 20 is inserted at index 1, so the
            ' order stays ascending.
            TabControl1.TabPages.Insert(FindTabIndexDurataInf(esa.Durata), tb)
        End If
        TabControl1.SelectedTab = tb
    End Sub

    ''' <summary>
    ''' Returns the index of the first page whose Durata is at least durata, or the page count if
    ''' there is none. With durations 10, 30 and 60, a value of 120 runs through the loop and leaves
    ''' inc at 3, so the page is appended, and an equal duration goes before the existing page.
    ''' </summary>
    Private Function FindTabIndexDurataInf(ByVal durata As Integer) As Integer
        Dim inc As Integer = 0

        For inc = 0 To Me.TabControl1.TabPages.Count - 1
            If CType(Me.TabControl1.TabPages(inc).Tag, StatisticaTcevLiv3).Durata >= durata Then
                Return inc
            End If
        Next
        Return inc
    End Function

    Private Sub TabPage_SerieRimossa(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim itemToRemove As StatisticaTcevLiv3

        ' The sender must be a StatisticaTcevLiv3, or the cast throws.
        itemToRemove = CType(sender, StatisticaTcevLiv3)
        Dim tbr As TabPage
        tbr = GetTabFromTag(itemToRemove)
        ' Removing from both the model and the tab pages keeps the two in step.
        Me._genericTcev.RimuoviElaborazione(itemToRemove)
        Me.TabControl1.TabPages.Remove(tbr)

    End Sub
#End Region

#End Region

    Public Sub SetName(ByVal value As String) Implements ICtrl.SetName
        ' The text is taken from the model's Nome and value is not read; setting it raises
        ' TextChanged, which writes the same name back.
        Me.TextBoxNome.Text = Me._genericTcev.Nome
    End Sub

#Region " Aggiunta Pioggia "

    Private Sub RadioButtonsCheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DurataNumericUpDown.ValueChanged
        ' The loop variable's type requires every control in GroupBox1 to be a RadioButton.
        For Each r As RadioButton In Me.GroupBox1.Controls
            RemoveHandler r.CheckedChanged, AddressOf RadioButton_CheckedChanged
        Next
        ' Example: clicking RadioButton1h sets the value to 60, which raises ValueChanged, which
        ' detaches the handlers, so SetValueNumericUpDown(60) checks RadioButton1h without
        ' re-entering RadioButton_CheckedChanged.
        SetValueNumericUpDown(Convert.ToInt32(Me.DurataNumericUpDown.Value))
    End Sub

    ''' <summary>
    ''' Checked is not tested, so every CheckedChanged sets the value to that button's minutes, with
    ''' 1h giving 60 and 24h giving 1440.
    ''' </summary>
    Private Sub RadioButton_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        If sender Is Me.RadioButton05m Then
            Me.DurataNumericUpDown.Value = 5
        ElseIf sender Is Me.RadioButton10m Then
            Me.DurataNumericUpDown.Value = 10
        ElseIf sender Is Me.RadioButton15m Then
            Me.DurataNumericUpDown.Value = 15
        ElseIf sender Is Me.RadioButton20m Then
            Me.DurataNumericUpDown.Value = 20
        ElseIf sender Is Me.RadioButton25m Then
            Me.DurataNumericUpDown.Value = 25
        ElseIf sender Is Me.RadioButton30m Then
            Me.DurataNumericUpDown.Value = 30
        ElseIf sender Is Me.RadioButton1h Then
            Me.DurataNumericUpDown.Value = 60
        ElseIf sender Is Me.RadioButton3h Then
            Me.DurataNumericUpDown.Value = 180
        ElseIf sender Is Me.RadioButton6h Then
            Me.DurataNumericUpDown.Value = 360
        ElseIf sender Is Me.RadioButton12h Then
            Me.DurataNumericUpDown.Value = 720
        ElseIf sender Is Me.RadioButton24h Then
            Me.DurataNumericUpDown.Value = 1440
        End If
    End Sub
    Private Sub SetValueNumericUpDown(ByVal valore As Integer)
        For Each r As RadioButton In Me.GroupBox1.Controls
            ' Everything is unchecked first, so a value with no preset, such as 45, leaves no
            ' button checked.
            r.Checked = False
            RemoveHandler r.CheckedChanged, AddressOf RadioButton_CheckedChanged
        Next
        Select Case valore
            Case 5
                Me.RadioButton05m.Checked = True
            Case 10
                Me.RadioButton10m.Checked = True
            Case 15
                Me.RadioButton15m.Checked = True
            Case 20
                Me.RadioButton20m.Checked = True
            Case 25
                Me.RadioButton25m.Checked = True
            Case 30
                Me.RadioButton30m.Checked = True
            Case 60
                Me.RadioButton1h.Checked = True
            Case 180
                Me.RadioButton3h.Checked = True
            Case 360
                Me.RadioButton6h.Checked = True
            Case 720
                Me.RadioButton12h.Checked = True
            Case 1440
                Me.RadioButton24h.Checked = True
        End Select

        ' The handlers are reattached only after the checked states have settled.
        For Each r As RadioButton In Me.GroupBox1.Controls
            AddHandler r.CheckedChanged, AddressOf RadioButton_CheckedChanged
        Next
    End Sub

    Private Function GetTabFromTag(ByVal seriePioggia As StatisticaTcevLiv3) As TabPage
        For Each tp As TabPage In Me.TabControl1.TabPages
            If tp.Tag Is seriePioggia Then
                Return tp
            End If
        Next
        Return Nothing
    End Function

    Private Function FindTab(ByVal guid As Guid) As TabPage
        For Each tp As TabPage In Me.TabControl1.TabPages
            ' The cast assumes every page has a StatisticaTcevLiv3 Tag, which holds for pages
            ' built by addTab.
            If CType(tp.Tag, StatisticaTcevLiv3).ID = guid Then
                Return tp
            End If
        Next
        Return Nothing
    End Function

    Private Sub AddElabToolStripButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AddElabToolStripButton.Click
        Dim esa As StatisticaTcevLiv3

        ' AggiungiElaborazione returns Nothing when the duration already exists, and then no tab
        ' is added.
        esa = Me._genericTcev.AggiungiElaborazione(Convert.ToInt32(Me.DurataNumericUpDown.Value))
        If esa IsNot Nothing Then
            addTab(esa)
        Else
            MessageBox.Show("Duration already exists.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub

#End Region

    Private Sub RemoveAllToolStripButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RemoveAllToolStripButton.Click
        ' The model and the tabs are emptied together.
        Me._genericTcev.RimuoviElaborazioni()
        Me.TabControl1.TabPages.Clear()
    End Sub


    Private Sub HelpToolStripButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles HelpToolStripButton.Click
        ' Opens the topic that HelpProvider1 has as its keyword for this control, in its help
        ' file.
        Help.ShowHelp(Me, Me.HelpProvider1.HelpNamespace, HelpNavigator.Topic, Me.HelpProvider1.GetHelpKeyword(Me))
    End Sub
End Class
End Namespace
