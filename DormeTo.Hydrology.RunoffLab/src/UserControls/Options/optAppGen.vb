' Options page for general application settings: the list view display mode, whether grid lines
' are shown, and five group names. LeggiDati copies the stored settings into the controls, both on
' load and after a reset, and the change handlers write each edit back into My.Settings. The combo
' box and text box handlers are wired with Handles, so they also run while LeggiDati fills the
' controls, whereas the grid checkbox handler is attached only after the first fill.
Namespace UserControls.Options
Public Class optAppGen

    Private Sub optAppGen_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        LeggiDati()

        ' Attaching the handler after LeggiDati keeps the initial Checked assignment from
        ' triggering a save; on later refills, such as after a reset, the handler is already
        ' attached and does run.
        AddHandler ShowGridCheckBox.CheckedChanged, AddressOf ShowGridCheckBox_CheckedChanged
    End Sub

    Private Sub LeggiDati()
        ' Labels must stay in step with ViewModeComboBox_SelectedIndexChanged: SmallIcon shows as
        ' "Lista" and List as "Elenco". Any other View value leaves the current selection
        ' unchanged.
        Select Case My.Settings.ListViewMode
            Case View.Details
                ViewModeComboBox.SelectedItem = "Dettagli"
            Case View.LargeIcon
                ViewModeComboBox.SelectedItem = "Icone"
            Case View.List
                ViewModeComboBox.SelectedItem = "Elenco"
            Case View.SmallIcon
                ViewModeComboBox.SelectedItem = "Lista"
        End Select
        ShowGridCheckBox.Checked = My.Settings.ShowListViewGridLines
        NomeStzTextBox.Text = My.Settings.NomeGruppoStz
        NomePrbTextBox.Text = My.Settings.NomeGruppoPrb
        NomeCurTextBox.Text = My.Settings.NomeGruppoCur
        NomePluTextBox.Text = My.Settings.NomeGruppoPlu
        NomeIdrTextBox.Text = My.Settings.NomeGruppoIdr
    End Sub

    Private Sub ResetButton_Click(sender As Object, e As System.EventArgs) Handles ResetButton.Click
        ' Settings go back to their defaults, then LeggiDati refreshes the controls; their change
        ' handlers fire and write those values back.
        My.Settings.Reset()

        LeggiDati()
    End Sub

    Private Sub ViewModeComboBox_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles ViewModeComboBox.SelectedIndexChanged
        ' A selection matching none of the four labels leaves ListViewMode unchanged, but the
        ' settings are still saved.
        If ViewModeComboBox.SelectedItem Is "Dettagli" Then
            My.Settings.ListViewMode = View.Details
        ElseIf ViewModeComboBox.SelectedItem Is "Icone" Then
            My.Settings.ListViewMode = View.LargeIcon
        ElseIf ViewModeComboBox.SelectedItem Is "Elenco" Then
            My.Settings.ListViewMode = View.List
        ElseIf ViewModeComboBox.SelectedItem Is "Lista" Then
            My.Settings.ListViewMode = View.SmallIcon
        End If

        My.Settings.Save()
    End Sub

    Private Sub ShowGridCheckBox_CheckedChanged(sender As Object, e As System.EventArgs)
        My.Settings.ShowListViewGridLines = ShowGridCheckBox.Checked
        My.Settings.Save()
    End Sub

    Private Sub NomiGruppiTextBox_TextChanged(sender As Object, e As System.EventArgs) Handles NomeStzTextBox.TextChanged, NomePrbTextBox.TextChanged, NomeCurTextBox.TextChanged, NomePluTextBox.TextChanged, NomeIdrTextBox.TextChanged
        ' Clears the marks on every box, so only the sender's error remains.
        ErrorProvider1.Clear()

        ' An empty box only gets an error mark and keeps the previous setting, e.g. clearing
        ' NomePrbTextBox leaves NomeGruppoPrb at its last non-empty text.
        If sender Is NomeStzTextBox Then
            If NomeStzTextBox.Text = String.Empty Then
                ErrorProvider1.SetError(NomeStzTextBox, "Impossibile inserire un testo nullo")
            Else
                My.Settings.NomeGruppoStz = NomeStzTextBox.Text
            End If
        End If
        If sender Is NomePrbTextBox Then
            If NomePrbTextBox.Text = String.Empty Then
                ErrorProvider1.SetError(NomePrbTextBox, "Impossibile inserire un testo nullo")
            Else
                My.Settings.NomeGruppoPrb = NomePrbTextBox.Text
            End If
        End If
        If sender Is NomeCurTextBox Then
            If NomeCurTextBox.Text = String.Empty Then
                ErrorProvider1.SetError(NomeCurTextBox, "Impossibile inserire un testo nullo")
            Else
                My.Settings.NomeGruppoCur = NomeCurTextBox.Text
            End If
        End If
        If sender Is NomePluTextBox Then
            If NomePluTextBox.Text = String.Empty Then
                ErrorProvider1.SetError(NomePluTextBox, "Impossibile inserire un testo nullo")
            Else
                My.Settings.NomeGruppoPlu = NomePluTextBox.Text
            End If
        End If
        If sender Is NomeIdrTextBox Then
            If NomeIdrTextBox.Text = String.Empty Then
                ErrorProvider1.SetError(NomeIdrTextBox, "Impossibile inserire un testo nullo")
            Else
                My.Settings.NomeGruppoIdr = NomeIdrTextBox.Text
            End If
        End If

    End Sub
End Class
End Namespace
