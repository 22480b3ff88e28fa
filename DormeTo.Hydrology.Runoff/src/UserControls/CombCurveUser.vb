' Edits one CombinazioneCurve, whose Serie pairs source curves with whole-number weights, inside a
' user control made of a name box, the computed A and N values, a list of the member curves and a
' separate chart window. Assigning Curve releases the six result handlers from the previous
' combination, hooks them to the new one, fills the fields and asks the combination to compute.
' Results then arrive through those handlers, which refresh the status bar, the text boxes, the
' list and the toolbar state. User edits (drag and drop, the selection dialog, removals, weight
' entry) go straight to the combination, and the rows are then rebuilt from Serie. The chart
' window is created in the constructor and created again when its settings are reset.
Imports System.Globalization
Imports DormeTo.Hydrology.Common.HydrologicGraph
Imports DormeTo.Hydrology.Common.HydrologicGraph.UserControls
Imports DormeTo.Common.Undo.Interfaces
Imports DormeTo.Common.Undo
Imports DormeTo.Hydrology.Runoff.Common
Imports DormeTo.Hydrology.Runoff.Delegates
Imports DormeTo.Hydrology.Runoff.Dialogs
Imports DormeTo.Hydrology.Runoff.Enums
Imports DormeTo.Hydrology.Runoff.Forms
Imports DormeTo.Hydrology.Runoff.RunoffEventArgs
Imports DormeTo.Hydrology.Runoff.Interfaces


