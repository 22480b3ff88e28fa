Namespace UserControls.Options
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class optLegenda
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.GroupBoxTitle = New System.Windows.Forms.GroupBox()
        Me.LabelTitleDescr = New System.Windows.Forms.Label()
        Me.ButtonTitleColor = New System.Windows.Forms.Button()
        Me.ButtonTitleStyle = New System.Windows.Forms.Button()
        Me.TableLayout = New System.Windows.Forms.TableLayoutPanel()
        Me.GroupBoxSpacing = New System.Windows.Forms.GroupBox()
        Me.LabelInterasse = New System.Windows.Forms.Label()
        Me.NumericInterasse = New System.Windows.Forms.NumericUpDown()
        Me.LabelSymbolSpacing = New System.Windows.Forms.Label()
        Me.NumericSymbolSpacing = New System.Windows.Forms.NumericUpDown()
        Me.GroupBoxVoci = New System.Windows.Forms.GroupBox()
        Me.ButtonVoiceColor = New System.Windows.Forms.Button()
        Me.LabelVoiceDescr = New System.Windows.Forms.Label()
        Me.ButtonVoiceStyle = New System.Windows.Forms.Button()
        Me.ColorDialog = New System.Windows.Forms.ColorDialog()
        Me.FontDialog = New System.Windows.Forms.FontDialog()
        Me.ResetButton = New System.Windows.Forms.Button()
        Me.GroupBoxTitle.SuspendLayout()
        Me.TableLayout.SuspendLayout()
        Me.GroupBoxSpacing.SuspendLayout()
        CType(Me.NumericInterasse, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericSymbolSpacing, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxVoci.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBoxTitle
        '
        Me.GroupBoxTitle.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.GroupBoxTitle.Controls.Add(Me.LabelTitleDescr)
        Me.GroupBoxTitle.Controls.Add(Me.ButtonTitleColor)
        Me.GroupBoxTitle.Controls.Add(Me.ButtonTitleStyle)
        Me.GroupBoxTitle.Location = New System.Drawing.Point(3, 10)
        Me.GroupBoxTitle.Name = "GroupBox2"
        Me.GroupBoxTitle.Size = New System.Drawing.Size(282, 89)
        Me.GroupBoxTitle.TabIndex = 7
        Me.GroupBoxTitle.TabStop = False
        Me.GroupBoxTitle.Text = "Titolo"
        '
        'LabelTitleDescr
        '
        Me.LabelTitleDescr.AutoSize = True
        Me.LabelTitleDescr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelTitleDescr.Location = New System.Drawing.Point(10, 27)
        Me.LabelTitleDescr.Name = "LabelDescrStileTitolo"
        Me.LabelTitleDescr.Size = New System.Drawing.Size(68, 13)
        Me.LabelTitleDescr.TabIndex = 6
        Me.LabelTitleDescr.Text = "Stile Titolo"
        '
        'ButtonTitleColor
        '
        Me.ButtonTitleColor.Location = New System.Drawing.Point(155, 49)
        Me.ButtonTitleColor.Name = "ButtonColoreTitolo"
        Me.ButtonTitleColor.Size = New System.Drawing.Size(113, 23)
        Me.ButtonTitleColor.TabIndex = 5
        Me.ButtonTitleColor.Text = "Colore"
        Me.ButtonTitleColor.UseVisualStyleBackColor = True
        '
        'ButtonTitleStyle
        '
        Me.ButtonTitleStyle.Location = New System.Drawing.Point(13, 49)
        Me.ButtonTitleStyle.Name = "ButtonStileTitolo"
        Me.ButtonTitleStyle.Size = New System.Drawing.Size(113, 23)
        Me.ButtonTitleStyle.TabIndex = 4
        Me.ButtonTitleStyle.Text = "Stile Titolo"
        Me.ButtonTitleStyle.UseVisualStyleBackColor = True
        '
        'TableLayout
        '
        Me.TableLayout.ColumnCount = 1
        Me.TableLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayout.Controls.Add(Me.ResetButton, 0, 3)
        Me.TableLayout.Controls.Add(Me.GroupBoxSpacing, 0, 2)
        Me.TableLayout.Controls.Add(Me.GroupBoxVoci, 0, 1)
        Me.TableLayout.Controls.Add(Me.GroupBoxTitle, 0, 0)
        Me.TableLayout.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayout.Location = New System.Drawing.Point(0, 0)
        Me.TableLayout.MinimumSize = New System.Drawing.Size(300, 335)
        Me.TableLayout.Name = "TableLayoutPanel1"
        Me.TableLayout.RowCount = 4
        Me.TableLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 35.0!))
        Me.TableLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 35.0!))
        Me.TableLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 30.0!))
        Me.TableLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayout.Size = New System.Drawing.Size(312, 346)
        Me.TableLayout.TabIndex = 8
        '
        'GroupBoxSpacing
        '
        Me.GroupBoxSpacing.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.GroupBoxSpacing.Controls.Add(Me.LabelInterasse)
        Me.GroupBoxSpacing.Controls.Add(Me.NumericInterasse)
        Me.GroupBoxSpacing.Controls.Add(Me.LabelSymbolSpacing)
        Me.GroupBoxSpacing.Controls.Add(Me.NumericSymbolSpacing)
        Me.GroupBoxSpacing.Location = New System.Drawing.Point(3, 227)
        Me.GroupBoxSpacing.Name = "GroupBox4"
        Me.GroupBoxSpacing.Size = New System.Drawing.Size(282, 80)
        Me.GroupBoxSpacing.TabIndex = 9
        Me.GroupBoxSpacing.TabStop = False
        Me.GroupBoxSpacing.Text = "Generale"
        '
        'LabelInterasse
        '
        Me.LabelInterasse.AutoSize = True
        Me.LabelInterasse.Location = New System.Drawing.Point(6, 23)
        Me.LabelInterasse.Name = "Label2"
        Me.LabelInterasse.Size = New System.Drawing.Size(50, 13)
        Me.LabelInterasse.TabIndex = 3
        Me.LabelInterasse.Text = "Interasse"
        '
        'NumericInterasse
        '
        Me.NumericInterasse.Location = New System.Drawing.Point(155, 21)
        Me.NumericInterasse.Maximum = New Decimal(New Integer() {60, 0, 0, 0})
        Me.NumericInterasse.Minimum = New Decimal(New Integer() {15, 0, 0, 0})
        Me.NumericInterasse.Name = "NumericUpDownInterasse"
        Me.NumericInterasse.Size = New System.Drawing.Size(54, 20)
        Me.NumericInterasse.TabIndex = 2
        Me.NumericInterasse.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NumericInterasse.Value = New Decimal(New Integer() {15, 0, 0, 0})
        '
        'LabelSymbolSpacing
        '
        Me.LabelSymbolSpacing.AutoSize = True
        Me.LabelSymbolSpacing.Location = New System.Drawing.Point(6, 49)
        Me.LabelSymbolSpacing.Name = "Label3"
        Me.LabelSymbolSpacing.Size = New System.Drawing.Size(90, 13)
        Me.LabelSymbolSpacing.TabIndex = 3
        Me.LabelSymbolSpacing.Text = "Spazio Simboli"
        '
        'NumericSymbolSpacing
        '
        Me.NumericSymbolSpacing.Location = New System.Drawing.Point(155, 47)
        Me.NumericSymbolSpacing.Minimum = New Decimal(New Integer() {40, 0, 0, 0})
        Me.NumericSymbolSpacing.Name = "NumericUpDownSpazioSimboli"
        Me.NumericSymbolSpacing.Size = New System.Drawing.Size(54, 20)
        Me.NumericSymbolSpacing.TabIndex = 4
        Me.NumericSymbolSpacing.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NumericSymbolSpacing.Value = New Decimal(New Integer() {40, 0, 0, 0})
        '
        'GroupBoxVoci
        '
        Me.GroupBoxVoci.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.GroupBoxVoci.Controls.Add(Me.ButtonVoiceColor)
        Me.GroupBoxVoci.Controls.Add(Me.LabelVoiceDescr)
        Me.GroupBoxVoci.Controls.Add(Me.ButtonVoiceStyle)
        Me.GroupBoxVoci.Location = New System.Drawing.Point(3, 123)
        Me.GroupBoxVoci.Name = "GroupBox1"
        Me.GroupBoxVoci.Size = New System.Drawing.Size(282, 84)
        Me.GroupBoxVoci.TabIndex = 8
        Me.GroupBoxVoci.TabStop = False
        Me.GroupBoxVoci.Text = "Voci"
        '
        'ButtonVoiceColor
        '
        Me.ButtonVoiceColor.Location = New System.Drawing.Point(155, 43)
        Me.ButtonVoiceColor.Name = "ButtonColoreVoci"
        Me.ButtonVoiceColor.Size = New System.Drawing.Size(113, 23)
        Me.ButtonVoiceColor.TabIndex = 5
        Me.ButtonVoiceColor.Text = "Colore"
        Me.ButtonVoiceColor.UseVisualStyleBackColor = True
        '
        'LabelVoiceDescr
        '
        Me.LabelVoiceDescr.AutoSize = True
        Me.LabelVoiceDescr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelVoiceDescr.Location = New System.Drawing.Point(7, 21)
        Me.LabelVoiceDescr.Name = "LabelDescrStileVoce"
        Me.LabelVoiceDescr.Size = New System.Drawing.Size(68, 13)
        Me.LabelVoiceDescr.TabIndex = 3
        Me.LabelVoiceDescr.Text = "Stile Titolo"
        '
        'ButtonVoiceStyle
        '
        Me.ButtonVoiceStyle.Location = New System.Drawing.Point(13, 43)
        Me.ButtonVoiceStyle.Name = "ButtonStileVoci"
        Me.ButtonVoiceStyle.Size = New System.Drawing.Size(113, 23)
        Me.ButtonVoiceStyle.TabIndex = 4
        Me.ButtonVoiceStyle.Text = "Stile Voci"
        Me.ButtonVoiceStyle.UseVisualStyleBackColor = True
        '
        'ResetButton
        '
        Me.ResetButton.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.ResetButton.Location = New System.Drawing.Point(3, 318)
        Me.ResetButton.Name = "ResetButton"
        Me.ResetButton.Size = New System.Drawing.Size(136, 23)
        Me.ResetButton.TabIndex = 13
        Me.ResetButton.Text = "Calibra"
        Me.ResetButton.UseVisualStyleBackColor = True
        '
        'optLegenda
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Controls.Add(Me.TableLayout)
        Me.MinimumSize = New System.Drawing.Size(312, 346)
        Me.Name = "optLegenda"
        Me.Size = New System.Drawing.Size(312, 346)
        Me.GroupBoxTitle.ResumeLayout(False)
        Me.GroupBoxTitle.PerformLayout()
        Me.TableLayout.ResumeLayout(False)
        Me.GroupBoxSpacing.ResumeLayout(False)
        Me.GroupBoxSpacing.PerformLayout()
        CType(Me.NumericInterasse, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericSymbolSpacing, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxVoci.ResumeLayout(False)
        Me.GroupBoxVoci.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBoxTitle As System.Windows.Forms.GroupBox
    Friend WithEvents LabelTitleDescr As System.Windows.Forms.Label
    Friend WithEvents ButtonTitleColor As System.Windows.Forms.Button
    Friend WithEvents ButtonTitleStyle As System.Windows.Forms.Button
    Friend WithEvents TableLayout As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents GroupBoxVoci As System.Windows.Forms.GroupBox
    Friend WithEvents ButtonVoiceColor As System.Windows.Forms.Button
    Friend WithEvents LabelVoiceDescr As System.Windows.Forms.Label
    Friend WithEvents ButtonVoiceStyle As System.Windows.Forms.Button
    Friend WithEvents GroupBoxSpacing As System.Windows.Forms.GroupBox
    Friend WithEvents LabelInterasse As System.Windows.Forms.Label
    Friend WithEvents NumericInterasse As System.Windows.Forms.NumericUpDown
    Friend WithEvents LabelSymbolSpacing As System.Windows.Forms.Label
    Friend WithEvents NumericSymbolSpacing As System.Windows.Forms.NumericUpDown
    Friend WithEvents ColorDialog As System.Windows.Forms.ColorDialog
    Friend WithEvents FontDialog As System.Windows.Forms.FontDialog
    Friend WithEvents ResetButton As System.Windows.Forms.Button

End Class
End Namespace
