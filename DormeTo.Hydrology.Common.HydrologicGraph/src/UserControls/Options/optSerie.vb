' A Windows Forms user control for editing how chart series are drawn: indicator symbol and size,
' line width, bar width, label font, colour and decimals, and hatch style. On load it fills its
' controls from SettingsAccess.Settings, and every later edit writes the new value back and saves
' at once. The aHatchStyle array is the index bridge between the hatch combo rows and the stored
' HatchStyle.
Imports DormeTo.Hydrology.Common.HydrologicGraph.My.Resources

Namespace UserControls.Options
Public Class optSerie

    ''' <summary>
    ''' Holds the HatchStyle values in combo-row order, so row i stands for aHatchStyle(i). It is
    ''' filled in InizializzaLinguaggio, which must run before the draw and selection handlers read
    ''' it.
    ''' </summary>
    Dim aHatchStyle As Array
    ''' <summary>
    ''' The numeric handlers are attached only after the first fill, so loading the stored values
    ''' does not save them again.
    ''' </summary>
    Private Sub optSerie_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        InizializzaImpostazioni()
        AddHandler LineWidthUpDown.ValueChanged, AddressOf SpessoreLinea_Cambiato
        AddHandler BarWidthUpDown.ValueChanged, AddressOf SpessoreLinea_Cambiato
        AddHandler IndicatorSizeUpDown.ValueChanged, AddressOf SpessoreLinea_Cambiato
        AddHandler DecimalsUpDown.ValueChanged, AddressOf SpessoreLinea_Cambiato
    End Sub

    Private Sub InizializzaImpostazioni()
        InizializzaLinguaggio()
        ' Assigning Checked raises CheckedChanged, so the radio handler writes this value back and
        ' saves it.
        CircleRadioButton.Checked = SettingsAccess.Settings.SerieSimboloIndicatore = Enums.TipoSimbolo.Cerchio
        SquareRadioButton.Checked = SettingsAccess.Settings.SerieSimboloIndicatore = Enums.TipoSimbolo.Quadrato
        IndicatorSizeUpDown.Value = SettingsAccess.Settings.SerieDimIndicatore
        LineWidthUpDown.Value = SettingsAccess.Settings.SerieSpessoreLinea
        BarWidthUpDown.Value = SettingsAccess.Settings.SerieLarghezzaIstogramma
        LabelStyleLabel.Text = Resources.Color & " " + optGrafico.FormatFontSummary(SettingsAccess.Settings.SerieStileEtichette)
        LabelStyleLabel.ForeColor = SettingsAccess.Settings.SerieColoreEtichette
        DecimalsUpDown.Value = SettingsAccess.Settings.SerieNumeroDecimaliEtichette
    End Sub

    Private Sub InizializzaLinguaggio()

        Dim i As Integer
        Dim aNomiStiliTratt As String()
        Dim iUBound As Integer
        HatchStyleComboBox.DrawMode = DrawMode.OwnerDrawFixed
        ' GetValues and GetNames return their entries in the same order, so each name's row index
        ' also indexes this array.
        aHatchStyle = System.Enum.GetValues(GetType(System.Drawing.Drawing2D.HatchStyle))
        aNomiStiliTratt = System.Enum.GetNames(GetType(System.Drawing.Drawing2D.HatchStyle))
        ' With OwnerDrawFixed, every row is this height, and DrawItem paints its own swatch into
        ' it.
        HatchStyleComboBox.ItemHeight = 24
        iUBound = UBound(aNomiStiliTratt)
        HatchStyleComboBox.Items.Clear()
        For i = 0 To iUBound
            HatchStyleComboBox.Items.Add(aNomiStiliTratt(i))
        Next i
        ' This assignment raises SelectedIndexChanged, which stores and saves the same style.
        ' Where several names share one value, IndexOf picks the first row that holds it.
        HatchStyleComboBox.SelectedIndex = Array.IndexOf(aHatchStyle, SettingsAccess.Settings.SerieStileTratteggio)

    End Sub
    ''' <summary>
    ''' Only a swatch of the row's hatch style is painted, on a highlight or window background. The
    ''' name text is not drawn.
    ''' </summary>
    Private Sub ColoreSx_DrawItem(ByVal sender As Object, _
    ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles HatchStyleComboBox.DrawItem
        ' Mono disegna anche la casella senza voce (Index = -1)
        If e.Index < 0 Then Exit Sub

        Dim rectangolo As Rectangle = e.Bounds
        If (e.State And DrawItemState.Selected) = DrawItemState.Selected Then
            e.Graphics.FillRectangle(SystemBrushes.Highlight, rectangolo)
        Else
            e.Graphics.FillRectangle(SystemBrushes.Window, rectangolo)
        End If
        ' This shrinks the swatch 16 pixels on each side and 2 on top and bottom. For example, a
        ' 200x24 row at (0,0) becomes 168x20 at (16,2).
        rectangolo.Inflate(-16, -2)
        Dim oHatchBrush As New System.Drawing.Drawing2D.HatchBrush(CType(aHatchStyle.GetValue(e.Index), System.Drawing.Drawing2D.HatchStyle), System.Drawing.Color.Black, System.Drawing.Color.White)
        e.Graphics.FillRectangle(oHatchBrush, rectangolo)
        ' The hatch brush is created for each row, so it is disposed here. The shared system
        ' brushes and pens are not.
        oHatchBrush.Dispose()
        e.Graphics.DrawRectangle(Pens.Black, rectangolo)
    End Sub

    Private Sub StileTratteggio_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HatchStyleComboBox.SelectedIndexChanged
        ' The selected row is mapped back to its HatchStyle through the same index.
        SettingsAccess.Settings.SerieStileTratteggio = aHatchStyle.GetValue(HatchStyleComboBox.SelectedIndex)
        SettingsAccess.Settings.Save()
    End Sub

    ''' <summary>
    ''' All four numeric controls share this handler, which tells them apart by reference and saves
    ''' after each change.
    ''' </summary>
    Private Sub SpessoreLinea_Cambiato(ByVal sender As Object, ByVal e As System.EventArgs)
        If sender Is LineWidthUpDown Then
            SettingsAccess.Settings.SerieSpessoreLinea = LineWidthUpDown.Value
        ElseIf sender Is BarWidthUpDown Then
            SettingsAccess.Settings.SerieLarghezzaIstogramma = BarWidthUpDown.Value
        ElseIf sender Is IndicatorSizeUpDown Then
            SettingsAccess.Settings.SerieDimIndicatore = IndicatorSizeUpDown.Value
        ElseIf sender Is DecimalsUpDown Then
            SettingsAccess.Settings.SerieNumeroDecimaliEtichette = DecimalsUpDown.Value
        End If
        SettingsAccess.Settings.Save()
    End Sub

    ''' <summary>
    ''' Switching symbols raises this event on both buttons. Because only CircleRadioButton decides
    ''' the value, the setting matches it once both calls have run.
    ''' </summary>
    Private Sub TipoIndicatore_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SquareRadioButton.CheckedChanged, _
    CircleRadioButton.CheckedChanged
        Select Case CircleRadioButton.Checked
            Case True
                SettingsAccess.Settings.SerieSimboloIndicatore = Enums.TipoSimbolo.Cerchio
            Case Else
                SettingsAccess.Settings.SerieSimboloIndicatore = Enums.TipoSimbolo.Quadrato
        End Select
        SettingsAccess.Settings.Save()
    End Sub

    Private Sub ButtonStileEtichette_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelStyleButton.Click
        Dim oRis As System.Windows.Forms.DialogResult
        ' The dialog is seeded with the stored font. On any result other than OK, nothing changes.
        LabelFontDialog.Font = SettingsAccess.Settings.SerieStileEtichette
        oRis = LabelFontDialog.ShowDialog(Me)
        Select Case oRis
            Case Windows.Forms.DialogResult.OK
                LabelStyleLabel.Text = Resources.Color & " " + optGrafico.FormatFontSummary(LabelFontDialog.Font)
                SettingsAccess.Settings.SerieStileEtichette = LabelFontDialog.Font
                SettingsAccess.Settings.Save()
            Case Else
        End Select
    End Sub

    Private Sub ButtonColoreEtichette_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelColorButton.Click
        Dim oRis As System.Windows.Forms.DialogResult
        LabelColorDialog.Color = SettingsAccess.Settings.SerieColoreEtichette
        oRis = LabelColorDialog.ShowDialog(Me)
        Select Case oRis
            Case Windows.Forms.DialogResult.OK
                SettingsAccess.Settings.SerieColoreEtichette = LabelColorDialog.Color
                ' Only the caption colour changes here. The caption text still shows the font
                ' summary.
                LabelStyleLabel.ForeColor = LabelColorDialog.Color
                SettingsAccess.Settings.Save()
            Case Else
        End Select
    End Sub


    ''' <summary>
    ''' All handlers are already attached here, so reloading the controls raises their change
    ''' events, and each one saves the value it shows.
    ''' </summary>
    Private Sub ButtonReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ResetButton.Click
        optGrafico.ResetImpostazioni()
        InizializzaImpostazioni()
    End Sub


End Class
End Namespace
