' Edits report print options held in My.Settings: page margins, font family and the font sizes for
' normal text and four title levels. On load, MargineSet copies the stored settings into the
' controls; after that, every control change writes its value straight back to My.Settings and
' calls Save at once. The reset button restores the default settings and runs MargineSet again to
' repaint the controls.
Namespace Dialogs
Partial Public Class optReport


#Region "Constructors"

    Public Sub New()

        ' Chiamata richiesta da Progettazione.
        InitializeComponent()

        ' Aggiungere le eventuali istruzioni di inizializzazione dopo la chiamata a InitializeComponent().

    End Sub

#End Region

#Region "Methods"

    ' GUI
    Private Sub optReport_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' Imposta i valori di default.

        MargineSet()

        ' These handlers are attached only after MargineSet has filled the controls, so the
        ' initial load does not write every value back. ComboBoxFont uses Handles instead, so
        ' setting its SelectedItem during MargineSet already raises ComboBoxFontChanged.
        AddHandler MargSupNumericUpDown.ValueChanged, New EventHandler(AddressOf MargineChanged)
        AddHandler MargInfNumericUpDown.ValueChanged, New EventHandler(AddressOf MargineChanged)
        AddHandler MargSxNumericUpDown.ValueChanged, New EventHandler(AddressOf MargineChanged)
        AddHandler MargDxNumericUpDown.ValueChanged, New EventHandler(AddressOf MargineChanged)

        AddHandler NormaleNumericUpDown.ValueChanged, New EventHandler(AddressOf FontSizeChanged)
        AddHandler Titolo1NumericUpDown.ValueChanged, New EventHandler(AddressOf FontSizeChanged)
        AddHandler Titolo2NumericUpDown.ValueChanged, New EventHandler(AddressOf FontSizeChanged)
        AddHandler Titolo3NumericUpDown.ValueChanged, New EventHandler(AddressOf FontSizeChanged)
        AddHandler Titolo4NumericUpDown.ValueChanged, New EventHandler(AddressOf FontSizeChanged)

    End Sub


    ''' <summary>
    ''' Copies settings into the controls. It is called both at load and after a reset.
    ''' </summary>
    Private Sub MargineSet()

        ' Assigning a NumericUpDown Value outside that control's Minimum..Maximum throws
        ' ArgumentOutOfRangeException, so the stored values must fit each control's range.
        MargSupNumericUpDown.Value = My.Settings.MarginTop
        MargInfNumericUpDown.Value = My.Settings.MarginBottom
        MargDxNumericUpDown.Value = My.Settings.MarginRight
        MargSxNumericUpDown.Value = My.Settings.MarginLeft

        Select Case My.Settings.Font
            Case DormeTo.Common.Report.Enums.FontType.Helvetica
                ComboBoxFont.SelectedItem = "Helvetica"
            Case DormeTo.Common.Report.Enums.FontType.Times
                ComboBoxFont.SelectedItem = "Times"
            Case DormeTo.Common.Report.Enums.FontType.Courier
                ComboBoxFont.SelectedItem = "Courier"
            ' A Font value other than these three leaves the combo selection as it was.
            Case Else
        End Select


        NormaleNumericUpDown.Value = My.Settings.DimTestoNormale
        Titolo1NumericUpDown.Value = My.Settings.DimTitolo1
        Titolo2NumericUpDown.Value = My.Settings.DimTitolo2
        Titolo3NumericUpDown.Value = My.Settings.DimTitolo3
        Titolo4NumericUpDown.Value = My.Settings.DimTitolo4

    End Sub

#End Region


#Region "Events"

    ''' <summary>
    ''' One handler serves all four margin controls. It picks the setting by the sender's identity,
    ''' and it saves even when no branch matches.
    ''' </summary>
    Private Sub MargineChanged(ByVal sender As Object, ByVal e As EventArgs)
        If sender Is MargSupNumericUpDown Then
            My.Settings.MarginTop = MargSupNumericUpDown.Value
        ElseIf sender Is MargInfNumericUpDown Then
            My.Settings.MarginBottom = MargInfNumericUpDown.Value
        ElseIf sender Is MargDxNumericUpDown Then
            My.Settings.MarginRight = MargDxNumericUpDown.Value
        ElseIf sender Is MargSxNumericUpDown Then
            My.Settings.MarginLeft = MargSxNumericUpDown.Value
        End If

        ' Save.

        My.Settings.Save()
    End Sub

    Private Sub ResetButtonClick(ByVal sender As Object, ByVal e As EventArgs) Handles ResetButton.Click
        ' Activated by ResetButton.

        ' Reset User Interface.

        My.Settings.Reset()
        ' The handlers are attached by now, so each control whose value changes here writes the
        ' default back and saves again.
        MargineSet()
    End Sub

    Private Sub ComboBoxFontChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ComboBoxFont.SelectedIndexChanged
        ' The comparison uses Is. When no branch matches, Font stays unchanged but Save still
        ' runs.
        If ComboBoxFont.SelectedItem Is "Helvetica" Then
            My.Settings.Font = DormeTo.Common.Report.Enums.FontType.Helvetica
        ElseIf ComboBoxFont.SelectedItem Is "Times" Then
            My.Settings.Font = DormeTo.Common.Report.Enums.FontType.Times
        ElseIf ComboBoxFont.SelectedItem Is "Courier" Then
            My.Settings.Font = DormeTo.Common.Report.Enums.FontType.Courier
        End If

        ' Save.
        My.Settings.Save()
    End Sub
    ''' <summary>
    ''' Works like MargineChanged: the sender chooses which of the five size settings is stored,
    ''' followed by an immediate Save.
    ''' </summary>
    Private Sub FontSizeChanged(ByVal sender As Object, ByVal e As EventArgs)
        If sender Is NormaleNumericUpDown Then
            My.Settings.DimTestoNormale = NormaleNumericUpDown.Value
        ElseIf sender Is Titolo1NumericUpDown Then
            My.Settings.DimTitolo1 = Titolo1NumericUpDown.Value
        ElseIf sender Is Titolo2NumericUpDown Then
            My.Settings.DimTitolo2 = Titolo2NumericUpDown.Value
        ElseIf sender Is Titolo3NumericUpDown Then
            My.Settings.DimTitolo3 = Titolo3NumericUpDown.Value
        ElseIf sender Is Titolo4NumericUpDown Then
            My.Settings.DimTitolo4 = Titolo4NumericUpDown.Value
        End If

        ' Save.
        My.Settings.Save()
    End Sub

#End Region

End Class
End Namespace
