Namespace Dialogs
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGeneratedAttribute()> _
<Global.System.Runtime.InteropServices.ComVisible(False)> _
Partial Class Decimali
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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
        Me.TableLayout = New System.Windows.Forms.TableLayoutPanel
        Me.OkButton = New System.Windows.Forms.Button
        Me.CancelButton = New System.Windows.Forms.Button
        Me.PromptLabel = New System.Windows.Forms.Label
        Me.DecimalsUpDown = New System.Windows.Forms.NumericUpDown
        Me.DescriptionLabel = New System.Windows.Forms.Label
        Me.ValueTextBox = New System.Windows.Forms.TextBox
        Me.HelpProvider = New System.Windows.Forms.HelpProvider
        Me.TableLayout.SuspendLayout()
        CType(Me.DecimalsUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TableLayout
        '
        Me.TableLayout.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.TableLayout.ColumnCount = 2
        Me.TableLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayout.Controls.Add(Me.OkButton, 0, 0)
        Me.TableLayout.Controls.Add(Me.CancelButton, 1, 0)
        Me.TableLayout.Location = New System.Drawing.Point(72, 59)
        Me.TableLayout.Name = "TableLayoutPanel1"
        Me.TableLayout.RowCount = 1
        Me.TableLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayout.Size = New System.Drawing.Size(146, 29)
        Me.TableLayout.TabIndex = 0
        '
        'OkButton
        '
        Me.OkButton.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OkButton.Location = New System.Drawing.Point(3, 3)
        Me.OkButton.Name = "OK_Button"
        Me.OkButton.Size = New System.Drawing.Size(67, 23)
        Me.OkButton.TabIndex = 0
        Me.OkButton.Text = "OK"
        '
        'CancelButton
        '
        Me.CancelButton.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.CancelButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CancelButton.Location = New System.Drawing.Point(76, 3)
        Me.CancelButton.Name = "Cancel_Button"
        Me.CancelButton.Size = New System.Drawing.Size(67, 23)
        Me.CancelButton.TabIndex = 1
        Me.CancelButton.Text = "Cancel"
        '
        'PromptLabel
        '
        Me.PromptLabel.AutoSize = True
        Me.PromptLabel.Location = New System.Drawing.Point(12, 9)
        Me.PromptLabel.Name = "Label1"
        Me.PromptLabel.Size = New System.Drawing.Size(72, 13)
        Me.PromptLabel.TabIndex = 1
        Me.PromptLabel.Text = "Cifre decimali:"
        '
        'DecimalsUpDown
        '
        Me.DecimalsUpDown.Location = New System.Drawing.Point(164, 7)
        Me.DecimalsUpDown.Maximum = New Decimal(New Integer() {8, 0, 0, 0})
        Me.DecimalsUpDown.Name = "NumericUpDown1"
        Me.DecimalsUpDown.Size = New System.Drawing.Size(51, 20)
        Me.DecimalsUpDown.TabIndex = 2
        Me.DecimalsUpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'DescriptionLabel
        '
        Me.DescriptionLabel.AutoSize = True
        Me.DescriptionLabel.Location = New System.Drawing.Point(12, 36)
        Me.DescriptionLabel.Name = "Label2"
        Me.DescriptionLabel.Size = New System.Drawing.Size(50, 13)
        Me.DescriptionLabel.TabIndex = 1
        Me.DescriptionLabel.Text = "Esempio:"
        '
        'ValueTextBox
        '
        Me.ValueTextBox.Location = New System.Drawing.Point(127, 33)
        Me.ValueTextBox.Name = "TextBox1"
        Me.ValueTextBox.ReadOnly = True
        Me.ValueTextBox.Size = New System.Drawing.Size(88, 20)
        Me.ValueTextBox.TabIndex = 3
        Me.ValueTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Decimali
        '
        Me.AcceptButton = Me.OkButton
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ControlLight
        MyBase.CancelButton = Me.CancelButton
        Me.ClientSize = New System.Drawing.Size(230, 92)
        Me.ControlBox = False
        Me.Controls.Add(Me.ValueTextBox)
        Me.Controls.Add(Me.DecimalsUpDown)
        Me.Controls.Add(Me.DescriptionLabel)
        Me.Controls.Add(Me.PromptLabel)
        Me.Controls.Add(Me.TableLayout)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Decimali"
        Me.HelpProvider.SetShowHelp(Me, True)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Cifre decimali"
        Me.TableLayout.ResumeLayout(False)
        CType(Me.DecimalsUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayout As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OkButton As System.Windows.Forms.Button
    Friend Shadows WithEvents CancelButton As System.Windows.Forms.Button
    Friend WithEvents PromptLabel As System.Windows.Forms.Label
    Friend WithEvents DecimalsUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents DescriptionLabel As System.Windows.Forms.Label
    Friend WithEvents ValueTextBox As System.Windows.Forms.TextBox
    Friend WithEvents HelpProvider As System.Windows.Forms.HelpProvider

End Class
End Namespace
