' A WinForms control for editing a rainfall curve (CurvaPioggia). The user picks a duration in
' minutes with the up-down or the preset radio buttons and types a height. Each point is added to
' the curve, and the curve reports back through six events whose handlers update the status label,
' coefficient boxes, point list and graph window. Assigning Curva passes True to AddHandlers for
' the outgoing curve, stores the new one, then SetControlData passes False for it and fills the
' controls. A single FormGrafico/Grafico pair lives for the control's lifetime and is rebuilt only
' when graph settings are reset.
Imports DormeTo.Hydrology.Common.HydrologicGraph
Imports DormeTo.Hydrology.Common.HydrologicGraph.UserControls
Imports DormeTo.Hydrology.Runoff.Enums
Imports DormeTo.Hydrology.Runoff.RunoffEventArgs
Imports DormeTo.Hydrology.Runoff.Dialogs
Imports DormeTo.Hydrology.Runoff.Common

Namespace UserControls
Public Class PioggiaUser : Implements ICtrl
    Public Event ChangeRef As ICtrl.ChangeRefEventHandler Implements ICtrl.ChangeRef
    Public Event RefLinkInvoke As ICtrl.RefLinkInvokeEventHandler Implements ICtrl.RefLinkInvoke

    Public Property Curva As CurvaPioggia
        Get
            Return _Curva
        End Get
        Set(ByVal value As CurvaPioggia)
            ' Runs against the outgoing curve before the field changes; True is the same flag used
            ' on dispose, while SetControlData passes False for the incoming curve.
            AddHandlers(True)
            _Curva = value
            ' If value is Nothing, SetControlData does nothing, so the controls keep the previous
            ' curve's data.
            SetControlData()
        End Set
    End Property

    Private _Curva As CurvaPioggia
    ''' <summary>
    ''' Shared by every format and parse in the control: no group separator and the invariant
    ''' decimal point, so 1234.5 shows and reads as "1234.5" whatever the user's locale.
    ''' </summary>
    Private nfi As System.Globalization.NumberFormatInfo
    Private m_Grafico As Grafico
    ''' <summary>
    ''' Graph window and its graph, created together in InizializzaGrafico and replaced as a pair
    ''' when graph settings are reset.
    ''' </summary>
    Private m_Form As FormGrafico

    Public Sub New()
        InitializeComponent()
        nfi = New System.Globalization.NumberFormatInfo
        nfi.NumberGroupSeparator = ""
        nfi.NumberDecimalSeparator = System.Globalization.NumberFormatInfo.InvariantInfo.NumberDecimalSeparator
        InizializzaGrafico()
    End Sub

    Private Sub InizializzaGrafico()
        m_Form = New FormGrafico
        ' The graph is built on the form's panel and then handed back to the form, so the form
        ' must exist first.
        m_Grafico = CurvaPioggia.CurvaPioggiaToImage(m_Form.PanelGrafico)
        m_Form.Graph = m_Grafico
    End Sub

    Private Sub PioggiaUser_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Helper.SetHelp(HelpProvider1)
        AddHandler DurataNumericUpDown.KeyPress, AddressOf Helper.IntNumber_TextBox_KeyPress
        AddHandler TextBoxAltezza.KeyPress, AddressOf Helper.RealNumber_TextBox_KeyPress
        AddHandler TextBoxNome.KeyPress, AddressOf Helper.StringName_TextBox_KeyPress
        ' Calling the handler directly syncs the radio buttons with the starting up-down value and
        ' attaches their CheckedChanged handlers, but only if a curve is already assigned.
        DurataNumericUpDown_ValueChanged(DurataNumericUpDown, System.EventArgs.Empty)
        AggiornaPulsanti()
    End Sub

    Private Sub SetControlData()
        If Curva IsNot Nothing Then
            With Curva
                AddHandlers(False)
                ' Repaints the picture box so its title shows the new curve's NomeGenerico.
                PictureBox1.Refresh()
                UpDateListPioggia()
                TextBoxNome.Text = .Nome
                DescrUser1.Element = Curva
                ' A curve already calculated with no points shows its stored a and n directly (R
                ' is left as is). Otherwise CalcolaCurva runs, and any events it raises reach the
                ' handlers attached at the top of this block.
                If .CurvaCalcolata And .NumeroPunti = 0 Then
                    TextBoxA.Text = .a.ToString(Helper.StringaFormato(My.Settings.nbDecA), nfi)
                    TextBoxN.Text = .n.ToString(Helper.StringaFormato(My.Settings.nbDecN), nfi)
                Else
                    .CalcolaCurva()
                End If

                .UndoReference.LinkToUndoMethod(.ImpostazioniGrafico)
            End With
        End If
    End Sub

    Private Sub Me_PaintControl(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PictureBox1.Paint
        If Not Curva Is Nothing Then
            Helper.DrawWindowTitle(e.Graphics, Curva.NomeGenerico)
        End If
    End Sub

    Private Sub PioggiaUser_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        AddHandlers(True)
        m_Form.Dispose()
    End Sub

    Private Sub AddHandlers(ByVal rimuovi As Boolean)
        If Curva IsNot Nothing Then
            With Curva
                ' Each of the six curve events is set through an indexed property taking the flag;
                ' a handler added here must also be listed for the True call to match.
                .CurvaPioggiaCalcolata(rimuovi) = AddressOf CurvaPioggiaCalcolata
                .CurvaPioggiaNoncalcolata(rimuovi) = AddressOf CurvaPioggiaNoncalcolata
                .CurvaPioggiaInsiemeModificato(rimuovi) = AddressOf CurvaPioggiaInsiemeModificato
                .CurvaPioggiaErrore(rimuovi) = AddressOf CurvaPioggiaErrore
                .CurvaPioggiaAzzerata(rimuovi) = AddressOf CurvaPioggiaAzzerata
                .CurvaPioggiaPuntoNonAggiunto(rimuovi) = AddressOf CurvaPioggiaPuntoNonAggiunto
            End With
        End If
    End Sub

    Private Sub AggiornaPulsanti()
        ' Delete-all needs any row; delete-selected needs a checked row.
        DeleteAllToolStripButton.Enabled = ListView1.Items.Count > 0
        DeleteToolStripButton.Enabled = ListView1.CheckedItems.Count > 0

        ' The graph button is enabled only for an existing curve that has been calculated.
        GraficoToolStripButton.Enabled = Not Curva Is Nothing AndAlso Curva.CurvaCalcolata
    End Sub

    Private Sub ClearCoefficients()
        TextBoxA.Text = ""
        TextBoxN.Text = ""
        TextBoxR.Text = ""
    End Sub

    Private Sub CurvaPioggiaAzzerata(ByVal sender As Object, ByVal e As System.EventArgs)
        ToolStripStatusLabel1.Image = My.Resources.Resources.be_MsgAvvisoBlack16
        ToolStripStatusLabel1.Text = "Curva azzerata"
        ClearCoefficients()
    End Sub

    Private Sub CurvaPioggiaCalcolata(ByVal sender As Object, ByVal e As CurvaPioggiaCalcolataEventArgs)
        ToolStripStatusLabel1.Image = My.Resources.Resources.be_MsgOk16
        ' Each coefficient uses its own decimal count from settings, the same formats used in the
        ' text boxes below.
        ToolStripStatusLabel1.Text = "Calcolati a= " & e.a.ToString(Helper.StringaFormato(My.Settings.nbDecA), nfi) & " n=" & e.n.ToString(Helper.StringaFormato(My.Settings.nbDecN), nfi)
        TextBoxA.Text = e.a.ToString(Helper.StringaFormato(My.Settings.nbDecA), nfi)
        TextBoxN.Text = e.n.ToString(Helper.StringaFormato(My.Settings.nbDecN), nfi)
        TextBoxR.Text = e.r.ToString(Helper.StringaFormato(My.Settings.nbDecR), nfi)
        AggiornaPulsanti()
        ' If the graph window is open, a still-enabled graph button redraws it by simulating a
        ' click; otherwise the now stale window is hidden.
        If m_Form.Visible Then
            If Me.GraficoToolStripButton.Enabled Then
                Me.GraficoToolStripButton.PerformButtonClick()
            Else
                m_Form.Hide()
            End If
        End If
    End Sub

    Private Sub CurvaPioggiaErrore(ByVal sender As Object, ByVal e As CurvaPioggiaErroreEventArgs)
        ToolStripStatusLabel1.Image = My.Resources.Resources.be_MsgAvvisoBlack16
        ToolStripStatusLabel1.Text = e.Messaggio
        ClearCoefficients()
    End Sub

    Private Sub CurvaPioggiaInsiemeModificato(ByVal sender As Object, ByVal e As InsiemeCurvaPioggiaModificatoEventArgs)
        ToolStripStatusLabel1.Image = My.Resources.Resources.be_info16
        ToolStripStatusLabel1.Text = "Curva modificata:" & e.TipoOperazione.ToString
        UpDateListPioggia()
    End Sub

    Private Sub CurvaPioggiaNoncalcolata(ByVal sender As Object, ByVal e As CurvaNonCalcolataEventArgs)
        ToolStripStatusLabel1.Image = My.Resources.Resources.be_MsgAvvisoBlack16
        With e
            ' Shows the reason together with the number of points the curve holds.
            ToolStripStatusLabel1.Text = .Motivo & " N= " & .NumDati.ToString
        End With
        ClearCoefficients()
        AggiornaPulsanti()
        If m_Form.Visible Then
            m_Form.Hide()
        End If
    End Sub

    Private Sub CurvaPioggiaPuntoNonAggiunto(ByVal sender As Object, ByVal e As CurvaPioggiaErroreEventArgs)
        ToolStripStatusLabel1.Image = My.Resources.Resources.be_info16
        ToolStripStatusLabel1.Text = "Punto non aggiunto: " & e.Messaggio
    End Sub

    ''' <summary>
    ''' Rebuilds the list from scratch and needs a non-null Curva. Columns are index, duration in
    ''' hours, the same duration in whole minutes, and height; for example Durata 0.25 shows as 0.25
    ''' and 15. The point is kept in Tag for deletion.
    ''' </summary>
    Private Sub UpDateListPioggia()
        With Me.ListView1.Items
            .Clear()

            ' Called before the loop and after each row so the buttons match an empty or partly
            ' filled list.
            AggiornaPulsanti()
            For Each n As CurvaPioggia.Punto In Curva.PuntiCurva
                Dim it As ListViewItem
                Dim itertxt As Integer
                Dim itt As ListViewItem.ListViewSubItem

                itertxt = Curva.PuntiCurva.IndexOf(n)
                it = New ListViewItem(itertxt.ToString)
                it.Tag = n
                itt = New ListViewItem.ListViewSubItem(it, n.Durata.ToString(Helper.StringaFormato(My.Settings.nbDecTempi), nfi))
                it.SubItems.Add(itt)
                itt = New ListViewItem.ListViewSubItem(it, (n.Durata * 60).ToString(Helper.StringaFormato(0), nfi))
                it.SubItems.Add(itt)
                itt = New ListViewItem.ListViewSubItem(it, n.Altezza.ToString(Helper.StringaFormato(My.Settings.nbDecPiogge), nfi))
                it.SubItems.Add(itt)
                Me.ListView1.Items.Add(it)
                AggiornaPulsanti()
            Next
        End With
    End Sub

#Region "Tabella inserimento punti"

    ''' <summary>
    ''' One handler serves four digit buttons. It opens the Decimali dialog with the current value,
    ''' and on OK reformats the box with the possibly changed digit count. Height is re-read from
    ''' its text box; A, N and R are re-read from the curve, so those branches need Curva set.
    ''' </summary>
    Private Sub DecButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DecPioggiaButton.Click, DecAButton.Click, DecRButton.Click, DecNButton.Click
        Dim q As Double
        Dim d As Decimali = Nothing
        If sender Is DecPioggiaButton Then
            d = New Decimali(TipoCifreDecimali.AltezzaPioggia, Helper.ReadDataFromControl(TextBoxAltezza, nfi, ErrorProvider1), nfi)
        ElseIf sender Is DecAButton Then
            d = New Decimali(TipoCifreDecimali.CurvaA, Helper.ReadDataFromControl(TextBoxA, nfi, ErrorProvider1), nfi)
        ElseIf sender Is DecNButton Then
            d = New Decimali(TipoCifreDecimali.CurvaN, Helper.ReadDataFromControl(TextBoxN, nfi, ErrorProvider1), nfi)
        ElseIf sender Is DecRButton Then
            d = New Decimali(TipoCifreDecimali.CurvaR, Helper.ReadDataFromControl(TextBoxR, nfi, ErrorProvider1), nfi)
        End If
        ' d stays Nothing only when the sender is none of the four buttons.
        If d Is Nothing Then Return
        d.ShowDialog(Me)
        ' NaN values are skipped, so a box that could not be read keeps its text.
        If d.DialogResult = System.Windows.Forms.DialogResult.OK Then
            If sender Is DecPioggiaButton Then
                q = Helper.ReadDataFromControl(TextBoxAltezza, nfi, ErrorProvider1)
                If Not Double.IsNaN(q) Then
                    TextBoxAltezza.Text = q.ToString(Helper.StringaFormato(My.Settings.nbDecPiogge), nfi)
                End If
            ElseIf sender Is DecAButton Then
                If Not Double.IsNaN(Curva.a) Then
                    TextBoxA.Text = Curva.a.ToString(Helper.StringaFormato(My.Settings.nbDecA), nfi)
                End If
            ElseIf sender Is DecNButton Then
                If Not Double.IsNaN(Curva.n) Then
                    TextBoxN.Text = Curva.n.ToString(Helper.StringaFormato(My.Settings.nbDecN), nfi)
                End If
            ElseIf sender Is DecRButton Then
                If Not Double.IsNaN(Curva.r) Then
                    TextBoxR.Text = Curva.r.ToString(Helper.StringaFormato(My.Settings.nbDecR), nfi)
                End If
            End If
        End If
        ' Disposed after the result has been read, since ShowDialog does not dispose the dialog.
        d.Dispose()
    End Sub

    Public Sub SetName(ByVal value As String) Implements ICtrl.SetName
        TextBoxNome.Text = value
    End Sub

    Private Sub TextBoxNome_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxNome.TextChanged
        ' Every keystroke renames the curve, including changes made through SetName and
        ' SetControlData.
        CType(Curva, BaseObject).Nome = TextBoxNome.Text
    End Sub

    Private Sub DeleteToolStripButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DeleteToolStripButton.Click
        Dim l As ListViewItem
        If ListView1.CheckedItems.Count > 0 Then
            For Each l In ListView1.CheckedItems
                ' Points are deleted by duration, so the row's stored point only provides its
                ' Durata; the list is rebuilt once after all deletions.
                Dim n As CurvaPioggia.Punto = CType(l.Tag, CurvaPioggia.Punto)
                Curva.DelPunto(n.Durata)
            Next
            UpDateListPioggia()
        End If
    End Sub

    Private Sub DeleteAllToolStripButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DeleteAllToolStripButton.Click
        ' Clears the list directly instead of rebuilding it from the emptied curve.
        Curva.ClearDati()
        ListView1.Items.Clear()
        AggiornaPulsanti()
    End Sub

    Private Sub AddToolStripButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AddToolStripButton.Click
        ErrorProvider1.Clear()

        ' This assigns the field, not the property, so SetControlData (which needs the curve's
        ' undo reference) does not run for a curve created here; only its handlers are attached.
        If Curva Is Nothing Then
            _Curva = New CurvaPioggia
            AddHandlers(False)
        End If

        ' A Decimal converted to Double is never NaN, so only an unreadable height stops the add.
        Dim inputDurata As Double = CType(Me.DurataNumericUpDown.Value, Double)
        Dim inputAltezza As Double = Helper.ReadDataFromControl(Me.TextBoxAltezza, nfi, ErrorProvider1)
        If Double.IsNaN(inputDurata) OrElse Double.IsNaN(inputAltezza) Then Return

        ' The up-down is in minutes and the curve stores hours: 15 becomes 0.25, which
        ' UpDateListPioggia multiplies back to 15.
        inputDurata /= 60
        Curva.AddPunto(inputDurata, inputAltezza)

        'Clears controls
        TextBoxAltezza.Text = String.Empty
    End Sub

    Private Sub GraficoToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GraficoToolStripButton.ButtonClick
        ' The panel is hidden while DisegnaCurva draws and shown afterwards. The form is shown
        ' owned by this control only if not already visible, then its menu is refreshed.
        m_Form.PanelGrafico.Hide()
        Curva.DisegnaCurva(m_Grafico)
        m_Form.PanelGrafico.Show()
        If Not m_Form.Visible Then
            m_Form.Show(Me)
        End If
        m_Form.UpdateMenu()
    End Sub

    Private Sub DurataNumericUpDown_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DurataNumericUpDown.ValueChanged
        If Curva IsNot Nothing Then
            ' Detaches the radio handlers so the checks changed in SetCheckRadioButton cannot set
            ' Value again. Removing a handler that is not attached has no effect. GroupBox1 must
            ' hold only RadioButtons, because For Each casts each control.
            For Each r As RadioButton In GroupBox1.Controls
                RemoveHandler r.CheckedChanged, AddressOf CheckedChanged
            Next
            SetCheckRadioButton(CInt(DurataNumericUpDown.Value))
        End If
    End Sub

    ''' <summary>
    ''' Maps each preset to minutes. Setting Value raises ValueChanged, which re-syncs every radio
    ''' button; a button being unchecked sets the value already shown, which the up-down ignores.
    ''' </summary>
    Private Sub CheckedChanged(ByVal sender As Object, ByVal e As EventArgs)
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
        ElseIf sender Is RadioButton2gg Then
            DurataNumericUpDown.Value = 2880
        ElseIf sender Is RadioButton3gg Then
            DurataNumericUpDown.Value = 4320
        End If
    End Sub

    ''' <summary>
    ''' Clears every radio, checks the one matching the minutes and reattaches the handlers. A value
    ''' with no preset, e.g. 90, leaves all unchecked.
    ''' </summary>
    Private Sub SetCheckRadioButton(ByVal iMinuti As Integer)
        For Each r As RadioButton In GroupBox1.Controls
            RemoveHandler r.CheckedChanged, AddressOf CheckedChanged
            r.Checked = False
        Next
        Select Case iMinuti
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
                Me.RadioButton3h.Checked = True
            Case 360
                RadioButton6h.Checked = True
            Case 720
                RadioButton12h.Checked = True
            Case 1440
                Me.RadioButton24h.Checked = True
            Case 2880
                Me.RadioButton2gg.Checked = True
            Case 4320
                Me.RadioButton3gg.Checked = True
        End Select
        For Each r As RadioButton In GroupBox1.Controls
            AddHandler r.CheckedChanged, AddressOf CheckedChanged
        Next
    End Sub

    Private Sub ListView1_ItemChecked(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckedEventArgs) Handles ListView1.ItemChecked
        ' Checking or unchecking a row changes whether delete-selected is enabled.
        AggiornaPulsanti()
    End Sub

#End Region

    Private Sub RipristinaImpostazioniToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RipristinaImpostazioniToolStripMenuItem.Click
        ' Resets and reapplies the curve's graph settings, then replaces the graph window; an open
        ' window is closed by the dispose. A confirmation dialog follows only if the setting asks
        ' for it.
        Curva.ImpostazioniGrafico.Reset()
        Curva.SetImpostazioniGrafico()
        m_Form.Dispose()
        InizializzaGrafico()
        If My.Settings.MostraAvvisoRipristinoGrafico Then
            Dim formConferma As New ConfermaImpGrafico
            formConferma.ShowDialog(Me)
            formConferma.Dispose()
        End If
    End Sub
#Region " Help "
    Private Sub HelpToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpToolStripButton.Click
        ' Opens the help file on the topic keyed to this control in HelpProvider1.
        Help.ShowHelp(Me, HelpProvider1.HelpNamespace, HelpNavigator.Topic, HelpProvider1.GetHelpKeyword(Me))
    End Sub
#End Region
End Class
End Namespace
