' Lets the user edit one chart axis. Assigning AsseGrafico copies the axis settings into the
' controls and picks min/max editors based on the scale: combo boxes of fixed values for Gumbel
' and logarithmic scales, text boxes for linear ones. Checkbox and dialog handlers write each
' change straight back to the axis. Min, max and tick spacing are validated and stored only when
' the apply button is clicked.
Imports DormeTo.Hydrology.Common.HydrologicGraph.Common
Imports DormeTo.Hydrology.Common.HydrologicGraph.GraphElements
Imports DormeTo.Hydrology.Common.HydrologicGraph.Enums

Namespace UserControls
Public Class UsrAsse

    ''' <summary>
    ''' Axis being edited. The handlers change it in place, and most of them do nothing to the model
    ''' while it is Nothing.
    ''' </summary>
    Private _Asse As GraphElements.Asse

    ''' <summary>
    ''' Setting this refills every control from the new axis. Assigning Nothing leaves the controls
    ''' as they were.
    ''' </summary>
    Public Property AsseGrafico() As GraphElements.Asse
        Get
            Return _Asse
        End Get
        Set(ByVal value As GraphElements.Asse)
            _Asse = value
            VisualizzaAsse()
        End Set
    End Property

    ''' <summary>
    ''' Copies the axis state into the controls. The change handlers are attached only after the
    ''' checkboxes and title box are filled, so filling them does not write values back into the
    ''' axis.
    ''' </summary>
    Private Sub VisualizzaAsse()

        If _Asse IsNot Nothing Then

            LabelTipo.Text = StringLookup.yu(7401) + _Asse.DescrizioneTipo
            LabelScala.Text = StringLookup.yu(7409) + _Asse.DescrizioneTipo
            LabelNumero.Text = StringLookup.yu(7416) + _Asse.DescrizioneTipo
            CheckBoxTitolo.Checked = _Asse.TitoloPresente
            TextBoxTitolo.Text = _Asse.Titolo
            LabelDescrStileTitolo.Text = StringLookup.yu(6021) + _Asse.StileTitolo.DescrizioneStile
            LabelDescrStileTitolo.ForeColor = _Asse.StileTitolo.Colore
            CheckBoxEtichette.Checked = _Asse.EtichettePresenti
            LabelDescrStileEtichette.Text = StringLookup.yu(6021) + _Asse.StileEtichette.DescrizioneStile
            LabelDescrStileEtichette.ForeColor = _Asse.StileEtichette.Colore
            CheckBoxTickP.Checked = _Asse.TickPPresenti
            PanelEsTickP.BackColor = _Asse.ColTickP
            CheckBoxTickS.Checked = _Asse.TickSPresenti
            PanelEsTickS.BackColor = _Asse.ColTickS

            ' Secondary ticks cannot be toggled on a Gumbel y2 axis. Their colour button is usable
            ' only when the checkbox is both enabled and checked.
            CheckBoxTickS.Enabled = Not (_Asse.Scala = ScalaAsse.Gumbel AndAlso _Asse.TipoAsse = Enums.Asse.Assey2)
            ButtonColoreTickS.Enabled = CheckBoxTickS.Enabled AndAlso CheckBoxTickS.Checked
            CheckBoxReverseOrder.Checked = _Asse.ReverseOrder
            ' Reverse order is editable only on a y2 axis that is not Gumbel.
            CheckBoxReverseOrder.Enabled = Not (_Asse.Scala = ScalaAsse.Gumbel OrElse _Asse.TipoAsse <> Enums.Asse.Assey2)

            UsrFormatoNum1.Formato = _Asse.FormatoNumAsse
            UsrFormatoNum1.Enabled = Not (_Asse.Scala = ScalaAsse.Gumbel)
            ' An axis locked to zero keeps its minimum. The apply handler also skips SetMin while
            ' this box is disabled.
            TextBoxMin.Enabled = Not _Asse.LockedToZero
            CaricaValoriCombo()

            AddHandler TextBoxTitolo.TextChanged, AddressOf asse_titolo_textChanged
            AddHandler CheckBoxTitolo.CheckedChanged, AddressOf asse_visualizzazione_titolo_CheckedChanged
            AddHandler CheckBoxEtichette.CheckedChanged, AddressOf checkBoxVisualizzaEtichette_CheckedChanged
            AddHandler CheckBoxTickP.CheckedChanged, AddressOf checkBoxVisualizzaTickP_CheckedChanged
            AddHandler CheckBoxTickS.CheckedChanged, AddressOf checkBoxVisualizzaTickS_CheckedChanged
            AddHandler CheckBoxReverseOrder.CheckedChanged, AddressOf checkBoxReverseOrder_checkedChanged

        End If

    End Sub

    ''' <summary>
    ''' Rebuilds the min/max choices from the axis scale and selects the entries that match the
    ''' current MinValue and MaxValue.
    ''' </summary>
    Private Sub CaricaValoriCombo()
        Dim Min As Object
        Dim Max As Object
        Dim valoreMax As Single
        Dim numero As Integer
        With Me.ComboBoxMin.Items
            .Clear()
            Me.ComboBoxMin.Enabled = True
            With Me.ComboBoxMax.Items
                .Clear()
                Select Case _Asse.Scala
                    Case ScalaAsse.Gumbel, ScalaAsse.Logaritmica
                        If _Asse.Scala = ScalaAsse.Gumbel Then
                            ' A Gumbel y2 axis offers return periods only for the maximum. The
                            ' minimum combo is disabled, so apply never changes the minimum.
                            If _Asse.TipoAsse = Enums.Asse.Assey2 Then
                                Dim y2Gumbel As Integer() = GraphElements.Asse.GumbelReturnPeriods

                                For Each periodo As Integer In y2Gumbel
                                    Me.ComboBoxMax.Items.Add(periodo.ToString(_Asse.FormatoNumAsse.Provider))
                                Next
                                Me.ComboBoxMin.Enabled = False
                            Else

                                ' Other Gumbel axes offer the same probability list for both min
                                ' and max.
                                Dim y1Gumbel As Single() = GraphElements.Asse.GumbelProbs
                                For Each probabilita As Single In y1Gumbel
                                    Me.ComboBoxMin.Items.Add(probabilita.ToString(_Asse.FormatoNumAsse.Provider))
                                    Me.ComboBoxMax.Items.Add(probabilita.ToString(_Asse.FormatoNumAsse.Provider))
                                Next
                            End If
                        Else
                            Dim descrizioneValori As String
                            ' Treats Min and Max as base-10 exponents and adds one extra decade on
                            ' each side. For example, Min=0 and Max=2 give exponents -1 to 3,
                            ' which yields 0.1, 1, 10, 100 and 1000.
                            For numero = CInt(_Asse.Min) - 1 To CInt(_Asse.Max) + 1
                                ' Powers above 1 use one format. For 1 and below, the absolute
                                ' exponent is appended to a different prefix, so 10^-1 gets "1",
                                ' 10^-2 gets "2" and 10^0 gets "0".
                                If Math.Pow(10, numero) > 1 Then
                                    descrizioneValori = StringLookup.yu(7434)
                                Else
                                    descrizioneValori = StringLookup.yu(407) + Math.Abs(numero).ToString
                                End If

                                Me.ComboBoxMin.Items.Add((Math.Pow(10, numero)).ToString(descrizioneValori, _Asse.FormatoNumAsse.Provider))
                                Me.ComboBoxMax.Items.Add((Math.Pow(10, numero)).ToString(descrizioneValori, _Asse.FormatoNumAsse.Provider))
                            Next
                        End If

                        Me.TextBoxMin.Visible = False
                        Me.ComboBoxMin.Visible = True
                        Me.TextBoxMax.Visible = False
                        Me.ComboBoxMax.Visible = True

                        ' Each item is parsed back with the same provider and compared with
                        ' MinValue rounded to 6 decimals, within 0.00001. If no item matches,
                        ' nothing is selected. If several match, the last one wins.
                        For Each Min In Me.ComboBoxMin.Items
                            If Math.Abs(Single.Parse(Min.ToString, _Asse.FormatoNumAsse.Provider) - Math.Round(_Asse.MinValue, 6)) < 0.00001 Then
                                Me.ComboBoxMin.SelectedItem = Min
                            End If
                        Next

                        For Each Max In Me.ComboBoxMax.Items
                            valoreMax = Single.Parse(Max.ToString, _Asse.FormatoNumAsse.Provider)
                            ' Gumbel y2 items are return periods, but MaxValue holds a
                            ' probability. Each item is converted as 1 - 1/T before comparing, so
                            ' T=100 matches a MaxValue of 0.99.
                            If _Asse.Scala = ScalaAsse.Gumbel AndAlso _Asse.TipoAsse = Enums.Asse.Assey2 Then
                                valoreMax = 1 - (1 / valoreMax)
                            End If

                            If Math.Abs(valoreMax - Math.Round(_Asse.MaxValue, 6)) < 0.00001 Then
                                Me.ComboBoxMax.SelectedItem = Max
                            End If
                        Next

                        ' Tick spacing cannot be edited on these scales.
                        Me.TextBoxTickP.Enabled = False
                        Me.TextBoxTickS.Enabled = False

                    Case Else
                        'se scala lineare
                        Me.ComboBoxMin.Visible = False
                        Me.TextBoxMin.Visible = True
                        Me.ComboBoxMax.Visible = False
                        Me.TextBoxMax.Visible = True
                        Me.TextBoxTickP.Enabled = True
                        Me.TextBoxTickS.Enabled = True
                        Me.TextBoxMin.Text = _Asse.MinValue.ToString(FormatoNumerico.PadWithZeros(_Asse.FormatoNumAsse.NumDecimali), _Asse.FormatoNumAsse.Provider)
                        Me.TextBoxMax.Text = _Asse.MaxValue.ToString(FormatoNumerico.PadWithZeros(_Asse.FormatoNumAsse.NumDecimali), _Asse.FormatoNumAsse.Provider)
                        Me.TextBoxTickP.Text = _Asse.TickPValue.ToString(FormatoNumerico.PadWithZeros(_Asse.FormatoNumAsse.NumDecimali), _Asse.FormatoNumAsse.Provider)
                        Me.TextBoxTickS.Text = _Asse.TickSValue.ToString(FormatoNumerico.PadWithZeros(_Asse.FormatoNumAsse.NumDecimali), _Asse.FormatoNumAsse.Provider)
                        ' Min and max accept signed decimals, while tick spacings accept only
                        ' unsigned ones.
                        AddHandler TextBoxMin.KeyPress, AddressOf FormatoNumerico.FilterSignedDecimalKeyPress
                        AddHandler TextBoxMax.KeyPress, AddressOf FormatoNumerico.FilterSignedDecimalKeyPress
                        AddHandler TextBoxTickP.KeyPress, AddressOf FormatoNumerico.FilterDecimalKeyPress
                        AddHandler TextBoxTickS.KeyPress, AddressOf FormatoNumerico.FilterDecimalKeyPress

                End Select
            End With

        End With

    End Sub
    ''' <summary>
    ''' Shared by both style buttons: the sender decides whether the title style or the label style
    ''' is edited.
    ''' </summary>
    Private Sub apriDialogFont(sender As Object, e As EventArgs) Handles ButtonMofificaStileTitolo.Click, ButtonModificaStileEtichette.Click
        Dim ris As System.Windows.Forms.DialogResult
        Dim stile As StileTesto = Nothing
        Dim lbl As Label = Nothing
        If sender Is ButtonMofificaStileTitolo Then
            stile = _Asse.StileTitolo
            lbl = LabelDescrStileTitolo
        ElseIf sender Is ButtonModificaStileEtichette Then
            stile = _Asse.StileEtichette
            lbl = LabelDescrStileEtichette
        End If

        ' The dialog opens with the current font. Only OK writes the chosen font to the style and
        ' refreshes the description label, so Cancel leaves both unchanged.
        FontDialog1.Font = stile.Carattere
        ris = FontDialog1.ShowDialog(Me)

        If ris = DialogResult.OK Then
            stile.Carattere = FontDialog1.Font
            lbl.Text = StringLookup.yu(6021) + stile.DescrizioneStile
        End If

    End Sub

    ''' <summary>
    ''' Same sender dispatch as the font dialog. On OK the chosen colour is stored in the style and
    ''' shown as the label's text colour.
    ''' </summary>
    Private Sub apriDialogColor(sender As Object, e As EventArgs) Handles ButtonColoreTitolo.Click, ButtonColoreEtichette.Click
        Dim stile As StileTesto = Nothing
        Dim lbl As Label = Nothing
        If sender Is ButtonColoreTitolo Then
            stile = _Asse.StileTitolo
            lbl = LabelDescrStileTitolo
        ElseIf sender Is ButtonColoreEtichette Then
            stile = _Asse.StileEtichette
            lbl = LabelDescrStileEtichette
        End If

        ColorDialog1.Color = stile.Colore
        If ColorDialog1.ShowDialog(Me) = DialogResult.OK Then
            stile.Colore = ColorDialog1.Color
            lbl.ForeColor = stile.Colore
        End If
    End Sub

    ''' <summary>
    ''' Enabling or disabling the title also enables or disables its text box and its colour and
    ''' style buttons.
    ''' </summary>
    Private Sub asse_visualizzazione_titolo_CheckedChanged(sender As Object, e As EventArgs)

        If _Asse IsNot Nothing Then _Asse.TitoloPresente = CheckBoxTitolo.Checked
        TextBoxTitolo.Enabled = CheckBoxTitolo.Checked
        ButtonColoreTitolo.Enabled = CheckBoxTitolo.Checked
        ButtonMofificaStileTitolo.Enabled = CheckBoxTitolo.Checked

    End Sub
    ''' <summary>
    ''' Copies the title on every keystroke rather than waiting for the apply button.
    ''' </summary>
    Private Sub asse_titolo_textChanged(sender As Object, e As EventArgs)

        If _Asse IsNot Nothing Then
            _Asse.Titolo = TextBoxTitolo.Text
        End If

    End Sub
    ''' <summary>
    ''' The label colour and style buttons follow the checkbox.
    ''' </summary>
    Private Sub checkBoxVisualizzaEtichette_CheckedChanged(sender As Object, e As EventArgs)

        If _Asse IsNot Nothing Then _Asse.EtichettePresenti = CheckBoxEtichette.Checked
        ButtonColoreEtichette.Enabled = CheckBoxEtichette.Checked
        ButtonModificaStileEtichette.Enabled = CheckBoxEtichette.Checked

    End Sub
    ''' <summary>
    ''' After storing the primary-tick flag, resyncs the secondary checkbox from the model.
    ''' Secondary ticks are then enabled only while primary ticks are shown and the axis is not
    ''' Gumbel y2.
    ''' </summary>
    Private Sub checkBoxVisualizzaTickP_CheckedChanged(sender As Object, e As EventArgs)

        If _Asse IsNot Nothing Then
            _Asse.TickPPresenti = CheckBoxTickP.Checked

            CheckBoxTickS.Checked = _Asse.TickSPresenti

            ' Secondary ticks are only editable while primary ticks are shown, and never on a
            ' Gumbel y2 axis.
            CheckBoxTickS.Enabled = CheckBoxTickP.Checked AndAlso Not (_Asse.Scala = ScalaAsse.Gumbel AndAlso _Asse.TipoAsse = Enums.Asse.Assey2)
        End If
        ButtonColoreTickP.Enabled = CheckBoxTickP.Checked

    End Sub
    ''' <summary>
    ''' Stores the flag, then lets the colour button follow the checkbox.
    ''' </summary>
    Private Sub checkBoxVisualizzaTickS_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxTickS.CheckedChanged

        If _Asse IsNot Nothing Then
            _Asse.TickSPresenti = CheckBoxTickS.Checked
        End If
        ButtonColoreTickS.Enabled = CheckBoxTickS.Checked

    End Sub

    ''' <summary>
    ''' Writes the reverse-order flag to the axis.
    ''' </summary>
    Private Sub checkBoxReverseOrder_checkedChanged(sender As Object, e As EventArgs)
        If _Asse Is Nothing Then Return
        _Asse.ReverseOrder = CheckBoxReverseOrder.Checked
    End Sub
    ''' <summary>
    ''' controlla la validità del massimo e minimo dell'asse sulla base anche della scala assegnata
    ''' alla validazione del massimo e minimo
    ''' </summary>
    Private Sub buttonApplicaValori_Click(sender As Object, e As EventArgs) Handles ButtonApplicaValori.Click
        ' Every check ends the method at its first failure. No axis value is written until all
        ' checks for the scale have passed.
        Dim tickP As Double
        Dim tickS As Double
        Dim max As Double
        Dim min As Double
        ' Clears error marks left by an earlier attempt.
        ErrorProvider1.Clear()
        Select Case _Asse.Scala
            Case ScalaAsse.Gumbel, ScalaAsse.Logaritmica

                min = FormatoNumerico.ParseControlValue(ComboBoxMin, _Asse.FormatoNumAsse.Provider, Me.ErrorProvider1)
                max = FormatoNumerico.ParseControlValue(ComboBoxMax, _Asse.FormatoNumAsse.Provider, Me.ErrorProvider1)
                ' Min and max are compared as entered. For a Gumbel y2 axis, that means the max is
                ' still a return period at this point.
                If max < min Then
                    Me.emettiErrore(ComboBoxMin, StringLookup.yu(7437))
                    Me.emettiErrore(ComboBoxMax, StringLookup.yu(7479))
                    Exit Sub
                End If
                If ComboBoxMin.Enabled Then
                    _Asse.SetMin(min)
                End If
                ' Converts the return period to the stored probability, for example T=50 gives
                ' 0.98.
                If _Asse.Scala = ScalaAsse.Gumbel AndAlso _Asse.TipoAsse = Enums.Asse.Assey2 Then
                    max = 1 - 1 / max
                End If
                _Asse.SetMax(max)

            Case Else

                min = FormatoNumerico.ParseControlValue(TextBoxMin, _Asse.FormatoNumAsse.Provider, Me.ErrorProvider1)
                max = FormatoNumerico.ParseControlValue(TextBoxMax, _Asse.FormatoNumAsse.Provider, Me.ErrorProvider1)
                tickP = FormatoNumerico.ParseControlValue(TextBoxTickP, _Asse.FormatoNumAsse.Provider, Me.ErrorProvider1)
                tickS = FormatoNumerico.ParseControlValue(TextBoxTickS, _Asse.FormatoNumAsse.Provider, Me.ErrorProvider1)
                If max < min Then
                    Me.emettiErrore(TextBoxMin, StringLookup.yu(7437))
                    Me.emettiErrore(TextBoxMax, StringLookup.yu(7479))
                    Exit Sub
                End If

                ' Secondary spacing may not exceed primary spacing.
                If tickS > tickP Then
                    Me.emettiErrore(TextBoxTickP, StringLookup.yu(7519))
                    Me.emettiErrore(TextBoxTickS, StringLookup.yu(7609))
                    Exit Sub
                End If

                ' Together with the next check, primary spacing must lie between 1/20 and 1/2 of
                ' the range. For min=0 and max=100, that means 5 to 50.
                If tickP > (max - min) / 2 Then
                    Me.emettiErrore(TextBoxTickP, StringLookup.yu(7701))
                    Exit Sub
                End If
                If tickP < (max - min) / 20 Then
                    Me.emettiErrore(TextBoxTickP, StringLookup.yu(7762))
                    Exit Sub
                End If

                ' Secondary spacing must be at least a tenth of primary spacing, so tickP=10
                ' allows tickS from 1 to 10.
                If tickS < tickP / 10 Then
                    Me.emettiErrore(TextBoxTickS, StringLookup.yu(7824))
                    Exit Sub
                End If
                ' A disabled min box means the axis is locked to zero, so its minimum is left
                ' unchanged.
                If TextBoxMin.Enabled Then
                    _Asse.SetMin(min)
                End If

                _Asse.SetMax(max)
                _Asse.TickP = tickP
                _Asse.TickS = tickS

        End Select

    End Sub
    ''' <summary>
    ''' Marks the control with the message and sets a padding of 2 between the control and the icon.
    ''' </summary>
    Private Sub emettiErrore(ByVal ctrl As Control, stringhe As String)
        ErrorProvider1.SetIconPadding(ctrl, 2)
        ErrorProvider1.SetError(ctrl, stringhe)
    End Sub


    ''' <summary>
    ''' The sender selects the primary or secondary tick colour. Cancel exits without changes. On OK
    ''' the colour is stored and its sample panel is repainted.
    ''' </summary>
    Private Sub modificaComponenteColore(sender As Object, e As EventArgs) Handles ButtonColoreTickP.Click, ButtonColoreTickS.Click
        If sender Is ButtonColoreTickP Then
            ColorDialog1.Color = _Asse.ColTickP
            If ColorDialog1.ShowDialog(Me) <> DialogResult.OK Then Exit Sub
            _Asse.ColTickP = ColorDialog1.Color
            PanelEsTickP.BackColor = _Asse.ColTickP
        Else
            ColorDialog1.Color = _Asse.ColTickS
            If ColorDialog1.ShowDialog(Me) <> DialogResult.OK Then Exit Sub
            _Asse.ColTickS = ColorDialog1.Color
            PanelEsTickS.BackColor = _Asse.ColTickS
        End If
    End Sub

End Class
End Namespace
