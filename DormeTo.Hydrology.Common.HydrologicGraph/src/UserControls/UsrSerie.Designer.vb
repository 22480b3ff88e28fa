Namespace UserControls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UsrSerie
    Inherits System.Windows.Forms.UserControl

    'UserControl esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TableLayout = New System.Windows.Forms.TableLayoutPanel
        Me.NameBox = New System.Windows.Forms.TextBox
        Me.HatchStyleBox = New System.Windows.Forms.ComboBox
        Me.BackColorButton = New System.Windows.Forms.Button
        Me.ColorDialog = New System.Windows.Forms.ColorDialog
        Me.ForeColorButton = New System.Windows.Forms.Button
        Me.LabelsCheckBox = New System.Windows.Forms.CheckBox
        Me.SeriesGroupBox = New System.Windows.Forms.GroupBox
        Me.LabelStyleButton = New System.Windows.Forms.Button
        Me.LabelColorButton = New System.Windows.Forms.Button
        Me.LabelStyleDescription = New System.Windows.Forms.Label
        Me.FontDialog = New System.Windows.Forms.FontDialog
        Me.NumberFormatControl = New DormeTo.Hydrology.Common.HydrologicGraph.UserControls.UsrFormatoNum
        Me.IndicatorGroupBox = New System.Windows.Forms.GroupBox
        Me.SquareRadioButton = New System.Windows.Forms.RadioButton
        Me.CircleRadioButton = New System.Windows.Forms.RadioButton
        Me.DimensionLabel = New System.Windows.Forms.Label
        Me.IndicatorSizeUpDown = New System.Windows.Forms.NumericUpDown
        Me.LineWidthUpDown = New System.Windows.Forms.NumericUpDown
        Me.TypeGroupBox = New System.Windows.Forms.GroupBox
        Me.LinesWithMarkersRadio = New System.Windows.Forms.RadioButton
        Me.LinesRadio = New System.Windows.Forms.RadioButton
        Me.MarkersRadio = New System.Windows.Forms.RadioButton
        Me.SettingsTabs = New System.Windows.Forms.TabControl
        Me.GeneralTab = New System.Windows.Forms.TabPage
        Me.HistogramTab = New System.Windows.Forms.TabPage
        Me.BarWidthUpDown = New System.Windows.Forms.NumericUpDown
        Me.LineWidthLabel = New System.Windows.Forms.Label
        Me.FillGroupBox = New System.Windows.Forms.GroupBox
        Me.PatternLabel = New System.Windows.Forms.Label
        Me.BackgroundPanel = New System.Windows.Forms.Panel
        Me.ForegroundPanel = New System.Windows.Forms.Panel
        Me.ColorsGroupBox = New System.Windows.Forms.GroupBox
        Me.ForegroundCaptionLabel = New System.Windows.Forms.Label
        Me.BackgroundCaptionLabel = New System.Windows.Forms.Label
        Me.LabelStyleGroupBox = New System.Windows.Forms.GroupBox
        Me.HistogramRadioButton = New System.Windows.Forms.RadioButton
        Me.TableLayout.SuspendLayout()
        Me.SeriesGroupBox.SuspendLayout()
        Me.IndicatorGroupBox.SuspendLayout()
        CType(Me.IndicatorSizeUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LineWidthUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TypeGroupBox.SuspendLayout()
        Me.SettingsTabs.SuspendLayout()
        Me.GeneralTab.SuspendLayout()
        Me.HistogramTab.SuspendLayout()
        CType(Me.BarWidthUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FillGroupBox.SuspendLayout()
        Me.ColorsGroupBox.SuspendLayout()
        Me.LabelStyleGroupBox.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayout
        '
        Me.TableLayout.ColumnCount = 2
        Me.TableLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayout.Controls.Add(Me.NameBox, 1, 0)
        Me.TableLayout.Controls.Add(Me.LineWidthLabel, 0, 0)
        Me.TableLayout.Controls.Add(Me.TypeGroupBox, 0, 2)
        Me.TableLayout.Controls.Add(Me.FillGroupBox, 1, 2)
        Me.TableLayout.Controls.Add(Me.ColorsGroupBox, 0, 4)
        Me.TableLayout.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayout.Location = New System.Drawing.Point(3, 3)
        Me.TableLayout.Name = "TableLayout"
        Me.TableLayout.RowCount = 5
        Me.TableLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 37.0!))
        Me.TableLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 11.0!))
        Me.TableLayout.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 9.0!))
        Me.TableLayout.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayout.Size = New System.Drawing.Size(446, 288)
        Me.TableLayout.TabIndex = 1
        '
        'NameBox
        '
        Me.NameBox.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.NameBox.Location = New System.Drawing.Point(169, 8)
        Me.NameBox.MaxLength = 60
        Me.NameBox.Name = "NameBox"
        Me.NameBox.Size = New System.Drawing.Size(227, 20)
        Me.NameBox.TabIndex = 0
        '
        'LineWidthLabel
        '
        Me.LineWidthLabel.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LineWidthLabel.AutoSize = True
        Me.LineWidthLabel.Location = New System.Drawing.Point(3, 12)
        Me.LineWidthLabel.Name = "LineWidthLabel"
        Me.LineWidthLabel.Size = New System.Drawing.Size(88, 13)
        Me.LineWidthLabel.TabIndex = 10
        Me.LineWidthLabel.Text = "Bar wet factor"
        '
        'TypeGroupBox
        '
        Me.TypeGroupBox.Controls.Add(Me.HistogramRadioButton)
        Me.TypeGroupBox.Controls.Add(Me.LinesWithMarkersRadio)
        Me.TypeGroupBox.Controls.Add(Me.LinesRadio)
        Me.TypeGroupBox.Controls.Add(Me.MarkersRadio)
        Me.TypeGroupBox.Location = New System.Drawing.Point(3, 51)
        Me.TypeGroupBox.Name = "TypeGroupBox"
        Me.TypeGroupBox.Size = New System.Drawing.Size(160, 108)
        Me.TypeGroupBox.TabIndex = 8
        Me.TypeGroupBox.TabStop = False
        Me.TypeGroupBox.Text = "View Type"
        '
        'HistogramRadioButton
        '
        Me.HistogramRadioButton.AutoSize = True
        Me.HistogramRadioButton.Location = New System.Drawing.Point(11, 86)
        Me.HistogramRadioButton.Name = "HistogramRadioButton"
        Me.HistogramRadioButton.Size = New System.Drawing.Size(79, 17)
        Me.HistogramRadioButton.TabIndex = 0
        Me.HistogramRadioButton.TabStop = True
        Me.HistogramRadioButton.Text = "Bar Serie Draw"
        Me.HistogramRadioButton.UseVisualStyleBackColor = True
        '
        'LinesWithMarkersRadio
        '
        Me.LinesWithMarkersRadio.AutoSize = True
        Me.LinesWithMarkersRadio.Location = New System.Drawing.Point(11, 64)
        Me.LinesWithMarkersRadio.Name = "LinesWithMarkersRadio"
        Me.LinesWithMarkersRadio.Size = New System.Drawing.Size(117, 17)
        Me.LinesWithMarkersRadio.TabIndex = 0
        Me.LinesWithMarkersRadio.TabStop = True
        Me.LinesWithMarkersRadio.Text = "Lines + Indicators"
        Me.LinesWithMarkersRadio.UseVisualStyleBackColor = True
        '
        'LinesRadio
        '
        Me.LinesRadio.AutoSize = True
        Me.LinesRadio.Location = New System.Drawing.Point(11, 42)
        Me.LinesRadio.Name = "LinesRadio"
        Me.LinesRadio.Size = New System.Drawing.Size(51, 17)
        Me.LinesRadio.TabIndex = 0
        Me.LinesRadio.TabStop = True
        Me.LinesRadio.Text = "Lines"
        Me.LinesRadio.UseVisualStyleBackColor = True
        '
        'MarkersRadio
        '
        Me.MarkersRadio.AutoSize = True
        Me.MarkersRadio.Location = New System.Drawing.Point(11, 20)
        Me.MarkersRadio.Name = "MarkersRadio"
        Me.MarkersRadio.Size = New System.Drawing.Size(68, 17)
        Me.MarkersRadio.TabIndex = 0
        Me.MarkersRadio.TabStop = True
        Me.MarkersRadio.Text = "Indicators"
        Me.MarkersRadio.UseVisualStyleBackColor = True
        '
        'FillGroupBox
        '
        Me.FillGroupBox.Controls.Add(Me.BackgroundPanel)
        Me.FillGroupBox.Controls.Add(Me.ForegroundPanel)
        Me.FillGroupBox.Controls.Add(Me.BackColorButton)
        Me.FillGroupBox.Controls.Add(Me.ForeColorButton)
        Me.FillGroupBox.Controls.Add(Me.PatternLabel)
        Me.FillGroupBox.Controls.Add(Me.HatchStyleBox)
        Me.FillGroupBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FillGroupBox.Location = New System.Drawing.Point(169, 51)
        Me.FillGroupBox.Name = "FillGroupBox"
        Me.FillGroupBox.Size = New System.Drawing.Size(274, 108)
        Me.FillGroupBox.TabIndex = 11
        Me.FillGroupBox.TabStop = False
        Me.FillGroupBox.Text = "Colors"
        '
        'BackgroundPanel
        '
        Me.BackgroundPanel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BackgroundPanel.Location = New System.Drawing.Point(177, 90)
        Me.BackgroundPanel.Name = "BackgroundPanel"
        Me.BackgroundPanel.Size = New System.Drawing.Size(60, 4)
        Me.BackgroundPanel.TabIndex = 7
        '
        'ForegroundPanel
        '
        Me.ForegroundPanel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ForegroundPanel.Location = New System.Drawing.Point(177, 59)
        Me.ForegroundPanel.Name = "ForegroundPanel"
        Me.ForegroundPanel.Size = New System.Drawing.Size(60, 4)
        Me.ForegroundPanel.TabIndex = 7
        '
        'BackColorButton
        '
        Me.BackColorButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BackColorButton.Location = New System.Drawing.Point(10, 79)
        Me.BackColorButton.Name = "BackColorButton"
        Me.BackColorButton.Size = New System.Drawing.Size(115, 23)
        Me.BackColorButton.TabIndex = 2
        Me.BackColorButton.Text = "Back Color.."
        Me.BackColorButton.UseVisualStyleBackColor = True
        '
        'ForeColorButton
        '
        Me.ForeColorButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ForeColorButton.Location = New System.Drawing.Point(10, 50)
        Me.ForeColorButton.Name = "ForeColorButton"
        Me.ForeColorButton.Size = New System.Drawing.Size(115, 23)
        Me.ForeColorButton.TabIndex = 2
        Me.ForeColorButton.Text = "Fore Color.."
        Me.ForeColorButton.UseVisualStyleBackColor = True
        '
        'PatternLabel
        '
        Me.PatternLabel.AutoSize = True
        Me.PatternLabel.Location = New System.Drawing.Point(7, 23)
        Me.PatternLabel.Name = "PatternLabel"
        Me.PatternLabel.Size = New System.Drawing.Size(77, 13)
        Me.PatternLabel.TabIndex = 0
        Me.PatternLabel.Text = "BackColor"
        '
        'HatchStyleBox
        '
        Me.HatchStyleBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.HatchStyleBox.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.HatchStyleBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.HatchStyleBox.FormattingEnabled = True
        Me.HatchStyleBox.Location = New System.Drawing.Point(140, 17)
        Me.HatchStyleBox.Name = "HatchStyleBox"
        Me.HatchStyleBox.Size = New System.Drawing.Size(121, 21)
        Me.HatchStyleBox.TabIndex = 1
        '
        'ColorsGroupBox
        '
        Me.TableLayout.SetColumnSpan(Me.ColorsGroupBox, 2)
        Me.ColorsGroupBox.Controls.Add(Me.ForegroundCaptionLabel)
        Me.ColorsGroupBox.Controls.Add(Me.BackgroundCaptionLabel)
        Me.ColorsGroupBox.Controls.Add(Me.BarWidthUpDown)
        Me.ColorsGroupBox.Controls.Add(Me.LineWidthUpDown)
        Me.ColorsGroupBox.Controls.Add(Me.IndicatorGroupBox)
        Me.ColorsGroupBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ColorsGroupBox.Location = New System.Drawing.Point(3, 174)
        Me.ColorsGroupBox.Name = "ColorsGroupBox"
        Me.ColorsGroupBox.Size = New System.Drawing.Size(440, 111)
        Me.ColorsGroupBox.TabIndex = 12
        Me.ColorsGroupBox.TabStop = False
        Me.ColorsGroupBox.Text = "Example Colors"
        '
        'ForegroundCaptionLabel
        '
        Me.ForegroundCaptionLabel.AutoSize = True
        Me.ForegroundCaptionLabel.Location = New System.Drawing.Point(9, 60)
        Me.ForegroundCaptionLabel.Name = "ForegroundCaptionLabel"
        Me.ForegroundCaptionLabel.Size = New System.Drawing.Size(115, 13)
        Me.ForegroundCaptionLabel.TabIndex = 7
        Me.ForegroundCaptionLabel.Text = "BackColor text"
        '
        'BackgroundCaptionLabel
        '
        Me.BackgroundCaptionLabel.AutoSize = True
        Me.BackgroundCaptionLabel.Location = New System.Drawing.Point(9, 34)
        Me.BackgroundCaptionLabel.Name = "BackgroundCaptionLabel"
        Me.BackgroundCaptionLabel.Size = New System.Drawing.Size(79, 13)
        Me.BackgroundCaptionLabel.TabIndex = 7
        Me.BackgroundCaptionLabel.Text = "Forecolor Text"
        '
        'BarWidthUpDown
        '
        Me.BarWidthUpDown.Location = New System.Drawing.Point(150, 58)
        Me.BarWidthUpDown.Minimum = New Decimal(New Integer() {30, 0, 0, 0})
        Me.BarWidthUpDown.Name = "BarWidthUpDown"
        Me.BarWidthUpDown.Size = New System.Drawing.Size(51, 20)
        Me.BarWidthUpDown.TabIndex = 9
        Me.BarWidthUpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.BarWidthUpDown.Value = New Decimal(New Integer() {30, 0, 0, 0})
        '
        'LineWidthUpDown
        '
        Me.LineWidthUpDown.Location = New System.Drawing.Point(150, 32)
        Me.LineWidthUpDown.Maximum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.LineWidthUpDown.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.LineWidthUpDown.Name = "LineWidthUpDown"
        Me.LineWidthUpDown.Size = New System.Drawing.Size(51, 20)
        Me.LineWidthUpDown.TabIndex = 6
        Me.LineWidthUpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.LineWidthUpDown.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'IndicatorGroupBox
        '
        Me.IndicatorGroupBox.Controls.Add(Me.DimensionLabel)
        Me.IndicatorGroupBox.Controls.Add(Me.SquareRadioButton)
        Me.IndicatorGroupBox.Controls.Add(Me.CircleRadioButton)
        Me.IndicatorGroupBox.Controls.Add(Me.IndicatorSizeUpDown)
        Me.IndicatorGroupBox.Location = New System.Drawing.Point(231, 14)
        Me.IndicatorGroupBox.Name = "IndicatorGroupBox"
        Me.IndicatorGroupBox.Size = New System.Drawing.Size(188, 78)
        Me.IndicatorGroupBox.TabIndex = 5
        Me.IndicatorGroupBox.TabStop = False
        Me.IndicatorGroupBox.Text = "Indicator"
        '
        'DimensionLabel
        '
        Me.DimensionLabel.AutoSize = True
        Me.DimensionLabel.Location = New System.Drawing.Point(6, 54)
        Me.DimensionLabel.Name = "DimensionLabel"
        Me.DimensionLabel.Size = New System.Drawing.Size(62, 13)
        Me.DimensionLabel.TabIndex = 7
        Me.DimensionLabel.Text = "Indicator Dimension"
        '
        'SquareRadioButton
        '
        Me.SquareRadioButton.AutoSize = True
        Me.SquareRadioButton.Location = New System.Drawing.Point(88, 20)
        Me.SquareRadioButton.Name = "SquareRadioButton"
        Me.SquareRadioButton.Size = New System.Drawing.Size(69, 17)
        Me.SquareRadioButton.TabIndex = 0
        Me.SquareRadioButton.TabStop = True
        Me.SquareRadioButton.Text = "Square"
        Me.SquareRadioButton.UseVisualStyleBackColor = True
        '
        'CircleRadioButton
        '
        Me.CircleRadioButton.AutoSize = True
        Me.CircleRadioButton.Location = New System.Drawing.Point(9, 20)
        Me.CircleRadioButton.Name = "CircleRadioButton"
        Me.CircleRadioButton.Size = New System.Drawing.Size(61, 17)
        Me.CircleRadioButton.TabIndex = 0
        Me.CircleRadioButton.TabStop = True
        Me.CircleRadioButton.Text = "Circle"
        Me.CircleRadioButton.UseVisualStyleBackColor = True
        '
        'IndicatorSizeUpDown
        '
        Me.IndicatorSizeUpDown.Location = New System.Drawing.Point(120, 52)
        Me.IndicatorSizeUpDown.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.IndicatorSizeUpDown.Minimum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.IndicatorSizeUpDown.Name = "IndicatorSizeUpDown"
        Me.IndicatorSizeUpDown.Size = New System.Drawing.Size(48, 20)
        Me.IndicatorSizeUpDown.TabIndex = 6
        Me.IndicatorSizeUpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.IndicatorSizeUpDown.Value = New Decimal(New Integer() {4, 0, 0, 0})
        '
        'SettingsTabs
        '
        Me.SettingsTabs.Controls.Add(Me.GeneralTab)
        Me.SettingsTabs.Controls.Add(Me.HistogramTab)
        Me.SettingsTabs.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SettingsTabs.Location = New System.Drawing.Point(0, 0)
        Me.SettingsTabs.MinimumSize = New System.Drawing.Size(460, 320)
        Me.SettingsTabs.Name = "SettingsTabs"
        Me.SettingsTabs.SelectedIndex = 0
        Me.SettingsTabs.Size = New System.Drawing.Size(460, 320)
        Me.SettingsTabs.TabIndex = 2
        '
        'GeneralTab
        '
        Me.GeneralTab.Controls.Add(Me.TableLayout)
        Me.GeneralTab.Location = New System.Drawing.Point(4, 22)
        Me.GeneralTab.Name = "GeneralTab"
        Me.GeneralTab.Padding = New System.Windows.Forms.Padding(3)
        Me.GeneralTab.Size = New System.Drawing.Size(452, 294)
        Me.GeneralTab.TabIndex = 0
        Me.GeneralTab.Text = "Serie"
        Me.GeneralTab.UseVisualStyleBackColor = True
        '
        'HistogramTab
        '
        Me.HistogramTab.Controls.Add(Me.LabelStyleGroupBox)
        Me.HistogramTab.Controls.Add(Me.SeriesGroupBox)
        Me.HistogramTab.Location = New System.Drawing.Point(4, 22)
        Me.HistogramTab.Name = "HistogramTab"
        Me.HistogramTab.Padding = New System.Windows.Forms.Padding(3)
        Me.HistogramTab.Size = New System.Drawing.Size(452, 294)
        Me.HistogramTab.TabIndex = 1
        Me.HistogramTab.Text = "Indicator, Colors, Labels"
        Me.HistogramTab.UseVisualStyleBackColor = True
        '
        'LabelStyleGroupBox
        '
        Me.LabelStyleGroupBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LabelStyleGroupBox.Controls.Add(Me.NumberFormatControl)
        Me.LabelStyleGroupBox.Location = New System.Drawing.Point(6, 116)
        Me.LabelStyleGroupBox.Name = "LabelStyleGroupBox"
        Me.LabelStyleGroupBox.Size = New System.Drawing.Size(306, 172)
        Me.LabelStyleGroupBox.TabIndex = 6
        Me.LabelStyleGroupBox.TabStop = False
        Me.LabelStyleGroupBox.Text = "Labels"
        '
        'NumberFormatControl
        '
        Me.NumberFormatControl.BackColor = System.Drawing.Color.Transparent
        Me.NumberFormatControl.Formato = Nothing
        Me.NumberFormatControl.Location = New System.Drawing.Point(6, 19)
        Me.NumberFormatControl.MinimumSize = New System.Drawing.Size(220, 110)
        Me.NumberFormatControl.Name = "NumberFormatControl"
        Me.NumberFormatControl.Size = New System.Drawing.Size(270, 126)
        Me.NumberFormatControl.TabIndex = 5
        '
        'SeriesGroupBox
        '
        Me.SeriesGroupBox.Controls.Add(Me.LabelStyleDescription)
        Me.SeriesGroupBox.Controls.Add(Me.LabelColorButton)
        Me.SeriesGroupBox.Controls.Add(Me.LabelStyleButton)
        Me.SeriesGroupBox.Controls.Add(Me.LabelsCheckBox)
        Me.SeriesGroupBox.Location = New System.Drawing.Point(6, 6)
        Me.SeriesGroupBox.Name = "SeriesGroupBox"
        Me.SeriesGroupBox.Size = New System.Drawing.Size(306, 104)
        Me.SeriesGroupBox.TabIndex = 4
        Me.SeriesGroupBox.TabStop = False
        Me.SeriesGroupBox.Text = "Label Style"
        '
        'LabelStyleDescription
        '
        Me.LabelStyleDescription.AutoSize = True
        Me.LabelStyleDescription.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelStyleDescription.Location = New System.Drawing.Point(6, 46)
        Me.LabelStyleDescription.Name = "LabelStyleDescription"
        Me.LabelStyleDescription.Size = New System.Drawing.Size(68, 13)
        Me.LabelStyleDescription.TabIndex = 6
        Me.LabelStyleDescription.Text = "DescrStile"
        '
        'LabelColorButton
        '
        Me.LabelColorButton.Location = New System.Drawing.Point(161, 62)
        Me.LabelColorButton.Name = "LabelColorButton"
        Me.LabelColorButton.Size = New System.Drawing.Size(128, 23)
        Me.LabelColorButton.TabIndex = 5
        Me.LabelColorButton.Text = "Forecolor.."
        Me.LabelColorButton.UseVisualStyleBackColor = True
        '
        'LabelStyleButton
        '
        Me.LabelStyleButton.Location = New System.Drawing.Point(9, 62)
        Me.LabelStyleButton.Name = "LabelStyleButton"
        Me.LabelStyleButton.Size = New System.Drawing.Size(128, 23)
        Me.LabelStyleButton.TabIndex = 4
        Me.LabelStyleButton.Text = "Label Style"
        Me.LabelStyleButton.UseVisualStyleBackColor = True
        '
        'LabelsCheckBox
        '
        Me.LabelsCheckBox.AutoSize = True
        Me.LabelsCheckBox.Location = New System.Drawing.Point(9, 19)
        Me.LabelsCheckBox.Name = "LabelsCheckBox"
        Me.LabelsCheckBox.Size = New System.Drawing.Size(106, 17)
        Me.LabelsCheckBox.TabIndex = 3
        Me.LabelsCheckBox.Text = "Draw Label Serie"
        Me.LabelsCheckBox.UseVisualStyleBackColor = True
        '
        'UsrSerie
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.SettingsTabs)
        Me.MinimumSize = New System.Drawing.Size(460, 320)
        Me.Name = "UsrSerie"
        Me.Size = New System.Drawing.Size(460, 320)
        Me.TableLayout.ResumeLayout(False)
        Me.TableLayout.PerformLayout()
        Me.SeriesGroupBox.ResumeLayout(False)
        Me.SeriesGroupBox.PerformLayout()
        Me.IndicatorGroupBox.ResumeLayout(False)
        Me.IndicatorGroupBox.PerformLayout()
        CType(Me.IndicatorSizeUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LineWidthUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TypeGroupBox.ResumeLayout(False)
        Me.TypeGroupBox.PerformLayout()
        Me.SettingsTabs.ResumeLayout(False)
        Me.GeneralTab.ResumeLayout(False)
        Me.HistogramTab.ResumeLayout(False)
        CType(Me.BarWidthUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FillGroupBox.ResumeLayout(False)
        Me.FillGroupBox.PerformLayout()
        Me.ColorsGroupBox.ResumeLayout(False)
        Me.ColorsGroupBox.PerformLayout()
        Me.LabelStyleGroupBox.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayout As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents NameBox As System.Windows.Forms.TextBox
    Friend WithEvents HatchStyleBox As System.Windows.Forms.ComboBox
    Friend WithEvents BackColorButton As System.Windows.Forms.Button
    Friend WithEvents ColorDialog As System.Windows.Forms.ColorDialog
    Friend WithEvents ForeColorButton As System.Windows.Forms.Button
    Friend WithEvents LabelsCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents SeriesGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents LabelStyleButton As System.Windows.Forms.Button
    Friend WithEvents LabelColorButton As System.Windows.Forms.Button
    Friend WithEvents LabelStyleDescription As System.Windows.Forms.Label
    Friend WithEvents FontDialog As System.Windows.Forms.FontDialog
    Friend WithEvents NumberFormatControl As DormeTo.Hydrology.Common.HydrologicGraph.UserControls.UsrFormatoNum
    Friend WithEvents IndicatorGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents SquareRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents CircleRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents DimensionLabel As System.Windows.Forms.Label
    Friend WithEvents IndicatorSizeUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents LineWidthUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents TypeGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents LinesWithMarkersRadio As System.Windows.Forms.RadioButton
    Friend WithEvents LinesRadio As System.Windows.Forms.RadioButton
    Friend WithEvents MarkersRadio As System.Windows.Forms.RadioButton
    Friend WithEvents SettingsTabs As System.Windows.Forms.TabControl
    Friend WithEvents GeneralTab As System.Windows.Forms.TabPage
    Friend WithEvents HistogramTab As System.Windows.Forms.TabPage
    Friend WithEvents BarWidthUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents LineWidthLabel As System.Windows.Forms.Label
    Friend WithEvents FillGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents PatternLabel As System.Windows.Forms.Label
    Friend WithEvents BackgroundPanel As System.Windows.Forms.Panel
    Friend WithEvents ForegroundPanel As System.Windows.Forms.Panel
    Friend WithEvents ColorsGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents ForegroundCaptionLabel As System.Windows.Forms.Label
    Friend WithEvents BackgroundCaptionLabel As System.Windows.Forms.Label
    Friend WithEvents LabelStyleGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents HistogramRadioButton As System.Windows.Forms.RadioButton
End Class
End Namespace
