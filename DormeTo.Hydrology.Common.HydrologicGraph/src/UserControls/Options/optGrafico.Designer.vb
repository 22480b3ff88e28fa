Namespace UserControls.Options
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class optGrafico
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
        Me.MainLayout = New System.Windows.Forms.TableLayoutPanel()
        Me.ColumnsGroup = New System.Windows.Forms.GroupBox()
        Me.ColumnYSPanel = New System.Windows.Forms.Panel()
        Me.ColumnYPPanel = New System.Windows.Forms.Panel()
        Me.ColumnXSPanel = New System.Windows.Forms.Panel()
        Me.ColumnXPPanel = New System.Windows.Forms.Panel()
        Me.ColumnYSButton = New System.Windows.Forms.Button()
        Me.ColumnYPButton = New System.Windows.Forms.Button()
        Me.ColumnXSButton = New System.Windows.Forms.Button()
        Me.ColumnXPButton = New System.Windows.Forms.Button()
        Me.SubtitleLabel = New System.Windows.Forms.Label()
        Me.HintLabel = New System.Windows.Forms.Label()
        Me.TitleGroup = New System.Windows.Forms.GroupBox()
        Me.TitleLabel = New System.Windows.Forms.Label()
        Me.TitleColorButton = New System.Windows.Forms.Button()
        Me.TitleStyleButton = New System.Windows.Forms.Button()
        Me.ColorPicker = New System.Windows.Forms.ColorDialog()
        Me.FontPicker = New System.Windows.Forms.FontDialog()
        Me.ResetButton = New System.Windows.Forms.Button()
        Me.MainLayout.SuspendLayout()
        Me.ColumnsGroup.SuspendLayout()
        Me.TitleGroup.SuspendLayout()
        Me.SuspendLayout()
        '
        'MainLayout
        '
        Me.MainLayout.BackColor = System.Drawing.Color.WhiteSmoke
        Me.MainLayout.ColumnCount = 1
        Me.MainLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.MainLayout.Controls.Add(Me.ResetButton, 0, 2)
        Me.MainLayout.Controls.Add(Me.ColumnsGroup, 0, 1)
        Me.MainLayout.Controls.Add(Me.TitleGroup, 0, 0)
        Me.MainLayout.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainLayout.Location = New System.Drawing.Point(0, 0)
        Me.MainLayout.MinimumSize = New System.Drawing.Size(298, 310)
        Me.MainLayout.Name = "TableLayoutPanel1"
        Me.MainLayout.RowCount = 3
        Me.MainLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 30.0!))
        Me.MainLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 70.0!))
        Me.MainLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.MainLayout.Size = New System.Drawing.Size(308, 319)
        Me.MainLayout.TabIndex = 0
        '
        'ColumnsGroup
        '
        Me.ColumnsGroup.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.ColumnsGroup.Controls.Add(Me.ColumnYSPanel)
        Me.ColumnsGroup.Controls.Add(Me.ColumnYPPanel)
        Me.ColumnsGroup.Controls.Add(Me.ColumnXSPanel)
        Me.ColumnsGroup.Controls.Add(Me.ColumnXPPanel)
        Me.ColumnsGroup.Controls.Add(Me.ColumnYSButton)
        Me.ColumnsGroup.Controls.Add(Me.ColumnYPButton)
        Me.ColumnsGroup.Controls.Add(Me.ColumnXSButton)
        Me.ColumnsGroup.Controls.Add(Me.ColumnXPButton)
        Me.ColumnsGroup.Controls.Add(Me.SubtitleLabel)
        Me.ColumnsGroup.Controls.Add(Me.HintLabel)
        Me.ColumnsGroup.Location = New System.Drawing.Point(3, 97)
        Me.ColumnsGroup.Name = "GroupBox2"
        Me.ColumnsGroup.Size = New System.Drawing.Size(282, 180)
        Me.ColumnsGroup.TabIndex = 7
        Me.ColumnsGroup.TabStop = False
        Me.ColumnsGroup.Text = "Griglie principali"
        '
        'ColumnYSPanel
        '
        Me.ColumnYSPanel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ColumnYSPanel.Location = New System.Drawing.Point(164, 149)
        Me.ColumnYSPanel.Name = "PanelColGrYS"
        Me.ColumnYSPanel.Size = New System.Drawing.Size(90, 4)
        Me.ColumnYSPanel.TabIndex = 8
        '
        'ColumnYPPanel
        '
        Me.ColumnYPPanel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ColumnYPPanel.Location = New System.Drawing.Point(164, 125)
        Me.ColumnYPPanel.Name = "PanelColGrYP"
        Me.ColumnYPPanel.Size = New System.Drawing.Size(90, 4)
        Me.ColumnYPPanel.TabIndex = 8
        '
        'ColumnXSPanel
        '
        Me.ColumnXSPanel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ColumnXSPanel.Location = New System.Drawing.Point(164, 72)
        Me.ColumnXSPanel.Name = "PanelColGrXS"
        Me.ColumnXSPanel.Size = New System.Drawing.Size(90, 4)
        Me.ColumnXSPanel.TabIndex = 8
        '
        'ColumnXPPanel
        '
        Me.ColumnXPPanel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ColumnXPPanel.Location = New System.Drawing.Point(164, 50)
        Me.ColumnXPPanel.Name = "PanelColGrXP"
        Me.ColumnXPPanel.Size = New System.Drawing.Size(90, 4)
        Me.ColumnXPPanel.TabIndex = 8
        '
        'ColumnYSButton
        '
        Me.ColumnYSButton.Location = New System.Drawing.Point(13, 141)
        Me.ColumnYSButton.Name = "ButtonColGrYS"
        Me.ColumnYSButton.Size = New System.Drawing.Size(113, 23)
        Me.ColumnYSButton.TabIndex = 4
        Me.ColumnYSButton.Text = "Colore"
        Me.ColumnYSButton.UseVisualStyleBackColor = True
        '
        'ColumnYPButton
        '
        Me.ColumnYPButton.Location = New System.Drawing.Point(13, 117)
        Me.ColumnYPButton.Name = "ButtonColGrYP"
        Me.ColumnYPButton.Size = New System.Drawing.Size(113, 23)
        Me.ColumnYPButton.TabIndex = 4
        Me.ColumnYPButton.Text = "Colore"
        Me.ColumnYPButton.UseVisualStyleBackColor = True
        '
        'ColumnXSButton
        '
        Me.ColumnXSButton.Location = New System.Drawing.Point(13, 65)
        Me.ColumnXSButton.Name = "ButtonColGrXS"
        Me.ColumnXSButton.Size = New System.Drawing.Size(113, 23)
        Me.ColumnXSButton.TabIndex = 4
        Me.ColumnXSButton.Text = "Colore"
        Me.ColumnXSButton.UseVisualStyleBackColor = True
        '
        'ColumnXPButton
        '
        Me.ColumnXPButton.Location = New System.Drawing.Point(13, 42)
        Me.ColumnXPButton.Name = "ButtonColGrXP"
        Me.ColumnXPButton.Size = New System.Drawing.Size(113, 23)
        Me.ColumnXPButton.TabIndex = 4
        Me.ColumnXPButton.Text = "Colore"
        Me.ColumnXPButton.UseVisualStyleBackColor = True
        '
        'SubtitleLabel
        '
        Me.SubtitleLabel.AutoSize = True
        Me.SubtitleLabel.ForeColor = System.Drawing.Color.RoyalBlue
        Me.SubtitleLabel.Location = New System.Drawing.Point(10, 97)
        Me.SubtitleLabel.Name = "Label3"
        Me.SubtitleLabel.Size = New System.Drawing.Size(112, 13)
        Me.SubtitleLabel.TabIndex = 1
        Me.SubtitleLabel.Text = "Griglia asse verticale"
        '
        'HintLabel
        '
        Me.HintLabel.AutoSize = True
        Me.HintLabel.ForeColor = System.Drawing.Color.RoyalBlue
        Me.HintLabel.Location = New System.Drawing.Point(10, 23)
        Me.HintLabel.Name = "Label2"
        Me.HintLabel.Size = New System.Drawing.Size(109, 13)
        Me.HintLabel.TabIndex = 1
        Me.HintLabel.Text = "Griglia asse orizzontale"
        '
        'TitleGroup
        '
        Me.TitleGroup.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.TitleGroup.Controls.Add(Me.TitleLabel)
        Me.TitleGroup.Controls.Add(Me.TitleColorButton)
        Me.TitleGroup.Controls.Add(Me.TitleStyleButton)
        Me.TitleGroup.Location = New System.Drawing.Point(3, 3)
        Me.TitleGroup.Name = "GroupBox1"
        Me.TitleGroup.Size = New System.Drawing.Size(282, 80)
        Me.TitleGroup.TabIndex = 6
        Me.TitleGroup.TabStop = False
        Me.TitleGroup.Text = "Titolo"
        '
        'TitleLabel
        '
        Me.TitleLabel.AutoSize = True
        Me.TitleLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TitleLabel.Location = New System.Drawing.Point(10, 27)
        Me.TitleLabel.Name = "LabelDescrStileTitolo"
        Me.TitleLabel.Size = New System.Drawing.Size(68, 13)
        Me.TitleLabel.TabIndex = 6
        Me.TitleLabel.Text = "stile predef."
        '
        'TitleColorButton
        '
        Me.TitleColorButton.Location = New System.Drawing.Point(155, 43)
        Me.TitleColorButton.Name = "ButtonColoreTitolo"
        Me.TitleColorButton.Size = New System.Drawing.Size(113, 23)
        Me.TitleColorButton.TabIndex = 5
        Me.TitleColorButton.Text = "Colore"
        Me.TitleColorButton.UseVisualStyleBackColor = True
        '
        'TitleStyleButton
        '
        Me.TitleStyleButton.Location = New System.Drawing.Point(13, 43)
        Me.TitleStyleButton.Name = "ButtonStileTitolo"
        Me.TitleStyleButton.Size = New System.Drawing.Size(113, 23)
        Me.TitleStyleButton.TabIndex = 4
        Me.TitleStyleButton.Text = "Stile"
        Me.TitleStyleButton.UseVisualStyleBackColor = True
        '
        'ResetButton
        '
        Me.ResetButton.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.ResetButton.Location = New System.Drawing.Point(3, 292)
        Me.ResetButton.Name = "ResetButton"
        Me.ResetButton.Size = New System.Drawing.Size(136, 23)
        Me.ResetButton.TabIndex = 12
        Me.ResetButton.Text = "Ripristina impostazioni"
        Me.ResetButton.UseVisualStyleBackColor = True
        '
        'optGrafico
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.Controls.Add(Me.MainLayout)
        Me.MinimumSize = New System.Drawing.Size(308, 319)
        Me.Name = "optGrafico"
        Me.Size = New System.Drawing.Size(308, 319)
        Me.MainLayout.ResumeLayout(False)
        Me.ColumnsGroup.ResumeLayout(False)
        Me.ColumnsGroup.PerformLayout()
        Me.TitleGroup.ResumeLayout(False)
        Me.TitleGroup.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents MainLayout As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents ColorPicker As System.Windows.Forms.ColorDialog
    Friend WithEvents FontPicker As System.Windows.Forms.FontDialog
    Friend WithEvents TitleGroup As System.Windows.Forms.GroupBox
    Friend WithEvents TitleLabel As System.Windows.Forms.Label
    Friend WithEvents TitleColorButton As System.Windows.Forms.Button
    Friend WithEvents TitleStyleButton As System.Windows.Forms.Button
    Friend WithEvents ColumnsGroup As System.Windows.Forms.GroupBox
    Friend WithEvents ColumnYSPanel As System.Windows.Forms.Panel
    Friend WithEvents ColumnYPPanel As System.Windows.Forms.Panel
    Friend WithEvents ColumnXSPanel As System.Windows.Forms.Panel
    Friend WithEvents ColumnXPPanel As System.Windows.Forms.Panel
    Friend WithEvents ColumnYSButton As System.Windows.Forms.Button
    Friend WithEvents ColumnYPButton As System.Windows.Forms.Button
    Friend WithEvents ColumnXSButton As System.Windows.Forms.Button
    Friend WithEvents ColumnXPButton As System.Windows.Forms.Button
    Friend WithEvents SubtitleLabel As System.Windows.Forms.Label
    Friend WithEvents HintLabel As System.Windows.Forms.Label
    Friend WithEvents ResetButton As System.Windows.Forms.Button

End Class
End Namespace