Namespace UserControls

    Partial Public Class CombCurveUser

        Implements ICtrl

        ''' <summary>
        ''' Formats A and N and parses the text boxes; see the constructor for its separators.
        ''' </summary>
        Private nfi As NumberFormatInfo
        ''' <summary>
        ''' Pool of curves offered by the selection dialog in AggiungiCurvaToolStripButton_Click; it
        ''' is only set from outside, through CurveSorgenti.
        ''' </summary>
        Private _curvesel As BaseObjectCollection(Of ICurvaPioggia)
        ''' <summary>
        ''' Chart drawn by the combination and shown in _formgraf; CreateForm replaces both
        ''' together.
        ''' </summary>
        Private _grafico As Grafico
        Private _formgraf As FormGrafico

        Public Event ChangeRef As ICtrl.ChangeRefEventHandler Implements ICtrl.ChangeRef

        Public Event RefLinkInvoke As ICtrl.RefLinkInvokeEventHandler Implements ICtrl.RefLinkInvoke
        Sub New()

            ' Chiamata richiesta da Progettazione Window Form.
            InitializeComponent()

            ' Aggiungere le eventuali istruzioni di inizializzazione dopo la chiamata a InitializeComponent().
            nfi = New NumberFormatInfo
            ' An empty group separator and the invariant decimal point make, for example, 1234.5
            ' print as "1234.5" whatever the machine's culture.
            nfi.NumberGroupSeparator = ""
            nfi.NumberDecimalSeparator = NumberFormatInfo.InvariantInfo.NumberDecimalSeparator
            CreateForm()
        End Sub
        ''' <summary>
        ''' The setter releases the outgoing combination before the field changes, and UpdateControl
        ''' hooks the incoming one, so the handlers follow whichever combination is shown.
        ''' </summary>
        Public Property Curve() As CombinazioneCurve
            Get
                Return _curvasel
            End Get
            Set(value As CombinazioneCurve)
                UpdateValuesControl(True)
                _curvasel = value
                UpdateControl()
            End Set
        End Property
        Public Property CurveSorgenti() As BaseObjectCollection(Of ICurvaPioggia)
            Get
                Return _curvesel
            End Get
            Set(value As BaseObjectCollection(Of ICurvaPioggia))
                _curvesel = value
            End Set
        End Property

        ''' <summary>
        ''' Builds a new chart window whose generic rain chart lives in its PanelGrafico. The caller
        ''' disposes any previous form first.
        ''' </summary>
        Private Sub CreateForm()
            _formgraf = New FormGrafico
            _grafico = CombinazioneCurve.GetGraficoPioggiaGenerico(_formgraf.PanelGrafico)
            _formgraf.Graph = _grafico
        End Sub

        ''' <summary>
        ''' Runs on Load despite its name. The last call puts the weight box and the CalcolaPeso
        ''' button into the state that matches the current selection.
        ''' </summary>
        Private Sub CombCurveUser_GotFocus(sender As Object, e As EventArgs) Handles Me.Load
            Helper.SetHelp(HelpProvider1)
            AddHandler TextBoxNome.KeyPress, AddressOf Helper.StringName_TextBox_KeyPress
            AddHandler PesoTextBox.KeyPress, AddressOf Helper.Numeric_TextBox_KeyPress
            ' Same rule as _changedcurva: the chart needs a combination that reports
            ' CurvaCalcolata.
            GraficoToolStripButton.Enabled = Not (_curvasel Is Nothing OrElse Not _curvasel.CurvaCalcolata)
            ListView1_SelectedIndexChanged(ListView1, EventArgs.Empty)
        End Sub


        Private Sub CombCurveUser_Paint(sender As Object, e As PaintEventArgs) Handles PictureBox1.Paint
            If _curvasel IsNot Nothing Then Helper.DrawWindowTitle(e.Graphics, _curvasel.NomeGenerico)
        End Sub

        ''' <summary>
        ''' Does nothing while no combination is set. The handlers are attached before
        ''' CalcolaCurvalaPioggia so that the outcome of the computation reaches the status bar and
        ''' the boxes. Setting TextBoxNome.Text fires TextBoxNome_TextChanged, which writes the same
        ''' name back into the combination.
        ''' </summary>
        Private Sub UpdateControl()
            If _curvasel IsNot Nothing Then
                UpdateValuesControl(False)
                TextBoxNome.Text = _curvasel.Nome
                DescrUser1.Element = _curvasel
                TextBoxA.Text = _curvasel.a.ToString(Helper.StringaFormato(My.Settings.nbDecA), nfi)
                TextBoxN.Text = _curvasel.n.ToString(Helper.StringaFormato(My.Settings.nbDecN), nfi)
                ' Its outcome can overwrite the A and N text just written, through
                ' _CalcolataCurvaPioggia, or clear it through the error and not-computed handlers.
                _curvasel.CalcolaCurvalaPioggia()
                ListView1Refill()
                _curvasel.UndoReference.LinkToUndoMethod(_curvasel.ImpostazioniGrafico)
            End If
        End Sub

        ''' <summary>
        ''' Releases the combination's handlers and disposes the chart window, which this control
        ''' owns.
        ''' </summary>
        Private Sub CombCurveUser_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed
            UpdateValuesControl(True)
            _formgraf.Dispose()
        End Sub

        ''' <summary>
        ''' Raise is passed straight to the six indexed handler properties. Callers pass True when
        ''' the control lets go of a combination (before Curve replaces it, and on dispose) and
        ''' False when it takes one on, in UpdateControl.
        ''' </summary>
        Private Sub UpdateValuesControl(ByVal Raise As Boolean)
            If _curvasel IsNot Nothing Then
                _curvasel.CurvaPioggiaCalcolata(Raise) = AddressOf _CalcolataCurvaPioggia
                _curvasel.CurvaPioggiaNoncalcolata(Raise) = AddressOf _CurvaNonCalcolata
                _curvasel.CurvaPioggiaInsiemeModificato(Raise) = AddressOf _OperazioniInsiemeCurvaPioggia
                _curvasel.CurvaPioggiaErrore(Raise) = AddressOf _CurvaPioggiaErrore
                _curvasel.CurvaPioggiaAzzerata(Raise) = AddressOf _CurvaPioggiaAzzerata
                _curvasel.CurvaPioggiaPuntoNonAggiunto(Raise) = AddressOf _PuntoNonAggiuntoPioggia
            End If
        End Sub

        ''' <summary>
        ''' Acts only when the chart window is already open. A click on the enabled graph button
        ''' repeats the normal draw path; otherwise the window is hidden, since no computed curve is
        ''' available.
        ''' </summary>
        Private Sub _updateGraficoCurva()
            Dim attivo As Boolean = _formgraf.Visible
            If Not attivo Then Exit Sub
            If GraficoToolStripButton.Enabled Then
                GraficoToolStripButton.PerformButtonClick()
            Else
                _formgraf.Hide()
            End If
        End Sub

        ''' <summary>
        ''' Shared by both digit buttons. The dialog receives the value currently parsed from the
        ''' matching box, which may be NaN with an error icon shown, together with the number
        ''' format.
        ''' </summary>
        Private Sub DecN_Click(sender As Object, e As EventArgs) Handles DecNButton.Click, DecAButton.Click
            Dim frm As Decimali = Nothing
            If sender Is DecAButton Then
                frm = New Decimali(TipoCifreDecimali.CurvaA, Helper.GetNumberFromTextBox(TextBoxA, nfi, ErrorProvider1), nfi)
            ElseIf sender Is DecNButton Then
                frm = New Decimali(TipoCifreDecimali.CurvaN, Helper.GetNumberFromTextBox(TextBoxN, nfi, ErrorProvider1), nfi)
            End If
            If frm Is Nothing Then Exit Sub
            Dim risultato As DialogResult = frm.ShowDialog(Me)
            frm.Dispose()
            If risultato = Windows.Forms.DialogResult.OK Then
                If sender Is DecAButton Then
                    ' A value that is not computed keeps its previous text; otherwise it is
                    ' rewritten with the digit count now stored in My.Settings.
                    If Double.IsNaN(_curvasel.a) Then Exit Sub
                    TextBoxA.Text = _curvasel.a.ToString(Helper.StringaFormato(My.Settings.nbDecA), nfi)
                ElseIf sender Is DecNButton Then
                    If Double.IsNaN(_curvasel.n) Then Exit Sub
                    TextBoxN.Text = _curvasel.n.ToString(Helper.StringaFormato(My.Settings.nbDecN), nfi)
                End If
            End If
        End Sub 'DecN_Click

        Private Sub InitlializeControl()
            TextBoxA.Text = ""
            TextBoxN.Text = ""
        End Sub

        Public Sub SetName(ByVal value As String) Implements ICtrl.SetName
            TextBoxNome.Text = value
        End Sub
        Private Sub TextBoxNome_TextChanged(sender As Object, e As EventArgs) Handles TextBoxNome.TextChanged

            ' Each keystroke goes straight into the combination's name, through the BaseObject
            ' cast that exposes Nome.
            CType(_curvasel, BaseObject).Nome = TextBoxNome.Text
        End Sub
        Private Sub ListView1_ItemChecked(sender As Object, e As ItemCheckedEventArgs) Handles ListView1.ItemChecked
            _changedcurva()

        End Sub
        ''' <summary>
        ''' Accepts only a dragged List(Of Object) that is not empty, whose first element is a rain
        ''' curve and which does not contain the combination itself. Only the first element's type
        ''' is tested. Other data formats leave the effect as it arrived.
        ''' </summary>
        Private Sub ListView1_DragOver(sender As Object, e As DragEventArgs) Handles ListView1.DragOver
            If e.Data.GetDataPresent(GetType(List(Of Object))) Then
                Dim senderList As List(Of Object) = CType(e.Data.GetData(GetType(List(Of Object))), List(Of Object))
                If senderList.Count = 0 Then
                    e.Effect = DragDropEffects.None
                    Exit Sub
                End If
                If Not TypeOf (senderList.Item(0)) Is ICurvaPioggia OrElse senderList.Contains(_curvasel) Then
                    e.Effect = DragDropEffects.None
                    Exit Sub
                End If
                e.Effect = DragDropEffects.Copy
            End If

        End Sub
        ''' <summary>
        ''' The whole dropped list goes to AddCurva, and the rows are then rebuilt from Serie rather
        ''' than from the dropped items.
        ''' </summary>
        Private Sub ListView1_DragDrop(sender As Object, e As DragEventArgs) Handles ListView1.DragDrop
            If e.Data.GetDataPresent(GetType(List(Of Object))) Then
                Dim senderList As List(Of Object) = CType(e.Data.GetData(GetType(List(Of Object))), List(Of Object))
                Me._curvasel.AddCurva(senderList)
                ListView1Refill()
            End If
        End Sub

        ''' <summary>
        ''' Rebuilds every row from Serie. The columns are the 1-based position, curve name, weight,
        ''' generic name, A and N. Each row's Tag holds its CurvaPonderata, so the other handlers
        ''' can map rows back to the model. Clearing the list drops the check marks and the
        ''' selection.
        ''' </summary>
        Private Sub ListView1Refill()
            Dim puntilista As ListViewItem
            Dim sub1 As ListViewItem.ListViewSubItem
            ListView1.Items.Clear()
            For Each puntoserie As CurvaPonderata In _curvasel.Serie
                ' Position from IndexOf plus one, so the third entry of Serie shows "3".
                Dim IndexPoint As Integer = 1 + _curvasel.Serie.IndexOf(puntoserie)
                puntilista = New ListViewItem(IndexPoint.ToString())
                puntilista.Tag = puntoserie
                sub1 = New ListViewItem.ListViewSubItem(puntilista, puntoserie.Curva.Nome)
                puntilista.SubItems.Add(sub1)
                sub1 = New ListViewItem.ListViewSubItem(puntilista, puntoserie.Peso.ToString())
                ' The weight cell is keyed "XXX" so that PesoTextBox_TextChanged can update it in
                ' place without rebuilding the rows.
                sub1.Name = "XXX"
                puntilista.SubItems.Add(sub1)
                sub1 = New ListViewItem.ListViewSubItem(puntilista, puntoserie.Curva.NomeGenerico)
                puntilista.SubItems.Add(sub1)

                sub1 = New ListViewItem.ListViewSubItem(puntilista, puntoserie.Curva.a.ToString(Helper.StringaFormato(My.Settings.nbDecA), nfi))
                puntilista.SubItems.Add(sub1)


                sub1 = New ListViewItem.ListViewSubItem(puntilista, puntoserie.Curva.n.ToString(Helper.StringaFormato(My.Settings.nbDecN), nfi))
                puntilista.SubItems.Add(sub1)
                ListView1.Items.Add(puntilista)
            Next
            ' Refreshes the toolbar for the new row count.
            _changedcurva()
        End Sub

        Private Sub BttRimuoviPunto_Click(sender As Object, e As EventArgs) Handles DeleteToolStripButton.Click
            ' Removes every checked entry from the model and then rebuilds once, instead of
            ' editing rows while CheckedItems is being enumerated.
            For Each item As ListViewItem In ListView1.CheckedItems
                Dim listcurva As CurvaPonderata = CType(item.Tag, CurvaPonderata)
                _curvasel.RemoveCurva(listcurva)
            Next
            ListView1Refill()
        End Sub

        Private Sub BttRimuoviTutti_Click(sender As Object, e As EventArgs) Handles DeleteAllToolStripButton.Click
            _curvasel.RemoveAll()
            ListView1.Items.Clear()
        End Sub

        ''' <summary>
        ''' With exactly one row selected, the box shows its weight; writing the text fires
        ''' PesoTextBox_TextChanged, which stores the parsed value back. With zero or several rows
        ''' selected, the box is cleared, and that handler exits at its selection check.
        ''' </summary>
        Private Sub ListView1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListView1.SelectedIndexChanged
            If ListView1.SelectedItems.Count = 1 Then
                Dim curva As CurvaPonderata = CType(ListView1.SelectedItems(0).Tag, CurvaPonderata)
                PesoTextBox.Text = curva.Peso.ToString()
                CalcolaPesoButton.Enabled = True
            Else
                PesoTextBox.Text = String.Empty
                CalcolaPesoButton.Enabled = False
            End If
        End Sub

        ''' <summary>
        ''' Stores the typed weight in the selected entry after CInt turns it into an integer, so
        ''' "42.6" becomes 43. "150" only shows the error and leaves the weight as it was. When
        ''' parsing gives NaN, newvalue keeps its default of 0 and 0 is stored. Only the upper bound
        ''' is tested here.
        ''' </summary>
        Private Sub PesoTextBox_TextChanged(sender As Object, e As EventArgs) Handles PesoTextBox.TextChanged
            If ListView1.SelectedItems.Count <> 1 Then
                Exit Sub
            End If
            ' Clears the previous error first, so a valid entry removes the icon.
            ErrorProvider1.Clear()
            Dim curva As CurvaPonderata
            Dim item As ListViewItem
            item = Me.ListView1.SelectedItems(0)
            curva = CType(item.Tag, CurvaPonderata)
            Dim percentuale As Double = Helper.GetNumberFromTextBox(PesoTextBox, nfi, ErrorProvider1)
            Dim newvalue As Integer
            If Not Double.IsNaN(percentuale) Then newvalue = CInt(percentuale)
            If newvalue > 100 Then
                ErrorProvider1.SetIconAlignment(Me.PesoTextBox, ErrorIconAlignment.MiddleLeft)
                ErrorProvider1.SetError(Me.PesoTextBox, "Value must be between 0 and 100")
            Else
                curva.Peso = newvalue
                item.SubItems("XXX").Text = curva.Peso.ToString()
            End If
        End Sub

        ''' <summary>
        ''' The curves already listed are passed as the preselection. On OK, the combination's set
        ''' is replaced by the dialog's Selezione rather than merged with it.
        ''' </summary>
        Private Sub AggiungiCurvaToolStripButton_Click(sender As Object, e As EventArgs) Handles AddCurveToolStripButton.Click
            Dim frmSelezioneMultipla As SelMultipla
            Dim listacurvesel As List(Of IBaseObject) = New List(Of IBaseObject)()
            For Each item As ListViewItem In Me.ListView1.Items
                Dim listcurva As CurvaPonderata = CType(item.Tag, CurvaPonderata)
                listacurvesel.Add(listcurva.Curva)
            Next
            frmSelezioneMultipla = New SelMultipla(_curvesel, listacurvesel, _curvasel)

            frmSelezioneMultipla.ShowDialog(Me)
            If frmSelezioneMultipla.DialogResult = Windows.Forms.DialogResult.OK Then
                _curvasel.SetInsiemeCurve(frmSelezioneMultipla.Selezione)
                ListView1Refill()
            End If
            frmSelezioneMultipla.Dispose()
        End Sub

        Private Sub CalcolaPesoButton_Click(sender As Object, e As EventArgs) Handles CalcolaPesoButton.Click
            If ListView1.SelectedItems.Count <> 1 Then
                Exit Sub
            End If
            Dim curva As CurvaPonderata = CType(Me.ListView1.SelectedItems(0).Tag, CurvaPonderata)
            _curvasel.CalcolaPeso(curva)
            ' The handler is detached while the computed weight is written, so the text is not
            ' parsed and stored back into the entry. The error icon is cleared afterwards because
            ' the handler did not run.
            RemoveHandler PesoTextBox.TextChanged, AddressOf PesoTextBox_TextChanged
            Me.PesoTextBox.Text = curva.Peso.ToString()
            AddHandler PesoTextBox.TextChanged, AddressOf PesoTextBox_TextChanged
            ErrorProvider1.Clear()

        End Sub

        Private Sub RipartisciPesiButton_Click(sender As Object, e As EventArgs) Handles RipartisciPesiToolStripButton.Click
            _curvasel.RipartisciPesi()
        End Sub

        ''' <summary>
        ''' Resets the chart settings, applies them to the combination, then replaces the chart
        ''' window so that the next draw starts from a new Grafico; disposing the old form also
        ''' closes it if it was open. The notice appears only while MostraAvvisoRipristinoGrafico is
        ''' set.
        ''' </summary>
        Private Sub RipristinaImpostazioniToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RipristinaImpostazioniToolStripMenuItem.Click
            Dim frmNotificaConferma As ConfermaImpGrafico
            _curvasel.ImpostazioniGrafico.Reset()
            _curvasel.SetImpostazioniGrafico()
            _formgraf.Dispose()
            CreateForm()
            If My.Settings.MostraAvvisoRipristinoGrafico Then
                frmNotificaConferma = New ConfermaImpGrafico
                frmNotificaConferma.ShowDialog(Me)
                frmNotificaConferma.Dispose()
            End If
        End Sub


        Private Sub HelpToolStripButton_Click(sender As Object, e As EventArgs) Handles HelpToolStripButton.Click
            Help.ShowHelp(Me, HelpProvider1.HelpNamespace, HelpNavigator.Topic, HelpProvider1.GetHelpKeyword(Me))
        End Sub

