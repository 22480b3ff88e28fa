Namespace Dialogs
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGeneratedAttribute()> _
Partial Class DescrOggetto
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
    Me.components = New System.ComponentModel.Container()
    Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
    Me.OkButton = New System.Windows.Forms.Button()
    Me.CancelBtn = New System.Windows.Forms.Button()
    Me.DescrizioneTextBox = New System.Windows.Forms.TextBox()
    Me.CharCountLabel = New System.Windows.Forms.Label()
    Me.RemainingLabel = New System.Windows.Forms.Label()
    Me.DeleteButton = New System.Windows.Forms.Button()
    Me.HelpToolTip = New System.Windows.Forms.ToolTip(Me.components)
    Me.UndoButton = New System.Windows.Forms.Button()
    Me.TableLayoutPanel1.SuspendLayout()
    Me.SuspendLayout()
    '
    'TableLayoutPanel1
    '
    Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.TableLayoutPanel1.ColumnCount = 2
    Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
    Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
    Me.TableLayoutPanel1.Controls.Add(Me.CancelBtn, 1, 0)
    Me.TableLayoutPanel1.Controls.Add(Me.OkButton, 0, 0)
    Me.TableLayoutPanel1.Location = New System.Drawing.Point(277, 265)
    Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
    Me.TableLayoutPanel1.RowCount = 1
    Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
    Me.TableLayoutPanel1.Size = New System.Drawing.Size(146, 29)
    Me.TableLayoutPanel1.TabIndex = 0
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
    'CancelBtn
    '
    Me.CancelBtn.Anchor = System.Windows.Forms.AnchorStyles.None
    Me.CancelBtn.DialogResult = System.Windows.Forms.DialogResult.Cancel
    Me.CancelBtn.Location = New System.Drawing.Point(76, 3)
    Me.CancelBtn.Name = "Cancel_Button"
    Me.CancelBtn.Size = New System.Drawing.Size(67, 23)
    Me.CancelBtn.TabIndex = 1
    Me.CancelBtn.Text = "Chiudi"
    '
    'DescrizioneTextBox
    '
    Me.DescrizioneTextBox.AcceptsReturn = True
    Me.DescrizioneTextBox.Location = New System.Drawing.Point(12, 50)
    Me.DescrizioneTextBox.MaxLength = 5000
    Me.DescrizioneTextBox.Multiline = True
    Me.DescrizioneTextBox.Name = "TextBoxDescrizione"
    Me.DescrizioneTextBox.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
    Me.DescrizioneTextBox.Size = New System.Drawing.Size(408, 207)
    Me.DescrizioneTextBox.TabIndex = 2
    '
    'CharCountLabel
    '
    Me.CharCountLabel.AutoSize = True
    Me.CharCountLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.CharCountLabel.Location = New System.Drawing.Point(9, 31)
    Me.CharCountLabel.Name = "Label1"
    Me.CharCountLabel.Size = New System.Drawing.Size(194, 13)
    Me.CharCountLabel.TabIndex = 4
    Me.CharCountLabel.Text = "Inserisci annotazioni sull'oggetto:"
    '
    'RemainingLabel
    '
    Me.RemainingLabel.AutoSize = True
    Me.RemainingLabel.Location = New System.Drawing.Point(9, 260)
    Me.RemainingLabel.Name = "Label2"
    Me.RemainingLabel.Size = New System.Drawing.Size(81, 13)
    Me.RemainingLabel.TabIndex = 3
    Me.RemainingLabel.Text = "Caratteri rimasti"
    '
    'DeleteButton
    '
    Me.DeleteButton.ForeColor = System.Drawing.Color.DarkBlue
    Me.DeleteButton.Image = Global.DormeTo.Hydrology.RegioniTcev.My.Resources.Resources.ImageOne
    Me.DeleteButton.Location = New System.Drawing.Point(315, 12)
    Me.DeleteButton.Name = "ButtonDelete"
    Me.DeleteButton.Size = New System.Drawing.Size(108, 32)
    Me.DeleteButton.TabIndex = 4
    Me.DeleteButton.Text = "Elimina testo"
    Me.DeleteButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
    Me.HelpToolTip.SetToolTip(Me.DeleteButton, "Elimina tutto il testo dell'annotazione")
    Me.DeleteButton.UseVisualStyleBackColor = True
    '
    'HelpToolTip
    '
    '
    'UndoButton
    '
    Me.UndoButton.Image = Global.DormeTo.Hydrology.RegioniTcev.My.Resources.Resources.ImageTen
    Me.UndoButton.Location = New System.Drawing.Point(273, 12)
    Me.UndoButton.Name = "ButtonUndo"
    Me.UndoButton.Size = New System.Drawing.Size(36, 32)
    Me.UndoButton.TabIndex = 5
    Me.HelpToolTip.SetToolTip(Me.UndoButton, "Ripristina")
    Me.UndoButton.UseVisualStyleBackColor = True
    '
    'DescrOggetto
    '
    Me.AcceptButton = Me.OkButton
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
    Me.BackColor = System.Drawing.SystemColors.ControlLight
    Me.CancelButton = Me.CancelBtn
    Me.ClientSize = New System.Drawing.Size(435, 306)
    Me.Controls.Add(Me.UndoButton)
    Me.Controls.Add(Me.DeleteButton)
    Me.Controls.Add(Me.RemainingLabel)
    Me.Controls.Add(Me.CharCountLabel)
    Me.Controls.Add(Me.DescrizioneTextBox)
    Me.Controls.Add(Me.TableLayoutPanel1)
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
    Me.MaximizeBox = False
    Me.MinimizeBox = False
    Me.Name = "DescrOggetto"
    Me.ShowInTaskbar = False
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    Me.Text = "DescrOggetto"
    Me.TableLayoutPanel1.ResumeLayout(False)
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub
  Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
  Friend WithEvents OkButton As System.Windows.Forms.Button
  Friend WithEvents CancelBtn As System.Windows.Forms.Button
  Friend WithEvents DescrizioneTextBox As System.Windows.Forms.TextBox
  Friend WithEvents CharCountLabel As System.Windows.Forms.Label
  Friend WithEvents RemainingLabel As System.Windows.Forms.Label
  Friend WithEvents DeleteButton As System.Windows.Forms.Button
  Friend WithEvents HelpToolTip As System.Windows.Forms.ToolTip
  Friend WithEvents UndoButton As System.Windows.Forms.Button
End Class
End Namespace
