Namespace UserControls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGeneratedAttribute()>
Partial Class UsrGrafico
    Inherits System.Windows.Forms.UserControl

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.TitleGroup = New System.Windows.Forms.GroupBox
        Me.DescriptionLabel = New System.Windows.Forms.Label
        Me.TitleTextBox = New System.Windows.Forms.TextBox
        Me.TitleStyleLabel = New System.Windows.Forms.Label
        Me.TitleColorButton = New System.Windows.Forms.Button
        Me.TitleStyleButton = New System.Windows.Forms.Button
        Me.TitleCheckBox = New System.Windows.Forms.CheckBox
        Me.TitleFontDialog = New System.Windows.Forms.FontDialog
        Me.TitleColorDialog = New System.Windows.Forms.ColorDialog
        Me.GridGroup = New System.Windows.Forms.GroupBox
        Me.GridYsColorPanel = New System.Windows.Forms.Panel
        Me.GridYpColorPanel = New System.Windows.Forms.Panel
        Me.GridXsColorPanel = New System.Windows.Forms.Panel
        Me.GridXpColorPanel = New System.Windows.Forms.Panel
        Me.GridYsColorButton = New System.Windows.Forms.Button
        Me.GridYpColorButton = New System.Windows.Forms.Button
        Me.GridXsColorButton = New System.Windows.Forms.Button
        Me.GridXpColorButton = New System.Windows.Forms.Button
        Me.GridYsCheckBox = New System.Windows.Forms.CheckBox
        Me.GridYpCheckBox = New System.Windows.Forms.CheckBox
        Me.GridXLabel = New System.Windows.Forms.Label
        Me.GridYLabel = New System.Windows.Forms.Label
        Me.GridXsCheckBox = New System.Windows.Forms.CheckBox
        Me.GridXpCheckBox = New System.Windows.Forms.CheckBox
        Me.ColorCheckBox = New System.Windows.Forms.CheckBox
        Me.SeriesButton = New System.Windows.Forms.Button
        Me.SeriesGroup = New System.Windows.Forms.GroupBox
        Me.AxisLabel = New System.Windows.Forms.Label
        Me.SeriesListBox = New System.Windows.Forms.ListBox
        Me.AxisGroup = New System.Windows.Forms.GroupBox
        Me.LegendButton = New System.Windows.Forms.Button
        Me.SeriesLabel = New System.Windows.Forms.Label
        Me.AxisEditButton = New System.Windows.Forms.Button
        Me.AxisComboBox = New System.Windows.Forms.ComboBox
        Me.TitleGroup.SuspendLayout()
        Me.GridGroup.SuspendLayout()
        Me.SeriesGroup.SuspendLayout()
        Me.AxisGroup.SuspendLayout()
        Me.SuspendLayout()
        '
        'TitleGroup
        '
        Me.TitleGroup.Controls.Add(Me.DescriptionLabel)
        Me.TitleGroup.Controls.Add(Me.TitleTextBox)
        Me.TitleGroup.Controls.Add(Me.TitleStyleLabel)
        Me.TitleGroup.Controls.Add(Me.TitleColorButton)
        Me.TitleGroup.Controls.Add(Me.TitleStyleButton)
        Me.TitleGroup.Controls.Add(Me.TitleCheckBox)
        Me.TitleGroup.Location = New System.Drawing.Point(3, 3)
        Me.TitleGroup.Name = "TitleGroup"
        Me.TitleGroup.Size = New System.Drawing.Size(272, 133)
        Me.TitleGroup.TabIndex = 5
        Me.TitleGroup.TabStop = False
        Me.TitleGroup.Text = ""
        '
        'DescriptionLabel
        '
        Me.DescriptionLabel.AutoSize = True
        Me.DescriptionLabel.Location = New System.Drawing.Point(6, 50)
        Me.DescriptionLabel.Name = "DescriptionLabel"
        Me.DescriptionLabel.Size = New System.Drawing.Size(85, 13)
        Me.DescriptionLabel.TabIndex = 8
        Me.DescriptionLabel.Text = "Titolo :"
        '
        'TitleTextBox
        '
        Me.TitleTextBox.Location = New System.Drawing.Point(106, 47)
        Me.TitleTextBox.MaxLength = 80
        Me.TitleTextBox.Name = "TitleTextBox"
        Me.TitleTextBox.Size = New System.Drawing.Size(153, 20)
        Me.TitleTextBox.TabIndex = 7
        '
        'TitleStyleLabel
        '
        Me.TitleStyleLabel.AutoSize = True
        Me.TitleStyleLabel.Font = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TitleStyleLabel.Location = New System.Drawing.Point(6, 77)
        Me.TitleStyleLabel.Name = "TitleStyleLabel"
        Me.TitleStyleLabel.Size = New System.Drawing.Size(68, 13)
        Me.TitleStyleLabel.TabIndex = 6
        Me.TitleStyleLabel.Text = "Arial, 10pt, Bold, Blue"
        '
        'TitleColorButton
        '
        Me.TitleColorButton.Location = New System.Drawing.Point(146, 93)
        Me.TitleColorButton.Name = "TitleColorButton"
        Me.TitleColorButton.Size = New System.Drawing.Size(113, 23)
        Me.TitleColorButton.TabIndex = 5
        Me.TitleColorButton.Text = "Colore"
        Me.TitleColorButton.UseVisualStyleBackColor = True
        '
        'TitleStyleButton
        '
        Me.TitleStyleButton.Location = New System.Drawing.Point(9, 93)
        Me.TitleStyleButton.Name = "TitleStyleButton"
        Me.TitleStyleButton.Size = New System.Drawing.Size(110, 23)
        Me.TitleStyleButton.TabIndex = 4
        Me.TitleStyleButton.Text = "Stile"
        Me.TitleStyleButton.UseVisualStyleBackColor = True
        '
        'TitleCheckBox
        '
        Me.TitleCheckBox.AutoSize = True
        Me.TitleCheckBox.Location = New System.Drawing.Point(9, 19)
        Me.TitleCheckBox.Name = "TitleCheckBox"
        Me.TitleCheckBox.Size = New System.Drawing.Size(87, 17)
        Me.TitleCheckBox.TabIndex = 3
        Me.TitleCheckBox.Text = "Disegna titolo"
        Me.TitleCheckBox.UseVisualStyleBackColor = True
        '
        'GridGroup
        '
        Me.GridGroup.Controls.Add(Me.GridYsColorPanel)
        Me.GridGroup.Controls.Add(Me.GridYpColorPanel)
        Me.GridGroup.Controls.Add(Me.GridXsColorPanel)
        Me.GridGroup.Controls.Add(Me.GridXpColorPanel)
        Me.GridGroup.Controls.Add(Me.GridYsColorButton)
        Me.GridGroup.Controls.Add(Me.GridYpColorButton)
        Me.GridGroup.Controls.Add(Me.GridXsColorButton)
        Me.GridGroup.Controls.Add(Me.GridXpColorButton)
        Me.GridGroup.Controls.Add(Me.GridYsCheckBox)
        Me.GridGroup.Controls.Add(Me.GridYpCheckBox)
        Me.GridGroup.Controls.Add(Me.GridXLabel)
        Me.GridGroup.Controls.Add(Me.GridYLabel)
        Me.GridGroup.Controls.Add(Me.GridXsCheckBox)
        Me.GridGroup.Controls.Add(Me.GridXpCheckBox)
        Me.GridGroup.Location = New System.Drawing.Point(3, 142)
        Me.GridGroup.Name = "GridGroup"
        Me.GridGroup.Size = New System.Drawing.Size(272, 175)
        Me.GridGroup.TabIndex = 6
        Me.GridGroup.TabStop = False
        Me.GridGroup.Text = "Stampa"
        '
        'GridYsColorPanel
        '
        Me.GridYsColorPanel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridYsColorPanel.Location = New System.Drawing.Point(221, 144)
        Me.GridYsColorPanel.Name = "GridYsColorPanel"
        Me.GridYsColorPanel.Size = New System.Drawing.Size(38, 4)
        Me.GridYsColorPanel.TabIndex = 8
        '
        'GridYpColorPanel
        '
        Me.GridYpColorPanel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridYpColorPanel.Location = New System.Drawing.Point(221, 120)
        Me.GridYpColorPanel.Name = "GridYpColorPanel"
        Me.GridYpColorPanel.Size = New System.Drawing.Size(38, 4)
        Me.GridYpColorPanel.TabIndex = 8
        '
        'GridXsColorPanel
        '
        Me.GridXsColorPanel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridXsColorPanel.Location = New System.Drawing.Point(221, 70)
        Me.GridXsColorPanel.Name = "GridXsColorPanel"
        Me.GridXsColorPanel.Size = New System.Drawing.Size(38, 4)
        Me.GridXsColorPanel.TabIndex = 8
        '
        'GridXpColorPanel
        '
        Me.GridXpColorPanel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridXpColorPanel.Location = New System.Drawing.Point(221, 48)
        Me.GridXpColorPanel.Name = "GridXpColorPanel"
        Me.GridXpColorPanel.Size = New System.Drawing.Size(38, 4)
        Me.GridXpColorPanel.TabIndex = 8
        '
        'GridYsColorButton
        '
        Me.GridYsColorButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridYsColorButton.Location = New System.Drawing.Point(146, 134)
        Me.GridYsColorButton.Name = "GridYsColorButton"
        Me.GridYsColorButton.Size = New System.Drawing.Size(64, 23)
        Me.GridYsColorButton.TabIndex = 4
        Me.GridYsColorButton.Text = ""
        Me.GridYsColorButton.UseVisualStyleBackColor = True
        '
        'GridYpColorButton
        '
        Me.GridYpColorButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridYpColorButton.Location = New System.Drawing.Point(146, 110)
        Me.GridYpColorButton.Name = "GridYpColorButton"
        Me.GridYpColorButton.Size = New System.Drawing.Size(64, 23)
        Me.GridYpColorButton.TabIndex = 4
        Me.GridYpColorButton.Text = ""
        Me.GridYpColorButton.UseVisualStyleBackColor = True
        '
        'GridXsColorButton
        '
        Me.GridXsColorButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridXsColorButton.Location = New System.Drawing.Point(146, 61)
        Me.GridXsColorButton.Name = "GridXsColorButton"
        Me.GridXsColorButton.Size = New System.Drawing.Size(64, 23)
        Me.GridXsColorButton.TabIndex = 4
        Me.GridXsColorButton.Text = ""
        Me.GridXsColorButton.UseVisualStyleBackColor = True
        '
        'GridXpColorButton
        '
        Me.GridXpColorButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridXpColorButton.Location = New System.Drawing.Point(146, 38)
        Me.GridXpColorButton.Name = "GridXpColorButton"
        Me.GridXpColorButton.Size = New System.Drawing.Size(64, 23)
        Me.GridXpColorButton.TabIndex = 4
        Me.GridXpColorButton.Text = ""
        Me.GridXpColorButton.UseVisualStyleBackColor = True
        '
        'GridYsCheckBox
        '
        Me.GridYsCheckBox.AutoSize = True
        Me.GridYsCheckBox.Location = New System.Drawing.Point(24, 138)
        Me.GridYsCheckBox.Name = "GridYsCheckBox"
        Me.GridYsCheckBox.Size = New System.Drawing.Size(110, 17)
        Me.GridYsCheckBox.TabIndex = 3
        Me.GridYsCheckBox.Text = "Griglia y riferim."
        Me.GridYsCheckBox.UseVisualStyleBackColor = True
        '
        'GridYpCheckBox
        '
        Me.GridYpCheckBox.AutoSize = True
        Me.GridYpCheckBox.Location = New System.Drawing.Point(24, 114)
        Me.GridYpCheckBox.Name = "GridYpCheckBox"
        Me.GridYpCheckBox.Size = New System.Drawing.Size(103, 17)
        Me.GridYpCheckBox.TabIndex = 2
        Me.GridYpCheckBox.Text = "Griglia y principale"
        Me.GridYpCheckBox.UseVisualStyleBackColor = True
        '
        'GridXLabel
        '
        Me.GridXLabel.AutoSize = True
        Me.GridXLabel.ForeColor = System.Drawing.Color.RoyalBlue
        Me.GridXLabel.Location = New System.Drawing.Point(10, 97)
        Me.GridXLabel.Name = "GridXLabel"
        Me.GridXLabel.Size = New System.Drawing.Size(112, 13)
        Me.GridXLabel.TabIndex = 1
        Me.GridXLabel.Text = "Griglie"
        '
        'GridYLabel
        '
        Me.GridYLabel.AutoSize = True
        Me.GridYLabel.ForeColor = System.Drawing.Color.RoyalBlue
        Me.GridYLabel.Location = New System.Drawing.Point(10, 23)
        Me.GridYLabel.Name = "GridYLabel"
        Me.GridYLabel.Size = New System.Drawing.Size(109, 13)
        Me.GridYLabel.TabIndex = 1
        Me.GridYLabel.Text = "Tipo Stampa"
        '
        'GridXsCheckBox
        '
        Me.GridXsCheckBox.AutoSize = True
        Me.GridXsCheckBox.Location = New System.Drawing.Point(24, 65)
        Me.GridXsCheckBox.Name = "GridXsCheckBox"
        Me.GridXsCheckBox.Size = New System.Drawing.Size(110, 17)
        Me.GridXsCheckBox.TabIndex = 0
        Me.GridXsCheckBox.Text = "Griglia x riferim."
        Me.GridXsCheckBox.UseVisualStyleBackColor = True
        '
        'GridXpCheckBox
        '
        Me.GridXpCheckBox.AutoSize = True
        Me.GridXpCheckBox.Location = New System.Drawing.Point(24, 42)
        Me.GridXpCheckBox.Name = "GridXpCheckBox"
        Me.GridXpCheckBox.Size = New System.Drawing.Size(103, 17)
        Me.GridXpCheckBox.TabIndex = 0
        Me.GridXpCheckBox.Text = "Griglia x principale"
        Me.GridXpCheckBox.UseVisualStyleBackColor = True
        '
        'ColorCheckBox
        '
        Me.ColorCheckBox.AutoSize = True
        Me.ColorCheckBox.Location = New System.Drawing.Point(6, 150)
        Me.ColorCheckBox.Name = "ColorCheckBox"
        Me.ColorCheckBox.Size = New System.Drawing.Size(73, 17)
        Me.ColorCheckBox.TabIndex = 7
        Me.ColorCheckBox.Text = "Grafico a"
        Me.ColorCheckBox.UseVisualStyleBackColor = True
        '
        'SeriesButton
        '
        Me.SeriesButton.Location = New System.Drawing.Point(6, 121)
        Me.SeriesButton.Name = "SeriesButton"
        Me.SeriesButton.Size = New System.Drawing.Size(193, 23)
        Me.SeriesButton.TabIndex = 9
        Me.SeriesButton.Text = "Serie"
        Me.SeriesButton.UseVisualStyleBackColor = True
        '
        'SeriesGroup
        '
        Me.SeriesGroup.Controls.Add(Me.AxisLabel)
        Me.SeriesGroup.Controls.Add(Me.SeriesListBox)
        Me.SeriesGroup.Controls.Add(Me.ColorCheckBox)
        Me.SeriesGroup.Controls.Add(Me.SeriesButton)
        Me.SeriesGroup.Location = New System.Drawing.Point(281, 3)
        Me.SeriesGroup.Name = "SeriesGroup"
        Me.SeriesGroup.Size = New System.Drawing.Size(209, 173)
        Me.SeriesGroup.TabIndex = 10
        Me.SeriesGroup.TabStop = False
        Me.SeriesGroup.Text = ""
        '
        'AxisLabel
        '
        Me.AxisLabel.AutoSize = True
        Me.AxisLabel.Location = New System.Drawing.Point(7, 16)
        Me.AxisLabel.Name = "AxisLabel"
        Me.AxisLabel.Size = New System.Drawing.Size(74, 13)
        Me.AxisLabel.TabIndex = 11
        Me.AxisLabel.Text = "Serie grafico"
        '
        'SeriesListBox
        '
        Me.SeriesListBox.FormattingEnabled = True
        Me.SeriesListBox.Location = New System.Drawing.Point(6, 33)
        Me.SeriesListBox.Name = "SeriesListBox"
        Me.SeriesListBox.Size = New System.Drawing.Size(193, 82)
        Me.SeriesListBox.TabIndex = 10
        '
        'AxisGroup
        '
        Me.AxisGroup.Controls.Add(Me.LegendButton)
        Me.AxisGroup.Controls.Add(Me.SeriesLabel)
        Me.AxisGroup.Controls.Add(Me.AxisEditButton)
        Me.AxisGroup.Controls.Add(Me.AxisComboBox)
        Me.AxisGroup.Location = New System.Drawing.Point(281, 182)
        Me.AxisGroup.Name = "AxisGroup"
        Me.AxisGroup.Size = New System.Drawing.Size(209, 135)
        Me.AxisGroup.TabIndex = 11
        Me.AxisGroup.TabStop = False
        Me.AxisGroup.Text = "Assi"
        '
        'LegendButton
        '
        Me.LegendButton.Location = New System.Drawing.Point(6, 100)
        Me.LegendButton.Name = "LegendButton"
        Me.LegendButton.Size = New System.Drawing.Size(193, 23)
        Me.LegendButton.TabIndex = 3
        Me.LegendButton.Text = "Legenda"
        Me.LegendButton.UseVisualStyleBackColor = True
        '
        'SeriesLabel
        '
        Me.SeriesLabel.AutoSize = True
        Me.SeriesLabel.Location = New System.Drawing.Point(7, 18)
        Me.SeriesLabel.Name = "SeriesLabel"
        Me.SeriesLabel.Size = New System.Drawing.Size(89, 13)
        Me.SeriesLabel.TabIndex = 2
        Me.SeriesLabel.Text = "Seleziona Asse :"
        '
        'AxisEditButton
        '
        Me.AxisEditButton.Location = New System.Drawing.Point(6, 62)
        Me.AxisEditButton.Name = "AxisEditButton"
        Me.AxisEditButton.Size = New System.Drawing.Size(193, 23)
        Me.AxisEditButton.TabIndex = 1
        Me.AxisEditButton.Text = "Modifica Asse"
        Me.AxisEditButton.UseVisualStyleBackColor = True
        '
        'AxisComboBox
        '
        Me.AxisComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.AxisComboBox.FormattingEnabled = True
        Me.AxisComboBox.Location = New System.Drawing.Point(6, 35)
        Me.AxisComboBox.Name = "AxisComboBox"
        Me.AxisComboBox.Size = New System.Drawing.Size(193, 21)
        Me.AxisComboBox.TabIndex = 0
        '
        'UsrGrafico
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.AxisGroup)
        Me.Controls.Add(Me.SeriesGroup)
        Me.Controls.Add(Me.GridGroup)
        Me.Controls.Add(Me.TitleGroup)
        Me.MinimumSize = New System.Drawing.Size(500, 320)
        Me.Name = "UsrGrafico"
        Me.Size = New System.Drawing.Size(500, 320)
        Me.TitleGroup.ResumeLayout(False)
        Me.TitleGroup.PerformLayout()
        Me.GridGroup.ResumeLayout(False)
        Me.GridGroup.PerformLayout()
        Me.SeriesGroup.ResumeLayout(False)
        Me.SeriesGroup.PerformLayout()
        Me.AxisGroup.ResumeLayout(False)
        Me.AxisGroup.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TitleGroup As System.Windows.Forms.GroupBox
    Friend WithEvents TitleStyleLabel As System.Windows.Forms.Label
    Friend WithEvents TitleColorButton As System.Windows.Forms.Button
    Friend WithEvents TitleStyleButton As System.Windows.Forms.Button
    Friend WithEvents TitleCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents TitleFontDialog As System.Windows.Forms.FontDialog
    Friend WithEvents TitleColorDialog As System.Windows.Forms.ColorDialog
    Friend WithEvents DescriptionLabel As System.Windows.Forms.Label
    Friend WithEvents TitleTextBox As System.Windows.Forms.TextBox
    Friend WithEvents GridGroup As System.Windows.Forms.GroupBox
    Friend WithEvents GridXsCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents GridXpCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents GridYsCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents GridYpCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents GridXLabel As System.Windows.Forms.Label
    Friend WithEvents GridYLabel As System.Windows.Forms.Label
    Friend WithEvents GridXpColorButton As System.Windows.Forms.Button
    Friend WithEvents GridXpColorPanel As System.Windows.Forms.Panel
    Friend WithEvents GridYsColorButton As System.Windows.Forms.Button
    Friend WithEvents GridYpColorButton As System.Windows.Forms.Button
    Friend WithEvents GridXsColorButton As System.Windows.Forms.Button
    Friend WithEvents GridXsColorPanel As System.Windows.Forms.Panel
    Friend WithEvents GridYsColorPanel As System.Windows.Forms.Panel
    Friend WithEvents GridYpColorPanel As System.Windows.Forms.Panel
    Friend WithEvents ColorCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents SeriesButton As System.Windows.Forms.Button
    Friend WithEvents SeriesGroup As System.Windows.Forms.GroupBox
    Friend WithEvents SeriesListBox As System.Windows.Forms.ListBox
    Friend WithEvents AxisGroup As System.Windows.Forms.GroupBox
    Friend WithEvents AxisComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents AxisEditButton As System.Windows.Forms.Button
    Friend WithEvents SeriesLabel As System.Windows.Forms.Label
    Friend WithEvents LegendButton As System.Windows.Forms.Button
    Friend WithEvents AxisLabel As System.Windows.Forms.Label

End Class
End Namespace