#Region "Gestione Eventi Oggetto"
        ''' <summary>
        ''' Clears A and N and refreshes the toolbar; the rows are left as they are.
        ''' </summary>
        Private Sub _CurvaPioggiaAzzerata(ByVal sender As Object, ByVal e As EventArgs)
            Me.ToolStripStatusLabel1.Image = My.Resources.bei
            Me.ToolStripStatusLabel1.Text = ""
            InitlializeControl()
            _changedcurva()
        End Sub
        ''' <summary>
        ''' Shows A and N in the status bar and the boxes with the current digit settings, then
        ''' redraws the chart if its window is open.
        ''' </summary>
        Private Sub _CalcolataCurvaPioggia(ByVal sender As Object, ByVal e As CurvaPioggiaCalcolataEventArgs)
            Me.ToolStripStatusLabel1.Image = My.Resources.beh
            Me.ToolStripStatusLabel1.Text = "A = " & e.a.ToString(Helper.StringaFormato(My.Settings.nbDecA), nfi) &
                "; N=" & e.n.ToString(Helper.StringaFormato(My.Settings.nbDecN), nfi)
            Me.TextBoxA.Text = e.a.ToString(Helper.StringaFormato(My.Settings.nbDecA), nfi)
            Me.TextBoxN.Text = e.n.ToString(Helper.StringaFormato(My.Settings.nbDecN), nfi)
            _changedcurva()
            _updateGraficoCurva()
        End Sub
        Private Sub _CurvaPioggiaErrore(sender As Object, e As CurvaPioggiaErroreEventArgs)
            Me.ToolStripStatusLabel1.Image = My.Resources.bei
            Me.ToolStripStatusLabel1.Text = e.Messaggio
            InitlializeControl()
            _changedcurva()
        End Sub

        ''' <summary>
        ''' Any change to the set of curves rebuilds the rows; the status bar names the operation.
        ''' </summary>
        Private Sub _OperazioniInsiemeCurvaPioggia(sender As Object, e As InsiemeCurvaPioggiaModificatoEventArgs)
            Me.ToolStripStatusLabel1.Image = My.Resources.bej
            Me.ToolStripStatusLabel1.Text = "Operazione sul Grafico: " & e.TipoOperazione.ToString
            ListView1Refill()
        End Sub

        ''' <summary>
        ''' Besides clearing A and N, hides the chart, which has no computed curve to show, and
        ''' rebuilds the rows.
        ''' </summary>
        Private Sub _CurvaNonCalcolata(ByVal sender As Object, ByVal e As CurvaNonCalcolataEventArgs)

            Me.ToolStripStatusLabel1.Image = My.Resources.bei
            Me.ToolStripStatusLabel1.Text = e.Motivo
            InitlializeControl()
            _changedcurva()
            If _formgraf.Visible Then
                _formgraf.Hide()
            End If
            ListView1Refill()

        End Sub
        ''' <summary>
        ''' Only the status bar changes; the list and the boxes keep their state.
        ''' </summary>
        Private Sub _PuntoNonAggiuntoPioggia(ByVal sender As Object, ByVal e As CurvaPioggiaErroreEventArgs)
            Me.ToolStripStatusLabel1.Image = My.Resources.bej
            Me.ToolStripStatusLabel1.Text = "Error Adding Point: " & e.Messaggio
        End Sub
        ''' <summary>
        ''' Toolbar rules: delete-all and weight distribution need at least one row, delete needs a
        ''' checked row, and the chart button needs a computed combination. Called after each change
        ''' that can alter these conditions.
        ''' </summary>
        Private Sub _changedcurva()
            DeleteAllToolStripButton.Enabled = ListView1.Items.Count > 0
            DeleteToolStripButton.Enabled = ListView1.CheckedItems.Count > 0
            GraficoToolStripButton.Enabled = Not (_curvasel Is Nothing OrElse Not _curvasel.CurvaCalcolata)
            RipartisciPesiToolStripButton.Enabled = ListView1.Items.Count > 0
        End Sub


