' Lets the user view and edit the chart legend's title and entry fonts, their colours, the entry
' spacing and the symbol width, all kept in My.Settings. On load, GUIStyle copies the stored
' values into the labels and numeric controls. Each button or numeric change writes its setting
' and calls My.Settings.Save at once, so there is no separate apply step. Reset delegates to
' optGrafico.ResetImpostazioni and then reruns GUIStyle to show the restored values.
Namespace UserControls.Options
Public Class optLegenda

    ''' <summary>
    ''' The numeric handlers are attached only after GUIStyle has filled the controls, so loading
    ''' the stored values does not fire HandlerOptChanged and resave the settings.
    ''' </summary>
    Private Sub optLegenda_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call GUIStyle()
        AddHandler NumericInterasse.ValueChanged, AddressOf HandlerOptChanged
        AddHandler NumericSymbolSpacing.ValueChanged, AddressOf HandlerOptChanged
    End Sub

    ''' <summary>
    ''' Each font is shown as the labelfont resource text followed by optGrafico.FormatFontSummary,
    ''' and its colour as the label's fore colour.
    ''' </summary>
    Private Sub GUIStyle()
        LabelTitleDescr.Text = My.Resources.labelfont & optGrafico.FormatFontSummary(My.Settings.legendaStileTitolo)
        LabelTitleDescr.ForeColor = My.Settings.legendaColoreTitolo
        LabelVoiceDescr.Text = My.Resources.labelfont & optGrafico.FormatFontSummary(My.Settings.legendaStileVoce)
        LabelVoiceDescr.ForeColor = My.Settings.legendaColoreVoce
        NumericInterasse.Value = My.Settings.legendaInterasseVoci
        NumericSymbolSpacing.Value = My.Settings.legendaLarghezzaSimboli
    End Sub

    ''' <summary>
    ''' The dialog starts from the current font, so Cancel leaves the setting untouched; only OK
    ''' stores the font, refreshes its label and saves.
    ''' </summary>
    Private Sub HandlerOptStile(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
            ButtonTitleStyle.Click, ButtonVoiceStyle.Click
        Select Case True
            Case sender Is ButtonTitleStyle

                FontDialog.Font = My.Settings.legendaStileTitolo

                If FontDialog.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                    My.Settings.legendaStileTitolo = FontDialog.Font
                    LabelTitleDescr.Text = My.Resources.labelfont & optGrafico.FormatFontSummary(FontDialog.Font)
                    My.Settings.Save()
                End If
                Exit Sub
            Case sender Is ButtonVoiceStyle
                FontDialog.Font = My.Settings.legendaStileVoce
                If FontDialog.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                    My.Settings.legendaStileVoce = FontDialog.Font
                    LabelVoiceDescr.Text = My.Resources.labelfont & optGrafico.FormatFontSummary(FontDialog.Font)
                    My.Settings.Save()

                End If
                Exit Sub
        End Select

    End Sub

    Private Sub HandlerOptColor(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
    ButtonTitleColor.Click, ButtonVoiceColor.Click
        Select Case True
            Case sender Is ButtonTitleColor
                ' The stored setting is cast to Color before it preloads the dialog, and as with
                ' fonts only OK changes anything.
                ColorDialog.Color = CType(My.Settings.legendaColoreTitolo, System.Drawing.Color)
                If ColorDialog.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                    My.Settings.legendaColoreTitolo = ColorDialog.Color
                    Me.LabelTitleDescr.ForeColor = My.Settings.legendaColoreTitolo
                    My.Settings.Save()
                End If
                Exit Sub
            Case sender Is ButtonVoiceColor
                ColorDialog.Color = CType(My.Settings.legendaColoreVoce, System.Drawing.Color)
                If ColorDialog.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                    My.Settings.legendaColoreVoce = ColorDialog.Color
                    Me.LabelVoiceDescr.ForeColor = My.Settings.legendaColoreVoce
                    My.Settings.Save()
                End If
                Exit Sub
        End Select
    End Sub

    Private Sub HandlerOptChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Select Case True
            Case sender Is NumericInterasse
                ' CInt rounds the decimal Value to the nearest even integer on a tie, so 2.5
                ' becomes 2.
                My.Settings.legendaInterasseVoci = CInt(Me.NumericInterasse.Value)
            Case sender Is NumericSymbolSpacing
                My.Settings.legendaLarghezzaSimboli = CInt(Me.NumericSymbolSpacing.Value)
            Case Else
                ' An unrecognised sender leaves here and skips Save.
                Exit Sub
        End Select
        My.Settings.Save()
    End Sub


    Private Sub HandlerOptReset(ByVal sender As Object, ByVal e As System.EventArgs) Handles ResetButton.Click
        ' The numeric handlers are attached by now, so a value that GUIStyle changes fires
        ' HandlerOptChanged and saves it again.
        optGrafico.ResetImpostazioni()
        ''aggiorna il GUI
        Call GUIStyle()
    End Sub
End Class
End Namespace
