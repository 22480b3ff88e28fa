' Edits the axis display settings kept in SettingsAccess.Settings: title and label fonts and
' colours, whether primary and secondary ticks are shown and their colours, and the number of
' decimals. On load, InitThumbnails copies the stored values into the controls, and only then are
' the change handlers attached. Every accepted edit writes its value back and calls Save at once,
' so there is no separate apply step. The reset button asks optGrafico to restore the settings and
' then reloads the controls from them.
Namespace UserControls.Options
Public Class optAsse

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub optAsse_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' inizializzo i controller
        InitThumbnails()

        ' These handlers are attached after InitThumbnails so that loading the stored values into
        ' the controls does not write them back and save. After this point, any programmatic
        ' change to these controls also goes through the handlers.
        AddHandler PrimaryTickCheck.CheckedChanged, AddressOf CheckBoxTickP_CheckedChanged
        AddHandler SecondaryTickCheck.CheckedChanged, AddressOf CheckBoxTickS_CheckedChanged
        AddHandler DecimalsUpDown.ValueChanged, AddressOf NumericUpDownNumeroDecimali_ValueChanged
    End Sub

    Private Sub InitThumbnails()

        ' Each caption shows the text returned by optGrafico.FormatFontSummary for the stored
        ' font, drawn in the stored colour, as a preview.
        TitleStyleCaption.Text = "Titolo:" & optGrafico.FormatFontSummary(SettingsAccess.Settings.AsseStileTitolo)
        TitleStyleCaption.ForeColor = SettingsAccess.Settings.AsseColoreTitolo
        LabelStyleCaption.Text = "Titolo:" & optGrafico.FormatFontSummary(SettingsAccess.Settings.AsseStileEtichette)
        LabelStyleCaption.ForeColor = SettingsAccess.Settings.AsseColoreEtichette
        PrimaryTickCheck.Checked = SettingsAccess.Settings.AsseTickP_presenti
        PrimaryTickPanel.BackColor = SettingsAccess.Settings.AsseColoreTickP
        SecondaryTickCheck.Checked = SettingsAccess.Settings.AsseTickS_presenti
        SecondaryTickPanel.BackColor = SettingsAccess.Settings.AsseColoreTickS
        ' The secondary tick colour button starts enabled only when secondary ticks are stored as
        ' shown.
        SecondaryTickButton.Enabled = SecondaryTickCheck.Checked
        ' A NumericUpDown throws if the assigned value lies outside its Minimum..Maximum range, so
        ' the stored count must fit that range.
        DecimalsUpDown.Value = SettingsAccess.Settings.AsseNumDecimali
    End Sub

    ''' <summary>
    ''' One handler serves both font buttons and tells them apart by sender identity. The dialog
    ''' opens on the current font. Only OK stores the font, refreshes the caption and saves; Cancel
    ''' leaves everything unchanged.
    ''' </summary>
    Private Sub ButtonStileTitolo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TitleStyleButton.Click, LabelStyleButton.Click
        If sender Is TitleStyleButton Then

            FontDialog.Font = SettingsAccess.Settings.AsseStileTitolo
            Dim tempResult As DialogResult = FontDialog.ShowDialog(Me)
            If tempResult = Windows.Forms.DialogResult.OK Then
                SettingsAccess.Settings.AsseStileTitolo = FontDialog.Font
                TitleStyleCaption.Text = "Titolo:" & optGrafico.FormatFontSummary(FontDialog.Font)
                SettingsAccess.Settings.Save()
            End If

        ElseIf sender Is LabelStyleButton Then

            FontDialog.Font = SettingsAccess.Settings.AsseStileEtichette
            Dim tempResult As DialogResult = FontDialog.ShowDialog(Me)
            If tempResult = Windows.Forms.DialogResult.OK Then
                SettingsAccess.Settings.AsseStileEtichette = FontDialog.Font
                LabelStyleCaption.Text = "Titolo:" & optGrafico.FormatFontSummary(FontDialog.Font)
                SettingsAccess.Settings.Save()
            End If

        End If
    End Sub


    ''' <summary>
    ''' Same pattern as the font handler, but the chosen colour is previewed as the caption's text
    ''' colour.
    ''' </summary>
    Private Sub ButtonColoreTitolo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TitleColorButton.Click, LabelColorButton.Click
        If sender Is TitleColorButton Then
            ColorDialog.Color = SettingsAccess.Settings.AsseColoreTitolo
            If ColorDialog.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                SettingsAccess.Settings.AsseColoreTitolo = ColorDialog.Color
                TitleStyleCaption.ForeColor = ColorDialog.Color
                SettingsAccess.Settings.Save()
            End If
        ElseIf sender Is LabelColorButton Then
            ColorDialog.Color = SettingsAccess.Settings.AsseColoreEtichette
            If ColorDialog.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                SettingsAccess.Settings.AsseColoreEtichette = ColorDialog.Color
                LabelStyleCaption.ForeColor = ColorDialog.Color
                SettingsAccess.Settings.Save()
            End If

        End If
    End Sub


    ''' <summary>
    ''' Tick colours are previewed as the background of their panels. Only OK stores and saves.
    ''' </summary>
    Private Sub ButtonColoreTickP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrimaryTickButton.Click, SecondaryTickButton.Click
        If sender Is PrimaryTickButton Then
            ColorDialog.Color = SettingsAccess.Settings.AsseColoreTickP
            If ColorDialog.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                SettingsAccess.Settings.AsseColoreTickP = ColorDialog.Color
                PrimaryTickPanel.BackColor = ColorDialog.Color
                SettingsAccess.Settings.Save()
            End If

        ElseIf sender Is SecondaryTickButton Then
            ColorDialog.Color = SettingsAccess.Settings.AsseColoreTickS
            If ColorDialog.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                SettingsAccess.Settings.AsseColoreTickS = ColorDialog.Color
                SecondaryTickPanel.BackColor = ColorDialog.Color
                SettingsAccess.Settings.Save()
            End If
        End If

    End Sub

    ' gestione tick

    Private Sub CheckBoxTickP_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        SettingsAccess.Settings.AsseTickP_presenti = PrimaryTickCheck.Checked
        ' This resyncs the secondary checkbox from its own stored value, so toggling the primary
        ' ticks does not overwrite the secondary choice. If the value differs, the secondary
        ' handler also runs and saves.
        SecondaryTickCheck.Checked = SettingsAccess.Settings.AsseTickS_presenti
        ' With primary ticks off, the secondary checkbox and both colour buttons are disabled,
        ' while AsseTickS_presenti keeps its stored value.
        SecondaryTickCheck.Enabled = PrimaryTickCheck.Checked
        PrimaryTickButton.Enabled = PrimaryTickCheck.Checked
        SecondaryTickButton.Enabled = PrimaryTickCheck.Checked
        SettingsAccess.Settings.Save()
    End Sub


    Private Sub CheckBoxTickS_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        SettingsAccess.Settings.AsseTickS_presenti = SecondaryTickCheck.Checked
        SecondaryTickButton.Enabled = SecondaryTickCheck.Checked
        SettingsAccess.Settings.Save()
    End Sub


    Private Sub NumericUpDownNumeroDecimali_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' CInt rounds a Decimal to the nearest integer, with ties going to even, so 2.5 becomes 2.
        SettingsAccess.Settings.AsseNumDecimali = CInt(DecimalsUpDown.Value)
        SettingsAccess.Settings.Save()
    End Sub

    Private Sub ResetButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ResetButton.Click
        ' InitThumbnails runs here with the handlers already attached. Every control value it
        ' changes fires its handler, which writes the value back and saves again.
        optGrafico.ResetImpostazioni()
        InitThumbnails()
    End Sub
End Class
End Namespace
