Imports DormeTo.Hydrology.Common.HydrologicGraph.Enums
Imports DormeTo.Hydrology.Common.HydrologicGraph.GraphElements

Namespace UserControls
    ''' <summary>
    ''' Settings panel bound to one Serie. Each control edit is written straight back to the bound
    ''' series. When no series is bound, the handlers and the drawing code do nothing.
    ''' </summary>
    Public Class UsrSerie
        Dim _sDati As Serie
        ''' <summary>
        ''' Holds the HatchStyle values in the same order as the combo items, so a combo index is
        ''' also an index into this array.
        ''' </summary>
        Dim _HStyles As Array

        ''' <summary>
        ''' Gets or sets the serie data associated to this control
        ''' </summary>
        Public Property SerieDati() As Serie
            Get
                Return _sDati
            End Get
            Set(ByVal value As Serie)
                _sDati = value
                ' Assigning Nothing leaves the controls as they are, because _UpdateControls exits
                ' when no series is bound.
                Me._UpdateControls()
            End Set
        End Property

        'Load available hatchstyles
        Private Sub _InitializeHStiles()
            'Set DrawMode for items of the combobox
            HatchStyleBox.DrawMode = DrawMode.OwnerDrawFixed

            'Load hatch styles
            Dim vArNames() As String = System.Enum.GetNames(GetType(System.Drawing.Drawing2D.HatchStyle))
            ' Items are added in the order Enum.GetNames returns them. GetValues returns the
            ' values in that same order, which keeps combo index i matched to _HStyles(i).
            HatchStyleBox.Items.Clear()
            For i As Int32 = 0 To UBound(vArNames)
                HatchStyleBox.Items.Add(vArNames(i))
            Next
            _HStyles = System.Enum.GetValues(GetType(System.Drawing.Drawing2D.HatchStyle))

            ' ItemHeight only applies with OwnerDrawFixed. Each 24-pixel row leaves a
            ' 20-pixel-high swatch after the Inflate(-16, -2) in the DrawItem handler.
            HatchStyleBox.ItemHeight = 24

            'Select the hatch style of the serie
            If Not _sDati Is Nothing Then
                ' HatchStyle has alias names that share a value, so IndexOf selects the first
                ' entry with that value. It returns -1 when the value is not found, which clears
                ' the selection.
                HatchStyleBox.SelectedIndex = Array.IndexOf(_HStyles, _sDati.Motivo)
            End If
        End Sub
        ''' <summary>
        ''' Update controls with serie's data values
        ''' </summary>
        Private Sub _UpdateControls()
            'If there aren't associated data, exit
            If _sDati Is Nothing Then Exit Sub

            ' Detach the handlers so that filling the controls does not write back to the series.
            RemoveHandler NameBox.TextChanged, AddressOf Me.NameBox_TextChanged
            RemoveHandler HatchStyleBox.SelectedIndexChanged, AddressOf Me.ComboBoxHatchStyle_SelectedIndexChanged
            RemoveHandler LabelsCheckBox.CheckedChanged, AddressOf Me.CheckBoxLabels_CheckedChanged
            RemoveHandler CircleRadioButton.CheckedChanged, AddressOf Me.RadioButtonSymbol_CheckedChanged
            RemoveHandler SquareRadioButton.CheckedChanged, AddressOf Me.RadioButtonSymbol_CheckedChanged
            RemoveHandler IndicatorSizeUpDown.ValueChanged, AddressOf Me.NumericUpDownDimIndicatore_ValueChanged
            RemoveHandler LineWidthUpDown.ValueChanged, AddressOf Me.NumericUpDownLineThickness_ValueChanged
            RemoveHandler BarWidthUpDown.Scroll, AddressOf Me.NumericUpDownLarghIstogramma_Scroll
            RemoveHandler MarkersRadio.CheckedChanged, AddressOf Me.RadioButtonType_CheckedChanged
            RemoveHandler LinesRadio.CheckedChanged, AddressOf Me.RadioButtonType_CheckedChanged
            RemoveHandler LinesWithMarkersRadio.CheckedChanged, AddressOf Me.RadioButtonType_CheckedChanged

            'Update hatchstyle controls
            Me._InitializeHStiles()

            'Update value controls
            NameBox.Text = _sDati.NomeSerie
            NumberFormatControl.Formato = _sDati.FormatoNumEtichette
            LabelsCheckBox.Checked = _sDati.DrawLabels

            LabelStyleDescription.Text = "stile_" + _sDati.StileEtichette.DescrizioneStile
            LabelStyleDescription.ForeColor = _sDati.StileEtichette.Colore

            CircleRadioButton.Checked = (_sDati.SimboloIndicatore = TipoSimbolo.Cerchio)
            SquareRadioButton.Checked = (_sDati.SimboloIndicatore = TipoSimbolo.Quadrato)
            ' NumericUpDown.Value throws when given a value outside Minimum..Maximum. The ranges
            ' are 4-20 for indicator size, 1-5 for line width and 30-100 for the bar factor.
            IndicatorSizeUpDown.Value = CDec(_sDati.DimIndicatore)
            LineWidthUpDown.Value = CDec(_sDati.SpessoreLinea)
            BarWidthUpDown.Value = CDec(_sDati.FattoreLarghIstogramma)
            BackgroundPanel.BackColor = _sDati.ColSfondo
            ForegroundPanel.BackColor = _sDati.ColPrimoPiano

            ' A histogram series has the whole type group disabled, so its type cannot be changed
            ' here. For other types only the histogram option is disabled, so histogram cannot be
            ' chosen.
            If _sDati.Tipo = TipoSerie.Istogramma Then
                TypeGroupBox.Enabled = False
                HistogramRadioButton.Checked = True
            Else
                TypeGroupBox.Enabled = True
                MarkersRadio.Checked = (_sDati.Tipo = TipoSerie.Punti)
                LinesRadio.Checked = (_sDati.Tipo = TipoSerie.Linee)
                LinesWithMarkersRadio.Checked = (_sDati.Tipo = TipoSerie.LineeConIndicatori)
                HistogramRadioButton.Enabled = False
            End If

            Me._UpdateGroupBoxLineaSpt()
            ' These handlers are attached only after the controls are filled, so filling them
            ' does not write back to the series through these handlers.
            AddHandler NameBox.TextChanged, AddressOf Me.NameBox_TextChanged
            AddHandler HatchStyleBox.SelectedIndexChanged, AddressOf Me.ComboBoxHatchStyle_SelectedIndexChanged
            AddHandler LabelsCheckBox.CheckedChanged, AddressOf Me.CheckBoxLabels_CheckedChanged
            AddHandler CircleRadioButton.CheckedChanged, AddressOf Me.RadioButtonSymbol_CheckedChanged
            AddHandler SquareRadioButton.CheckedChanged, AddressOf Me.RadioButtonSymbol_CheckedChanged
            AddHandler IndicatorSizeUpDown.ValueChanged, AddressOf Me.NumericUpDownDimIndicatore_ValueChanged
            AddHandler LineWidthUpDown.ValueChanged, AddressOf Me.NumericUpDownLineThickness_ValueChanged
            AddHandler BarWidthUpDown.Scroll, AddressOf Me.NumericUpDownLarghIstogramma_Scroll
            AddHandler MarkersRadio.CheckedChanged, AddressOf Me.RadioButtonType_CheckedChanged
            AddHandler LinesRadio.CheckedChanged, AddressOf Me.RadioButtonType_CheckedChanged
            AddHandler LinesWithMarkersRadio.CheckedChanged, AddressOf Me.RadioButtonType_CheckedChanged

        End Sub
        Private Sub NameBox_TextChanged(ByVal sender As Object, ByVal e As EventArgs)
            'If there aren't associated data, exit
            If Not _sDati Is Nothing Then
                'Update property
                _sDati.NomeSerie = NameBox.Text
            End If
        End Sub
        Private Sub CboFormatoNomeGrandezza_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles HatchStyleBox.DrawItem
            'If there aren't associated data, exit
            If _sDati Is Nothing Then Exit Sub

            'Draw rectangle background for selected item
            Dim r As Rectangle = e.Bounds
            If (e.State And DrawItemState.Selected) = DrawItemState.Selected Then
                e.Graphics.FillRectangle(SystemBrushes.Highlight, r)
            ElseIf Not ((e.State And DrawItemState.Selected) = DrawItemState.Selected) Then
                e.Graphics.FillRectangle(SystemBrushes.Window, r)
            End If
            ' The swatch is shrunk inside the item bounds. For example, 121x24 bounds become an
            ' 89x20 swatch offset by 16 and 2.
            r.Inflate(-16, -2)

            'Draw sample serie
            Dim anExampleBrush As System.Drawing.Drawing2D.HatchBrush
            ' The swatch uses the series' current foreground and background colours, so the list
            ' must be repainted when either colour changes.
            anExampleBrush = New System.Drawing.Drawing2D.HatchBrush(CType(CInt(_HStyles.GetValue(e.Index)), System.Drawing.Drawing2D.HatchStyle), _sDati.ColPrimoPiano, _sDati.ColSfondo)
            e.Graphics.FillRectangle(anExampleBrush, r)
            anExampleBrush.Dispose()

            'Draw rectangle
            e.Graphics.DrawRectangle(Pens.Black, r)
        End Sub
        Private Sub ComboBoxHatchStyle_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs)
            'If there aren't associated data, exit
            If Not _sDati Is Nothing Then
                'Update property
                _sDati.Motivo = CType(_HStyles.GetValue(Me.HatchStyleBox.SelectedIndex), System.Drawing.Drawing2D.HatchStyle)
            End If
        End Sub
        ''' <summary>
        ''' Show ColorDialog box and update property
        ''' </summary>
        ''' <remarks>Show ColorDialog box and update property</remarks>
        Private Sub ButtonMotifPrimoPianoColore_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BackColorButton.Click, ForeColorButton.Click
            'If there are associated data, update, otherwise exit
            If Not _sDati Is Nothing Then
                Select Case True
                    ' Select Case True runs the first case that is True. Any sender other than
                    ' BackColorButton is treated as the foreground button.
                    Case sender Is BackColorButton 'Background Serie Color
                        ColorDialog.Color = _sDati.ColSfondo                     'set initial value 
                        Select Case True
                            Case ColorDialog.ShowDialog(Me) = Windows.Forms.DialogResult.OK
                                _sDati.ColSfondo = ColorDialog.Color             'Update property
                                Me.BackgroundPanel.BackColor = _sDati.ColSfondo
                            Case Else
                        End Select
                    Case Else 'Foreground Serie Color
                        ColorDialog.Color = _sDati.ColPrimoPiano                     'set initial value 

                        Select Case True
                            Case ColorDialog.ShowDialog(Me) = Windows.Forms.DialogResult.OK
                                _sDati.ColPrimoPiano = ColorDialog.Color                                       'Update property
                                Me.ForegroundPanel.BackColor = _sDati.ColPrimoPiano
                            Case Else
                        End Select
                End Select
                ' Repaints the hatch samples with the current colours. It also runs when the
                ' dialog was cancelled.
                Me.HatchStyleBox.Refresh()
            End If

        End Sub

        Private Sub ButtonStileEtichetta_Click(ByVal sender As Object, ByVal e As EventArgs) Handles LabelStyleButton.Click
            'If there are associated data, update, otherwise exit
            If Not _sDati Is Nothing Then
                ' The dialog starts from the current font. Cancel leaves the series unchanged.
                FontDialog.Font = _sDati.StileEtichette.Carattere 'Set initial value
                Select Case True
                    Case FontDialog.ShowDialog(Me) = Windows.Forms.DialogResult.OK
                        _sDati.StileEtichette.Carattere = FontDialog.Font  'Update property
                        Me.LabelStyleDescription.Text = "stile_" + _sDati.StileEtichette.DescrizioneStile  'Update sample label text
                    Case Else
                End Select


            End If
        End Sub

        Private Sub ButtonFrontColor_Click(ByVal sender As Object, ByVal e As EventArgs) Handles LabelColorButton.Click
            'If there are associated data, update, otherwise exit
            If Not _sDati Is Nothing Then
                ColorDialog.Color = _sDati.StileEtichette.Colore               'Set initial value

                Select Case True
                    Case ColorDialog.ShowDialog(Me) = Windows.Forms.DialogResult.OK
                        _sDati.StileEtichette.Colore = ColorDialog.Color       'Update property
                        Me.LabelStyleDescription.ForeColor = _sDati.StileEtichette.Colore     'Update sample label color
                    Case Else
                End Select

            End If
        End Sub

        Private Sub RadioButtonSymbol_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SquareRadioButton.CheckedChanged, CircleRadioButton.CheckedChanged
            'If there aren't associated data, exit
            If Not _sDati Is Nothing Then
                'Update property
                If CircleRadioButton.Checked Then
                    ' Any state other than Circle being checked writes Square. Both buttons raise
                    ' CheckedChanged on a switch, and each call writes the same result.
                    _sDati.SimboloIndicatore = TipoSimbolo.Cerchio
                Else
                    _sDati.SimboloIndicatore = TipoSimbolo.Quadrato
                End If
            End If
        End Sub

        Private Sub NumericUpDownDimIndicatore_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
            'If there aren't associated data, exit
            If Not _sDati Is Nothing Then
                'Update property
                _sDati.DimIndicatore = Convert.ToInt32(IndicatorSizeUpDown.Value)
            End If
        End Sub

        ''' <summary>
        ''' Syncs the label controls' enabled state on load. With no series bound, this call does
        ''' nothing.
        ''' </summary>
        Private Sub UsrSerie_Load() Handles MyBase.Load
            'Initialize label controls state
            Me.CheckBoxLabels_CheckedChanged(Me, EventArgs.Empty)
        End Sub

        Private Sub NumericUpDownLineThickness_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
            'If there aren't associated data, exit
            If Not _sDati Is Nothing Then
                'Update property
                _sDati.SpessoreLinea = Convert.ToInt32(LineWidthUpDown.Value)
            End If
        End Sub

        Private Sub NumericUpDownLarghIstogramma_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BarWidthUpDown.ValueChanged
            'If there aren't associated data, exit
            If Not _sDati Is Nothing Then
                'Update property
                _sDati.FattoreLarghIstogramma = Convert.ToInt32(BarWidthUpDown.Value)
            End If
        End Sub

        Private Sub RadioButtonType_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
            'If there aren't associated data, exit
            If Not _sDati Is Nothing AndAlso CType(sender, RadioButton).Checked Then
                Select Case True
                    ' The handler tests Checked, so it acts only for the radio being checked,
                    ' not for the one being cleared.
                    Case sender Is MarkersRadio
                        _sDati.CambiaTipo(TipoSerie.Punti)
                    Case sender Is LinesRadio
                        _sDati.CambiaTipo(TipoSerie.Linee)
                    Case Else
                        _sDati.CambiaTipo(TipoSerie.LineeConIndicatori)
                End Select
                ' The enabled state must be recomputed after CambiaTipo, because it depends on the
                ' new Tipo.
                Me._UpdateGroupBoxLineaSpt()
            End If
        End Sub

        ''' <summary>
        ''' Requires _sDati to be set. Every caller checks for Nothing first.
        ''' </summary>
        Private Sub _UpdateGroupBoxLineaSpt()
            LineWidthUpDown.Enabled = (_sDati.Tipo = TipoSerie.Linee) OrElse _
            (_sDati.Tipo = TipoSerie.LineeConIndicatori)
            IndicatorGroupBox.Enabled = (_sDati.Tipo = TipoSerie.LineeConIndicatori) OrElse _
            (_sDati.Tipo = TipoSerie.Punti)


            ' The hatch pattern and back colour are disabled only for the plain Lines type. The
            ' bar factor is enabled only for histograms.
            HatchStyleBox.Enabled = Not (_sDati.Tipo = TipoSerie.Linee)
            BarWidthUpDown.Enabled = (_sDati.Tipo = TipoSerie.Istogramma)
            BackColorButton.Enabled = Not (_sDati.Tipo = TipoSerie.Linee)

        End Sub

        Private Sub CheckBoxLabels_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

            'If there aren't associated data, exit
            If Not _sDati Is Nothing Then
                'Update label controls state
                _sDati.DrawLabels = LabelsCheckBox.Checked
                ' The label colour, font and number format stay editable only while labels are
                ' drawn.
                LabelColorButton.Enabled = LabelsCheckBox.Checked
                LabelStyleButton.Enabled = LabelsCheckBox.Checked
                NumberFormatControl.Enabled = LabelsCheckBox.Checked
            End If
        End Sub
    End Class
End Namespace
