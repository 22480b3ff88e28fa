Namespace Dialogs
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Selezione
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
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
        Me.OkButton = New System.Windows.Forms.Button()
        Me.CancelButton = New System.Windows.Forms.Button()
        Me.ZonaCombo = New System.Windows.Forms.ComboBox()
        Me.LsInput = New System.Windows.Forms.TextBox()
        Me.TsInput = New System.Windows.Forms.TextBox()
        Me.SottozonaCombo = New System.Windows.Forms.ComboBox()
        Me.L1Input = New System.Windows.Forms.TextBox()
        Me.TitleLabel = New System.Windows.Forms.Label()
        Me.DetailLayout = New System.Windows.Forms.TableLayoutPanel()
        Me.FirstLabel = New System.Windows.Forms.Label()
        Me.SecondLabel = New System.Windows.Forms.Label()
        Me.ThirdLabel = New System.Windows.Forms.Label()
        Me.FourthLabel = New System.Windows.Forms.Label()
        Me.FifthLabel = New System.Windows.Forms.Label()
        Me.ZonaPicture = New System.Windows.Forms.PictureBox()
        Me.LogoPicture = New System.Windows.Forms.PictureBox()
        Me.SingleDurationCheck = New System.Windows.Forms.CheckBox()
        Me.DescriptionLabel = New System.Windows.Forms.Label()
        Me.MainLayout.SuspendLayout()
        Me.DetailLayout.SuspendLayout()
        CType(Me.ZonaPicture, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LogoPicture, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MainLayout
        '
        Me.MainLayout.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MainLayout.ColumnCount = 2
        Me.MainLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.MainLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.MainLayout.Controls.Add(Me.OkButton, 0, 0)
        Me.MainLayout.Controls.Add(Me.CancelButton, 1, 0)
        Me.MainLayout.Location = New System.Drawing.Point(276, 208)
        Me.MainLayout.Name = "MainLayout"
        Me.MainLayout.RowCount = 1
        Me.MainLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.MainLayout.Size = New System.Drawing.Size(146, 29)
        Me.MainLayout.TabIndex = 0
        '
        'OkButton
        '
        Me.OkButton.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OkButton.Location = New System.Drawing.Point(3, 3)
        Me.OkButton.Name = "OkButton"
        Me.OkButton.Size = New System.Drawing.Size(67, 23)
        Me.OkButton.TabIndex = 0
        Me.OkButton.Text = My.Resources.Language.OK
        '
        'CancelButton
        '
        Me.CancelButton.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.CancelButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CancelButton.Location = New System.Drawing.Point(76, 3)
        Me.CancelButton.Name = "CancelButton"
        Me.CancelButton.Size = New System.Drawing.Size(67, 23)
        Me.CancelButton.TabIndex = 1
        Me.CancelButton.Text = My.Resources.Language.Annulla
        '
        'ZonaCombo
        '
        Me.ZonaCombo.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ZonaCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ZonaCombo.FormattingEnabled = True
        Me.ZonaCombo.Location = New System.Drawing.Point(137, 54)
        Me.ZonaCombo.Name = "ZonaCombo"
        Me.DetailLayout.SetRowSpan(Me.ZonaCombo, 2)
        Me.ZonaCombo.Size = New System.Drawing.Size(136, 21)
        Me.ZonaCombo.TabIndex = 1
        '
        'LsInput
        '
        Me.LsInput.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LsInput.Location = New System.Drawing.Point(342, 40)
        Me.LsInput.Name = "LsInput"
        Me.LsInput.Size = New System.Drawing.Size(66, 20)
        Me.LsInput.TabIndex = 2
        Me.LsInput.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TsInput
        '
        Me.TsInput.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.TsInput.Location = New System.Drawing.Point(342, 70)
        Me.TsInput.Name = "TsInput"
        Me.TsInput.Size = New System.Drawing.Size(66, 20)
        Me.TsInput.TabIndex = 2
        Me.TsInput.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'SottozonaCombo
        '
        Me.SottozonaCombo.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SottozonaCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.SottozonaCombo.FormattingEnabled = True
        Me.SottozonaCombo.Location = New System.Drawing.Point(137, 108)
        Me.SottozonaCombo.Name = "SottozonaCombo"
        Me.SottozonaCombo.Size = New System.Drawing.Size(136, 21)
        Me.SottozonaCombo.TabIndex = 3
        '
        'L1Input
        '
        Me.L1Input.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.L1Input.Location = New System.Drawing.Point(342, 109)
        Me.L1Input.Name = "L1Input"
        Me.L1Input.Size = New System.Drawing.Size(66, 20)
        Me.L1Input.TabIndex = 2
        Me.L1Input.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TitleLabel
        '
        Me.TitleLabel.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.TitleLabel.AutoSize = True
        Me.DetailLayout.SetColumnSpan(Me.TitleLabel, 5)
        Me.TitleLabel.Font = New System.Drawing.Font(My.Resources.Language.MS_Sans_Serif, 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TitleLabel.ForeColor = System.Drawing.Color.DarkBlue
        Me.TitleLabel.Location = New System.Drawing.Point(3, 8)
        Me.TitleLabel.Name = "TitleLabel"
        Me.TitleLabel.Size = New System.Drawing.Size(11, 13)
        Me.TitleLabel.TabIndex = 4
        Me.TitleLabel.Text = My.Resources.Language.Selezione_di_parametri
        '
        'DetailLayout
        '
        Me.DetailLayout.ColumnCount = 5
        Me.DetailLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 36.0!))
        Me.DetailLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.DetailLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 66.66667!))
        Me.DetailLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.DetailLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.DetailLayout.Controls.Add(Me.SottozonaCombo, 2, 5)
        Me.DetailLayout.Controls.Add(Me.FirstLabel, 1, 2)
        Me.DetailLayout.Controls.Add(Me.L1Input, 4, 5)
        Me.DetailLayout.Controls.Add(Me.TsInput, 4, 3)
        Me.DetailLayout.Controls.Add(Me.ZonaCombo, 2, 2)
        Me.DetailLayout.Controls.Add(Me.LsInput, 4, 2)
        Me.DetailLayout.Controls.Add(Me.SecondLabel, 3, 2)
        Me.DetailLayout.Controls.Add(Me.ThirdLabel, 3, 3)
        Me.DetailLayout.Controls.Add(Me.FourthLabel, 1, 5)
        Me.DetailLayout.Controls.Add(Me.FifthLabel, 3, 5)
        Me.DetailLayout.Controls.Add(Me.TitleLabel, 0, 0)
        Me.DetailLayout.Controls.Add(Me.ZonaPicture, 0, 2)
        Me.DetailLayout.Controls.Add(Me.LogoPicture, 0, 5)
        Me.DetailLayout.Location = New System.Drawing.Point(12, 12)
        Me.DetailLayout.Name = "DetailLayout"
        Me.DetailLayout.RowCount = 7
        Me.DetailLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.DetailLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 5.0!))
        Me.DetailLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.DetailLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.DetailLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 5.0!))
        Me.DetailLayout.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.DetailLayout.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.DetailLayout.Size = New System.Drawing.Size(411, 151)
        Me.DetailLayout.TabIndex = 6
        '
        'FirstLabel
        '
        Me.FirstLabel.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.FirstLabel.AutoSize = True
        Me.FirstLabel.Font = New System.Drawing.Font(My.Resources.Language.MS_Sans_Serif, 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FirstLabel.ForeColor = System.Drawing.Color.DarkBlue
        Me.FirstLabel.Location = New System.Drawing.Point(39, 58)
        Me.FirstLabel.Name = "FirstLabel"
        Me.DetailLayout.SetRowSpan(Me.FirstLabel, 2)
        Me.FirstLabel.Size = New System.Drawing.Size(69, 13)
        Me.FirstLabel.TabIndex = 4
        Me.FirstLabel.Text = My.Resources.Language.Zona_di_bacino
        '
        'SecondLabel
        '
        Me.SecondLabel.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.SecondLabel.AutoSize = True
        Me.SecondLabel.Font = New System.Drawing.Font(My.Resources.Language.MS_Sans_Serif, 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SecondLabel.ForeColor = System.Drawing.Color.DarkBlue
        Me.SecondLabel.Location = New System.Drawing.Point(279, 43)
        Me.SecondLabel.Name = "SecondLabel"
        Me.SecondLabel.Size = New System.Drawing.Size(52, 13)
        Me.SecondLabel.TabIndex = 4
        Me.SecondLabel.Text = "Ls"
        '
        'ThirdLabel
        '
        Me.ThirdLabel.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.ThirdLabel.AutoSize = True
        Me.ThirdLabel.Font = New System.Drawing.Font(My.Resources.Language.MS_Sans_Serif, 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ThirdLabel.ForeColor = System.Drawing.Color.DarkBlue
        Me.ThirdLabel.Location = New System.Drawing.Point(279, 73)
        Me.ThirdLabel.Name = "ThirdLabel"
        Me.ThirdLabel.Size = New System.Drawing.Size(36, 13)
        Me.ThirdLabel.TabIndex = 4
        Me.ThirdLabel.Text = My.Resources.Language.Ts_ore
        '
        'FourthLabel
        '
        Me.FourthLabel.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.FourthLabel.AutoSize = True
        Me.FourthLabel.Font = New System.Drawing.Font(My.Resources.Language.MS_Sans_Serif, 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FourthLabel.ForeColor = System.Drawing.Color.DarkBlue
        Me.FourthLabel.Location = New System.Drawing.Point(39, 112)
        Me.FourthLabel.Name = "FourthLabel"
        Me.FourthLabel.Size = New System.Drawing.Size(92, 13)
        Me.FourthLabel.TabIndex = 4
        Me.FourthLabel.Text = My.Resources.Language.Sottozona_omogenea
        '
        'FifthLabel
        '
        Me.FifthLabel.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.FifthLabel.AutoSize = True
        Me.FifthLabel.Font = New System.Drawing.Font(My.Resources.Language.MS_Sans_Serif, 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FifthLabel.ForeColor = System.Drawing.Color.DarkBlue
        Me.FifthLabel.Location = New System.Drawing.Point(279, 112)
        Me.FifthLabel.Name = "FifthLabel"
        Me.FifthLabel.Size = New System.Drawing.Size(57, 13)
        Me.FifthLabel.TabIndex = 4
        Me.FifthLabel.Text = My.Resources.Language.Ls_ore
        '
        'ZonaPicture
        '
        Me.ZonaPicture.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.ZonaPicture.Image = My.Resources.Resources.ImageTwelve
        Me.ZonaPicture.Location = New System.Drawing.Point(3, 49)
        Me.ZonaPicture.Name = "ZonaPicture"
        Me.DetailLayout.SetRowSpan(Me.ZonaPicture, 2)
        Me.ZonaPicture.Size = New System.Drawing.Size(30, 32)
        Me.ZonaPicture.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.ZonaPicture.TabIndex = 5
        Me.ZonaPicture.TabStop = False
        '
        'LogoPicture
        '
        Me.LogoPicture.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LogoPicture.Image = My.Resources.Resources.ImageNine
        Me.LogoPicture.Location = New System.Drawing.Point(3, 103)
        Me.LogoPicture.Name = "LogoPicture"
        Me.LogoPicture.Size = New System.Drawing.Size(30, 32)
        Me.LogoPicture.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.LogoPicture.TabIndex = 5
        Me.LogoPicture.TabStop = False
        '
        'SingleDurationCheck
        '
        Me.SingleDurationCheck.AutoSize = True
        Me.SingleDurationCheck.Location = New System.Drawing.Point(12, 213)
        Me.SingleDurationCheck.Name = "SingleDurationCheck"
        Me.SingleDurationCheck.Size = New System.Drawing.Size(180, 17)
        Me.SingleDurationCheck.TabIndex = 7
        Me.SingleDurationCheck.Text = My.Resources.Language.Durata_unica
        Me.SingleDurationCheck.UseVisualStyleBackColor = True
        '
        'DescriptionLabel
        '
        Me.DescriptionLabel.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.DescriptionLabel.Font = New System.Drawing.Font(My.Resources.Language.MS_Sans_Serif, 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DescriptionLabel.ForeColor = System.Drawing.Color.DarkBlue
        Me.DescriptionLabel.Location = New System.Drawing.Point(12, 166)
        Me.DescriptionLabel.Name = "DescriptionLabel"
        Me.DescriptionLabel.Size = New System.Drawing.Size(410, 39)
        Me.DescriptionLabel.TabIndex = 4
        '
        'Selezione
        '
        Me.AcceptButton = Me.OkButton
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        MyBase.CancelButton = Me.CancelButton
        Me.ClientSize = New System.Drawing.Size(434, 249)
        Me.Controls.Add(Me.SingleDurationCheck)
        Me.Controls.Add(Me.DescriptionLabel)
        Me.Controls.Add(Me.DetailLayout)
        Me.Controls.Add(Me.MainLayout)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Selezione"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = My.Resources.Language.Selezione_dei_parametri_regionali
        Me.MainLayout.ResumeLayout(False)
        Me.DetailLayout.ResumeLayout(False)
        Me.DetailLayout.PerformLayout()
        CType(Me.ZonaPicture, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LogoPicture, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MainLayout As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OkButton As System.Windows.Forms.Button
    Friend Shadows WithEvents CancelButton As System.Windows.Forms.Button
    Friend WithEvents ZonaCombo As System.Windows.Forms.ComboBox
    Friend WithEvents LsInput As System.Windows.Forms.TextBox
    Friend WithEvents TsInput As System.Windows.Forms.TextBox
    Friend WithEvents SottozonaCombo As System.Windows.Forms.ComboBox
    Friend WithEvents L1Input As System.Windows.Forms.TextBox
    Friend WithEvents TitleLabel As System.Windows.Forms.Label
    Friend WithEvents DetailLayout As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents FirstLabel As System.Windows.Forms.Label
    Friend WithEvents SecondLabel As System.Windows.Forms.Label
    Friend WithEvents ThirdLabel As System.Windows.Forms.Label
    Friend WithEvents FourthLabel As System.Windows.Forms.Label
    Friend WithEvents FifthLabel As System.Windows.Forms.Label
    Friend WithEvents ZonaPicture As System.Windows.Forms.PictureBox
    Friend WithEvents LogoPicture As System.Windows.Forms.PictureBox
    Friend WithEvents SingleDurationCheck As System.Windows.Forms.CheckBox
    Friend WithEvents DescriptionLabel As System.Windows.Forms.Label

End Class
End Namespace
