' A Windows Forms control that shows a numeric series in a list bound through SerieBindingSource,
' lets the user add, edit, delete, sort or reset its values, and shows summary statistics next to
' it. Setting SerieDati binds the series' Campione collection to the list and navigation bar, then
' computes and displays the statistics. Each edit goes through a Serie method and is followed by
' ResetBindings, so the list rereads the collection. The _isAdding flag and SetControlsEnabled
' together switch the control between browsing and editing. Every number is formatted and parsed
' with _numberFormat, using decimal counts read from the settings.
Imports System.Globalization
Imports Undo
Imports Utility
Imports DormeTo.Stat.Serie
Imports DormeTo.Stat.StatEventArgs
Imports DormeTo.Stat.Delegates
Imports DormeTo.Stat.Dialogs
Imports DormeTo.Stat.Enums
Namespace UserControls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class SerieUser
    Inherits System.Windows.Forms.UserControl

    'UserControl esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base class is disposed even if disposing the designer
        ' components throws.
        Try
            If disposing AndAlso _components IsNot Nothing Then
                _components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Richiesto da Progettazione Windows Form
    Private _components As System.ComponentModel.IContainer

    Friend WithEvents DecAsimmetriaButton As System.Windows.Forms.Button
    Friend WithEvents EditButton As Button
    Friend WithEvents DecDatoButton As Button
    Friend WithEvents TableLayoutPanel3 As TableLayoutPanel
    Friend WithEvents SortAscButton As Button
    Friend WithEvents SortDescButton As Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents TableLayoutPanel4 As TableLayoutPanel
    Friend WithEvents TableLayoutPanel5 As TableLayoutPanel
    Friend WithEvents Label10 As Label
    Friend WithEvents SommaTextBox As TextBox
    Friend WithEvents DecSommaButton As Button
    Friend WithEvents AddDatiToolStripButton As ToolStripButton
    Friend WithEvents EditDatiToolStripButton As ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ConfirmButton2 As System.Windows.Forms.Button
    Friend WithEvents CancelButton2 As System.Windows.Forms.Button

#Region "Variabili"
    Private _serie As Serie
    ''' <summary>
    ''' Imposta il formato numerico per i dati inseriti,
    ''' in questo caso senza separatore di migliaia
    ''' e con il punto decimale
    ''' </summary>
    ''' <remarks></remarks>
    Private _numberFormat As NumberFormatInfo
    ''' <summary>
    ''' True from an AddButton click until the entry is confirmed or cancelled; it tells
    ''' ConfirmButton2 whether to call AddDato or ChangeDato.
    ''' </summary>
    Private _isAdding As Boolean = False
    ''' <summary>
    ''' Raised again by this control each time the series reports a state change through the
    ''' delegate set in SetStatisticsHandler.
    ''' </summary>
    Public Event StatoSerieModificato As StatoSerieModificatoEventHandler
#End Region
#Region "New"
    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()


        ' Aggiungi qualsiasi inizializzazione dopo la chiamata a InitializeComponent().
        _numberFormat = New NumberFormatInfo
        ' With no group separator and the invariant '.', 1234.5 is shown as "1234.5" rather than
        ' "1,234.5", whatever the current culture.
        _numberFormat.NumberGroupSeparator = ""
        _numberFormat.NumberDecimalSeparator = NumberFormatInfo.InvariantInfo.NumberDecimalSeparator
        ' The list formats its items with the same NumberFormatInfo as the text boxes, so both
        ' show the same separators.
        SerieListBox.FormatInfo = _numberFormat

    End Sub
#End Region
#Region "Eventi"
#End Region
#Region "Proprietà"
    Public Property SerieDati() As Serie
        Get
            Return _serie

        End Get
        Set(ByVal value As Serie)
            _serie = value
            ' Rebinding on every assignment keeps the list, navigation bar and statistics in step
            ' with the new series.
            BindSerieData()
        End Set
    End Property
#End Region

#Region "Metodi"
    Private Sub ConfigureControls(ByVal sender As Object, ByVal e As System.EventArgs)
        SerieListBox.FormatString = KeyPressFilter.CreateZeroPrefix(SettingsAccessor.Settings.nbDecDato)
        AddHandler NameTextBox.KeyPress, AddressOf KeyPressFilter.AllowOnlyNumeric
    End Sub

    Private Sub SetStatisticsHandler(ByVal enabled As Boolean)
        If Not _serie Is Nothing Then
            ' The delegate is assigned to the series' StatoSerie property, indexed by the flag, so
            ' the series can call RaiseStatoSerieModificato.
            _serie.StatoSerie(enabled) = New StatoSerieDelegate(AddressOf RaiseStatoSerieModificato)
        End If
    End Sub

    Private Sub BindSerieData()
        ' A Nothing series leaves the current bindings and displayed values unchanged.
        If Not _serie Is Nothing Then
            ConfirmButton2.Enabled = False
            CancelButton2.Enabled = False
            SetStatisticsHandler(False)
            ' The list and navigation bar share one BindingSource, so moving in either one moves
            ' Position, which the delete and edit handlers use as the data index.
            SerieBindingSource.DataSource = _serie.Campione
            NavigationBar.BindingSource = SerieBindingSource
            SerieListBox.DataSource = SerieBindingSource
            ' Statistics are computed on the series before RefreshStatistics reads them into the
            ' text boxes.
            _serie.StatisticheCampione()
            RefreshStatistics()
        End If
    End Sub

    Private Sub HandleSerieDataChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        SetStatisticsHandler(True)
    End Sub

    Private Sub RaiseStatoSerieModificato(ByVal sender As Object, ByVal e As DormeTo.Stat.StatEventArgs.StatoSerieEventArgs)
        RaiseEvent StatoSerieModificato(sender, e)
        ' The list is rebound and the statistics redrawn after the event is raised, so they show
        ' the series' latest values.
        SerieBindingSource.ResetBindings(False)
        RefreshStatistics()
    End Sub

