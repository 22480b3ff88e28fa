' Dialog that edits one Zona in place: its name, its series of duration/ls/ts parameters shown in
' ListView1, and its list of Sottozona objects shown in ListView2. Parameter adds and removals and
' subzone changes go straight into the Zona as the user works, while OK only copies the name back.
' The duration chosen for a new parameter is kept in step between DurataNumericUpDown and the
' radio buttons in GroupBox1. ValueChanged detaches the radio handlers before ImpostaDurata
' re-checks the matching button, so the two controls do not keep re-triggering each other.
Imports System.Globalization
Imports DormeTo.Hydrology.RegioniTcev.Common

Namespace Dialogs
Public Class EditZona

    ''' <summary>
    ''' Editing Zona
    ''' </summary>
    ''' <param name="value"></param>

    Private m_Zona As Zona

    ''' <summary>
    ''' Keeps a reference to the caller's Zona rather than a copy, so every edit made here is
    ''' visible to the caller through that same object.
    ''' </summary>
    Public Sub New(ByVal value As Zona)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        m_Zona = value

        ' The format starts with invariant defaults, has no group separator and takes the
        ' invariant decimal point. Values are then written and validated the same way whatever the
        ' user's culture, e.g. 1234.5 stays "1234.5" and never becomes "1.234,5".
        m_Format = New NumberFormatInfo()
        m_Format.NumberGroupSeparator = ""
        m_Format.NumberDecimalSeparator = NumberFormatInfo.InvariantInfo.NumberDecimalSeparator

    End Sub

    ''' <summary>
    ''' Shared by AddButton_Click for parsing and by AggiungiParametro for display, so text that is
    ''' shown and text that is typed follow one format.
    ''' </summary>
    Private m_Format As NumberFormatInfo

    ''' <summary>
    ''' Returns the same Zona instance given to the constructor.
    ''' </summary>
    Public ReadOnly Property Value() As Zona
        Get
            Return m_Zona
        End Get
    End Property

    ''' <summary>
    ''' Key filters are attached here, once per load, so they cover the text boxes and the duration
    ''' box for the dialog's lifetime.
    ''' </summary>
    Private Sub EditZona_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load

        AddHandler LsTextBox.KeyPress, AddressOf Helper.Key_Press
        AddHandler TsTextBox.KeyPress, AddressOf Helper.Key_Press
        AddHandler DurataNumericUpDown.KeyPress, AddressOf Helper.IntegerKeyPress

        Dim rb As RadioButton

        ' Every control in GroupBox1 is cast to RadioButton, so the group must hold only radio
        ' buttons.
        For Each rb In GroupBox1.Controls
            AddHandler rb.CheckedChanged, AddressOf RadioButton_CheckedChanged
        Next
        ' Setting 60 raises ValueChanged only if the box held another value, so ImpostaDurata(60)
        ' is also called directly to make sure the 1h button ends up checked.
        DurataNumericUpDown.Value = 60

        ImpostaDurata(60)
        DescrUser1.Element = m_Zona
        NomeTextBox.Text = m_Zona.Nome
        RiempiParametri()
        RiempiSottozone()
        AggiornaPulsanti()
    End Sub

    Private Sub OK_Button_Click(ByVal sender As Object, ByVal e As EventArgs) Handles OK_Button.Click
        SalvaDati()
        DialogResult = DialogResult.OK
        Close()
    End Sub

    ''' <summary>
    ''' Only the name is written here; parameters and subzones were already changed on m_Zona by the
    ''' other handlers.
    ''' </summary>
    Private Sub SalvaDati()
        m_Zona.Nome = NomeTextBox.Text
    End Sub

    Private Sub AddButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles AddButton.Click
        Dim ok As Boolean
        Dim durata As Integer = Convert.ToInt32(DurataNumericUpDown.Value)
        Dim ls As Double
        Dim ts As Double

        ' Both values go through Helper.VALIDA with the dialog's format and ErrorProvider1 before
        ' the zone sees them.
        ls = Helper.VALIDA(LsTextBox, m_Format, ErrorProvider1)
        ts = Helper.VALIDA(TsTextBox, m_Format, ErrorProvider1)

        ' The zone decides whether the new (durata, ls, ts) entry is accepted; on False the list
        ' and the error marks are left as they are.
        ok = m_Zona.Add_LsTs(durata, ls, ts)

        If Not ok Then Exit Sub

        ' The list is cleared before refilling because RiempiParametri only appends.
        ListView1.Items.Clear()
        RiempiParametri()

        ErrorProvider1.Clear()

    End Sub

    ''' <summary>
    ''' Rebuilds ListView1 from Serie_ls and looks up each ts in the zone by the same duration, so
    ''' an ls entry and its ts are paired through Durata.
    ''' </summary>
    Private Sub RiempiParametri()
        Dim ts As Double

        For Each p As Parametro In m_Zona.Serie_ls
            ts = m_Zona.Ts(p.Durata)
            ' The id column is the 1-based position in Serie_ls, e.g. the third parameter shows
            ' "3".
            AggiungiParametro(m_Zona.Serie_ls.IndexOf(p) + 1, p.Durata, p.Param, ts)
        Next
    End Sub

    Private Sub AggiungiParametro(ByVal id As Integer, ByVal durata As Integer, ByVal param As Double, ByVal ts As Double)
        Dim durataTesto As String

        Dim item As ListViewItem
        Dim subItem As ListViewItem.ListViewSubItem

        Dim minutiTesto As String

        ' A duration of 0 stands for the single-duration case (RadioButtonDurataUnica), so both
        ' time columns show "-" instead of numbers.
        If durata <> 0 Then
            ' Integer / Integer gives a Double in VB, so 90 minutes becomes 1.5 hours before
            ' formatting with three-place precision.
            Dim ore As Double = durata / 60
            durataTesto = ore.ToString(Helper.StringaFormato(3), m_Format)
            minutiTesto = durata.ToString
        Else
            durataTesto = "-"
            minutiTesto = "-"
        End If

        item = New ListViewItem(id.ToString)

        ' The duration in the Tag is the key that removal later passes to RemoveParameters.
        item.Tag = durata
        item.ImageIndex = 0

        subItem = New ListViewItem.ListViewSubItem(item, durataTesto)
        item.SubItems.Add(subItem)

        subItem = New ListViewItem.ListViewSubItem(item, minutiTesto)
        item.SubItems.Add(subItem)

        subItem = New ListViewItem.ListViewSubItem(item, param.ToString(Helper.StringaFormato(5), m_Format))
        item.SubItems.Add(subItem)

        subItem = New ListViewItem.ListViewSubItem(item, ts.ToString(Helper.StringaFormato(5), m_Format))
        item.SubItems.Add(subItem)

        ListView1.Items.Add(item)

    End Sub

    Private Sub DurataNumericUpDown_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles DurataNumericUpDown.ValueChanged
        ' Handlers are detached first, so that unchecking buttons inside ImpostaDurata cannot call
        ' RadioButton_CheckedChanged and change the value again.
        For Each rb As RadioButton In GroupBox1.Controls
            RemoveHandler rb.CheckedChanged, AddressOf RadioButton_CheckedChanged
        Next
        ImpostaDurata(Convert.ToInt32(DurataNumericUpDown.Value))
    End Sub

    ''' <summary>
    ''' Maps the sender to a minute count and writes it to the numeric box; the ValueChanged that
    ''' follows brings the radio buttons back into step.
    ''' </summary>
    Private Sub RadioButton_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs)
        If sender Is RadioButton05m Then
            DurataNumericUpDown.Value = 5
        ElseIf sender Is RadioButton10m Then
            DurataNumericUpDown.Value = 10
        ElseIf sender Is RadioButton15m Then
            DurataNumericUpDown.Value = 15
        ElseIf sender Is RadioButton20m Then
            DurataNumericUpDown.Value = 20
        ElseIf sender Is RadioButton25m Then
            DurataNumericUpDown.Value = 25
        ElseIf sender Is RadioButton30m Then
            DurataNumericUpDown.Value = 30
        ElseIf sender Is RadioButton1h Then
            DurataNumericUpDown.Value = 60
        ElseIf sender Is RadioButton3h Then
            DurataNumericUpDown.Value = 180
        ElseIf sender Is RadioButton6h Then
            DurataNumericUpDown.Value = 360
        ElseIf sender Is RadioButton12h Then
            DurataNumericUpDown.Value = 720
        ElseIf sender Is RadioButton24h Then
            DurataNumericUpDown.Value = 1440
        ElseIf sender Is RadioButtonDurataUnica Then
            DurataNumericUpDown.Value = 0
        End If
    End Sub

    ''' <summary>
    ''' Unchecks all buttons, checks the one matching the minutes and attaches the handlers again,
    ''' leaving one handler on each button.
    ''' </summary>
    Private Sub ImpostaDurata(ByVal durata As Integer)
        Dim rb As RadioButton

        For Each rb In GroupBox1.Controls
            rb.Checked = False
            RemoveHandler rb.CheckedChanged, AddressOf RadioButton_CheckedChanged
        Next

        ' A value with no preset, such as 45, leaves every radio button unchecked.
        Select Case durata

            Case 0
                RadioButtonDurataUnica.Checked = True

            Case 5
                RadioButton05m.Checked = True
            Case 10
                RadioButton10m.Checked = True
            Case 15
                RadioButton15m.Checked = True
            Case 20
                RadioButton20m.Checked = True
            Case 25
                RadioButton25m.Checked = True
            Case 30
                RadioButton30m.Checked = True

            Case 60
                RadioButton1h.Checked = True
            Case 180
                RadioButton3h.Checked = True
            Case 360
                RadioButton6h.Checked = True
            Case 720
                RadioButton12h.Checked = True
            Case 1440
                RadioButton24h.Checked = True
        End Select

        For Each rb In GroupBox1.Controls
            AddHandler rb.CheckedChanged, AddressOf RadioButton_CheckedChanged
        Next

    End Sub

    ''' <summary>
    ''' Both toolbar buttons ask for confirmation first; "No" leaves the zone and the list
    ''' unchanged.
    ''' </summary>
    Private Sub ToolStripButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles RemoveToolStripButton.Click, DeleteAllToolStripButton.Click
        Dim durata As Integer

        If sender Is RemoveToolStripButton Then

            Dim count As Integer = ListView1.SelectedItems.Count

            If count > 0 Then
                Dim risposta As DialogResult = MessageBox.Show("Cancellare il parametro selezionato?",
                                                               "Domanda",
                                                               MessageBoxButtons.YesNo,
                                                               MessageBoxIcon.Question,
                                                               MessageBoxDefaultButton.Button1)
                If risposta = DialogResult.Yes Then
                    ' ListView1 has MultiSelect off, so index 0 is the only selection. The list
                    ' is rebuilt only if the zone accepted the removal.
                    durata = CInt(ListView1.SelectedItems(0).Tag)

                    If m_Zona.RemoveParameters(durata) Then
                        ListView1.Items.Clear()
                        RiempiParametri()
                    End If
                End If
            End If

        ElseIf sender Is DeleteAllToolStripButton Then

            Dim risposta As DialogResult = MessageBox.Show("Cancellare tutti i parametri?",
                                                           "Domanda",
                                                           MessageBoxButtons.YesNo,
                                                           MessageBoxIcon.Question,
                                                           MessageBoxDefaultButton.Button1)

            If risposta = DialogResult.Yes Then
                ' Both series are emptied together so that no ls entry is left without its ts or
                ' the reverse; the list is emptied without a rebuild because nothing remains to
                ' show.
                m_Zona.Serie_ls.Clear()
                m_Zona.Serie_ts.Clear()
                ListView1.Items.Clear()
            End If

        End If
    End Sub

    ''' <summary>
    ''' Add, delete and edit for subzones share one handler, told apart by the sender.
    ''' </summary>
    Private Sub SottozonaButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles AddSzButton.Click, DelSzButton.Click, EditSzButton.Click
        Dim dlg As EditSottozona
        Dim item As ListViewItem
        Dim risposta As DialogResult

        If sender Is AddSzButton Then

            ' The zone creates and owns the new subzone, so it is already in ElencoSottozone
            ' before its edit dialog opens.
            Dim nuova As Sottozona = m_Zona.AddSottozona

            item = New ListViewItem(nuova.Nome)
            item.ImageIndex = 1
            item.Tag = nuova
            AggiungiSottozona(item)

            dlg = New EditSottozona(nuova)
            dlg.ShowDialog(Me)
            dlg.Dispose()

            ' The list is rebuilt after the edit dialog so that a name changed there is shown, and
            ' then the new item is selected again.
            RiempiSottozone()
            SelezionaSottozona(nuova)

        ElseIf sender Is DelSzButton Then

            risposta = MessageBox.Show("Cancellare la sottozona?",
                                       "Domanda",
                                       MessageBoxButtons.YesNo,
                                       MessageBoxIcon.Question,
                                       MessageBoxDefaultButton.Button1)

            If risposta = DialogResult.Yes Then
                ' Every selected row is removed from the zone by the Sottozona held in its Tag,
                ' before the list is rebuilt from the zone.
                For Each selezionato As ListViewItem In ListView2.SelectedItems
                    m_Zona.ElencoSottozone.Remove(CType(selezionato.Tag, Sottozona))
                Next
                RiempiSottozone()
                AggiornaPulsanti()
            End If

        ElseIf sender Is EditSzButton Then

            ' AggiornaPulsanti enables this button only when exactly one row is selected, so index
            ' 0 is that row.
            Dim sz As Sottozona = CType(ListView2.SelectedItems(0).Tag, Sottozona)

            ModificaSottozona(sz)

        End If

    End Sub

    Private Sub AggiungiSottozona(ByVal item As ListViewItem)
        ListView2.Items.Add(item)
    End Sub

    ''' <summary>
    ''' Clears and refills ListView2 from ElencoSottozone, keeping each Sottozona in its item's Tag
    ''' for later lookups.
    ''' </summary>
    Private Sub RiempiSottozone()
        ListView2.Items.Clear()

        For Each sz As Sottozona In m_Zona.ElencoSottozone
            Dim item As New ListViewItem(sz.Nome)

            item.ImageIndex = 1
            item.Tag = sz
            ListView2.Items.Add(item)
        Next
    End Sub

    ''' <summary>
    ''' Delete reuses the buttons' click logic; a disabled button does not raise Click through
    ''' PerformClick, so the key follows the same enabling rules.
    ''' </summary>
    Private Sub ListView_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ListView1.KeyUp, ListView2.KeyUp
        If e.KeyCode = Keys.Delete Then
            If sender Is ListView2 Then
                DelSzButton.PerformClick()
            ElseIf sender Is ListView1 Then
                RemoveToolStripButton.PerformClick()
            End If
        End If
    End Sub

    ''' <summary>
    ''' A double-click on empty space finds no item and does nothing.
    ''' </summary>
    Private Sub ListView2_MouseDoubleClick(ByVal sender As Object, ByVal e As MouseEventArgs) Handles ListView2.MouseDoubleClick

        Dim item As ListViewItem = ListView2.GetItemAt(e.Location.X, e.Location.Y)

        If item Is Nothing Then Exit Sub

        ModificaSottozona(CType(item.Tag, Sottozona))
    End Sub

    Private Sub ListView2_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ListView2.SelectedIndexChanged
        AggiornaPulsanti()
    End Sub

    Private Sub ListView1_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ListView1.SelectedIndexChanged
        AggiornaPulsanti()
    End Sub

    ''' <summary>
    ''' Delete needs one or more selected subzones, edit needs exactly one, and parameter removal
    ''' needs a selected row.
    ''' </summary>
    Private Sub AggiornaPulsanti()
        DelSzButton.Enabled = ListView2.SelectedItems.Count > 0
        EditSzButton.Enabled = ListView2.SelectedItems.Count = 1
        RemoveToolStripButton.Enabled = ListView1.SelectedItems.Count > 0
    End Sub

    ''' <summary>
    ''' Matches by reference, so after a rebuild it finds the new list item that holds the same
    ''' Sottozona; focusing the list makes the selection visible.
    ''' </summary>
    Private Sub SelezionaSottozona(ByVal sz As Sottozona)
        For Each item As ListViewItem In ListView2.Items
            If CType(item.Tag, Sottozona) Is sz Then
                item.Selected = True
                ListView2.Select()
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' After the modal edit, the list is rebuilt and reselected just as after an add.
    ''' </summary>
    Private Sub ModificaSottozona(ByVal sz As Sottozona)
        Dim dlg As New EditSottozona(sz)
        dlg.ShowDialog(Me)
        dlg.Dispose()

        RiempiSottozone() 'Annidamento routine di inserimento dati in lista
        SelezionaSottozona(sz) 'Selezione della Sottozona inserita
    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button1.Click
        m_Zona.AddBitmap()
    End Sub

    ''' <summary>
    ''' Opens Mappa modally on the same Zona and disposes it once it closes.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button2.Click
        Dim dlg As New Mappa(m_Zona)
        dlg.ShowDialog(Me)
        dlg.Dispose()
    End Sub

End Class
End Namespace
