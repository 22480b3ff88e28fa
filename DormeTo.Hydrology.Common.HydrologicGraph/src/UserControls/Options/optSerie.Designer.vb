Namespace UserControls.Options
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGeneratedAttribute()> _
Partial Class optSerie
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
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.LayoutPanel = New System.Windows.Forms.TableLayoutPanel()
        Me.LabelFontDialog = New System.Windows.Forms.FontDialog()
        Me.LabelColorDialog = New System.Windows.Forms.ColorDialog()
        Me.HatchGroupBox = New System.Windows.Forms.GroupBox()
        Me.HatchLabel = New System.Windows.Forms.Label()
        Me.HatchStyleComboBox = New System.Windows.Forms.ComboBox()
        Me.BarWidthLabel = New System.Windows.Forms.Label()
        Me.LineWidthLabel = New System.Windows.Forms.Label()
        Me.BarWidthUpDown = New System.Windows.Forms.NumericUpDown()
        Me.LineWidthUpDown = New System.Windows.Forms.NumericUpDown()
        Me.SymbolGroupBox = New System.Windows.Forms.GroupBox()
        Me.SymbolLabel = New System.Windows.Forms.Label()
        Me.SquareRadioButton = New System.Windows.Forms.RadioButton()
        Me.CircleRadioButton = New System.Windows.Forms.RadioButton()
        Me.IndicatorSizeUpDown = New System.Windows.Forms.NumericUpDown()
        Me.LabelGroupBox = New System.Windows.Forms.GroupBox()
        Me.LabelStyleLabel = New System.Windows.Forms.Label()
        Me.LabelColorButton = New System.Windows.Forms.Button()
        Me.LabelStyleButton = New System.Windows.Forms.Button()
        Me.DecimalsLabel = New System.Windows.Forms.Label()
        Me.DecimalsUpDown = New System.Windows.Forms.NumericUpDown()
        Me.ResetButton = New System.Windows.Forms.Button()
        Me.LayoutPanel.SuspendLayout()
        Me.HatchGroupBox.SuspendLayout()
        CType(Me.BarWidthUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LineWidthUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SymbolGroupBox.SuspendLayout()
        CType(Me.IndicatorSizeUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LabelGroupBox.SuspendLayout()
        CType(Me.DecimalsUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LayoutPanel
        '
        Me.LayoutPanel.ColumnCount = 1
        Me.LayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.LayoutPanel.Controls.Add(Me.HatchGroupBox, 0, 0)
        Me.LayoutPanel.Controls.Add(Me.LabelGroupBox, 0, 1)
        Me.LayoutPanel.Controls.Add(Me.ResetButton, 0, 2)
        Me.LayoutPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutPanel.Location = New System.Drawing.Point(0, 0)
        Me.LayoutPanel.MinimumSize = New System.Drawing.Size(321, 348)
        Me.LayoutPanel.Name = "LayoutPanel"
        Me.LayoutPanel.RowCount = 3
        Me.LayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 60.0!))
        Me.LayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 40.0!))
        Me.LayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.LayoutPanel.Size = New System.Drawing.Size(328, 358)
        Me.LayoutPanel.TabIndex = 0
        '
        'HatchGroupBox
        '
        Me.HatchGroupBox.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.HatchGroupBox.Controls.Add(Me.HatchLabel)
        Me.HatchGroupBox.Controls.Add(Me.HatchStyleComboBox)
        Me.HatchGroupBox.Controls.Add(Me.BarWidthLabel)
        Me.HatchGroupBox.Controls.Add(Me.LineWidthLabel)
        Me.HatchGroupBox.Controls.Add(Me.BarWidthUpDown)
        Me.HatchGroupBox.Controls.Add(Me.LineWidthUpDown)
        Me.HatchGroupBox.Controls.Add(Me.SymbolGroupBox)
        Me.HatchGroupBox.Location = New System.Drawing.Point(3, 3)
        Me.HatchGroupBox.Name = "HatchGroupBox"
        Me.HatchGroupBox.Size = New System.Drawing.Size(306, 189)
        Me.HatchGroupBox.TabIndex = 12
        Me.HatchGroupBox.TabStop = False
        Me.HatchGroupBox.Text = "Serie"
        '
        'HatchLabel
        '
        Me.HatchLabel.AutoSize = True
        Me.HatchLabel.Location = New System.Drawing.Point(7, 23)
        Me.HatchLabel.Name = "HatchLabel"
        Me.HatchLabel.Size = New System.Drawing.Size(77, 13)
        Me.HatchLabel.TabIndex = 0
        Me.HatchLabel.Text = "Stile tratteggio"
        '
        'HatchStyleComboBox
        '
        Me.HatchStyleComboBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.HatchStyleComboBox.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.HatchStyleComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.HatchStyleComboBox.FormattingEnabled = True
        Me.HatchStyleComboBox.Location = New System.Drawing.Point(172, 17)
        Me.HatchStyleComboBox.Name = "HatchStyleComboBox"
        Me.HatchStyleComboBox.Size = New System.Drawing.Size(121, 21)
        Me.HatchStyleComboBox.TabIndex = 1
        '
        'BarWidthLabel
        '
        Me.BarWidthLabel.AutoSize = True
        Me.BarWidthLabel.Location = New System.Drawing.Point(7, 81)
        Me.BarWidthLabel.Name = "BarWidthLabel"
        Me.BarWidthLabel.Size = New System.Drawing.Size(115, 13)
        Me.BarWidthLabel.TabIndex = 11
        Me.BarWidthLabel.Text = "Lar. istogramma (px)"
        '
        'LineWidthLabel
        '
        Me.LineWidthLabel.AutoSize = True
        Me.LineWidthLabel.Location = New System.Drawing.Point(7, 55)
        Me.LineWidthLabel.Name = "LineWidthLabel"
        Me.LineWidthLabel.Size = New System.Drawing.Size(79, 13)
        Me.LineWidthLabel.TabIndex = 12
        Me.LineWidthLabel.Text = "Spess. linea (px)"
        '
        'BarWidthUpDown
        '
        Me.BarWidthUpDown.Location = New System.Drawing.Point(172, 79)
        Me.BarWidthUpDown.Minimum = New Decimal(New Integer() {30, 0, 0, 0})
        Me.BarWidthUpDown.Name = "BarWidthUpDown"
        Me.BarWidthUpDown.Size = New System.Drawing.Size(51, 20)
        Me.BarWidthUpDown.TabIndex = 13
        Me.BarWidthUpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.BarWidthUpDown.Value = New Decimal(New Integer() {30, 0, 0, 0})
        '
        'LineWidthUpDown
        '
        Me.LineWidthUpDown.Location = New System.Drawing.Point(172, 53)
        Me.LineWidthUpDown.Maximum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.LineWidthUpDown.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.LineWidthUpDown.Name = "LineWidthUpDown"
        Me.LineWidthUpDown.Size = New System.Drawing.Size(51, 20)
        Me.LineWidthUpDown.TabIndex = 10
        Me.LineWidthUpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.LineWidthUpDown.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'SymbolGroupBox
        '
        Me.SymbolGroupBox.Controls.Add(Me.SymbolLabel)
        Me.SymbolGroupBox.Controls.Add(Me.SquareRadioButton)
        Me.SymbolGroupBox.Controls.Add(Me.CircleRadioButton)
        Me.SymbolGroupBox.Controls.Add(Me.IndicatorSizeUpDown)
        Me.SymbolGroupBox.Location = New System.Drawing.Point(10, 104)
        Me.SymbolGroupBox.Name = "SymbolGroupBox"
        Me.SymbolGroupBox.Size = New System.Drawing.Size(188, 78)
        Me.SymbolGroupBox.TabIndex = 14
        Me.SymbolGroupBox.TabStop = False
        Me.SymbolGroupBox.Text = "Indicatore"
        '
        'SymbolLabel
        '
        Me.SymbolLabel.AutoSize = True
        Me.SymbolLabel.Location = New System.Drawing.Point(6, 54)
        Me.SymbolLabel.Name = "SymbolLabel"
        Me.SymbolLabel.Size = New System.Drawing.Size(62, 13)
        Me.SymbolLabel.TabIndex = 7
        Me.SymbolLabel.Text = "Dimensione"
        '
        'SquareRadioButton
        '
        Me.SquareRadioButton.AutoSize = True
        Me.SquareRadioButton.Location = New System.Drawing.Point(88, 20)
        Me.SquareRadioButton.Name = "SquareRadioButton"
        Me.SquareRadioButton.Size = New System.Drawing.Size(69, 17)
        Me.SquareRadioButton.TabIndex = 0
        Me.SquareRadioButton.TabStop = True
        Me.SquareRadioButton.Text = "Quadrato"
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
        Me.CircleRadioButton.Text = "Cerchio"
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
        'LabelGroupBox
        '
        Me.LabelGroupBox.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelGroupBox.Controls.Add(Me.LabelStyleLabel)
        Me.LabelGroupBox.Controls.Add(Me.LabelColorButton)
        Me.LabelGroupBox.Controls.Add(Me.LabelStyleButton)
        Me.LabelGroupBox.Controls.Add(Me.DecimalsLabel)
        Me.LabelGroupBox.Controls.Add(Me.DecimalsUpDown)
        Me.LabelGroupBox.Location = New System.Drawing.Point(3, 203)
        Me.LabelGroupBox.Name = "LabelGroupBox"
        Me.LabelGroupBox.Size = New System.Drawing.Size(306, 116)
        Me.LabelGroupBox.TabIndex = 13
        Me.LabelGroupBox.TabStop = False
        Me.LabelGroupBox.Text = "Etichette"
        '
        'LabelStyleLabel
        '
        Me.LabelStyleLabel.AutoSize = True
        Me.LabelStyleLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelStyleLabel.Location = New System.Drawing.Point(6, 25)
        Me.LabelStyleLabel.Name = "LabelStyleLabel"
        Me.LabelStyleLabel.Size = New System.Drawing.Size(68, 13)
        Me.LabelStyleLabel.TabIndex = 6
        Me.LabelStyleLabel.Text = "Stile - Colore"
        '
        'LabelColorButton
        '
        Me.LabelColorButton.Location = New System.Drawing.Point(161, 44)
        Me.LabelColorButton.Name = "LabelColorButton"
        Me.LabelColorButton.Size = New System.Drawing.Size(128, 23)
        Me.LabelColorButton.TabIndex = 5
        Me.LabelColorButton.Text = "Modifica"
        Me.LabelColorButton.UseVisualStyleBackColor = True
        '
        'LabelStyleButton
        '
        Me.LabelStyleButton.Location = New System.Drawing.Point(9, 44)
        Me.LabelStyleButton.Name = "LabelStyleButton"
        Me.LabelStyleButton.Size = New System.Drawing.Size(128, 23)
        Me.LabelStyleButton.TabIndex = 4
        Me.LabelStyleButton.Text = "Modifica"
        Me.LabelStyleButton.UseVisualStyleBackColor = True
        '
        'DecimalsLabel
        '
        Me.DecimalsLabel.AutoSize = True
        Me.DecimalsLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DecimalsLabel.Location = New System.Drawing.Point(7, 82)
        Me.DecimalsLabel.Name = "DecimalsLabel"
        Me.DecimalsLabel.Size = New System.Drawing.Size(111, 13)
        Me.DecimalsLabel.TabIndex = 11
        Me.DecimalsLabel.Text = "Numero di decimali"
        '
        'DecimalsUpDown
        '
        Me.DecimalsUpDown.Location = New System.Drawing.Point(220, 80)
        Me.DecimalsUpDown.Maximum = New Decimal(New Integer() {6, 0, 0, 0})
        Me.DecimalsUpDown.Name = "DecimalsUpDown"
        Me.DecimalsUpDown.Size = New System.Drawing.Size(69, 20)
        Me.DecimalsUpDown.TabIndex = 12
        Me.DecimalsUpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ResetButton
        '
        Me.ResetButton.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.ResetButton.Location = New System.Drawing.Point(3, 331)
        Me.ResetButton.Name = "ResetButton"
        Me.ResetButton.Size = New System.Drawing.Size(136, 23)
        Me.ResetButton.TabIndex = 14
        Me.ResetButton.Text = "Reset"
        Me.ResetButton.UseVisualStyleBackColor = True
        '
        'optSerie
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Controls.Add(Me.LayoutPanel)
        Me.MinimumSize = New System.Drawing.Size(328, 358)
        Me.Name = "optSerie"
        Me.Size = New System.Drawing.Size(328, 358)
        Me.LayoutPanel.ResumeLayout(False)
        Me.HatchGroupBox.ResumeLayout(False)
        Me.HatchGroupBox.PerformLayout()
        CType(Me.BarWidthUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LineWidthUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SymbolGroupBox.ResumeLayout(False)
        Me.SymbolGroupBox.PerformLayout()
        CType(Me.IndicatorSizeUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LabelGroupBox.ResumeLayout(False)
        Me.LabelGroupBox.PerformLayout()
        CType(Me.DecimalsUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LayoutPanel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents LabelFontDialog As System.Windows.Forms.FontDialog
    Friend WithEvents LabelColorDialog As System.Windows.Forms.ColorDialog
    Friend WithEvents HatchGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents HatchLabel As System.Windows.Forms.Label
    Friend WithEvents HatchStyleComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents BarWidthLabel As System.Windows.Forms.Label
    Friend WithEvents LineWidthLabel As System.Windows.Forms.Label
    Friend WithEvents BarWidthUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents LineWidthUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents SymbolGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents SymbolLabel As System.Windows.Forms.Label
    Friend WithEvents SquareRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents CircleRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents IndicatorSizeUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents LabelGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents LabelStyleLabel As System.Windows.Forms.Label
    Friend WithEvents LabelColorButton As System.Windows.Forms.Button
    Friend WithEvents LabelStyleButton As System.Windows.Forms.Button
    Friend WithEvents DecimalsLabel As System.Windows.Forms.Label
    Friend WithEvents DecimalsUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents ResetButton As System.Windows.Forms.Button

End Class
End Namespace
