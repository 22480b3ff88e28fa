' A modal dialog edits one Sottozona passed to the constructor: its name and a series of duration
' and parameter pairs kept in Serie_l1. On load it fills the duration checklist from the parent
' zone's ListaDurate, drops series entries whose duration is no longer listed, and shows the rest
' in ListView1. Add, remove and delete-all change the held Sottozona at once, while the name is
' copied back only by OK. The shared nfi is used both for input checks and for grid formatting.
Imports DormeTo.Hydrology.RegioniTcev.Common
Namespace Dialogs
Public Class EditSottozona

    Private pSottozona As Sottozona
    ''' <summary>
    ''' Built with an empty group separator and the invariant decimal separator, so 1234.5 is shown
    ''' as "1234.5" whatever the machine culture.
    ''' </summary>
    Private nfi As Globalization.NumberFormatInfo
    Public Sub New(ByVal value As Sottozona)
        ' Chiamata richiesta dalla finestra di progettazione.
        InitializeComponent()
        pSottozona = value
        nfi = New Globalization.NumberFormatInfo
        nfi.NumberGroupSeparator = ""
        nfi.NumberDecimalSeparator = Globalization.NumberFormatInfo.InvariantInfo.NumberDecimalSeparator
        ' Aggiungere le eventuali istruzioni di inizializzazione dopo la chiamata a InitializeComponent().
    End Sub
    Public ReadOnly Property Value As Sottozona
        Get
            Return pSottozona
        End Get
    End Property


    Private Sub EditSottozona_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        AddHandler Me.L1TextBox.KeyPress, AddressOf Helper.Key_Press
        For Each d As Integer In pSottozona.ZonaParent.ListaDurate
            Me.DurateCheckedListBox.Items.Add(New Durata(d))
        Next
        ' Durations are collected first and removed afterwards, so Serie_l1 is not changed while
        ' the For Each enumerates it.
        Dim LL As New List(Of Integer)
        For Each lp As Parametro In Me.pSottozona.Serie_l1
            If Not Me.pSottozona.ZonaParent.ListaDurate.Contains(lp.Durata) Then
                LL.Add(lp.Durata)
            End If
        Next
        For Each i As Integer In LL
            Me.pSottozona.RemoveParameter(i)
        Next
        NomeTextBox.Text = pSottozona.Nome
        ' Serie fills the list and Serie_A sets the Remove button, which starts disabled because
        ' nothing is selected yet.
        Me.Serie()
        Me.Serie_A()
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OkButton.Click
        OK()
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
        Return
    End Sub
    ''' <summary>
    ''' Only the name is copied here; series edits were already made on pSottozona by the handlers.
    ''' </summary>
    Private Sub OK()
        pSottozona.Nome = NomeTextBox.Text
    End Sub

    Private Sub AddButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddButton.Click
        Me.ErrorProvider1.Clear()
        If Me.DurateCheckedListBox.CheckedItems.Count > 0 Then
            ' Only the first checked item is read; the ItemCheck handler keeps at most one item
            ' checked.
            Dim c As Integer = CType(Me.DurateCheckedListBox.CheckedItems(0), Durata).Value
            Dim v As Double = Helper.VALIDA(Me.L1TextBox, Me.nfi, Me.ErrorProvider1)
            ' When Add_L1 returns False the list is left as it was; otherwise it is cleared and
            ' rebuilt by Serie so row numbers stay in sequence.
            Dim aggiunto As Boolean = pSottozona.Add_L1(c, v)
            If Not aggiunto Then
                Return
            End If
            Me.ListView1.Items.Clear()
        Else
            Me.ErrorProvider1.SetIconAlignment(Me.DurateCheckedListBox, ErrorIconAlignment.MiddleLeft)
            Me.ErrorProvider1.SetError(Me.DurateCheckedListBox, "Obbligatorio")
            Return
        End If
        Me.Serie()
    End Sub
    Private Sub Serie()
        For Each par As Parametro In Me.pSottozona.Serie_l1
            ' The row number is the position of par in Serie_l1 plus one.
            AddToDataGridView(pSottozona.Serie_l1.IndexOf(par) + 1, par.Durata, par.Param)
        Next
    End Sub

    Private Sub AddToDataGridView(ByVal indx As Integer, ByVal key As Integer, ByVal value As Double)
        Dim TempoCorrivaString As String
        Dim ProfonditaString As String
        Dim item As ListViewItem
        Dim sub1 As ListViewItem.ListViewSubItem
        ' A key of 0 shows "Facoltativo" in both columns; otherwise, for example, key 90 gives 90
        ' / 60 = 1.5, formatted with StringaFormato(3), in the first column and "90" in the
        ' second.
        If key = 0 Then
            TempoCorrivaString = "Facoltativo"
            ProfonditaString = TempoCorrivaString
        Else
            Dim tt As Double = key / 60
            TempoCorrivaString = tt.ToString(Helper.StringaFormato(3), nfi)
            ProfonditaString = key.ToString
        End If
        item = New ListViewItem(indx.ToString)
        ' The duration is kept in Tag so the remove handler can pass it to RemoveParameter.
        item.Tag = key
        item.ImageIndex = 0
        sub1 = New ListViewItem.ListViewSubItem(item, TempoCorrivaString)
        item.SubItems.Add(sub1)
        sub1 = New ListViewItem.ListViewSubItem(item, ProfonditaString)
        item.SubItems.Add(sub1)
        sub1 = New ListViewItem.ListViewSubItem(item, value.ToString(Helper.StringaFormato(5), nfi))
        item.SubItems.Add(sub1)
        Me.ListView1.Items.Add(item)
    End Sub

    Private Sub RemoveToolStripButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RemoveToolStripButton.Click, DeleteAllToolStripButton.Click
        If sender Is Me.RemoveToolStripButton Then
            If Me.ListView1.SelectedItems.Count > 0 Then
                Dim re = MessageBox.Show("Remove the selected row?", "Warning", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
                If re = Windows.Forms.DialogResult.Yes Then
                    ' Only the first selected row is handled, and it leaves the list only if
                    ' RemoveParameter reports success; the remaining row numbers are not
                    ' renumbered.
                    Dim durata As Integer = CInt(Me.ListView1.SelectedItems(0).Tag)
                    If pSottozona.RemoveParameter(durata) Then
                        Me.ListView1.SelectedItems(0).Remove()
                    End If
                End If
            End If
        ElseIf sender Is Me.DeleteAllToolStripButton Then
            Dim re = MessageBox.Show("Delete all rows?", "Warning", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
            If re = Windows.Forms.DialogResult.Yes Then
                Me.pSottozona.Serie_l1.Clear()
                Me.ListView1.Items.Clear()
            End If
        End If

    End Sub

    Private Sub DurateCheckedListBox_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles DurateCheckedListBox.ItemCheck
        ' ItemCheck fires before the new state is applied, so clearing every item here still
        ' leaves the clicked one checked, giving single selection; the nested events carry
        ' Unchecked and do nothing.
        If e.NewValue = CheckState.Checked Then
            For l As Integer = 0 To Me.DurateCheckedListBox.Items.Count - 1
                Me.DurateCheckedListBox.SetItemChecked(l, False)
            Next
        End If
    End Sub

    Private Sub ListView1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView1.SelectedIndexChanged
        Me.Serie_A()
    End Sub
    Private Sub Serie_A()
        Me.RemoveToolStripButton.Enabled = Me.ListView1.SelectedItems.Count > 0
    End Sub
End Class
End Namespace
