' Options panel that shows three report-related user settings as check boxes, loading them when
' the panel opens and saving each change at once.
Namespace UserControls.Options
Public Class optReport


    Private Sub optReport_Load(sender As Object, e As EventArgs) Handles Me.Load
        LeggiDati()
        ' The handlers are attached only after LeggiDati, so filling the boxes from the settings
        ' does not fire a save.
        AddHandler AddDepRepCheckBox.CheckedChanged, AddressOf OptionsCheckBox_CheckedChanged
        AddHandler AddTheoryCheckBox.CheckedChanged, AddressOf OptionsCheckBox_CheckedChanged
        AddHandler AddGraphCheckBox.CheckedChanged, AddressOf OptionsCheckBox_CheckedChanged
    End Sub
    Private Sub LeggiDati()
        With My.Settings
            AddDepRepCheckBox.Checked = .AddReferenceReport
            AddTheoryCheckBox.Checked = .AddTheoryCalls
            AddGraphCheckBox.Checked = .AddImageToReport
        End With
    End Sub
    Private Sub ResetButton_Click(sender As Object, e As EventArgs) Handles ResetButton.Click
        My.Settings.Reset()
        ' The handlers are attached by now, so any box whose value changes here raises
        ' CheckedChanged, which saves the reset value.
        LeggiDati()
    End Sub

    Private Sub OptionsCheckBox_CheckedChanged(sender As Object, e As EventArgs)
        ' All three boxes share this handler: the sender decides which setting is updated, and any
        ' other sender only triggers the save.
        If sender Is AddDepRepCheckBox Then
            My.Settings.AddReferenceReport = AddDepRepCheckBox.Checked
        ElseIf sender Is AddTheoryCheckBox Then
            My.Settings.AddTheoryCalls = AddTheoryCheckBox.Checked
        ElseIf sender Is AddGraphCheckBox Then
            My.Settings.AddImageToReport = AddGraphCheckBox.Checked
        End If
        My.Settings.Save()
    End Sub

End Class
End Namespace
