Namespace UserControls.Options
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class optAsse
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
        Me.FontDialog = New System.Windows.Forms.FontDialog()
        Me.ColorDialog = New System.Windows.Forms.ColorDialog()
        Me.ContentLayout = New System.Windows.Forms.TableLayoutPanel()
        Me.TitleGroup = New System.Windows.Forms.GroupBox()
        Me.TitleStyleCaption = New System.Windows.Forms.Label()
        Me.TitleColorButton = New System.Windows.Forms.Button()
        Me.TitleStyleButton = New System.Windows.Forms.Button()
        Me.LabelsGroup = New System.Windows.Forms.GroupBox()
        Me.LabelStyleCaption = New System.Windows.Forms.Label()
        Me.LabelColorButton = New System.Windows.Forms.Button()
        Me.LabelStyleButton = New System.Windows.Forms.Button()
        Me.TicksGroup = New System.Windows.Forms.GroupBox()
        Me.SecondaryTickCaption = New System.Windows.Forms.Label()
        Me.SecondaryTickPanel = New System.Windows.Forms.Panel()
        Me.PrimaryTickCaption = New System.Windows.Forms.Label()
        Me.PrimaryTickPanel = New System.Windows.Forms.Panel()
        Me.SecondaryTickButton = New System.Windows.Forms.Button()
        Me.PrimaryTickButton = New System.Windows.Forms.Button()
        Me.SecondaryTickCheck = New System.Windows.Forms.CheckBox()
        Me.PrimaryTickCheck = New System.Windows.Forms.CheckBox()
        Me.DecimalsUpDown = New System.Windows.Forms.NumericUpDown()
        Me.DecimalsGroup = New System.Windows.Forms.GroupBox()
        Me.DecimalsLabel = New System.Windows.Forms.Label()
        Me.ResetButton = New System.Windows.Forms.Button()
        Me.ContentLayout.SuspendLayout()
        Me.TitleGroup.SuspendLayout()
        Me.LabelsGroup.SuspendLayout()
        Me.TicksGroup.SuspendLayout()
        CType(Me.DecimalsUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.DecimalsGroup.SuspendLayout()
        Me.SuspendLayout()
        '
        'ContentLayout
        '
        Me.ContentLayout.ColumnCount = 1
        Me.ContentLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.ContentLayout.Controls.Add(Me.TitleGroup, 0, 0)
        Me.ContentLayout.Controls.Add(Me.LabelsGroup, 0, 1)
        Me.ContentLayout.Controls.Add(Me.TicksGroup, 0, 2)
        Me.ContentLayout.Controls.Add(Me.DecimalsGroup, 0, 3)
        Me.ContentLayout.Controls.Add(Me.ResetButton, 0, 4)
        Me.ContentLayout.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ContentLayout.Location = New System.Drawing.Point(0, 0)
        Me.ContentLayout.MinimumSize = New System.Drawing.Size(296, 377)
        Me.ContentLayout.Name = "ContentLayout"
        Me.ContentLayout.RowCount = 5
        Me.ContentLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.ContentLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.ContentLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 30.0!))
        Me.ContentLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.ContentLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.ContentLayout.Size = New System.Drawing.Size(307, 387)
        Me.ContentLayout.TabIndex = 0
        '
        'TitleGroup
        '
        Me.TitleGroup.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.TitleGroup.Controls.Add(Me.TitleStyleCaption)
        Me.TitleGroup.Controls.Add(Me.TitleColorButton)
        Me.TitleGroup.Controls.Add(Me.TitleStyleButton)
        Me.TitleGroup.Location = New System.Drawing.Point(3, 5)
        Me.TitleGroup.Name = "TitleGroup"
        Me.TitleGroup.Size = New System.Drawing.Size(282, 79)
        Me.TitleGroup.TabIndex = 8
        Me.TitleGroup.TabStop = False
        Me.TitleGroup.Text = "Style title"
        '
        'TitleStyleCaption
        '
        Me.TitleStyleCaption.AutoSize = True
        Me.TitleStyleCaption.Font = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TitleStyleCaption.Location = New System.Drawing.Point(10, 21)
        Me.TitleStyleCaption.Name = "TitleStyleCaption"
        Me.TitleStyleCaption.Size = New System.Drawing.Size(68, 13)
        Me.TitleStyleCaption.TabIndex = 6
        Me.TitleStyleCaption.Text = "Default, 9pt"
        '
        'TitleColorButton
        '
        Me.TitleColorButton.Location = New System.Drawing.Point(155, 43)
        Me.TitleColorButton.Name = "TitleColorButton"
        Me.TitleColorButton.Size = New System.Drawing.Size(113, 23)
        Me.TitleColorButton.TabIndex = 5
        Me.TitleColorButton.Text = "Colour"
        Me.TitleColorButton.UseVisualStyleBackColor = True
        '
        'TitleStyleButton
        '
        Me.TitleStyleButton.Location = New System.Drawing.Point(13, 43)
        Me.TitleStyleButton.Name = "TitleStyleButton"
        Me.TitleStyleButton.Size = New System.Drawing.Size(113, 23)
        Me.TitleStyleButton.TabIndex = 4
        Me.TitleStyleButton.Text = "Style"
        Me.TitleStyleButton.UseVisualStyleBackColor = True
        '
        'LabelsGroup
        '
        Me.LabelsGroup.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelsGroup.Controls.Add(Me.LabelStyleCaption)
        Me.LabelsGroup.Controls.Add(Me.LabelColorButton)
        Me.LabelsGroup.Controls.Add(Me.LabelStyleButton)
        Me.LabelsGroup.Location = New System.Drawing.Point(3, 93)
        Me.LabelsGroup.Name = "LabelsGroup"
        Me.LabelsGroup.Size = New System.Drawing.Size(282, 81)
        Me.LabelsGroup.TabIndex = 8
        Me.LabelsGroup.TabStop = False
        Me.LabelsGroup.Text = "Labels style"
        '
        'LabelStyleCaption
        '
        Me.LabelStyleCaption.AutoSize = True
        Me.LabelStyleCaption.Font = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelStyleCaption.Location = New System.Drawing.Point(10, 21)
        Me.LabelStyleCaption.Name = "LabelStyleCaption"
        Me.LabelStyleCaption.Size = New System.Drawing.Size(68, 13)
        Me.LabelStyleCaption.TabIndex = 6
        Me.LabelStyleCaption.Text = "Default, 9pt"
        '
        'LabelColorButton
        '
        Me.LabelColorButton.Location = New System.Drawing.Point(155, 43)
        Me.LabelColorButton.Name = "LabelColorButton"
        Me.LabelColorButton.Size = New System.Drawing.Size(113, 23)
        Me.LabelColorButton.TabIndex = 5
        Me.LabelColorButton.Text = "Colour"
        Me.LabelColorButton.UseVisualStyleBackColor = True
        '
        'LabelStyleButton
        '
        Me.LabelStyleButton.Location = New System.Drawing.Point(13, 43)
        Me.LabelStyleButton.Name = "LabelStyleButton"
        Me.LabelStyleButton.Size = New System.Drawing.Size(113, 23)
        Me.LabelStyleButton.TabIndex = 4
        Me.LabelStyleButton.Text = "Style"
        Me.LabelStyleButton.UseVisualStyleBackColor = True
        '
        'TicksGroup
        '
        Me.TicksGroup.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.TicksGroup.Controls.Add(Me.SecondaryTickCaption)
        Me.TicksGroup.Controls.Add(Me.SecondaryTickPanel)
        Me.TicksGroup.Controls.Add(Me.PrimaryTickCaption)
        Me.TicksGroup.Controls.Add(Me.PrimaryTickPanel)
        Me.TicksGroup.Controls.Add(Me.SecondaryTickButton)
        Me.TicksGroup.Controls.Add(Me.PrimaryTickButton)
        Me.TicksGroup.Controls.Add(Me.SecondaryTickCheck)
        Me.TicksGroup.Controls.Add(Me.PrimaryTickCheck)
        Me.TicksGroup.Location = New System.Drawing.Point(3, 181)
        Me.TicksGroup.Name = "TicksGroup"
        Me.TicksGroup.Size = New System.Drawing.Size(282, 101)
        Me.TicksGroup.TabIndex = 9
        Me.TicksGroup.TabStop = False
        Me.TicksGroup.Text = "Ticks of the axis"
        '
        'SecondaryTickCaption
        '
        Me.SecondaryTickCaption.AutoSize = True
        Me.SecondaryTickCaption.Location = New System.Drawing.Point(3, 84)
        Me.SecondaryTickCaption.Name = "SecondaryTickCaption"
        Me.SecondaryTickCaption.Size = New System.Drawing.Size(50, 13)
        Me.SecondaryTickCaption.TabIndex = 7
        Me.SecondaryTickCaption.Text = "Major tick"
        '
        'SecondaryTickPanel
        '
        Me.SecondaryTickPanel.Location = New System.Drawing.Point(63, 90)
        Me.SecondaryTickPanel.Name = "SecondaryTickPanel"
        Me.SecondaryTickPanel.Size = New System.Drawing.Size(73, 4)
        Me.SecondaryTickPanel.TabIndex = 6
        '
        'PrimaryTickCaption
        '
        Me.PrimaryTickCaption.AutoSize = True
        Me.PrimaryTickCaption.Location = New System.Drawing.Point(3, 39)
        Me.PrimaryTickCaption.Name = "PrimaryTickCaption"
        Me.PrimaryTickCaption.Size = New System.Drawing.Size(50, 13)
        Me.PrimaryTickCaption.TabIndex = 7
        Me.PrimaryTickCaption.Text = "Major tick"
        '
        'PrimaryTickPanel
        '
        Me.PrimaryTickPanel.Location = New System.Drawing.Point(63, 45)
        Me.PrimaryTickPanel.Name = "PrimaryTickPanel"
        Me.PrimaryTickPanel.Size = New System.Drawing.Size(73, 4)
        Me.PrimaryTickPanel.TabIndex = 6
        '
        'SecondaryTickButton
        '
        Me.SecondaryTickButton.Location = New System.Drawing.Point(177, 71)
        Me.SecondaryTickButton.Name = "SecondaryTickButton"
        Me.SecondaryTickButton.Size = New System.Drawing.Size(96, 23)
        Me.SecondaryTickButton.TabIndex = 5
        Me.SecondaryTickButton.Text = "Colour"
        Me.SecondaryTickButton.UseVisualStyleBackColor = True
        '
        'PrimaryTickButton
        '
        Me.PrimaryTickButton.Location = New System.Drawing.Point(177, 24)
        Me.PrimaryTickButton.Name = "PrimaryTickButton"
        Me.PrimaryTickButton.Size = New System.Drawing.Size(96, 23)
        Me.PrimaryTickButton.TabIndex = 5
        Me.PrimaryTickButton.Text = "Colour"
        Me.PrimaryTickButton.UseVisualStyleBackColor = True
        '
        'SecondaryTickCheck
        '
        Me.SecondaryTickCheck.AutoSize = True
        Me.SecondaryTickCheck.Location = New System.Drawing.Point(6, 64)
        Me.SecondaryTickCheck.Name = "SecondaryTickCheck"
        Me.SecondaryTickCheck.Size = New System.Drawing.Size(102, 17)
        Me.SecondaryTickCheck.TabIndex = 0
        Me.SecondaryTickCheck.Text = "Minor tick visibile"
        Me.SecondaryTickCheck.UseVisualStyleBackColor = True
        '
        'PrimaryTickCheck
        '
        Me.PrimaryTickCheck.AutoSize = True
        Me.PrimaryTickCheck.Location = New System.Drawing.Point(6, 19)
        Me.PrimaryTickCheck.Name = "PrimaryTickCheck"
        Me.PrimaryTickCheck.Size = New System.Drawing.Size(97, 17)
        Me.PrimaryTickCheck.TabIndex = 0
        Me.PrimaryTickCheck.Text = "Major tick visible"
        Me.PrimaryTickCheck.UseVisualStyleBackColor = True
        '
        'DecimalsUpDown
        '
        Me.DecimalsUpDown.Location = New System.Drawing.Point(204, 24)
        Me.DecimalsUpDown.Maximum = New Decimal(New Integer() {6, 0, 0, 0})
        Me.DecimalsUpDown.Name = "DecimalsUpDown"
        Me.DecimalsUpDown.Size = New System.Drawing.Size(69, 20)
        Me.DecimalsUpDown.TabIndex = 10
        Me.DecimalsUpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'DecimalsGroup
        '
        Me.DecimalsGroup.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.DecimalsGroup.Controls.Add(Me.DecimalsLabel)
        Me.DecimalsGroup.Controls.Add(Me.DecimalsUpDown)
        Me.DecimalsGroup.Location = New System.Drawing.Point(3, 291)
        Me.DecimalsGroup.Name = "DecimalsGroup"
        Me.DecimalsGroup.Size = New System.Drawing.Size(282, 58)
        Me.DecimalsGroup.TabIndex = 10
        Me.DecimalsGroup.TabStop = False
        Me.DecimalsGroup.Text = "Numeric values"
        '
        'DecimalsLabel
        '
        Me.DecimalsLabel.AutoSize = True
        Me.DecimalsLabel.Font = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DecimalsLabel.Location = New System.Drawing.Point(3, 26)
        Me.DecimalsLabel.Name = "DecimalsLabel"
        Me.DecimalsLabel.Size = New System.Drawing.Size(111, 13)
        Me.DecimalsLabel.TabIndex = 6
        Me.DecimalsLabel.Text = "Num. decimal places"
        '
        'ResetButton
        '
        Me.ResetButton.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.ResetButton.Location = New System.Drawing.Point(3, 360)
        Me.ResetButton.Name = "ResetButton"
        Me.ResetButton.Size = New System.Drawing.Size(136, 23)
        Me.ResetButton.TabIndex = 11
        Me.ResetButton.Text = "Reset"
        Me.ResetButton.UseVisualStyleBackColor = True
        '
        'optAsse
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Controls.Add(Me.ContentLayout)
        Me.MinimumSize = New System.Drawing.Size(307, 387)
        Me.Name = "optAsse"
        Me.Size = New System.Drawing.Size(307, 387)
        Me.ContentLayout.ResumeLayout(False)
        Me.TitleGroup.ResumeLayout(False)
        Me.TitleGroup.PerformLayout()
        Me.LabelsGroup.ResumeLayout(False)
        Me.LabelsGroup.PerformLayout()
        Me.TicksGroup.ResumeLayout(False)
        Me.TicksGroup.PerformLayout()
        CType(Me.DecimalsUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        Me.DecimalsGroup.ResumeLayout(False)
        Me.DecimalsGroup.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents FontDialog As System.Windows.Forms.FontDialog
    Friend WithEvents ColorDialog As System.Windows.Forms.ColorDialog
    Friend WithEvents ContentLayout As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TitleGroup As System.Windows.Forms.GroupBox
    Friend WithEvents TitleStyleCaption As System.Windows.Forms.Label
    Friend WithEvents TitleColorButton As System.Windows.Forms.Button
    Friend WithEvents TitleStyleButton As System.Windows.Forms.Button
    Friend WithEvents LabelsGroup As System.Windows.Forms.GroupBox
    Friend WithEvents LabelStyleCaption As System.Windows.Forms.Label
    Friend WithEvents LabelColorButton As System.Windows.Forms.Button
    Friend WithEvents LabelStyleButton As System.Windows.Forms.Button
    Friend WithEvents TicksGroup As System.Windows.Forms.GroupBox
    Friend WithEvents SecondaryTickCaption As System.Windows.Forms.Label
    Friend WithEvents SecondaryTickPanel As System.Windows.Forms.Panel
    Friend WithEvents PrimaryTickCaption As System.Windows.Forms.Label
    Friend WithEvents PrimaryTickPanel As System.Windows.Forms.Panel
    Friend WithEvents SecondaryTickButton As System.Windows.Forms.Button
    Friend WithEvents PrimaryTickButton As System.Windows.Forms.Button
    Friend WithEvents SecondaryTickCheck As System.Windows.Forms.CheckBox
    Friend WithEvents PrimaryTickCheck As System.Windows.Forms.CheckBox
    Friend WithEvents DecimalsUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents DecimalsGroup As System.Windows.Forms.GroupBox
    Friend WithEvents DecimalsLabel As System.Windows.Forms.Label
    Friend WithEvents ResetButton As System.Windows.Forms.Button

End Class
End Namespace
