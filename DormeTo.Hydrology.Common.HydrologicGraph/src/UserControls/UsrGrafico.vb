' Binds a Grafico object to a settings panel made of check boxes, a title text box, colour panels,
' a series list and an axis combo box. Assigning DatiGrafico copies the object's values into the
' controls and then attaches the change handlers that write edits back. Font and colour buttons
' open shared dialogs, update the Grafico, and also store the choice in SettingsAccess.Settings
' when rendiPersistentiModifiche is true. The series, axis and legend buttons open a FormContainer
' on the chosen element. Most handlers do nothing until a Grafico has been assigned.
Imports DormeTo.Hydrology.Common.HydrologicGraph.Enums
Imports DormeTo.Hydrology.Common.HydrologicGraph.GraphElements

Namespace UserControls
Public Class UsrGrafico

    ''' <summary>
    ''' Imposta i valori del grafico.
    ''' </summary>
    ''' <value>Il valore del grafico da impostare.</value>
    ''' <returns>Il grafico impostato.</returns>
    Public Property DatiGrafico() As Grafico
        Get
            Return _datiGrafico
        End Get
        Set(ByVal value As Grafico)
            _datiGrafico = value
            ' Setting the property refreshes every control at once; assigning Nothing leaves the
            ' controls showing whatever they held before.
            UsrGraficoLoad()
        End Set
    End Property

    ''' <summary>
    ''' Backing field for DatiGrafico; it stays Nothing until the property is first set, which is
    ''' why the handlers test it before touching the model.
    ''' </summary>
    Private WithEvents _datiGrafico As Grafico
    ''' <summary>
    ''' The control values are filled in before the AddHandler calls, so loading a Grafico does not
    ''' trigger the write-back handlers.
    ''' </summary>
    Private Sub UsrGraficoLoad()
        If _datiGrafico IsNot Nothing Then
            TitleCheckBox.Checked = _datiGrafico.DisegnaTitolo
            TitleTextBox.Text = _datiGrafico.Titolo
            TitleStyleLabel.Text = "Titolo grafico " & _datiGrafico.StileTitolo.DescrizioneStile
            TitleStyleLabel.ForeColor = _datiGrafico.StileTitolo.Colore
            GridXpCheckBox.Checked = _datiGrafico.Grigliax
            GridXsCheckBox.Checked = _datiGrafico.GrigliaxSec
            GridYpCheckBox.Checked = _datiGrafico.Grigliay
            GridYsCheckBox.Checked = _datiGrafico.GrigliaySec
            GridXpColorPanel.BackColor = _datiGrafico.ColGrigliePx
            GridXsColorPanel.BackColor = _datiGrafico.ColGriglieSx
            GridYpColorPanel.BackColor = _datiGrafico.ColGrigliePy
            GridYsColorPanel.BackColor = _datiGrafico.ColGriglieSy
            ' The box is checked only when TipoStampa is Colore; any other print mode shows it
            ' unchecked.
            ColorCheckBox.Checked = _datiGrafico.TipoStampa = ModoStampa.Colore
            SeriesListBox.DataSource = _datiGrafico.ElencoSerie
            SeriesListBox.DisplayMember = "NomeSerie"
            AxisComboBox.Items.Clear()
            AxisComboBox.Items.Add(_datiGrafico.AsseX)
            AxisComboBox.Items.Add(_datiGrafico.AsseY)
            ' The secondary Y axis is listed only when AsseImpostato is true, so the combo box
            ' holds either two or three axes.
            If _datiGrafico.AsseY2.AsseImpostato Then AxisComboBox.Items.Add(_datiGrafico.AsseY2)
            AxisComboBox.DisplayMember = "DescrizioneTipo"
            ' Preselecting the X axis gives the axis edit button a target straight away.
            AxisComboBox.SelectedItem = _datiGrafico.AsseX
            AddHandler TitleTextBox.TextChanged, AddressOf TextBoxTitoloTextChanged
            AddHandler TitleCheckBox.CheckedChanged, AddressOf CheckBoxTitoloCheckedChanged
            AddHandler GridXpCheckBox.CheckedChanged, AddressOf CheckBoxGrigliaPXPCheckedChanged
            AddHandler GridXsCheckBox.CheckedChanged, AddressOf CheckBoxGrigliaXSCheckedChanged
            AddHandler GridYpCheckBox.CheckedChanged, AddressOf CheckBoxGrigliaPYPCheckedChanged
            AddHandler GridYsCheckBox.CheckedChanged, AddressOf CheckBoxGrigliaSYSCheckedChanged
            AddHandler ColorCheckBox.CheckedChanged, AddressOf CheckBoxColoreCheckedChanged
        End If
    End Sub

    ''' <summary>
    ''' The font dialog opens on the current title font. Cancelling exits before anything changes.
    ''' The label is rebuilt afterwards because DescrizioneStile reflects the new font.
    ''' </summary>
    Private Sub ButtonStileTitoloClick(ByVal sender As Object, ByVal e As EventArgs) Handles TitleStyleButton.Click
        If _datiGrafico IsNot Nothing Then
            TitleFontDialog.Font = _datiGrafico.StileTitolo.Carattere
            If TitleFontDialog.ShowDialog(Me) <> DialogResult.OK Then Exit Sub
            _datiGrafico.StileTitolo.Carattere = TitleFontDialog.Font
            ' The chosen font is saved to the application settings only when
            ' rendiPersistentiModifiche is enabled; otherwise it affects only this Grafico.
            If SettingsAccess.Settings.rendiPersistentiModifiche Then
                SettingsAccess.Settings.fontTitoloGrafico = TitleFontDialog.Font
            End If

            TitleStyleLabel.Text = "Titolo grafico " & _datiGrafico.StileTitolo.DescrizioneStile
        End If
    End Sub

    ''' <summary>
    ''' This follows the same pattern as the font button: it starts from the current colour, exits
    ''' on cancel, optionally persists the colour, and previews it through the label's ForeColor.
    ''' </summary>
    Private Sub ColoreTitolo(sender As Object, e As EventArgs) Handles TitleColorButton.Click
        If _datiGrafico IsNot Nothing Then
            TitleColorDialog.Color = _datiGrafico.StileTitolo.Colore
            If TitleColorDialog.ShowDialog(Me) <> DialogResult.OK Then Exit Sub
            _datiGrafico.StileTitolo.Colore = TitleColorDialog.Color

            If SettingsAccess.Settings.rendiPersistentiModifiche Then
                SettingsAccess.Settings.coloreTitoloGrafico = TitleColorDialog.Color
            End If

            TitleStyleLabel.ForeColor = _datiGrafico.StileTitolo.Colore
        End If
    End Sub

    Private Sub CheckBoxTitoloCheckedChanged(ByVal Sender As Object, ByVal e As EventArgs)
        If _datiGrafico IsNot Nothing Then
            _datiGrafico.DisegnaTitolo = TitleCheckBox.Checked
        End If
    End Sub

    Private Sub TextBoxTitoloTextChanged(ByVal Sender As Object, ByVal e As EventArgs)
        If _datiGrafico IsNot Nothing Then
            _datiGrafico.Titolo = TitleTextBox.Text
        End If
    End Sub

    ''' <summary>
    ''' On Load, this pushes the title check box state into the Grafico; if DatiGrafico has not been
    ''' set yet, the handler's guard makes it a no-op.
    ''' </summary>
    Private Sub UsrGraficoModalitaStampa(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Call CheckBoxTitoloCheckedChanged(Me, EventArgs.Empty)
    End Sub

    Private Sub CheckBoxGrigliaXSCheckedChanged(ByVal sender As Object, ByVal e As EventArgs)
        If _datiGrafico IsNot Nothing Then
            _datiGrafico.GrigliaxSec = GridXsCheckBox.Checked
        End If
    End Sub

    ''' <summary>
    ''' After the primary X grid is toggled, the secondary box is resynced from the model and
    ''' enabled only while the primary grid is on. For example, unchecking the primary grid greys
    ''' out the secondary box but keeps its stored GrigliaxSec value.
    ''' </summary>
    Private Sub CheckBoxGrigliaPXPCheckedChanged(ByVal sender As Object, ByVal e As EventArgs)
        If _datiGrafico IsNot Nothing Then
            _datiGrafico.Grigliax = GridXpCheckBox.Checked
            GridXsCheckBox.Checked = _datiGrafico.GrigliaxSec
            GridXsCheckBox.Enabled = GridXpCheckBox.Checked
        End If
    End Sub

    ''' <summary>
    ''' This mirrors the X-axis logic: the secondary Y grid box can be edited only while the primary
    ''' Y grid is checked.
    ''' </summary>
    Private Sub CheckBoxGrigliaPYPCheckedChanged(ByVal sender As Object, ByVal e As EventArgs)
        If _datiGrafico IsNot Nothing Then
            _datiGrafico.Grigliay = GridYpCheckBox.Checked
            GridYsCheckBox.Checked = _datiGrafico.GrigliaySec
            GridYsCheckBox.Enabled = GridYpCheckBox.Checked
        End If
    End Sub

    Private Sub CheckBoxGrigliaSYSCheckedChanged(ByVal sender As Object, ByVal e As EventArgs)
        If _datiGrafico IsNot Nothing Then
            _datiGrafico.GrigliaySec = GridYsCheckBox.Checked
        End If
    End Sub

    ''' <summary>
    ''' Checked maps to Colore and unchecked maps to BiancoNero, so no other ModoStampa value can be
    ''' set from this panel.
    ''' </summary>
    Private Sub CheckBoxColoreCheckedChanged(ByVal sender As Object, ByVal e As EventArgs)
        If _datiGrafico IsNot Nothing Then
            Dim modalita As Boolean = ColorCheckBox.Checked
            If (modalita = True) Then
                _datiGrafico.TipoStampa = ModoStampa.Colore
            Else
                _datiGrafico.TipoStampa = ModoStampa.BiancoNero
            End If
        End If
    End Sub

    ''' <summary>
    ''' A single handler serves all four grid colour buttons; sender decides which colour property
    ''' is read and written. TitleColorDialog is reused for every choice, and cancelling leaves both
    ''' the model and the panel unchanged.
    ''' </summary>
    Private Sub CambiaColoreGriglia(ByVal sender As Object, ByVal e As EventArgs) Handles GridXpColorButton.Click, GridYsColorButton.Click, GridYpColorButton.Click, GridXsColorButton.Click
        If _datiGrafico IsNot Nothing Then
            If sender Is GridXpColorButton Then
                TitleColorDialog.Color = _datiGrafico.ColGrigliePx
                If TitleColorDialog.ShowDialog(Me) <> DialogResult.OK Then Exit Sub
                _datiGrafico.ColGrigliePx = TitleColorDialog.Color
                If SettingsAccess.Settings.rendiPersistentiModifiche Then
                    SettingsAccess.Settings.colGrigliePx = TitleColorDialog.Color
                End If
                GridXpColorPanel.BackColor = _datiGrafico.ColGrigliePx

            ElseIf sender Is GridXsColorButton Then
                TitleColorDialog.Color = _datiGrafico.ColGriglieSx
                If TitleColorDialog.ShowDialog(Me) <> DialogResult.OK Then Exit Sub
                _datiGrafico.ColGriglieSx = TitleColorDialog.Color
                If SettingsAccess.Settings.rendiPersistentiModifiche Then
                    SettingsAccess.Settings.colGriglieSx = TitleColorDialog.Color
                End If
                GridXsColorPanel.BackColor = _datiGrafico.ColGriglieSx
            ElseIf sender Is GridYpColorButton Then
                TitleColorDialog.Color = _datiGrafico.ColGrigliePy
                If TitleColorDialog.ShowDialog(Me) <> DialogResult.OK Then Exit Sub
                _datiGrafico.ColGrigliePy = TitleColorDialog.Color
                If SettingsAccess.Settings.rendiPersistentiModifiche Then
                    SettingsAccess.Settings.colGrigliePy = TitleColorDialog.Color
                End If
                GridYpColorPanel.BackColor = _datiGrafico.ColGrigliePy

            ElseIf sender Is GridYsColorButton Then
                TitleColorDialog.Color = _datiGrafico.ColGriglieSy
                If TitleColorDialog.ShowDialog(Me) <> DialogResult.OK Then Exit Sub
                _datiGrafico.ColGriglieSy = TitleColorDialog.Color
                If SettingsAccess.Settings.rendiPersistentiModifiche Then
                    SettingsAccess.Settings.colGriglieSy = TitleColorDialog.Color
                End If
                GridYsColorPanel.BackColor = _datiGrafico.ColGriglieSy
            End If
        End If
    End Sub

    ''' <summary>
    ''' Both a button click and a double click on the list open the editor for the selected series.
    ''' </summary>
    Private Sub MostraElencoSerie(ByVal sender As Object, ByVal e As EventArgs) Handles SeriesButton.Click, SeriesListBox.DoubleClick
        ' The list is bound through DataSource with no ValueMember, so SelectedValue is the Serie
        ' object itself.
        Dim serie As Serie = DirectCast(SeriesListBox.SelectedValue, Serie)

        ' An empty series list leaves SelectedValue as Nothing, and a warning appears instead of
        ' the editor.
        If serie Is Nothing Then
            System.Windows.Forms.MessageBox.Show(My.Resources.NoSeriesDefined, My.Resources.MessageBoxTitleInfo, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        Dim form As New FormContainer(serie)

        ' The editor is modal, so the dispose call runs only after the user closes it.
        form.ShowDialog(Me)
        form.Dispose()
    End Sub

    Private Sub ButtonModificaAsseClick(ByVal sender As Object, ByVal e As EventArgs) Handles AxisEditButton.Click
        ' When no axis is selected the cast yields Nothing and the click is ignored silently.
        Dim asse As GraphElements.Asse = CType(AxisComboBox.SelectedItem, GraphElements.Asse)
        If asse Is Nothing Then Exit Sub
        Dim form As New FormContainer(asse)
        form.ShowDialog(Me)
        form.Dispose()
    End Sub

    Private Sub ButtonLegendaClick(ByVal sender As Object, ByVal e As EventArgs) Handles LegendButton.Click
        If _datiGrafico Is Nothing Then Exit Sub
        ' The legend editor needs an assigned Grafico, since the legend is read from it.
        Dim form As New FormContainer(_datiGrafico.LegendaGrafico)

        form.ShowDialog(Me)
        form.Dispose()

    End Sub

End Class
End Namespace
