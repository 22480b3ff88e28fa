' Shows the stored default settings in the option controls and writes each later user change
' straight back to the settings, saving every time. The load handler fills the controls first and
' only then attaches the change handlers, so the initial fill saves nothing. The reset button
' restores the settings' defaults and refills the controls through the same routine.
Imports DormeTo.HydrologicRisk.Tcev.Enums
Namespace UserControls
Public Class OpzDefaultValue

    Private Sub OpzDefaultValue_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        Call Common.Helper.SetHelp(HelpProvider1)

        setOpzioni()

        ' Both radio buttons share one handler. A single click raises it twice: once for the
        ' button being unchecked and once for the one being checked. Each call reads only
        ' MomentiRadioButton, so both calls store the same value.
        AddHandler MomentiRadioButton.CheckedChanged, AddressOf MVRadioButton_CheckedChanged
        AddHandler MVRadioButton.CheckedChanged, AddressOf MVRadioButton_CheckedChanged
        AddHandler TipoPluvComboBox.SelectedIndexChanged, AddressOf TipoPluvComboBox_SelectedIndexChanged
        AddHandler RNumericUpDown.ValueChanged, AddressOf RNumericUpDown_ValueChanged
        AddHandler IntervalloNumericUpDown.ValueChanged, AddressOf IntervalloNumericUpDown_ValueChanged
        AddHandler NumericUpDownDt.ValueChanged, AddressOf NumericUpDownDt_ValueChanged
        AddHandler NumericUpDownIA.ValueChanged, AddressOf NumericUpDownIA_ValueChanged
        AddHandler NumericUpDownCN.ValueChanged, AddressOf NumericUpDownCN_ValueChanged
        AddHandler NumericUpDownDimMinimaSerie.ValueChanged, AddressOf NumericUpDownDimMinimaSerie_ValueChanged

    End Sub

    ''' <summary>
    ''' After load, the handlers are attached, so each control value this changes also runs its
    ''' handler and saves again. Setting a NumericUpDown outside its Minimum/Maximum, or a combo
    ''' index outside its items, throws ArgumentOutOfRangeException.
    ''' </summary>
    Private Sub setOpzioni()
        With My.Settings
        ' If the stored value matches neither estimation type, both buttons end up unchecked.
        MomentiRadioButton.Checked = (.default_stimaEV1 = TipoStima.Moment)
        MVRadioButton.Checked = (.default_stimaEV1 = TipoStima.MaxVerosimility)
        TipoPluvComboBox.SelectedIndex = .default_tipoPluviogramma
        RNumericUpDown.Value = .default_r_Chicago
        IntervalloNumericUpDown.Value = .default_intPluviogramma
        NumericUpDownDt.Value = .default_Idr_dt
        NumericUpDownIA.Value = .default_SCS_Ia
        NumericUpDownCN.Value = .default_SCS_CN
        NumericUpDownDimMinimaSerie.Value = .minDimSerieDati
         End With
    End Sub

    Private Sub MVRadioButton_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        If (MomentiRadioButton.Checked) Then
            My.Settings.default_stimaEV1 = TipoStima.Moment
        Else
            My.Settings.default_stimaEV1 = TipoStima.MaxVerosimility
        End If
        My.Settings.Save()
    End Sub

  
    Private Sub TipoPluvComboBox_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        My.Settings.default_tipoPluviogramma = TipoPluvComboBox.SelectedIndex
        My.Settings.Save()
    End Sub

    Private Sub RNumericUpDown_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        My.Settings.default_r_Chicago = Convert.ToDouble(RNumericUpDown.Value)
        My.Settings.Save()
    End Sub

    Private Sub IntervalloNumericUpDown_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Convert.ToInt32 on a Decimal rounds half to even, so 2.5 is stored as 2 and 3.5 as 4.
        My.Settings.default_intPluviogramma = Convert.ToInt32(IntervalloNumericUpDown.Value)
        My.Settings.Save()
    End Sub

    Private Sub NumericUpDownDt_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        My.Settings.default_Idr_dt = Convert.ToInt32(NumericUpDownDt.Value)
        My.Settings.Save()
    End Sub

    Private Sub NumericUpDownIA_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        My.Settings.default_SCS_Ia = Convert.ToDouble(NumericUpDownIA.Value)
        My.Settings.Save()
    End Sub

    Private Sub NumericUpDownCN_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        My.Settings.default_SCS_CN = Convert.ToDouble(NumericUpDownCN.Value)
        My.Settings.Save()
    End Sub

    Private Sub NumericUpDownDimMinimaSerie_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        My.Settings.minDimSerieDati = Convert.ToInt32(NumericUpDownDimMinimaSerie.Value)
        My.Settings.Save()
    End Sub

    Private Sub ResetButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ResetButton.Click
        ' Reset brings every setting back to its default, including those not shown here.
        ' setOpzioni then shows those defaults, and any control whose value changes saves it
        ' through its handler.
        My.Settings.Reset()
        setOpzioni()
    End Sub
End Class
End Namespace
