' A chart-options user control that shows and edits the chart title font, the title colour and
' four grid colours, all kept in My.Settings. On load and after a reset, FunzioniComuni copies the
' stored values into the preview label and colour panels. Each button preloads the shared
' FontPicker or ColorPicker with the current setting. On OK, it writes the choice back, updates
' its preview and saves the settings.
Namespace UserControls.Options
Public Class optGrafico

#Region "Ripristina impostazioni grafico"
    Public Shared Sub ResetImpostazioni()
        ' Reset returns every My.Settings value to its default, not only the chart ones.
        My.Settings.Reset()
    End Sub
#End Region

    Friend Shared Function FormatFontSummary(font As Font) As String
        ' The empty strings add no separator, so Arial, Bold and 12 give "ArialBold12 Point".
        ' Size.ToString follows the current culture, so 10.5 may appear as "10,5".
        Return font.Name & "" & font.Style.ToString & "" & font.Size.ToString & " Point"
    End Function

    Private Sub optGrafico_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        FunzioniComuni()
    End Sub

    Private Sub FunzioniComuni()
        ' Runs on load and after a reset, so the previews match whatever is stored at that moment.
        TitleLabel.Text = "" + FormatFontSummary(My.Settings.fontTitoloGrafico)
        TitleLabel.ForeColor = My.Settings.coloreTitoloGrafico
        ColumnXSPanel.BackColor = My.Settings.colGriglieSx
        ColumnYSPanel.BackColor = My.Settings.colGriglieSy
        ColumnYPPanel.BackColor = My.Settings.colGrigliePy
        ColumnXPPanel.BackColor = My.Settings.colGrigliePx
    End Sub

    Private Sub PremiButtonTitolo(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TitleStyleButton.Click
        ' The dialog opens on the stored font, and on Cancel the setting and the label stay
        ' unchanged.
        FontPicker.Font = My.Settings.fontTitoloGrafico
        If FontPicker.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            My.Settings.fontTitoloGrafico = FontPicker.Font
            TitleLabel.Text = "" + FormatFontSummary(FontPicker.Font)
            My.Settings.Save()
        End If
    End Sub

    Private Sub PremiButtonColoreTitolo(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TitleColorButton.Click
        ColorPicker.Color = My.Settings.coloreTitoloGrafico
        If ColorPicker.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            My.Settings.coloreTitoloGrafico = ColorPicker.Color
            TitleLabel.ForeColor = My.Settings.coloreTitoloGrafico
            My.Settings.Save()
        End If
    End Sub

    Private Sub PremiButtonColoreGriglie(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ColumnXSButton.Click, ColumnXPButton.Click, ColumnYSButton.Click, ColumnYPButton.Click
        ' One handler serves all four grid buttons and tells them apart by comparing sender by
        ' reference.
        If sender Is ColumnXPButton Then
            ColorPicker.Color = My.Settings.colGrigliePx
            If ColorPicker.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                My.Settings.colGrigliePx = ColorPicker.Color
                ColumnXPPanel.BackColor = My.Settings.colGrigliePx
            End If
        ElseIf sender Is ColumnXSButton Then
            ColorPicker.Color = My.Settings.colGriglieSx
            If ColorPicker.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                My.Settings.colGriglieSx = ColorPicker.Color
                ColumnXSPanel.BackColor = My.Settings.colGriglieSx
            End If
        ElseIf sender Is ColumnYPButton Then
            ColorPicker.Color = My.Settings.colGrigliePy
            If ColorPicker.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                My.Settings.colGrigliePy = ColorPicker.Color
                ColumnYPPanel.BackColor = My.Settings.colGrigliePy
            End If
        ElseIf sender Is ColumnYSButton Then
            ColorPicker.Color = My.Settings.colGriglieSy
            If ColorPicker.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                My.Settings.colGriglieSy = ColorPicker.Color
                ColumnYSPanel.BackColor = My.Settings.colGriglieSy
            End If
        End If
        ' Save runs on every click, even after Cancel, and then simply writes the unchanged
        ' values.
        My.Settings.Save()
    End Sub

    Private Sub PremiButtonResetXML(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ResetButton.Click
        ' Reset must come before the refresh, or the previews would keep showing the old values.
        ResetImpostazioni()
        FunzioniComuni()
    End Sub
End Class
End Namespace
