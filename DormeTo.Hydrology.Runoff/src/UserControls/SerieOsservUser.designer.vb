Namespace UserControls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SerieOsservUser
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
        Me.components = New System.ComponentModel.Container()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.SerieUser1 = New DormeTo.Stat.UserControls.SerieUser()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.TextBoxNome = New System.Windows.Forms.TextBox()
        Me.DescrUser1 = New DormeTo.Hydrology.Runoff.UserControls.DescrUser()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.DurataNumericUpDown = New System.Windows.Forms.NumericUpDown()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.RadioButton20m = New System.Windows.Forms.RadioButton()
        Me.RadioButton15m = New System.Windows.Forms.RadioButton()
        Me.RadioButton10m = New System.Windows.Forms.RadioButton()
        Me.RadioButton05m = New System.Windows.Forms.RadioButton()
        Me.RadioButton30m = New System.Windows.Forms.RadioButton()
        Me.RadioButton25m = New System.Windows.Forms.RadioButton()
        Me.RadioButton1h = New System.Windows.Forms.RadioButton()
        Me.RadioButton24h = New System.Windows.Forms.RadioButton()
        Me.RadioButton12h = New System.Windows.Forms.RadioButton()
        Me.RadioButton6h = New System.Windows.Forms.RadioButton()
        Me.RadioButton3h = New System.Windows.Forms.RadioButton()
        Me.RadioButton3gg = New System.Windows.Forms.RadioButton()
        Me.RadioButton2gg = New System.Windows.Forms.RadioButton()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.RemoveSerieToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.GraficoToolStripButton = New System.Windows.Forms.ToolStripSplitButton()
        Me.RipristinaImpostazioniToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.HelpToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        CType(Me.DurataNumericUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.AutoScroll = True
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel1.Controls.Add(Me.SerieUser1, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel2, 0, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.MinimumSize = New System.Drawing.Size(615, 350)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(645, 385)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'SerieUser1
        '
        Me.SerieUser1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.SerieUser1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SerieUser1.Location = New System.Drawing.Point(252, 3)
        Me.SerieUser1.MaximumSize = New System.Drawing.Size(420, 450)
        Me.SerieUser1.MinimumSize = New System.Drawing.Size(390, 340)
        Me.SerieUser1.Name = "SerieUser1"
        Me.SerieUser1.SerieDati = Nothing
        Me.SerieUser1.Size = New System.Drawing.Size(390, 379)
        Me.SerieUser1.TabIndex = 0
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 2
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 80.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.Label7, 0, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.TextBoxNome, 0, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.DescrUser1, 0, 5)
        Me.TableLayoutPanel2.Controls.Add(Me.Label1, 0, 4)
        Me.TableLayoutPanel2.Controls.Add(Me.Label2, 0, 6)
        Me.TableLayoutPanel2.Controls.Add(Me.DurataNumericUpDown, 0, 7)
        Me.TableLayoutPanel2.Controls.Add(Me.GroupBox1, 1, 7)
        Me.TableLayoutPanel2.Controls.Add(Me.ToolStrip1, 0, 0)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel2.MaximumSize = New System.Drawing.Size(0, 390)
        Me.TableLayoutPanel2.MinimumSize = New System.Drawing.Size(210, 375)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 9
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 5.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 36.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(243, 379)
        Me.TableLayoutPanel2.TabIndex = 1
        '
        'TextBoxNome
        '
        Me.TextBoxNome.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel2.SetColumnSpan(Me.TextBoxNome, 2)
        Me.TextBoxNome.Location = New System.Drawing.Point(3, 53)
        Me.TextBoxNome.Margin = New System.Windows.Forms.Padding(3, 3, 16, 3)
        Me.TextBoxNome.Name = "TextBoxNome"
        Me.TextBoxNome.Size = New System.Drawing.Size(224, 20)
        Me.TextBoxNome.TabIndex = 35
        '
        'DescrUser1
        '
        Me.TableLayoutPanel2.SetColumnSpan(Me.DescrUser1, 2)
        Me.DescrUser1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DescrUser1.Element = Nothing
        Me.DescrUser1.Location = New System.Drawing.Point(3, 99)
        Me.DescrUser1.MinimumSize = New System.Drawing.Size(150, 36)
        Me.DescrUser1.Name = "DescrUser1"
        Me.DescrUser1.Size = New System.Drawing.Size(237, 36)
        Me.DescrUser1.TabIndex = 41
        '
        'Label7
        '
        Me.Label7.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label7.AutoSize = True
        Me.TableLayoutPanel2.SetColumnSpan(Me.Label7, 2)
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label7.Location = New System.Drawing.Point(3, 37)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(105, 13)
        Me.Label7.TabIndex = 43
        Me.Label7.Text = "Description"
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.TableLayoutPanel2.SetColumnSpan(Me.Label1, 2)
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label1.Location = New System.Drawing.Point(3, 83)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(77, 13)
        Me.Label1.TabIndex = 43
        Me.Label1.Text = "Unit"
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.TableLayoutPanel2.SetColumnSpan(Me.Label2, 2)
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label2.Location = New System.Drawing.Point(3, 145)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(156, 13)
        Me.Label2.TabIndex = 43
        Me.Label2.Text = "Duration"
        '
        'DurataNumericUpDown
        '
        Me.DurataNumericUpDown.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DurataNumericUpDown.Location = New System.Drawing.Point(3, 228)
        Me.DurataNumericUpDown.Maximum = New Decimal(New Integer() {14400, 0, 0, 0})
        Me.DurataNumericUpDown.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.DurataNumericUpDown.Name = "DurataNumericUpDown"
        Me.DurataNumericUpDown.Size = New System.Drawing.Size(74, 20)
        Me.DurataNumericUpDown.TabIndex = 44
        Me.DurataNumericUpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.DurataNumericUpDown.Value = New Decimal(New Integer() {60, 0, 0, 0})
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.RadioButton30m)
        Me.GroupBox1.Controls.Add(Me.RadioButton25m)
        Me.GroupBox1.Controls.Add(Me.RadioButton20m)
        Me.GroupBox1.Controls.Add(Me.RadioButton15m)
        Me.GroupBox1.Controls.Add(Me.RadioButton10m)
        Me.GroupBox1.Controls.Add(Me.RadioButton3gg)
        Me.GroupBox1.Controls.Add(Me.RadioButton2gg)
        Me.GroupBox1.Controls.Add(Me.RadioButton24h)
        Me.GroupBox1.Controls.Add(Me.RadioButton12h)
        Me.GroupBox1.Controls.Add(Me.RadioButton6h)
        Me.GroupBox1.Controls.Add(Me.RadioButton3h)
        Me.GroupBox1.Controls.Add(Me.RadioButton1h)
        Me.GroupBox1.Controls.Add(Me.RadioButton05m)
        Me.GroupBox1.Location = New System.Drawing.Point(83, 161)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(144, 155)
        Me.GroupBox1.TabIndex = 45
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = ""
        '
        'RadioButton20m
        '
        Me.RadioButton20m.AutoSize = True
        Me.RadioButton20m.Location = New System.Drawing.Point(7, 72)
        Me.RadioButton20m.Name = "RadioButton20m"
        Me.RadioButton20m.Size = New System.Drawing.Size(56, 17)
        Me.RadioButton20m.TabIndex = 0
        Me.RadioButton20m.TabStop = True
        Me.RadioButton20m.Text = "20 m"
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
        Me.RadioButton15m.Text = "15 m"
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
        Me.RadioButton10m.Text = "10 m"
        Me.RadioButton10m.UseVisualStyleBackColor = True
        '
        'RadioButton05m
        '
        Me.RadioButton05m.AutoSize = True
        Me.RadioButton05m.Location = New System.Drawing.Point(7, 18)
        Me.RadioButton05m.Name = "RadioButton05m"
        Me.RadioButton05m.Size = New System.Drawing.Size(50, 17)
        Me.RadioButton05m.TabIndex = 0
        Me.RadioButton05m.TabStop = True
        Me.RadioButton05m.Text = "5 m"
        Me.RadioButton05m.UseVisualStyleBackColor = True
        '
        'RadioButton30m
        '
        Me.RadioButton30m.AutoSize = True
        Me.RadioButton30m.Location = New System.Drawing.Point(7, 108)
        Me.RadioButton30m.Name = "RadioButton30m"
        Me.RadioButton30m.Size = New System.Drawing.Size(56, 17)
        Me.RadioButton30m.TabIndex = 0
        Me.RadioButton30m.TabStop = True
        Me.RadioButton30m.Text = "30 m"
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
        Me.RadioButton25m.Text = "25 m"
        Me.RadioButton25m.UseVisualStyleBackColor = True
        '
        'RadioButton1h
        '
        Me.RadioButton1h.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RadioButton1h.AutoSize = True
        Me.RadioButton1h.Location = New System.Drawing.Point(74, 18)
        Me.RadioButton1h.Name = "RadioButton1h"
        Me.RadioButton1h.Size = New System.Drawing.Size(49, 17)
        Me.RadioButton1h.TabIndex = 0
        Me.RadioButton1h.TabStop = True
        Me.RadioButton1h.Text = "60 m"
        Me.RadioButton1h.UseVisualStyleBackColor = True
        '
        'RadioButton24h
        '
        Me.RadioButton24h.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RadioButton24h.AutoSize = True
        Me.RadioButton24h.Location = New System.Drawing.Point(74, 90)
        Me.RadioButton24h.Name = "RadioButton24h"
        Me.RadioButton24h.Size = New System.Drawing.Size(55, 17)
        Me.RadioButton24h.TabIndex = 0
        Me.RadioButton24h.TabStop = True
        Me.RadioButton24h.Text = "24 h"
        Me.RadioButton24h.UseVisualStyleBackColor = True
        '
        'RadioButton12h
        '
        Me.RadioButton12h.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RadioButton12h.AutoSize = True
        Me.RadioButton12h.Location = New System.Drawing.Point(74, 72)
        Me.RadioButton12h.Name = "RadioButton12h"
        Me.RadioButton12h.Size = New System.Drawing.Size(55, 17)
        Me.RadioButton12h.TabIndex = 0
        Me.RadioButton12h.TabStop = True
        Me.RadioButton12h.Text = "12 h"
        Me.RadioButton12h.UseVisualStyleBackColor = True
        '
        'RadioButton6h
        '
        Me.RadioButton6h.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RadioButton6h.AutoSize = True
        Me.RadioButton6h.Location = New System.Drawing.Point(74, 54)
        Me.RadioButton6h.Name = "RadioButton6h"
        Me.RadioButton6h.Size = New System.Drawing.Size(49, 17)
        Me.RadioButton6h.TabIndex = 0
        Me.RadioButton6h.TabStop = True
        Me.RadioButton6h.Text = "6 h"
        Me.RadioButton6h.UseVisualStyleBackColor = True
        '
        'RadioButton3h
        '
        Me.RadioButton3h.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RadioButton3h.AutoSize = True
        Me.RadioButton3h.Location = New System.Drawing.Point(74, 36)
        Me.RadioButton3h.Name = "RadioButton3h"
        Me.RadioButton3h.Size = New System.Drawing.Size(49, 17)
        Me.RadioButton3h.TabIndex = 0
        Me.RadioButton3h.TabStop = True
        Me.RadioButton3h.Text = "3 h"
        Me.RadioButton3h.UseVisualStyleBackColor = True
        '
        'RadioButton3gg
        '
        Me.RadioButton3gg.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RadioButton3gg.AutoSize = True
        Me.RadioButton3gg.Location = New System.Drawing.Point(74, 132)
        Me.RadioButton3gg.Name = "RadioButton3gg"
        Me.RadioButton3gg.Size = New System.Drawing.Size(59, 17)
        Me.RadioButton3gg.TabIndex = 0
        Me.RadioButton3gg.TabStop = True
        Me.RadioButton3gg.Text = "3 gg"
        Me.RadioButton3gg.UseVisualStyleBackColor = True
        '
        'RadioButton2gg
        '
        Me.RadioButton2gg.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RadioButton2gg.AutoSize = True
        Me.RadioButton2gg.Location = New System.Drawing.Point(7, 132)
        Me.RadioButton2gg.Name = "RadioButton2gg"
        Me.RadioButton2gg.Size = New System.Drawing.Size(59, 17)
        Me.RadioButton2gg.TabIndex = 0
        Me.RadioButton2gg.TabStop = True
        Me.RadioButton2gg.Text = "2 gg"
        Me.RadioButton2gg.UseVisualStyleBackColor = True
        '
        'ToolStrip1
        '
        Me.TableLayoutPanel2.SetColumnSpan(Me.ToolStrip1, 2)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RemoveSerieToolStripButton, Me.ToolStripSeparator1, Me.GraficoToolStripButton, Me.ToolStripSeparator2, Me.HelpToolStripButton})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(243, 25)
        Me.ToolStrip1.TabIndex = 49
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'RemoveSerieToolStripButton
        '
        Me.RemoveSerieToolStripButton.Image = My.Resources.Resources.bbx
        Me.RemoveSerieToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.RemoveSerieToolStripButton.Name = "RemoveSerieToolStripButton"
        Me.RemoveSerieToolStripButton.Size = New System.Drawing.Size(90, 22)
        Me.RemoveSerieToolStripButton.Text = ""
        Me.RemoveSerieToolStripButton.ToolTipText = "Remove a series"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'GraficoToolStripButton
        '
        Me.GraficoToolStripButton.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RipristinaImpostazioniToolStripMenuItem})
        Me.GraficoToolStripButton.Image = My.Resources.Resources.bdk
        Me.GraficoToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.GraficoToolStripButton.Name = "GraficoToolStripButton"
        Me.GraficoToolStripButton.Size = New System.Drawing.Size(73, 22)
        Me.GraficoToolStripButton.Text = "Graph"
        Me.GraficoToolStripButton.ToolTipText = ""
        '
        'RipristinaImpostazioniToolStripMenuItem
        '
        Me.RipristinaImpostazioniToolStripMenuItem.Image = My.Resources.Resources.bec
        Me.RipristinaImpostazioniToolStripMenuItem.Name = "RipristinaImpostazioniToolStripMenuItem"
        Me.RipristinaImpostazioniToolStripMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.RipristinaImpostazioniToolStripMenuItem.Text = "Reset Configurations"
        Me.RipristinaImpostazioniToolStripMenuItem.ToolTipText = ""
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'HelpToolStripButton
        '
        Me.HelpToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.HelpToolStripButton.Image = My.Resources.Resources.bdm
        Me.HelpToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.HelpToolStripButton.Name = "HelpToolStripButton"
        Me.HelpToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.HelpToolStripButton.Text = ""
        Me.HelpToolStripButton.ToolTipText = ""
        '
        'HelpProvider1
        '
        Me.HelpProvider1.SetHelpKeyword(Me, "#Series")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.HelpProvider1.SetShowHelp(Me, True)
        '
        'SerieOsservUser
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.MinimumSize = New System.Drawing.Size(620, 385)
        Me.Name = "SerieOsservUser"
        Me.Size = New System.Drawing.Size(645, 385)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        CType(Me.DurataNumericUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents SerieUser1 As DormeTo.Stat.UserControls.SerieUser
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TextBoxNome As System.Windows.Forms.TextBox
    Friend WithEvents DescrUser1 As DescrUser
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents DurataNumericUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton20m As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton15m As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton10m As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton05m As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton30m As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton25m As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1h As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton24h As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton12h As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton6h As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton3h As System.Windows.Forms.RadioButton
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents RemoveSerieToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents GraficoToolStripButton As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents RipristinaImpostazioniToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents HelpToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents RadioButton3gg As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2gg As System.Windows.Forms.RadioButton

End Class
End Namespace
