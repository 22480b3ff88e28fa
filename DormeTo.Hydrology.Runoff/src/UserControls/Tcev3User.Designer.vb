Namespace UserControls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Tcev3User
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
    'Può essere modificata in Progettazione filiforme.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.TextBoxNome = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.DescrUser1 = New DormeTo.Hydrology.Runoff.UserControls.DescrUser()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.RadioButton30m = New System.Windows.Forms.RadioButton()
        Me.RadioButton25m = New System.Windows.Forms.RadioButton()
        Me.RadioButton20m = New System.Windows.Forms.RadioButton()
        Me.RadioButton15m = New System.Windows.Forms.RadioButton()
        Me.RadioButton10m = New System.Windows.Forms.RadioButton()
        Me.RadioButton24h = New System.Windows.Forms.RadioButton()
        Me.RadioButton12h = New System.Windows.Forms.RadioButton()
        Me.RadioButton6h = New System.Windows.Forms.RadioButton()
        Me.RadioButton3h = New System.Windows.Forms.RadioButton()
        Me.RadioButton1h = New System.Windows.Forms.RadioButton()
        Me.RadioButton05m = New System.Windows.Forms.RadioButton()
        Me.DurataNumericUpDown = New System.Windows.Forms.NumericUpDown()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.AddElabToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.RemoveAllToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.HelpToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.DurataNumericUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 3
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 55.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 45.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.PictureBox1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.TextBoxNome, 1, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.Label7, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.DescrUser1, 2, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.StatusStrip1, 0, 8)
        Me.TableLayoutPanel1.Controls.Add(Me.TabControl1, 1, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 0, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.ToolStrip1, 0, 2)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 10
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 5.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 5.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 10.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 10.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 5.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(767, 490)
        Me.TableLayoutPanel1.TabIndex = 2
        '
        'PictureBox1
        '
        Me.TableLayoutPanel1.SetColumnSpan(Me.PictureBox1, 3)
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox1.Image = Global.DormeTo.Hydrology.Runoff.My.Resources.Resources.bbp
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Margin = New System.Windows.Forms.Padding(0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(767, 40)
        Me.PictureBox1.TabIndex = 48
        Me.PictureBox1.TabStop = False
        '
        'TextBoxNome
        '
        Me.TextBoxNome.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxNome.Location = New System.Drawing.Point(211, 85)
        Me.TextBoxNome.Name = "TextBoxNome"
        Me.TextBoxNome.Size = New System.Drawing.Size(301, 20)
        Me.TextBoxNome.TabIndex = 34
        '
        'Label7
        '
        Me.Label7.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label7.Location = New System.Drawing.Point(3, 88)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(119, 13)
        Me.Label7.TabIndex = 35
        Me.Label7.Text = "Description location :"
        '
        'DescrUser1
        '
        Me.DescrUser1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DescrUser1.Element = Nothing
        Me.DescrUser1.Location = New System.Drawing.Point(518, 78)
        Me.DescrUser1.MinimumSize = New System.Drawing.Size(150, 36)
        Me.DescrUser1.Name = "DescrUser1"
        Me.DescrUser1.Size = New System.Drawing.Size(246, 36)
        Me.DescrUser1.TabIndex = 40
        '
        'StatusStrip1
        '
        Me.TableLayoutPanel1.SetColumnSpan(Me.StatusStrip1, 3)
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 463)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(767, 22)
        Me.StatusStrip1.TabIndex = 44
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(11, 17)
        Me.ToolStripStatusLabel1.Text = "..."
        '
        'TabControl1
        '
        Me.TableLayoutPanel1.SetColumnSpan(Me.TabControl1, 2)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(211, 128)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(553, 322)
        Me.TabControl1.TabIndex = 43
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Controls.Add(Me.DurataNumericUpDown)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Location = New System.Drawing.Point(3, 128)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(202, 322)
        Me.Panel1.TabIndex = 45
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.RadioButton30m)
        Me.GroupBox1.Controls.Add(Me.RadioButton25m)
        Me.GroupBox1.Controls.Add(Me.RadioButton20m)
        Me.GroupBox1.Controls.Add(Me.RadioButton15m)
        Me.GroupBox1.Controls.Add(Me.RadioButton10m)
        Me.GroupBox1.Controls.Add(Me.RadioButton24h)
        Me.GroupBox1.Controls.Add(Me.RadioButton12h)
        Me.GroupBox1.Controls.Add(Me.RadioButton6h)
        Me.GroupBox1.Controls.Add(Me.RadioButton3h)
        Me.GroupBox1.Controls.Add(Me.RadioButton1h)
        Me.GroupBox1.Controls.Add(Me.RadioButton05m)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 45)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(190, 133)
        Me.GroupBox1.TabIndex = 46
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Select duration"
        '
        'RadioButton30m
        '
        Me.RadioButton30m.AutoSize = True
        Me.RadioButton30m.Location = New System.Drawing.Point(7, 108)
        Me.RadioButton30m.Name = "RadioButton30m"
        Me.RadioButton30m.Size = New System.Drawing.Size(56, 17)
        Me.RadioButton30m.TabIndex = 0
        Me.RadioButton30m.TabStop = True
        Me.RadioButton30m.Text = "30 mins"
        Me.RadioButton30m.UseVisualStyleBackColor = True
        '
        'RadioButton25m
        '
        Me.RadioButton25m.AutoSize = True
        Me.RadioButton25m.Location = New System.Drawing.Point(7, 90)
        Me.RadioButton25m.Name = "RadioButton25m"
        Me.RadioButton25m.Size = New System.Drawing.Size(56, 17)
        Me.RadioButton25m.TabIndex = 0
        Me.RadioButton25m.TabStop = True
        Me.RadioButton25m.Text = "25 mins"
        Me.RadioButton25m.UseVisualStyleBackColor = True
        '
        'RadioButton20m
        '
        Me.RadioButton20m.AutoSize = True
        Me.RadioButton20m.Location = New System.Drawing.Point(7, 72)
        Me.RadioButton20m.Name = "RadioButton20m"
        Me.RadioButton20m.Size = New System.Drawing.Size(56, 17)
        Me.RadioButton20m.TabIndex = 0
        Me.RadioButton20m.TabStop = True
        Me.RadioButton20m.Text = "20 mins"
        Me.RadioButton20m.UseVisualStyleBackColor = True
        '
        'RadioButton15m
        '
        Me.RadioButton15m.AutoSize = True
        Me.RadioButton15m.Location = New System.Drawing.Point(7, 54)
        Me.RadioButton15m.Name = "RadioButton15m"
        Me.RadioButton15m.Size = New System.Drawing.Size(56, 17)
        Me.RadioButton15m.TabIndex = 0
        Me.RadioButton15m.TabStop = True
        Me.RadioButton15m.Text = "15 mins"
        Me.RadioButton15m.UseVisualStyleBackColor = True
        '
        'RadioButton10m
        '
        Me.RadioButton10m.AutoSize = True
        Me.RadioButton10m.Location = New System.Drawing.Point(7, 36)
        Me.RadioButton10m.Name = "RadioButton10m"
        Me.RadioButton10m.Size = New System.Drawing.Size(56, 17)
        Me.RadioButton10m.TabIndex = 0
        Me.RadioButton10m.TabStop = True
        Me.RadioButton10m.Text = "10 mins"
        Me.RadioButton10m.UseVisualStyleBackColor = True
        '
        'RadioButton24h
        '
        Me.RadioButton24h.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RadioButton24h.AutoSize = True
        Me.RadioButton24h.Location = New System.Drawing.Point(97, 90)
        Me.RadioButton24h.Name = "RadioButton24h"
        Me.RadioButton24h.Size = New System.Drawing.Size(55, 17)
        Me.RadioButton24h.TabIndex = 0
        Me.RadioButton24h.TabStop = True
        Me.RadioButton24h.Text = "24 hs"
        Me.RadioButton24h.UseVisualStyleBackColor = True
        '
        'RadioButton12h
        '
        Me.RadioButton12h.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RadioButton12h.AutoSize = True
        Me.RadioButton12h.Location = New System.Drawing.Point(97, 72)
        Me.RadioButton12h.Name = "RadioButton12h"
        Me.RadioButton12h.Size = New System.Drawing.Size(55, 17)
        Me.RadioButton12h.TabIndex = 0
        Me.RadioButton12h.TabStop = True
        Me.RadioButton12h.Text = "12 hs"
        Me.RadioButton12h.UseVisualStyleBackColor = True
        '
        'RadioButton6h
        '
        Me.RadioButton6h.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RadioButton6h.AutoSize = True
        Me.RadioButton6h.Location = New System.Drawing.Point(97, 54)
        Me.RadioButton6h.Name = "RadioButton6h"
        Me.RadioButton6h.Size = New System.Drawing.Size(49, 17)
        Me.RadioButton6h.TabIndex = 0
        Me.RadioButton6h.TabStop = True
        Me.RadioButton6h.Text = "6 hs"
        Me.RadioButton6h.UseVisualStyleBackColor = True
        '
        'RadioButton3h
        '
        Me.RadioButton3h.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RadioButton3h.AutoSize = True
        Me.RadioButton3h.Location = New System.Drawing.Point(97, 36)
        Me.RadioButton3h.Name = "RadioButton3h"
        Me.RadioButton3h.Size = New System.Drawing.Size(49, 17)
        Me.RadioButton3h.TabIndex = 0
        Me.RadioButton3h.TabStop = True
        Me.RadioButton3h.Text = "3 hs"
        Me.RadioButton3h.UseVisualStyleBackColor = True
        '
        'RadioButton1h
        '
        Me.RadioButton1h.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RadioButton1h.AutoSize = True
        Me.RadioButton1h.Location = New System.Drawing.Point(97, 18)
        Me.RadioButton1h.Name = "RadioButton1h"
        Me.RadioButton1h.Size = New System.Drawing.Size(49, 17)
        Me.RadioButton1h.TabIndex = 0
        Me.RadioButton1h.TabStop = True
        Me.RadioButton1h.Text = "1 hs"
        Me.RadioButton1h.UseVisualStyleBackColor = True
        '
        'RadioButton05m
        '
        Me.RadioButton05m.AutoSize = True
        Me.RadioButton05m.Location = New System.Drawing.Point(7, 18)
        Me.RadioButton05m.Name = "RadioButton05m"
        Me.RadioButton05m.Size = New System.Drawing.Size(50, 17)
        Me.RadioButton05m.TabIndex = 0
        Me.RadioButton05m.TabStop = True
        Me.RadioButton05m.Text = "5 mins"
        Me.RadioButton05m.UseVisualStyleBackColor = True
        '
        'DurataNumericUpDown
        '
        Me.DurataNumericUpDown.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DurataNumericUpDown.Location = New System.Drawing.Point(122, 16)
        Me.DurataNumericUpDown.Maximum = New Decimal(New Integer() {1440, 0, 0, 0})
        Me.DurataNumericUpDown.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.DurataNumericUpDown.Name = "DurataNumericUpDown"
        Me.DurataNumericUpDown.Size = New System.Drawing.Size(74, 20)
        Me.DurataNumericUpDown.TabIndex = 45
        Me.DurataNumericUpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.DurataNumericUpDown.Value = New Decimal(New Integer() {60, 0, 0, 0})
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label2.Location = New System.Drawing.Point(3, 15)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(98, 13)
        Me.Label2.TabIndex = 44
        Me.Label2.Text = "Simple duration ="
        '
        'ToolStrip1
        '
        Me.TableLayoutPanel1.SetColumnSpan(Me.ToolStrip1, 3)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AddElabToolStripButton, Me.RemoveAllToolStripButton, Me.ToolStripSeparator1, Me.HelpToolStripButton})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 45)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(767, 25)
        Me.ToolStrip1.TabIndex = 46
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'AddElabToolStripButton
        '
        Me.AddElabToolStripButton.Image = Global.DormeTo.Hydrology.Runoff.My.Resources.Resources.bbn
        Me.AddElabToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.AddElabToolStripButton.Name = "AddElabToolStripButton"
        Me.AddElabToolStripButton.Size = New System.Drawing.Size(132, 22)
        Me.AddElabToolStripButton.Text = "Add elaboration"
        Me.AddElabToolStripButton.ToolTipText = ""
        '
        'RemoveAllToolStripButton
        '
        Me.RemoveAllToolStripButton.Image = Global.DormeTo.Hydrology.Runoff.My.Resources.Resources.bbx
        Me.RemoveAllToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.RemoveAllToolStripButton.Name = "RemoveAllToolStripButton"
        Me.RemoveAllToolStripButton.Size = New System.Drawing.Size(91, 22)
        Me.RemoveAllToolStripButton.Text = "Remove all"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'HelpToolStripButton
        '
        Me.HelpToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.HelpToolStripButton.Image = Global.DormeTo.Hydrology.Runoff.My.Resources.Resources.bdm
        Me.HelpToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.HelpToolStripButton.Name = "HelpToolStripButton"
        Me.HelpToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.HelpToolStripButton.Text = "Help"
        Me.HelpToolStripButton.ToolTipText = "Help"
        '
        'Tcev3User
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.HelpProvider1.SetHelpKeyword(Me, "Tcev")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Name = "Tcev3User"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.Size = New System.Drawing.Size(767, 490)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.DurataNumericUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TextBoxNome As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents DescrUser1 As DescrUser
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents DurataNumericUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton30m As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton25m As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton20m As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton15m As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton10m As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton24h As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton12h As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton6h As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton3h As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1h As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton05m As System.Windows.Forms.RadioButton
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents AddElabToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents RemoveAllToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents HelpToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
End Class
End Namespace
