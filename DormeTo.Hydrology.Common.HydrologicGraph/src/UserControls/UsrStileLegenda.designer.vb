Namespace UserControls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UsrStileLegenda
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
        Me.components = New System.ComponentModel.Container()
        Me.MainLayout = New System.Windows.Forms.TableLayoutPanel()
        Me.SpacingGroup = New System.Windows.Forms.GroupBox()
        Me.InterasseLabel = New System.Windows.Forms.Label()
        Me.InterasseSpin = New System.Windows.Forms.NumericUpDown()
        Me.SymbolSpacingLabel = New System.Windows.Forms.Label()
        Me.SymbolSpacingSpin = New System.Windows.Forms.NumericUpDown()
        Me.TitleGroup = New System.Windows.Forms.GroupBox()
        Me.TitleColorButton = New System.Windows.Forms.Button()
        Me.ModifyTitleStyleButton = New System.Windows.Forms.Button()
        Me.TitleStyleDescLabel = New System.Windows.Forms.Label()
        Me.TitleTextLabel = New System.Windows.Forms.Label()
        Me.TitleTextBox = New System.Windows.Forms.TextBox()
        Me.TitleCheckBox = New System.Windows.Forms.CheckBox()
        Me.LegendaCheckBox = New System.Windows.Forms.CheckBox()
        Me.ItemGroup = New System.Windows.Forms.GroupBox()
        Me.ItemColorButton = New System.Windows.Forms.Button()
        Me.ItemStyleDescLabel = New System.Windows.Forms.Label()
        Me.ModifyItemStyleButton = New System.Windows.Forms.Button()
        Me.ArrowGroup = New System.Windows.Forms.GroupBox()
        Me.UpLeftButton = New System.Windows.Forms.Button()
        Me.DownLeftButton = New System.Windows.Forms.Button()
        Me.DownRightButton = New System.Windows.Forms.Button()
        Me.UpRightButton = New System.Windows.Forms.Button()
        Me.DeltaLabel = New System.Windows.Forms.Label()
        Me.CenterButton = New System.Windows.Forms.Button()
        Me.DeltaSpin = New System.Windows.Forms.NumericUpDown()
        Me.UpButton = New System.Windows.Forms.Button()
        Me.LeftButton = New System.Windows.Forms.Button()
        Me.RightButton = New System.Windows.Forms.Button()
        Me.DownButton = New System.Windows.Forms.Button()
        Me.FontPicker = New System.Windows.Forms.FontDialog()
        Me.ColorPicker = New System.Windows.Forms.ColorDialog()
        Me.Tips = New System.Windows.Forms.ToolTip(Me.components)
        Me.MainLayout.SuspendLayout()
        Me.SpacingGroup.SuspendLayout()
        CType(Me.InterasseSpin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SymbolSpacingSpin, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TitleGroup.SuspendLayout()
        Me.ItemGroup.SuspendLayout()
        Me.ArrowGroup.SuspendLayout()
        CType(Me.DeltaSpin, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MainLayout
        '
        Me.MainLayout.ColumnCount = 2
        Me.MainLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.MainLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.MainLayout.Controls.Add(Me.SpacingGroup, 0, 4)
        Me.MainLayout.Controls.Add(Me.TitleGroup, 0, 2)
        Me.MainLayout.Controls.Add(Me.LegendaCheckBox, 0, 1)
        Me.MainLayout.Controls.Add(Me.ItemGroup, 0, 3)
        Me.MainLayout.Controls.Add(Me.ArrowGroup, 1, 2)
        Me.MainLayout.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainLayout.Location = New System.Drawing.Point(0, 0)
        Me.MainLayout.Name = "MainLayout"
        Me.MainLayout.RowCount = 5
        Me.MainLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 5.0!))
        Me.MainLayout.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.MainLayout.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.MainLayout.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.MainLayout.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.MainLayout.Size = New System.Drawing.Size(420, 320)
        Me.MainLayout.TabIndex = 0
        '
        'SpacingGroup
        '
        Me.SpacingGroup.Controls.Add(Me.InterasseLabel)
        Me.SpacingGroup.Controls.Add(Me.InterasseSpin)
        Me.SpacingGroup.Controls.Add(Me.SymbolSpacingLabel)
        Me.SpacingGroup.Controls.Add(Me.SymbolSpacingSpin)
        Me.SpacingGroup.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SpacingGroup.Location = New System.Drawing.Point(3, 237)
        Me.SpacingGroup.Name = "SpacingGroup"
        Me.SpacingGroup.Size = New System.Drawing.Size(221, 80)
        Me.SpacingGroup.TabIndex = 1
        Me.SpacingGroup.TabStop = False
        Me.SpacingGroup.Text = ""
        '
        'InterasseLabel
        '
        Me.InterasseLabel.AutoSize = True
        Me.InterasseLabel.Location = New System.Drawing.Point(6, 23)
        Me.InterasseLabel.Name = "InterasseLabel"
        Me.InterasseLabel.Size = New System.Drawing.Size(50, 13)
        Me.InterasseLabel.TabIndex = 3
        Me.InterasseLabel.Text = "Interasse"
        '
        'InterasseSpin
        '
        Me.InterasseSpin.Location = New System.Drawing.Point(155, 21)
        Me.InterasseSpin.Maximum = New Decimal(New Integer() {60, 0, 0, 0})
        Me.InterasseSpin.Minimum = New Decimal(New Integer() {15, 0, 0, 0})
        Me.InterasseSpin.Name = "InterasseSpin"
        Me.InterasseSpin.Size = New System.Drawing.Size(54, 20)
        Me.InterasseSpin.TabIndex = 2
        Me.InterasseSpin.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.InterasseSpin.Value = New Decimal(New Integer() {15, 0, 0, 0})
        '
        'SymbolSpacingLabel
        '
        Me.SymbolSpacingLabel.AutoSize = True
        Me.SymbolSpacingLabel.Location = New System.Drawing.Point(6, 49)
        Me.SymbolSpacingLabel.Name = "SymbolSpacingLabel"
        Me.SymbolSpacingLabel.Size = New System.Drawing.Size(90, 13)
        Me.SymbolSpacingLabel.TabIndex = 3
        Me.SymbolSpacingLabel.Text = "Spazio simboli"
        '
        'SymbolSpacingSpin
        '
        Me.SymbolSpacingSpin.Location = New System.Drawing.Point(155, 47)
        Me.SymbolSpacingSpin.Minimum = New Decimal(New Integer() {40, 0, 0, 0})
        Me.SymbolSpacingSpin.Name = "SymbolSpacingSpin"
        Me.SymbolSpacingSpin.Size = New System.Drawing.Size(54, 20)
        Me.SymbolSpacingSpin.TabIndex = 4
        Me.SymbolSpacingSpin.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.SymbolSpacingSpin.Value = New Decimal(New Integer() {40, 0, 0, 0})
        '
        'TitleGroup
        '
        Me.TitleGroup.Controls.Add(Me.TitleColorButton)
        Me.TitleGroup.Controls.Add(Me.ModifyTitleStyleButton)
        Me.TitleGroup.Controls.Add(Me.TitleStyleDescLabel)
        Me.TitleGroup.Controls.Add(Me.TitleTextLabel)
        Me.TitleGroup.Controls.Add(Me.TitleTextBox)
        Me.TitleGroup.Controls.Add(Me.TitleCheckBox)
        Me.TitleGroup.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TitleGroup.Location = New System.Drawing.Point(3, 31)
        Me.TitleGroup.Name = "TitleGroup"
        Me.TitleGroup.Size = New System.Drawing.Size(221, 120)
        Me.TitleGroup.TabIndex = 1
        Me.TitleGroup.TabStop = False
        Me.TitleGroup.Text = "Stile"
        '
        'TitleColorButton
        '
        Me.TitleColorButton.Location = New System.Drawing.Point(113, 88)
        Me.TitleColorButton.Name = "TitleColorButton"
        Me.TitleColorButton.Size = New System.Drawing.Size(96, 23)
        Me.TitleColorButton.TabIndex = 5
        Me.TitleColorButton.Text = "Colore titolo"
        Me.TitleColorButton.UseVisualStyleBackColor = True
        '
        'ModifyTitleStyleButton
        '
        Me.ModifyTitleStyleButton.Location = New System.Drawing.Point(10, 88)
        Me.ModifyTitleStyleButton.Name = "ModifyTitleStyleButton"
        Me.ModifyTitleStyleButton.Size = New System.Drawing.Size(97, 23)
        Me.ModifyTitleStyleButton.TabIndex = 4
        Me.ModifyTitleStyleButton.Text = "Stile titolo"
        Me.ModifyTitleStyleButton.UseVisualStyleBackColor = True
        '
        'TitleStyleDescLabel
        '
        Me.TitleStyleDescLabel.AutoSize = True
        Me.TitleStyleDescLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TitleStyleDescLabel.Location = New System.Drawing.Point(7, 72)
        Me.TitleStyleDescLabel.Name = "TitleStyleDescLabel"
        Me.TitleStyleDescLabel.Size = New System.Drawing.Size(68, 13)
        Me.TitleStyleDescLabel.TabIndex = 3
        Me.TitleStyleDescLabel.Text = "Descr. stile"
        '
        'TitleTextLabel
        '
        Me.TitleTextLabel.AutoSize = True
        Me.TitleTextLabel.Location = New System.Drawing.Point(7, 49)
        Me.TitleTextLabel.Name = "TitleTextLabel"
        Me.TitleTextLabel.Size = New System.Drawing.Size(33, 13)
        Me.TitleTextLabel.TabIndex = 2
        Me.TitleTextLabel.Text = "Titolo"
        '
        'TitleTextBox
        '
        Me.TitleTextBox.Location = New System.Drawing.Point(80, 46)
        Me.TitleTextBox.MaxLength = 30
        Me.TitleTextBox.Name = "TitleTextBox"
        Me.TitleTextBox.Size = New System.Drawing.Size(128, 20)
        Me.TitleTextBox.TabIndex = 1
        '
        'TitleCheckBox
        '
        Me.TitleCheckBox.AutoSize = True
        Me.TitleCheckBox.Location = New System.Drawing.Point(10, 19)
        Me.TitleCheckBox.Name = "TitleCheckBox"
        Me.TitleCheckBox.Size = New System.Drawing.Size(96, 17)
        Me.TitleCheckBox.TabIndex = 0
        Me.TitleCheckBox.Text = "Mostra titolo"
        Me.TitleCheckBox.UseVisualStyleBackColor = True
        '
        'LegendaCheckBox
        '
        Me.LegendaCheckBox.AutoSize = True
        Me.LegendaCheckBox.Location = New System.Drawing.Point(3, 8)
        Me.LegendaCheckBox.Name = "LegendaCheckBox"
        Me.LegendaCheckBox.Size = New System.Drawing.Size(106, 17)
        Me.LegendaCheckBox.TabIndex = 0
        Me.LegendaCheckBox.Text = "Mostra legenda"
        Me.LegendaCheckBox.UseVisualStyleBackColor = True
        '
        'ItemGroup
        '
        Me.ItemGroup.Controls.Add(Me.ItemColorButton)
        Me.ItemGroup.Controls.Add(Me.ItemStyleDescLabel)
        Me.ItemGroup.Controls.Add(Me.ModifyItemStyleButton)
        Me.ItemGroup.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ItemGroup.Location = New System.Drawing.Point(3, 157)
        Me.ItemGroup.Name = "ItemGroup"
        Me.ItemGroup.Size = New System.Drawing.Size(221, 74)
        Me.ItemGroup.TabIndex = 6
        Me.ItemGroup.TabStop = False
        Me.ItemGroup.Text = ""
        '
        'ItemColorButton
        '
        Me.ItemColorButton.Location = New System.Drawing.Point(113, 37)
        Me.ItemColorButton.Name = "ItemColorButton"
        Me.ItemColorButton.Size = New System.Drawing.Size(96, 23)
        Me.ItemColorButton.TabIndex = 5
        Me.ItemColorButton.Text = "Colore voci"
        Me.ItemColorButton.UseVisualStyleBackColor = True
        '
        'ItemStyleDescLabel
        '
        Me.ItemStyleDescLabel.AutoSize = True
        Me.ItemStyleDescLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ItemStyleDescLabel.Location = New System.Drawing.Point(7, 21)
        Me.ItemStyleDescLabel.Name = "ItemStyleDescLabel"
        Me.ItemStyleDescLabel.Size = New System.Drawing.Size(68, 13)
        Me.ItemStyleDescLabel.TabIndex = 3
        Me.ItemStyleDescLabel.Text = "Descr. stile"
        '
        'ModifyItemStyleButton
        '
        Me.ModifyItemStyleButton.Location = New System.Drawing.Point(10, 37)
        Me.ModifyItemStyleButton.Name = "ModifyItemStyleButton"
        Me.ModifyItemStyleButton.Size = New System.Drawing.Size(97, 23)
        Me.ModifyItemStyleButton.TabIndex = 4
        Me.ModifyItemStyleButton.Text = "Stile voci"
        Me.ModifyItemStyleButton.UseVisualStyleBackColor = True
        '
        'ArrowGroup
        '
        Me.ArrowGroup.Controls.Add(Me.UpLeftButton)
        Me.ArrowGroup.Controls.Add(Me.DownLeftButton)
        Me.ArrowGroup.Controls.Add(Me.DownRightButton)
        Me.ArrowGroup.Controls.Add(Me.UpRightButton)
        Me.ArrowGroup.Controls.Add(Me.DeltaLabel)
        Me.ArrowGroup.Controls.Add(Me.CenterButton)
        Me.ArrowGroup.Controls.Add(Me.DeltaSpin)
        Me.ArrowGroup.Controls.Add(Me.UpButton)
        Me.ArrowGroup.Controls.Add(Me.LeftButton)
        Me.ArrowGroup.Controls.Add(Me.RightButton)
        Me.ArrowGroup.Controls.Add(Me.DownButton)
        Me.ArrowGroup.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ArrowGroup.Location = New System.Drawing.Point(230, 31)
        Me.ArrowGroup.Name = "ArrowGroup"
        Me.MainLayout.SetRowSpan(Me.ArrowGroup, 3)
        Me.ArrowGroup.Size = New System.Drawing.Size(187, 286)
        Me.ArrowGroup.TabIndex = 7
        Me.ArrowGroup.TabStop = False
        Me.ArrowGroup.Text = "Posizione"
        '
        'UpLeftButton
        '
        Me.UpLeftButton.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.UpLeftButton.Image = My.Resources.Resources.BitmapResource26
        Me.UpLeftButton.Location = New System.Drawing.Point(21, 28)
        Me.UpLeftButton.Name = "UpLeftButton"
        Me.UpLeftButton.Size = New System.Drawing.Size(45, 45)
        Me.UpLeftButton.TabIndex = 6
        Me.Tips.SetToolTip(Me.UpLeftButton, "")
        Me.UpLeftButton.UseVisualStyleBackColor = True
        '
        'DownLeftButton
        '
        Me.DownLeftButton.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.DownLeftButton.Image = My.Resources.Resources.BitmapResource16
        Me.DownLeftButton.Location = New System.Drawing.Point(21, 130)
        Me.DownLeftButton.Name = "DownLeftButton"
        Me.DownLeftButton.Size = New System.Drawing.Size(45, 45)
        Me.DownLeftButton.TabIndex = 5
        Me.Tips.SetToolTip(Me.DownLeftButton, "")
        Me.DownLeftButton.UseVisualStyleBackColor = True
        '
        'DownRightButton
        '
        Me.DownRightButton.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.DownRightButton.Image = My.Resources.Resources.BitmapResource17
        Me.DownRightButton.Location = New System.Drawing.Point(123, 130)
        Me.DownRightButton.Name = "DownRightButton"
        Me.DownRightButton.Size = New System.Drawing.Size(45, 45)
        Me.DownRightButton.TabIndex = 4
        Me.Tips.SetToolTip(Me.DownRightButton, "")
        Me.DownRightButton.UseVisualStyleBackColor = True
        '
        'UpRightButton
        '
        Me.UpRightButton.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.UpRightButton.Image = My.Resources.Resources.BitmapResource27
        Me.UpRightButton.Location = New System.Drawing.Point(123, 28)
        Me.UpRightButton.Name = "UpRightButton"
        Me.UpRightButton.Size = New System.Drawing.Size(45, 45)
        Me.UpRightButton.TabIndex = 3
        Me.Tips.SetToolTip(Me.UpRightButton, "")
        Me.UpRightButton.UseVisualStyleBackColor = True
        '
        'DeltaLabel
        '
        Me.DeltaLabel.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.DeltaLabel.AutoSize = True
        Me.DeltaLabel.Location = New System.Drawing.Point(23, 191)
        Me.DeltaLabel.Name = "DeltaLabel"
        Me.DeltaLabel.Size = New System.Drawing.Size(39, 13)
        Me.DeltaLabel.TabIndex = 1
        Me.DeltaLabel.Text = "Delta:"
        '
        'CenterButton
        '
        Me.CenterButton.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.CenterButton.Image = My.Resources.Resources.BitmapResource12
        Me.CenterButton.Location = New System.Drawing.Point(72, 79)
        Me.CenterButton.Name = "CenterButton"
        Me.CenterButton.Size = New System.Drawing.Size(45, 45)
        Me.CenterButton.TabIndex = 2
        Me.Tips.SetToolTip(Me.CenterButton, "")
        Me.CenterButton.UseVisualStyleBackColor = True
        '
        'DeltaSpin
        '
        Me.DeltaSpin.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.DeltaSpin.Location = New System.Drawing.Point(81, 189)
        Me.DeltaSpin.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.DeltaSpin.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.DeltaSpin.Name = "DeltaSpin"
        Me.DeltaSpin.Size = New System.Drawing.Size(53, 20)
        Me.DeltaSpin.TabIndex = 0
        Me.DeltaSpin.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.DeltaSpin.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'UpButton
        '
        Me.UpButton.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.UpButton.Image = My.Resources.Resources.BitmapResource04
        Me.UpButton.Location = New System.Drawing.Point(72, 33)
        Me.UpButton.Name = "UpButton"
        Me.UpButton.Size = New System.Drawing.Size(45, 45)
        Me.UpButton.TabIndex = 2
        Me.Tips.SetToolTip(Me.UpButton, "")
        Me.UpButton.UseVisualStyleBackColor = True
        '
        'LeftButton
        '
        Me.LeftButton.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.LeftButton.Image = My.Resources.Resources.BitmapResource02
        Me.LeftButton.Location = New System.Drawing.Point(26, 79)
        Me.LeftButton.Name = "LeftButton"
        Me.LeftButton.Size = New System.Drawing.Size(45, 45)
        Me.LeftButton.TabIndex = 2
        Me.Tips.SetToolTip(Me.LeftButton, "")
        Me.LeftButton.UseVisualStyleBackColor = True
        '
        'RightButton
        '
        Me.RightButton.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.RightButton.Image = My.Resources.Resources.BitmapResource03
        Me.RightButton.Location = New System.Drawing.Point(118, 79)
        Me.RightButton.Name = "RightButton"
        Me.RightButton.Size = New System.Drawing.Size(45, 45)
        Me.RightButton.TabIndex = 2
        Me.Tips.SetToolTip(Me.RightButton, "")
        Me.RightButton.UseVisualStyleBackColor = True
        '
        'DownButton
        '
        Me.DownButton.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.DownButton.Image = My.Resources.Resources.BitmapResource01
        Me.DownButton.Location = New System.Drawing.Point(72, 125)
        Me.DownButton.Name = "DownButton"
        Me.DownButton.Size = New System.Drawing.Size(45, 45)
        Me.DownButton.TabIndex = 2
        Me.Tips.SetToolTip(Me.DownButton, "")
        Me.DownButton.UseVisualStyleBackColor = True
        '
        'UsrStileLegenda
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.MainLayout)
        Me.MinimumSize = New System.Drawing.Size(400, 320)
        Me.Name = "UsrStileLegenda"
        Me.Size = New System.Drawing.Size(420, 320)
        Me.MainLayout.ResumeLayout(False)
        Me.MainLayout.PerformLayout()
        Me.SpacingGroup.ResumeLayout(False)
        Me.SpacingGroup.PerformLayout()
        CType(Me.InterasseSpin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SymbolSpacingSpin, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TitleGroup.ResumeLayout(False)
        Me.TitleGroup.PerformLayout()
        Me.ItemGroup.ResumeLayout(False)
        Me.ItemGroup.PerformLayout()
        Me.ArrowGroup.ResumeLayout(False)
        Me.ArrowGroup.PerformLayout()
        CType(Me.DeltaSpin, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents MainLayout As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents LegendaCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents TitleCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents TitleGroup As System.Windows.Forms.GroupBox
    Friend WithEvents TitleTextLabel As System.Windows.Forms.Label
    Friend WithEvents TitleTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ModifyTitleStyleButton As System.Windows.Forms.Button
    Friend WithEvents TitleStyleDescLabel As System.Windows.Forms.Label
    Friend WithEvents FontPicker As System.Windows.Forms.FontDialog
    Friend WithEvents InterasseSpin As System.Windows.Forms.NumericUpDown
    Friend WithEvents InterasseLabel As System.Windows.Forms.Label
    Friend WithEvents SymbolSpacingSpin As System.Windows.Forms.NumericUpDown
    Friend WithEvents SymbolSpacingLabel As System.Windows.Forms.Label
    Friend WithEvents ModifyItemStyleButton As System.Windows.Forms.Button
    Friend WithEvents ItemStyleDescLabel As System.Windows.Forms.Label
    Friend WithEvents ColorPicker As System.Windows.Forms.ColorDialog
    Friend WithEvents TitleColorButton As System.Windows.Forms.Button
    Friend WithEvents ItemColorButton As System.Windows.Forms.Button
    Friend WithEvents ItemGroup As System.Windows.Forms.GroupBox
    Friend WithEvents UpButton As System.Windows.Forms.Button
    Friend WithEvents DeltaLabel As System.Windows.Forms.Label
    Friend WithEvents DeltaSpin As System.Windows.Forms.NumericUpDown
    Friend WithEvents RightButton As System.Windows.Forms.Button
    Friend WithEvents LeftButton As System.Windows.Forms.Button
    Friend WithEvents DownButton As System.Windows.Forms.Button
    Friend WithEvents CenterButton As System.Windows.Forms.Button
    Friend WithEvents ArrowGroup As System.Windows.Forms.GroupBox
    Friend WithEvents SpacingGroup As System.Windows.Forms.GroupBox
    Friend WithEvents Tips As System.Windows.Forms.ToolTip
    Friend WithEvents UpRightButton As System.Windows.Forms.Button
    Friend WithEvents DownRightButton As System.Windows.Forms.Button
    Friend WithEvents DownLeftButton As System.Windows.Forms.Button
    Friend WithEvents UpLeftButton As System.Windows.Forms.Button

End Class
End Namespace