#Region "Modifica/Lettura scrittura txt"
    Private Sub LoadOrSaveText(ByVal sender As Object, ByVal e As System.EventArgs) Handles SaveButton.Click, CancelButton.Click
        If sender Is SaveButton Then
            _serie.LeggiTxt()
        Else
            _serie.SalvaTxt()
        End If
    End Sub
#End Region
#Region "Rimuovi dato"

    Private Sub RemoveCurrentDato(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteButton.Click
        ' Removes the value at the current Position; the reset then makes the list drop the
        ' removed row.
        _serie.RemoveDato(SerieBindingSource.Position)
        SerieBindingSource.ResetBindings(False)
    End Sub
#End Region
#End Region
#Region " Variables "
#End Region
#Region "Events and declarare"
    Public Delegate Sub StatoSerieModificatoEventHandler(ByVal sender As Object, ByVal e As StatoSerieEventArgs)
#End Region
#Region " Buttons Events "
    Private Sub BeginNewEntry(ByVal sender As Object, ByVal e As EventArgs) Handles AddButton.Click
        _isAdding = True
        ' Clears the selection and the text box so the user types a new value rather than editing
        ' the selected one.
        SerieListBox.SelectedItem = Nothing
        NameTextBox.Text = ""
        NameTextBox.Focus()
        SetControlsEnabled(True)
        Exit Sub
    End Sub
    Private Sub ResetSerie(ByVal sender As Object, ByVal e As EventArgs) Handles RefreshButton.Click
        _serie.ResetDati()
        SerieBindingSource.ResetBindings(False)
    End Sub
    Private Sub ShowCurrentValue(ByVal sender As Object, ByVal e As EventArgs) Handles SerieBindingSource.CurrentChanged
        Dim value As Double
        If Not SerieBindingSource Is Nothing AndAlso Not SerieBindingSource.Current Is Nothing Then
            ' The current item is parsed back to a Double so that it can be reformatted with the
            ' configured number of decimals.
            value = Double.Parse(SerieBindingSource.Current.ToString())
            NameTextBox.Text = value.ToString(KeyPressFilter.CreateZeroPrefix(SettingsAccessor.Settings.nbDecDato), _numberFormat)
        End If
    End Sub
    Private Sub SaveEntry(ByVal sender As Object, ByVal e As EventArgs) Handles EditButton.Click, CancelButton2.Click, ConfirmButton2.Click, SerieListBox.DoubleClick
        If sender Is EditButton OrElse sender Is SerieListBox Then
            SetControlsEnabled(True)
            NameTextBox.Focus()
        ElseIf sender Is ConfirmButton2 Then

            Try
                ' On a FormatException the handler exits before SetControlsEnabled(False), so the
                ' control stays in edit mode and the user can correct the text.
                Dim value As Double = Double.Parse(NameTextBox.Text, _numberFormat)
                If _isAdding Then
                    _serie.AddDato(value)
                    ' The reset makes the list include the added value before MoveLast selects the
                    ' last row.
                    SerieBindingSource.ResetBindings(False)
                    _isAdding = False
                    SerieBindingSource.MoveLast()
                Else
                    ' Position cannot change during an edit, because SetControlsEnabled disables
                    ' the list and navigation bar, so it still points at the value being edited.
                    _serie.ChangeDato(SerieBindingSource.Position, value)
                End If
                SetControlsEnabled(False)
            Catch ex As FormatException
                MessageBox.Show(StringTable.Intern(2694), StringTable.Intern(2715), MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End Try
        ElseIf sender Is CancelButton2 Then
            SetControlsEnabled(False)
            If _isAdding Then
                ' Cancelling an add goes back to the first row, because the selection was cleared
                ' when the add began.
                SerieBindingSource.Position = 0
            End If
            ' Reloads the text box from the current item, discarding whatever was typed.
            ShowCurrentValue(Me, EventArgs.Empty)
            SerieListBox.Focus()
            _isAdding = False
        End If
    End Sub
    ''' <summary>
    ''' Editing makes the value box writable and leaves only confirm and cancel enabled; browsing
    ''' does the reverse. Locking navigation keeps the bound Position fixed while a value is typed.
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
        ' IIf chooses Crescente for SortAscButton and Decrescente for the other sort button; the
        ' reset then redraws the list in the new order.
        _serie.Ordina(IIf(sender Is SortAscButton, TipoOrdinamento.Crescente, TipoOrdinamento.Decrescente))
        SerieBindingSource.ResetBindings(False)
    End Sub
    ''' <summary>
    ''' Each statistic uses its own decimal count from the settings, so changing one count changes
    ''' only its box. The list format is applied again and the current value redrawn, so a changed
    ''' data decimal count reaches them too.
    ''' </summary>
    Private Sub RefreshStatistics()
        FirstDetailTextBox.Text = _serie.NumeroDati.ToString
        ' Requires _serie to be set, because every statistic is read straight from it.
        SommaTextBox.Text = SerieDati.Somma.ToString(KeyPressFilter.CreateZeroPrefix(SettingsAccessor.Settings.nbDecDato), _numberFormat)
        SecondDetailTextBox.Text = _serie.Min.ToString(KeyPressFilter.CreateZeroPrefix(SettingsAccessor.Settings.nbDecMin), _numberFormat)
        ThirdDetailTextBox.Text = _serie.Max.ToString(KeyPressFilter.CreateZeroPrefix(SettingsAccessor.Settings.nbDecMax), _numberFormat)
        FourthDetailTextBox.Text = _serie.Media.ToString(KeyPressFilter.CreateZeroPrefix(SettingsAccessor.Settings.nbDecMedia), _numberFormat)
        FifthDetailTextBox.Text = _serie.Sqm.ToString(KeyPressFilter.CreateZeroPrefix(SettingsAccessor.Settings.nbDecDevStd), _numberFormat)
        SixthDetailTextBox.Text = _serie.CoeffVariazione.ToString(KeyPressFilter.CreateZeroPrefix(SettingsAccessor.Settings.nbDecCoeffVariazione), _numberFormat)
        SeventhDetailTextBox.Text = _serie.CoeffAsimmetria.ToString(KeyPressFilter.CreateZeroPrefix(SettingsAccessor.Settings.nbDecAsimmetria), _numberFormat)
        SerieListBox.FormatString = KeyPressFilter.CreateZeroPrefix(SettingsAccessor.Settings.nbDecDato)
        ShowCurrentValue(Me, EventArgs.Empty)
    End Sub
    ''' <summary>
    ''' Each button opens the decimals dialog for one statistic. The value passed is parsed back
    ''' from that statistic's text box with the same format that produced it. The buttons map to
    ''' statistics as follows: ConfirmButton to the minimum, ExportButton to the maximum,
    ''' PrintButton to the mean, ImportButton to the standard deviation and CloseButton to the
    ''' coefficient of variation.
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
            ' The value box is empty while the series is: the dialog then shows 0.
            Dim valore As Double
            Double.TryParse(NameTextBox.Text, NumberStyles.Float, _numberFormat, valore)
            dialog = New Dialogs.Decimali(TipoCifreDecimali.DatoSerie, valore, _numberFormat)
        ElseIf sender Is DecSommaButton Then
            dialog = New Dialogs.Decimali(TipoCifreDecimali.DatoSerie, Double.Parse(SommaTextBox.Text, _numberFormat), _numberFormat)
        End If

        ' A sender that matches none of the buttons above leaves dialog as Nothing, so nothing is
        ' shown.
        If dialog Is Nothing Then Exit Sub
        dialog.ShowDialog(Me)
        ' Only an OK result redraws the boxes, which reread their decimal counts from the
        ' settings.
        If dialog.DialogResult = DialogResult.OK Then
            RefreshStatistics()
        End If
        ' A form shown with ShowDialog is not disposed when it closes, so it is disposed here.
        dialog.Dispose()
    End Sub
    Private Sub AddValueFromInput(ByVal sender As Object, ByVal e As EventArgs) Handles AddDatiToolStripButton.Click
        Dim input As New TextInput
        input.ShowDialog()
        If input.DialogResult = DialogResult.OK Then
            ' Every value returned by the input dialog is passed to AddDato in a single call.
            _serie.AddDato(input.RetValues())
        End If
    End Sub
    Private Sub ReplaceValuesFromInput(ByVal sender As Object, ByVal e As EventArgs) Handles EditDatiToolStripButton.Click
        ' The dialog is filled in advance with the current sample, so the user edits the existing
        ' values.
        Dim input As New TextInput(_serie.Campione)
        input.ShowDialog()
        If input.DialogResult = DialogResult.OK Then
            ' EraseAndAdd replaces the whole sample with the values from the dialog instead of
            ' appending them.
            _serie.EraseAndAdd(input.RetValues())
        End If
    End Sub
#End Region
End Class

End Namespace
