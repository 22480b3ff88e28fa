' Edits the legend settings of a graph through a Windows Forms user control. Assigning
' LegendaGrafico stores the legend and calls LoadData, which copies each legend value into its
' control and then wires that control's change handler, so the first fill on a fresh control
' writes nothing back. Afterwards each handler pushes one control value into the legend, while the
' color, font, move and corner buttons act on the legend's styles and position directly. On Load
' the two checkbox handlers run once so that group and button enablement matches the checkbox
' states.
Imports DormeTo.Hydrology.Common.HydrologicGraph.GraphElements
Imports DormeTo.Hydrology.Common.HydrologicGraph.Common
Imports DormeTo.Hydrology.Common.HydrologicGraph.Enums


Namespace UserControls
Public Class UsrStileLegenda
    ''' <summary>
    ''' Backing field, meant to be set through LegendaGrafico so that LoadData runs on every
    ''' assignment.
    ''' </summary>
    Private mLegendaGrafico As Legenda

    Public Property LegendaGrafico() As Legenda
        Get
            Return mLegendaGrafico
        End Get
        Set(ByVal value As Legenda)
            mLegendaGrafico = value
            ' Reloading on each assignment keeps every control in step with the legend just given.
            LoadData()
        End Set
    End Property

    Private Sub LoadData()
        ' With no legend the controls keep their current values and no handlers get attached, so
        ' edits do nothing until a legend is assigned.
        If Me.LegendaGrafico Is Nothing Then Exit Sub

        Me.LegendaCheckBox.Checked = Me.LegendaGrafico.DrawLegenda

        ' Removing before adding leaves exactly one subscription however often the legend is
        ' reassigned; on a reassignment the handler is already attached when Checked is set above,
        ' so it fires, writes the same value back and refreshes enablement.
        RemoveHandler Me.LegendaCheckBox.CheckedChanged, AddressOf CheckedChanged_DrawLegenda
        AddHandler Me.LegendaCheckBox.CheckedChanged, AddressOf CheckedChanged_DrawLegenda

        Me.TitleCheckBox.Checked = Me.LegendaGrafico.DrawTitoloLegenda

        RemoveHandler Me.TitleCheckBox.CheckedChanged, AddressOf CheckedChanged_DrawTitoloLegenda
        AddHandler Me.TitleCheckBox.CheckedChanged, AddressOf CheckedChanged_DrawTitoloLegenda

        Me.TitleTextBox.Text = Me.LegendaGrafico.TitoloLegenda
        RemoveHandler Me.TitleTextBox.TextChanged, AddressOf TextChanged_TitoloLegenda
        AddHandler Me.TitleTextBox.TextChanged, AddressOf TextChanged_TitoloLegenda

        ' The label joins the fixed prefix directly to the style description and takes the style's
        ' color; Click_ModificaStile rebuilds the text in the same format.
        Me.TitleStyleDescLabel.Text = "Descr. stile" + Me.LegendaGrafico.StileTitoloLegenda.DescrizioneStile
        Me.TitleStyleDescLabel.ForeColor = Me.LegendaGrafico.StileTitoloLegenda.Colore
        Me.ItemStyleDescLabel.Text = "Descr. stile" + Me.LegendaGrafico.StileVoceLegenda.DescrizioneStile
        Me.ItemStyleDescLabel.ForeColor = Me.LegendaGrafico.StileVoceLegenda.Colore


        Me.DeltaSpin.Value = Me.LegendaGrafico.DeltaSpostamento
        RemoveHandler Me.DeltaSpin.ValueChanged, AddressOf ValueChanged_Delta
        AddHandler Me.DeltaSpin.ValueChanged, AddressOf ValueChanged_Delta


        Me.InterasseSpin.Value = Me.LegendaGrafico.InterasseVoceLegenda
        RemoveHandler Me.InterasseSpin.ValueChanged, AddressOf ValueChanged_Interasse
        AddHandler Me.InterasseSpin.ValueChanged, AddressOf ValueChanged_Interasse

        Me.SymbolSpacingSpin.Value = Me.LegendaGrafico.SpazioSimboli
        RemoveHandler Me.SymbolSpacingSpin.ValueChanged, AddressOf ValueChanged_SpazioSimboli
        AddHandler Me.SymbolSpacingSpin.ValueChanged, AddressOf ValueChanged_SpazioSimboli

        ' All five direction buttons share one handler, which tells them apart by sender.
        RemoveHandler Me.UpButton.Click, AddressOf Click_CambiaPosizione
        RemoveHandler Me.CenterButton.Click, AddressOf Click_CambiaPosizione
        RemoveHandler Me.LeftButton.Click, AddressOf Click_CambiaPosizione
        RemoveHandler Me.DownButton.Click, AddressOf Click_CambiaPosizione
        RemoveHandler Me.RightButton.Click, AddressOf Click_CambiaPosizione
        AddHandler Me.UpButton.Click, AddressOf Click_CambiaPosizione
        AddHandler Me.CenterButton.Click, AddressOf Click_CambiaPosizione
        AddHandler Me.LeftButton.Click, AddressOf Click_CambiaPosizione
        AddHandler Me.DownButton.Click, AddressOf Click_CambiaPosizione
        AddHandler Me.RightButton.Click, AddressOf Click_CambiaPosizione
    End Sub

    ''' <summary>
    ''' Both color buttons share this handler, and sender picks which text style and which label are
    ''' edited; the style and label change only when the dialog returns OK, so Cancel leaves both as
    ''' they were.
    ''' </summary>
    Private Sub Click_Colore(ByVal sender As Object, ByVal e As EventArgs) Handles TitleColorButton.Click, ItemColorButton.Click
        Dim StileT As StileTesto = Nothing

        Dim labTemp As Label = Nothing

        If sender Is Me.TitleColorButton Then
            StileT = Me.LegendaGrafico.StileTitoloLegenda
            labTemp = Me.TitleStyleDescLabel
        ElseIf sender Is Me.ItemColorButton Then
            StileT = Me.LegendaGrafico.StileVoceLegenda
            labTemp = ItemStyleDescLabel
        End If

        ' Preloading the picker makes the dialog open on the style's current color.
        Me.ColorPicker.Color = StileT.Colore

        If Me.ColorPicker.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            StileT.Colore = ColorPicker.Color

            labTemp.ForeColor = StileT.Colore
        End If

    End Sub
    ''' <summary>
    ''' The font dialog follows the color pattern: it opens on the current Carattere, and on OK the
    ''' font is stored and the label text rebuilt, because DescrizioneStile is read again after the
    ''' font changes.
    ''' </summary>
    Private Sub Click_ModificaStile(ByVal sender As Object, ByVal e As EventArgs) Handles ModifyTitleStyleButton.Click, ModifyItemStyleButton.Click
        Dim StileT As StileTesto = Nothing

        Dim labTemp As Label = Nothing

        If sender Is Me.ModifyTitleStyleButton Then
            StileT = Me.LegendaGrafico.StileTitoloLegenda
            labTemp = Me.TitleStyleDescLabel
        ElseIf sender Is Me.ModifyItemStyleButton Then
            StileT = Me.LegendaGrafico.StileVoceLegenda
            labTemp = ItemStyleDescLabel
        End If


        Me.FontPicker.Font = StileT.Carattere
        Dim risp As DialogResult


        risp = Me.FontPicker.ShowDialog(Me)

        If risp = Windows.Forms.DialogResult.OK Then
            StileT.Carattere = Me.FontPicker.Font

            labTemp.Text = "Descr. stile" + StileT.DescrizioneStile

        End If

    End Sub

    Private Sub ValueChanged_Interasse(ByVal sender As Object, ByVal e As EventArgs)
        If Me.LegendaGrafico IsNot Nothing Then
            Me.LegendaGrafico.InterasseVoceLegenda = Me.InterasseSpin.Value
        End If

    End Sub

    Private Sub CheckedChanged_DrawLegenda(ByVal sender As Object, ByVal e As EventArgs)
        If Me.LegendaGrafico IsNot Nothing Then
            Me.LegendaGrafico.DrawLegenda = Me.LegendaCheckBox.Checked
        End If

        ' The legend checkbox gates every settings group, and this runs even when no legend is
        ' assigned, so unchecking always disables the title, item, arrow and spacing groups.
        Me.TitleGroup.Enabled = Me.LegendaCheckBox.Checked
        Me.ItemGroup.Enabled = Me.LegendaCheckBox.Checked
        Me.ArrowGroup.Enabled = Me.LegendaCheckBox.Checked

        Me.SpacingGroup.Enabled = Me.LegendaCheckBox.Checked

    End Sub

    Private Sub CheckedChanged_DrawTitoloLegenda(ByVal sender As Object, ByVal e As EventArgs)
        If Me.LegendaGrafico IsNot Nothing Then
            Me.LegendaGrafico.DrawTitoloLegenda = Me.TitleCheckBox.Checked
        End If

        ' The title checkbox gates only the title text and its two style buttons.
        Me.TitleTextBox.Enabled = Me.TitleCheckBox.Checked

        Me.TitleColorButton.Enabled = Me.TitleCheckBox.Checked
        Me.ModifyTitleStyleButton.Enabled = Me.TitleCheckBox.Checked

    End Sub

    Private Sub ValueChanged_SpazioSimboli(ByVal sender As Object, ByVal e As EventArgs)
        If Me.LegendaGrafico IsNot Nothing Then
            Me.LegendaGrafico.SpazioSimboli = Me.SymbolSpacingSpin.Value
        End If
    End Sub

    Private Sub ValueChanged_Delta(ByVal sender As Object, ByVal e As EventArgs)
        If Me.LegendaGrafico IsNot Nothing Then
            Me.LegendaGrafico.DeltaSpostamento = Me.DeltaSpin.Value
        End If
    End Sub

    ''' <summary>
    ''' Maps the clicked button to a Direzione value and hands it to the legend's Move.
    ''' </summary>
    Private Sub Click_CambiaPosizione(ByVal sender As Object, ByVal e As EventArgs)

        Dim dir As Direzione

        If sender Is Me.UpButton Then
            dir = Direzione.Up

        ElseIf sender Is Me.DownButton Then
            dir = Direzione.Down
        ElseIf sender Is Me.LeftButton Then
            dir = Direzione.Left
        ElseIf sender Is Me.RightButton Then
            dir = Direzione.Right
        ElseIf sender Is Me.CenterButton Then
            dir = Direzione.Center
        End If

        Me.LegendaGrafico.Move(dir)
    End Sub

    ''' <summary>
    ''' Each corner button resets the legend to its starting corner; the redraw is raised explicitly
    ''' afterwards so the graph shows the new position.
    ''' </summary>
    Private Sub Click_ModificaAngoli(ByVal sender As Object, ByVal e As EventArgs) Handles UpRightButton.Click, DownRightButton.Click, DownLeftButton.Click, UpLeftButton.Click
        If sender Is Me.UpLeftButton Then
            LegendaGrafico.ResetPosition(StartPosLeg.UpperLeft)

        ElseIf sender Is Me.UpRightButton Then
            LegendaGrafico.ResetPosition(StartPosLeg.UpperRight)

        ElseIf sender Is Me.DownLeftButton Then
            LegendaGrafico.ResetPosition(StartPosLeg.LowerLeft)

        ElseIf sender Is Me.DownRightButton Then
            LegendaGrafico.ResetPosition(StartPosLeg.LowerRight)

        End If

        LegendaGrafico.RaiseRedrawGraph()
    End Sub

    ''' <summary>
    ''' Every text change, keystroke by keystroke, replaces the legend title.
    ''' </summary>
    Private Sub TextChanged_TitoloLegenda(ByVal sender As Object, ByVal e As EventArgs)
        If Me.LegendaGrafico IsNot Nothing Then
            Me.LegendaGrafico.TitoloLegenda = Me.TitleTextBox.Text
        End If

    End Sub

    ''' <summary>
    ''' Calling the checkbox handlers by hand sets enablement from the checkbox states at load; with
    ''' a legend assigned they also write those states back, which are the values LoadData read from
    ''' it.
    ''' </summary>
    Private Sub UsrStileLegenda_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        CheckedChanged_DrawLegenda(Me, EventArgs.Empty)
        CheckedChanged_DrawTitoloLegenda(Me, EventArgs.Empty)
    End Sub

End Class
End Namespace