#End Region

        ''' <summary>
        ''' Hides the panel while the combination draws into the shared Grafico, hands the chart
        ''' back to the form and shows the panel again. The window is opened, owned by this control,
        ''' only if it is hidden. UpdateMenu runs on every draw.
        ''' </summary>
        Private Sub GraphSplitButton_ButtonClick(sender As Object, e As EventArgs) Handles GraficoToolStripButton.ButtonClick
            Me._formgraf.PanelGrafico.Hide()
            _curvasel.DisegnaCurva(_grafico)
            _formgraf.Graph = _grafico
            Me._formgraf.PanelGrafico.Show()
            If Not Me._formgraf.Visible Then
                Me._formgraf.Show(Me)
            End If
            _formgraf.UpdateMenu()
        End Sub

        ''' <summary>
        ''' Delete removes only the first selected row, taking it out of the model and the list
        ''' directly, without a rebuild.
        ''' </summary>
        Private Sub ListView_CurvaSelected_KeyDown(sender As Object, e As KeyEventArgs) Handles ListView1.KeyDown
            If Me.ListView1.SelectedItems.Count > 0 Then
                Select Case e.KeyCode
                    Case Keys.Delete
                        Dim listcurve As ListViewItem = Me.ListView1.SelectedItems(0)
                        _curvasel.RemoveCurva(CType(listcurve.Tag, CurvaPonderata))
                        Me.ListView1.Items.Remove(listcurve)
                End Select
            End If
        End Sub

        ''' <summary>
        ''' The combination being edited; it stays Nothing until Curve is assigned.
        ''' </summary>
        Private _curvasel As CombinazioneCurve
    End Class
End Namespace
