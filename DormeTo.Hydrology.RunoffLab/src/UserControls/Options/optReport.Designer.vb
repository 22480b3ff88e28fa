Namespace UserControls.Options
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class optReport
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
        Me.ResetButton = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.AddDepRepCheckBox = New System.Windows.Forms.CheckBox()
        Me.AddTheoryCheckBox = New System.Windows.Forms.CheckBox()
        Me.AddGraphCheckBox = New System.Windows.Forms.CheckBox()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.ResetButton, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.GroupBox1, 0, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.MinimumSize = New System.Drawing.Size(263, 311)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 3
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(280, 323)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'ResetButton
        '
        Me.ResetButton.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.ResetButton.Location = New System.Drawing.Point(3, 296)
        Me.ResetButton.Name = "ResetButton"
        Me.ResetButton.Size = New System.Drawing.Size(136, 23)
        Me.ResetButton.TabIndex = 15
        Me.ResetButton.Text = "Ripristina impostazioni"
        Me.ResetButton.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.GroupBox1.Controls.Add(Me.AddDepRepCheckBox)
        Me.GroupBox1.Controls.Add(Me.AddTheoryCheckBox)
        Me.GroupBox1.Controls.Add(Me.AddGraphCheckBox)
        Me.GroupBox1.Location = New System.Drawing.Point(3, 21)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(235, 103)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Opzioni rapporti"
        '
        'AddDepRepCheckBox
        '
        Me.AddDepRepCheckBox.AutoSize = True
        Me.AddDepRepCheckBox.Location = New System.Drawing.Point(13, 23)
        Me.AddDepRepCheckBox.Name = "AddDepRepCheckBox"
        Me.AddDepRepCheckBox.Size = New System.Drawing.Size(147, 17)
        Me.AddDepRepCheckBox.TabIndex = 0
        Me.AddDepRepCheckBox.Text = "Aggiungi rapporti collegati"
        Me.AddDepRepCheckBox.UseVisualStyleBackColor = True
        '
        'AddTheoryCheckBox
        '
        Me.AddTheoryCheckBox.AutoSize = True
        Me.AddTheoryCheckBox.Location = New System.Drawing.Point(13, 46)
        Me.AddTheoryCheckBox.Name = "AddTheoryCheckBox"
        Me.AddTheoryCheckBox.Size = New System.Drawing.Size(145, 17)
        Me.AddTheoryCheckBox.TabIndex = 0
        Me.AddTheoryCheckBox.Text = "Aggiungi richiami di teoria"
        Me.AddTheoryCheckBox.UseVisualStyleBackColor = True
        '
        'AddGraphCheckBox
        '
        Me.AddGraphCheckBox.AutoSize = True
        Me.AddGraphCheckBox.Location = New System.Drawing.Point(13, 69)
        Me.AddGraphCheckBox.Name = "AddGraphCheckBox"
        Me.AddGraphCheckBox.Size = New System.Drawing.Size(147, 17)
        Me.AddGraphCheckBox.TabIndex = 0
        Me.AddGraphCheckBox.Text = "Aggiungi grafici ai rapporti"
        Me.AddGraphCheckBox.UseVisualStyleBackColor = True
        '
        'optReport
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.MinimumSize = New System.Drawing.Size(280, 323)
        Me.Name = "optReport"
        Me.Size = New System.Drawing.Size(280, 323)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents AddTheoryCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents AddGraphCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents ResetButton As System.Windows.Forms.Button
    Friend WithEvents AddDepRepCheckBox As System.Windows.Forms.CheckBox

End Class
End Namespace
