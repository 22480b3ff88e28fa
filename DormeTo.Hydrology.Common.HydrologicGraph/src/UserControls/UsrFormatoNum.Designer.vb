Namespace UserControls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UsrFormatoNum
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
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.RowsLayoutPanel = New System.Windows.Forms.TableLayoutPanel()
        Me.TempoRadio = New System.Windows.Forms.RadioButton()
        Me.VirgolaRadio = New System.Windows.Forms.RadioButton()
        Me.EsponenzialeRadio = New System.Windows.Forms.RadioButton()
        Me.TitleLabel = New System.Windows.Forms.Label()
        Me.ChoicesLayoutPanel = New System.Windows.Forms.TableLayoutPanel()
        Me.RaggrCifreCheck = New System.Windows.Forms.CheckBox()
        Me.DecimalsUpDown = New System.Windows.Forms.NumericUpDown()
        Me.DecimalsLabel = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.RowsLayoutPanel.SuspendLayout()
        Me.ChoicesLayoutPanel.SuspendLayout()
        CType(Me.DecimalsUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.RowsLayoutPanel, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.ChoicesLayoutPanel, 1, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(353, 131)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'RowsLayoutPanel
        '
        Me.RowsLayoutPanel.ColumnCount = 1
        Me.RowsLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.RowsLayoutPanel.Controls.Add(Me.TempoRadio, 0, 4)
        Me.RowsLayoutPanel.Controls.Add(Me.VirgolaRadio, 0, 2)
        Me.RowsLayoutPanel.Controls.Add(Me.EsponenzialeRadio, 0, 3)
        Me.RowsLayoutPanel.Controls.Add(Me.TitleLabel, 0, 0)
        Me.RowsLayoutPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RowsLayoutPanel.Location = New System.Drawing.Point(3, 3)
        Me.RowsLayoutPanel.Name = "RowsLayoutPanel"
        Me.RowsLayoutPanel.RowCount = 5
        Me.RowsLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.RowsLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 5.0!))
        Me.RowsLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.0!))
        Me.RowsLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.0!))
        Me.RowsLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 34.0!))
        Me.RowsLayoutPanel.Size = New System.Drawing.Size(170, 125)
        Me.RowsLayoutPanel.TabIndex = 1
        '
        'TempoRadio
        '
        Me.TempoRadio.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.TempoRadio.AutoSize = True
        Me.TempoRadio.Location = New System.Drawing.Point(3, 100)
        Me.TempoRadio.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.TempoRadio.Name = "TempoRadio"
        Me.TempoRadio.Size = New System.Drawing.Size(58, 17)
        Me.TempoRadio.TabIndex = 0
        Me.TempoRadio.TabStop = True
        Me.TempoRadio.Text = "Tempo"
        Me.TempoRadio.UseVisualStyleBackColor = True
        '
        'VirgolaRadio
        '
        Me.VirgolaRadio.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.VirgolaRadio.AutoSize = True
        Me.VirgolaRadio.Location = New System.Drawing.Point(3, 37)
        Me.VirgolaRadio.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.VirgolaRadio.Name = "VirgolaRadio"
        Me.VirgolaRadio.Size = New System.Drawing.Size(90, 17)
        Me.VirgolaRadio.TabIndex = 0
        Me.VirgolaRadio.TabStop = True
        Me.VirgolaRadio.Text = "Virgola Fissa"
        Me.VirgolaRadio.UseVisualStyleBackColor = True
        '
        'EsponenzialeRadio
        '
        Me.EsponenzialeRadio.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.EsponenzialeRadio.AutoSize = True
        Me.EsponenzialeRadio.Location = New System.Drawing.Point(3, 68)
        Me.EsponenzialeRadio.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.EsponenzialeRadio.Name = "EsponenzialeRadio"
        Me.EsponenzialeRadio.Size = New System.Drawing.Size(88, 17)
        Me.EsponenzialeRadio.TabIndex = 0
        Me.EsponenzialeRadio.TabStop = True
        Me.EsponenzialeRadio.Text = "Esponenziale"
        Me.EsponenzialeRadio.UseVisualStyleBackColor = True
        '
        'TitleLabel
        '
        Me.TitleLabel.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.TitleLabel.AutoSize = True
        Me.TitleLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TitleLabel.ForeColor = System.Drawing.Color.RoyalBlue
        Me.TitleLabel.Location = New System.Drawing.Point(3, 6)
        Me.TitleLabel.Name = "TitleLabel"
        Me.TitleLabel.Size = New System.Drawing.Size(56, 13)
        Me.TitleLabel.TabIndex = 1
        Me.TitleLabel.Text = "Numerico"
        '
        'ChoicesLayoutPanel
        '
        Me.ChoicesLayoutPanel.ColumnCount = 2
        Me.ChoicesLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.ChoicesLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.ChoicesLayoutPanel.Controls.Add(Me.RaggrCifreCheck, 0, 2)
        Me.ChoicesLayoutPanel.Controls.Add(Me.DecimalsUpDown, 1, 1)
        Me.ChoicesLayoutPanel.Controls.Add(Me.DecimalsLabel, 0, 1)
        Me.ChoicesLayoutPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ChoicesLayoutPanel.Location = New System.Drawing.Point(179, 3)
        Me.ChoicesLayoutPanel.Name = "ChoicesLayoutPanel"
        Me.ChoicesLayoutPanel.RowCount = 3
        Me.ChoicesLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 30.0!))
        Me.ChoicesLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 35.0!))
        Me.ChoicesLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 35.0!))
        Me.ChoicesLayoutPanel.Size = New System.Drawing.Size(171, 125)
        Me.ChoicesLayoutPanel.TabIndex = 3
        '
        'RaggrCifreCheck
        '
        Me.RaggrCifreCheck.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.RaggrCifreCheck.AutoSize = True
        Me.ChoicesLayoutPanel.SetColumnSpan(Me.RaggrCifreCheck, 2)
        Me.RaggrCifreCheck.Location = New System.Drawing.Point(3, 94)
        Me.RaggrCifreCheck.Name = "RaggrCifreCheck"
        Me.RaggrCifreCheck.Size = New System.Drawing.Size(131, 17)
        Me.RaggrCifreCheck.TabIndex = 3
        Me.RaggrCifreCheck.Text = "Raggruppamento cifre"
        Me.RaggrCifreCheck.UseVisualStyleBackColor = True
        '
        'DecimalsUpDown
        '
        Me.DecimalsUpDown.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.DecimalsUpDown.Location = New System.Drawing.Point(81, 48)
        Me.DecimalsUpDown.Maximum = New Decimal(New Integer() {6, 0, 0, 0})
        Me.DecimalsUpDown.Name = "DecimalsUpDown"
        Me.DecimalsUpDown.Size = New System.Drawing.Size(69, 20)
        Me.DecimalsUpDown.TabIndex = 0
        Me.DecimalsUpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'DecimalsLabel
        '
        Me.DecimalsLabel.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.DecimalsLabel.AutoSize = True
        Me.DecimalsLabel.Location = New System.Drawing.Point(3, 52)
        Me.DecimalsLabel.Name = "DecimalsLabel"
        Me.DecimalsLabel.Size = New System.Drawing.Size(72, 13)
        Me.DecimalsLabel.TabIndex = 1
        Me.DecimalsLabel.Text = "Num. Decimali"
        '
        'UsrFormatoNum
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.MinimumSize = New System.Drawing.Size(220, 110)
        Me.Name = "UsrFormatoNum"
        Me.Size = New System.Drawing.Size(353, 131)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.RowsLayoutPanel.ResumeLayout(False)
        Me.RowsLayoutPanel.PerformLayout()
        Me.ChoicesLayoutPanel.ResumeLayout(False)
        Me.ChoicesLayoutPanel.PerformLayout()
        CType(Me.DecimalsUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents DecimalsUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents DecimalsLabel As System.Windows.Forms.Label
    Friend WithEvents TempoRadio As System.Windows.Forms.RadioButton
    Friend WithEvents EsponenzialeRadio As System.Windows.Forms.RadioButton
    Friend WithEvents VirgolaRadio As System.Windows.Forms.RadioButton
    Friend WithEvents RaggrCifreCheck As System.Windows.Forms.CheckBox
    Friend WithEvents RowsLayoutPanel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents ChoicesLayoutPanel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TitleLabel As System.Windows.Forms.Label

End Class
End Namespace
