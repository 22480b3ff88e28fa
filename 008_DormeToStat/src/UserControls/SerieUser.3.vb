Imports DormeTo.Stat.Dialogs
Imports DormeTo.Stat.Enums
Imports DormeTo.Stat.StatEventArgs

Namespace UserControls
Partial Public Class SerieUser
    Inherits UserControl
#Region " Variables "
#End Region
#Region "Events and declarare"
    Public Delegate Sub StatoSerieModificatoEventHandler(ByVal sender As Object, ByVal e As StatoSerieEventArgs)
#End Region
#Region " Buttons Events "
    Private Sub BeginNewEntry(ByVal sender As Object, ByVal e As EventArgs) Handles NewButton.Click
        ' Makes Confirm append a new value instead of overwriting the current one.
        _isAdding = True
        SerieListBox.SelectedItem = Nothing
        NameTextBox.Text = ""
        NameTextBox.Focus()
        SetControlsEnabled(True)
        Exit Sub
    End Sub
    Private Sub ResetSerie(ByVal sender As Object, ByVal e As EventArgs) Handles ResetButton.Click
        _serie.ResetDati()
        ' False: the values changed, not the item type, so only a list refresh is needed.
        SerieBindingSource.ResetBindings(False)
    End Sub
    Private Sub ShowCurrentValue(ByVal sender As Object, ByVal e As EventArgs) Handles SerieBindingSource.CurrentChanged
        Dim value As Double
        If Not SerieBindingSource Is Nothing AndAlso Not SerieBindingSource.Current Is Nothing Then
            value = Double.Parse(SerieBindingSource.Current.ToString())
            NameTextBox.Text = value.ToString(KeyPressFilter.CreateZeroPrefix(SettingsAccessor.Settings.nbDecDato), _numberFormat)
        End If
    End Sub
    ''' <summary>
    ''' One handler serves four senders. Edit and double-click enter edit mode, Confirm stores the
    ''' typed value, and Cancel discards it and leaves edit mode.
    ''' </summary>
    Private Sub SaveEntry(ByVal sender As Object, ByVal e As EventArgs) Handles EditButton.Click, CancelButton2.Click, ConfirmButton2.Click, SerieListBox.DoubleClick
        If sender Is EditButton OrElse sender Is SerieListBox Then
            SetControlsEnabled(True)
            NameTextBox.Focus()
        ElseIf sender Is ConfirmButton2 Then

            Try
                ' The text is parsed with _numberFormat, the format it was displayed in. On a
                ' FormatException the controls stay in edit mode so the entry can be corrected.
                Dim value As Double = Double.Parse(NameTextBox.Text, _numberFormat)
                If _isAdding Then
                    _serie.AddDato(value)
                    ' The list is rebound before MoveLast so that the appended value exists in the
                    ' binding source and can be selected.
                    SerieBindingSource.ResetBindings(False)
                    _isAdding = False
                    SerieBindingSource.MoveLast()
                Else
                    ' Not adding, so the value at the current list position is overwritten.
                    _serie.ChangeDato(SerieBindingSource.IndexOf(SerieBindingSource.Current), value)
                End If
                SetControlsEnabled(False)
            Catch ex As FormatException
                MessageBox.Show(StringTable.Intern(2694), StringTable.Intern(2715), MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End Try
        ElseIf sender Is CancelButton2 Then
            SetControlsEnabled(False)
            If _isAdding Then
                ' BeginNewEntry cleared the selection, so cancelling an addition reselects the
                ' first value.
                SerieBindingSource.Position = 0
            End If
            ' Redisplays the stored value, discarding whatever was typed.
            ShowCurrentValue(Me, EventArgs.Empty)
            SerieListBox.Focus()
            _isAdding = False
        End If
    End Sub
    ''' <summary>
    ''' While editing, navigation, sorting and the decimals buttons are disabled, so the current
    ''' position cannot move before Confirm or Cancel.
    ''' </summary>
    Private Sub SetControlsEnabled(ByVal editing As Boolean)
        NameTextBox.ReadOnly = Not editing
        EditButton.Enabled = Not editing
        ConfirmButton2.Enabled = editing
        CancelButton2.Enabled = editing
        NavigationBar.Enabled = Not editing
        SerieListBox.Enabled = Not editing
        SortAscButton.Enabled = Not editing
        SortDescButton.Enabled = Not editing
        DecDatoButton.Enabled = Not editing
        ConfirmButton.Enabled = Not editing
        ExportButton.Enabled = Not editing
        PrintButton.Enabled = Not editing
        ImportButton.Enabled = Not editing
        CloseButton.Enabled = Not editing
        DecAsimmetriaButton.Enabled = Not editing
    End Sub
    Private Sub SortSerie(ByVal sender As Object, ByVal e As EventArgs) Handles SortAscButton.Click, SortDescButton.Click
        _serie.Ordina(IIf(sender Is SortAscButton, TipoOrdinamento.Crescente, TipoOrdinamento.Decrescente))
        SerieBindingSource.ResetBindings(False)
    End Sub
    Private Sub RefreshStatistics()
        FirstDetailTextBox.Text = _serie.NumeroDati.ToString
        SommaTextBox.Text = SerieDati.Somma.ToString(KeyPressFilter.CreateZeroPrefix(SettingsAccessor.Settings.nbDecDato), _numberFormat)
        SecondDetailTextBox.Text = _serie.Min.ToString(KeyPressFilter.CreateZeroPrefix(SettingsAccessor.Settings.nbDecMin), _numberFormat)
        ThirdDetailTextBox.Text = _serie.Max.ToString(KeyPressFilter.CreateZeroPrefix(SettingsAccessor.Settings.nbDecMax), _numberFormat)
        FourthDetailTextBox.Text = _serie.Media.ToString(KeyPressFilter.CreateZeroPrefix(SettingsAccessor.Settings.nbDecMedia), _numberFormat)
        FifthDetailTextBox.Text = _serie.Sqm.ToString(KeyPressFilter.CreateZeroPrefix(SettingsAccessor.Settings.nbDecDevStd), _numberFormat)
        SixthDetailTextBox.Text = _serie.CoeffVariazione.ToString(KeyPressFilter.CreateZeroPrefix(SettingsAccessor.Settings.nbDecCoeffVariazione), _numberFormat)
        SeventhDetailTextBox.Text = _serie.CoeffAsimmetria.ToString(KeyPressFilter.CreateZeroPrefix(SettingsAccessor.Settings.nbDecAsimmetria), _numberFormat)
        ' The list uses the same decimals as the value box.
        SerieListBox.FormatString = KeyPressFilter.CreateZeroPrefix(SettingsAccessor.Settings.nbDecDato)
        ' Reformats the current value in case its decimal count changed.
        ShowCurrentValue(Me, EventArgs.Empty)
    End Sub
    ''' <summary>
    ''' Each button opens the decimals dialog for one statistic, passing the value as currently
    ''' displayed, parsed back with _numberFormat.
    ''' </summary>
    Private Sub EditDecimals(ByVal sender As Object, ByVal e As EventArgs) Handles ConfirmButton.Click, ExportButton.Click, PrintButton.Click, ImportButton.Click, CloseButton.Click, DecAsimmetriaButton.Click, DecDatoButton.Click, DecSommaButton.Click
        Dim dialog As Dialogs.Decimali = Nothing
        If sender Is ConfirmButton Then
            dialog = New Dialogs.Decimali(TipoCifreDecimali.Minimo, Double.Parse(SecondDetailTextBox.Text, _numberFormat), _numberFormat)
        ElseIf sender Is ExportButton Then
            dialog = New Dialogs.Decimali(TipoCifreDecimali.Massimo, Double.Parse(ThirdDetailTextBox.Text, _numberFormat), _numberFormat)
        ElseIf sender Is PrintButton Then
            dialog = New Dialogs.Decimali(TipoCifreDecimali.Media, Double.Parse(FourthDetailTextBox.Text, _numberFormat), _numberFormat)
        ElseIf sender Is ImportButton Then
            dialog = New Dialogs.Decimali(TipoCifreDecimali.DevStd, Double.Parse(FifthDetailTextBox.Text, _numberFormat), _numberFormat)
        ElseIf sender Is CloseButton Then
            dialog = New Dialogs.Decimali(TipoCifreDecimali.CoeffVariazione, Double.Parse(SixthDetailTextBox.Text, _numberFormat), _numberFormat)
        ElseIf sender Is DecAsimmetriaButton Then
            dialog = New Dialogs.Decimali(TipoCifreDecimali.Asimmetria, Double.Parse(SeventhDetailTextBox.Text, _numberFormat), _numberFormat)
        ElseIf sender Is DecDatoButton Then
            dialog = New Dialogs.Decimali(TipoCifreDecimali.DatoSerie, Double.Parse(NameTextBox.Text, _numberFormat), _numberFormat)
        ElseIf sender Is DecSommaButton Then
            dialog = New Dialogs.Decimali(TipoCifreDecimali.DatoSerie, Double.Parse(SommaTextBox.Text, _numberFormat), _numberFormat)
        End If

        ' A sender with no matching branch opens no dialog.
        If dialog Is Nothing Then Exit Sub
        dialog.ShowDialog(Me)
        ' On OK every statistic is reformatted, not just the chosen one.
        If dialog.DialogResult = DialogResult.OK Then
            RefreshStatistics()
        End If
    End Sub
    Private Sub AddValueFromInput(ByVal sender As Object, ByVal e As EventArgs) Handles AddFromTextButton.Click
        Dim input As New TextInput
        input.ShowDialog()
        If input.DialogResult = DialogResult.OK Then
            _serie.AddDato(input.RetValues())
        End If
    End Sub
    Private Sub ReplaceValuesFromInput(ByVal sender As Object, ByVal e As EventArgs) Handles ReplaceFromTextButton.Click
        Dim input As New TextInput(_serie.Campione)
        input.ShowDialog()
        If input.DialogResult = DialogResult.OK Then
            ' Unlike AddDato in AddValueFromInput, this replaces all existing values with the
            ' entered ones.
            _serie.EraseAndAdd(input.RetValues())
        End If
    End Sub
#End Region
End Class
End Namespace
