' Displays one statistics series without editing it: the sample values appear in a list with a
' navigator and a current-value box, and the computed statistics appear in separate text boxes.
' Assigning SerieDati binds the sample to DataBindingSource, has the series compute its
' statistics, and then fills the boxes through AggiornaDati. Each number is written with m_nfRit
' and a decimal count read from settings. The decimals buttons open a dialog, and an OK result
' reformats everything. Sorting reorders the series in place and refreshes the bindings.
Namespace UserControls
Public Class ReadOnlySerieUser
    Dim m_serieDati As Serie
    ''' <summary>
    ''' Shared by every ToString and Parse in the control, so any text it writes can be parsed back
    ''' the same way whatever the current culture.
    ''' </summary>
    Dim m_nfRit As System.Globalization.NumberFormatInfo
    Public Sub New()

        ' Chiamata richiesta dalla finestra di progettazione.
        InitializeComponent()
        m_nfRit = New System.Globalization.NumberFormatInfo
        ' With no group separator and the invariant decimal point, a value like 1234.5 is shown as
        ' "1234.5" rather than "1,234.5".
        m_nfRit.NumberGroupSeparator = ""
        m_nfRit.NumberDecimalSeparator = System.Globalization.NumberFormatInfo.InvariantInfo.NumberDecimalSeparator
        ValuesList.FormatInfo = m_nfRit

        ' Aggiungere le eventuali istruzioni di inizializzazione dopo la chiamata a InitializeComponent().

    End Sub

    Private Sub ReadOnlySerieUser_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' The decimal setting is read at load and again in AggiornaDati, so a changed setting
        ' shows up on the next refresh.
        ValuesList.FormatString = KeyPressFilter.CreateZeroPrefix(SettingsAccessor.Settings.nbDecDato)
        AddHandler CurrentTextBox.KeyPress, AddressOf KeyPressFilter.AllowOnlyNumeric
    End Sub

    Public Property SerieDati As Serie
        Get
            Return m_serieDati
        End Get
        Set(value As Serie)
            Me.m_serieDati = value
            Call serieSourceChanged()
        End Set
    End Property
    Private Sub serieSourceChanged()
        If m_serieDati IsNot Nothing Then
            ' The list, the navigator and CurrentChanged all follow this one binding source, so
            ' moving in either control updates the current-value box.
            DataBindingSource.DataSource = m_serieDati.Campione
            NavigatorBar.BindingSource = DataBindingSource
            Me.ValuesList.DataSource = DataBindingSource
            ' This must run before AggiornaDati, which only reads the statistics computed here.
            m_serieDati.StatisticheCampione()
            AggiornaDati()
        End If
    End Sub
    ''' <summary>
    ''' Also called directly by AggiornaDati to reformat the current value after the decimals
    ''' change.
    ''' </summary>
    Private Sub dati_current_changed(sender As System.Object, e As System.EventArgs) Handles DataBindingSource.CurrentChanged
        Dim index As Integer
        Dim d As Double
        If DataBindingSource IsNot Nothing Then
            index = DataBindingSource.Position
            ' Position is -1 when the sample is empty; the box then keeps whatever text it had.
            If index <> -1 Then
                If DataBindingSource.Current IsNot Nothing Then
                    ' Current is turned into text and parsed back with the current culture, so the
                    ' two steps agree; only the output uses m_nfRit.
                    d = Double.Parse(DataBindingSource.Current.ToString)
                    CurrentTextBox.Text = d.ToString(KeyPressFilter.CreateZeroPrefix(SettingsAccessor.Settings.nbDecDato), m_nfRit)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Requires SerieDati to be set; serieSourceChanged only calls this after checking it.
    ''' </summary>
    Public Sub AggiornaDati()
        DimensionTextBox.Text = SerieDati.NumeroDati.ToString()
        SommaTextBox.Text = SerieDati.Somma.ToString(KeyPressFilter.CreateZeroPrefix(SettingsAccessor.Settings.nbDecDato), m_nfRit)
        MinTextBox.Text = SerieDati.Min.ToString(KeyPressFilter.CreateZeroPrefix(SettingsAccessor.Settings.nbDecMin), m_nfRit)
        MaxTextBox.Text = SerieDati.Max.ToString(KeyPressFilter.CreateZeroPrefix(SettingsAccessor.Settings.nbDecMax), m_nfRit)
        MediaTextBox.Text = SerieDati.Media.ToString(KeyPressFilter.CreateZeroPrefix(SettingsAccessor.Settings.nbDecMedia), m_nfRit)
        SqmTextBox.Text = SerieDati.Sqm.ToString(KeyPressFilter.CreateZeroPrefix(SettingsAccessor.Settings.nbDecDevStd), m_nfRit)
        CoeffVarTextBox.Text = SerieDati.CoeffVariazione.ToString(KeyPressFilter.CreateZeroPrefix(SettingsAccessor.Settings.nbDecCoeffVariazione), m_nfRit)
        AsimmetriaTextBox.Text = SerieDati.CoeffAsimmetria.ToString(KeyPressFilter.CreateZeroPrefix(SettingsAccessor.Settings.nbDecAsimmetria), m_nfRit)
        ValuesList.FormatString = KeyPressFilter.CreateZeroPrefix(SettingsAccessor.Settings.nbDecDato)
        dati_current_changed(Me, System.EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' Each button parses the text already shown in its box with m_nfRit, so the dialog gets the
    ''' rounded value on display.
    ''' </summary>
    Private Sub mostra_dichiara_cifra_decimale(sender As System.Object, e As System.EventArgs) Handles DecimalsSumButton.Click, DecimalsMediaButton.Click, DecimalsCoeffVarButton.Click, DecimalsAsimmetriaButton.Click, DecimalsDevStdButton.Click, DecimalsDataButton.Click, DecimalsMaxButton.Click, DecimalsMinButton.Click
        Dim cifreDecimali As Dialogs.Decimali = Nothing
        If sender Is DecimalsMinButton Then
            cifreDecimali = New Dialogs.Decimali(Enums.TipoCifreDecimali.Minimo, Double.Parse(MinTextBox.Text, m_nfRit), m_nfRit)
        ElseIf sender Is DecimalsMaxButton Then
            cifreDecimali = New Dialogs.Decimali(Enums.TipoCifreDecimali.Massimo, Double.Parse(MaxTextBox.Text, m_nfRit), m_nfRit)
        ElseIf sender Is DecimalsMediaButton Then
            cifreDecimali = New Dialogs.Decimali(Enums.TipoCifreDecimali.Media, Double.Parse(MediaTextBox.Text, m_nfRit), m_nfRit)
        ElseIf sender Is DecimalsDevStdButton Then
            cifreDecimali = New Dialogs.Decimali(Enums.TipoCifreDecimali.DevStd, Double.Parse(SqmTextBox.Text, m_nfRit), m_nfRit)
        ElseIf sender Is DecimalsCoeffVarButton Then
            cifreDecimali = New Dialogs.Decimali(Enums.TipoCifreDecimali.CoeffVariazione, Double.Parse(CoeffVarTextBox.Text, m_nfRit), m_nfRit)
        ElseIf sender Is DecimalsAsimmetriaButton Then
            cifreDecimali = New Dialogs.Decimali(Enums.TipoCifreDecimali.Asimmetria, Double.Parse(AsimmetriaTextBox.Text, m_nfRit), m_nfRit)
        ElseIf sender Is DecimalsDataButton Then
            ' The current value box is empty while the series is: the dialog then shows 0.
            Dim valore As Double
            Double.TryParse(CurrentTextBox.Text, Globalization.NumberStyles.Float, m_nfRit, valore)
            cifreDecimali = New Dialogs.Decimali(Enums.TipoCifreDecimali.DatoSerie, valore, m_nfRit)
        ElseIf sender Is DecimalsSumButton Then
            ' The sum is formatted with the data-value decimals, so it opens the same DatoSerie
            ' kind as the data button.
            cifreDecimali = New Dialogs.Decimali(Enums.TipoCifreDecimali.DatoSerie, Double.Parse(SommaTextBox.Text, m_nfRit), m_nfRit)
        End If
        If Not cifreDecimali Is Nothing Then
            cifreDecimali.ShowDialog(Me)
            ' Only OK refreshes; a cancelled dialog leaves the displayed text untouched.
            If cifreDecimali.DialogResult = Windows.Forms.DialogResult.OK Then
                AggiornaDati()
            End If
            ' A form shown with ShowDialog is not disposed when it closes, so it is released here.
            cifreDecimali.Dispose()
        End If
    End Sub
    Public Sub SortAscending()
        Me.SerieDati.Ordina(Enums.TipoOrdinamento.Crescente)
        ' False refreshes the values only, not the schema, so the list redraws in the new order.
        Me.DataBindingSource.ResetBindings(False)
    End Sub
    Public Sub SortDescending()
        Me.SerieDati.Ordina(Enums.TipoOrdinamento.Decrescente)
        Me.DataBindingSource.ResetBindings(False)
    End Sub
End Class
End Namespace
