Namespace UserControls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class StatGumbelUser
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing Then
                If Not (components Is Nothing) Then
                    components.Dispose()
                End If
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
        Me.AlfaTextBox = New System.Windows.Forms.TextBox()
        Me.EpsilonTextBox = New System.Windows.Forms.TextBox()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.ReadOnlySerieUser1 = New DormeTo.Stat.UserControls.ReadOnlySerieUser()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.DurataMinTextBox = New System.Windows.Forms.TextBox()
        Me.DurataOreTextBox = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TipoElaborazioneLabel = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.PanelFormula = New System.Windows.Forms.Panel()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.CalcoliToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.GraficoToolStripButton = New System.Windows.Forms.ToolStripSplitButton()
        Me.RipristinaImpostazioniToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.HelpToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.LabelTitolo = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'AlfaTextBox
        '
        Me.AlfaTextBox.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.AlfaTextBox.Location = New System.Drawing.Point(205, 115)
        Me.AlfaTextBox.Name = "AlfaTextBox"
        Me.AlfaTextBox.ReadOnly = True
        Me.AlfaTextBox.Size = New System.Drawing.Size(100, 20)
        Me.AlfaTextBox.TabIndex = 0
        Me.AlfaTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'EpsilonTextBox
        '
        Me.EpsilonTextBox.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.EpsilonTextBox.Location = New System.Drawing.Point(205, 141)
        Me.EpsilonTextBox.Name = "EpsilonTextBox"
        Me.EpsilonTextBox.ReadOnly = True
        Me.EpsilonTextBox.Size = New System.Drawing.Size(100, 20)
        Me.EpsilonTextBox.TabIndex = 0
        Me.EpsilonTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.ReadOnlySerieUser1, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel2, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.LabelTitolo, 0, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 3
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 5.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(769, 449)
        Me.TableLayoutPanel1.TabIndex = 1
        '
        'ReadOnlySerieUser1
        '
        Me.ReadOnlySerieUser1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ReadOnlySerieUser1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ReadOnlySerieUser1.Location = New System.Drawing.Point(3, 33)
        Me.ReadOnlySerieUser1.MinimumSize = New System.Drawing.Size(350, 285)
        Me.ReadOnlySerieUser1.Name = "ReadOnlySerieUser1"
        Me.ReadOnlySerieUser1.SerieDati = Nothing
        Me.ReadOnlySerieUser1.Size = New System.Drawing.Size(363, 413)
        Me.ReadOnlySerieUser1.TabIndex = 0
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 4
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 140.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel2.Controls.Add(Me.AlfaTextBox, 2, 6)
        Me.TableLayoutPanel2.Controls.Add(Me.EpsilonTextBox, 2, 7)
        Me.TableLayoutPanel2.Controls.Add(Me.DurataMinTextBox, 2, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.DurataOreTextBox, 2, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.Label1, 1, 6)
        Me.TableLayoutPanel2.Controls.Add(Me.Label2, 1, 7)
        Me.TableLayoutPanel2.Controls.Add(Me.TipoElaborazioneLabel, 1, 5)
        Me.TableLayoutPanel2.Controls.Add(Me.Label3, 1, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.Label4, 1, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.PanelFormula, 1, 8)
        Me.TableLayoutPanel2.Controls.Add(Me.ToolStrip1, 0, 0)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(372, 33)
        Me.TableLayoutPanel2.MinimumSize = New System.Drawing.Size(325, 320)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 10
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 5.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 10.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 61.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(394, 413)
        Me.TableLayoutPanel2.TabIndex = 1
        '
        'DurataMinTextBox
        '
        Me.DurataMinTextBox.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.DurataMinTextBox.Location = New System.Drawing.Point(205, 33)
        Me.DurataMinTextBox.Name = "DurataMinTextBox"
        Me.DurataMinTextBox.ReadOnly = True
        Me.DurataMinTextBox.Size = New System.Drawing.Size(100, 20)
        Me.DurataMinTextBox.TabIndex = 0
        Me.DurataMinTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'DurataOreTextBox
        '
        Me.DurataOreTextBox.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.DurataOreTextBox.Location = New System.Drawing.Point(205, 59)
        Me.DurataOreTextBox.Name = "DurataOreTextBox"
        Me.DurataOreTextBox.ReadOnly = True
        Me.DurataOreTextBox.Size = New System.Drawing.Size(100, 20)
        Me.DurataOreTextBox.TabIndex = 0
        Me.DurataOreTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label1.Location = New System.Drawing.Point(23, 62)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(128, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Stimatore posizione (alfa)"
        '
        'Label2
        '
        Me.Label2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label2.Location = New System.Drawing.Point(23, 36)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(140, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "&Stimatore scala (epsilon)"
        '
        'TipoElaborazioneLabel
        '
        Me.TipoElaborazioneLabel.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.TipoElaborazioneLabel.AutoSize = True
        Me.TableLayoutPanel2.SetColumnSpan(Me.TipoElaborazioneLabel, 2)
        Me.TipoElaborazioneLabel.Font = New System.Drawing.Font(System.Drawing.FontFamily.GenericSansSerif, 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TipoElaborazioneLabel.ForeColor = System.Drawing.Color.DarkBlue
        Me.TipoElaborazioneLabel.Location = New System.Drawing.Point(23, 95)
        Me.TipoElaborazioneLabel.Name = "TipoElaborazioneLabel"
        Me.TipoElaborazioneLabel.Size = New System.Drawing.Size(163, 13)
        Me.TipoElaborazioneLabel.TabIndex = 1
        Me.TipoElaborazioneLabel.Text = "Label5"
        '
        'Label3
        '
        Me.Label3.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label3.Location = New System.Drawing.Point(23, 118)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(27, 13)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "&min"
        '
        'Label4
        '
        Me.Label4.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label4.Location = New System.Drawing.Point(23, 144)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(43, 13)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "&Durata"
        '
        'PanelFormula
        '
        Me.TableLayoutPanel2.SetColumnSpan(Me.PanelFormula, 2)
        Me.PanelFormula.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelFormula.Location = New System.Drawing.Point(23, 167)
        Me.PanelFormula.Name = "PanelFormula"
        Me.PanelFormula.Size = New System.Drawing.Size(299, 55)
        Me.PanelFormula.TabIndex = 2
        '
        'ToolStrip1
        '
        Me.TableLayoutPanel2.SetColumnSpan(Me.ToolStrip1, 4)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CalcoliToolStripButton, Me.GraficoToolStripButton, Me.ToolStripSeparator1, Me.HelpToolStripButton})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(394, 25)
        Me.ToolStrip1.TabIndex = 4
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'CalcoliToolStripButton
        '
        Me.CalcoliToolStripButton.Image = My.Resources.Resources.bbq
        Me.CalcoliToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.CalcoliToolStripButton.Name = "CalcoliToolStripButton"
        Me.CalcoliToolStripButton.Size = New System.Drawing.Size(57, 22)
        Me.CalcoliToolStripButton.Text = "&Calcoli"
        Me.CalcoliToolStripButton.ToolTipText = "Calcoli statistici verifica di normalita"
        '
        'GraficoToolStripButton
        '
        Me.GraficoToolStripButton.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RipristinaImpostazioniToolStripMenuItem})
        Me.GraficoToolStripButton.Image = My.Resources.Resources.bdk
        Me.GraficoToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.GraficoToolStripButton.Name = "GraficoToolStripButton"
        Me.GraficoToolStripButton.Size = New System.Drawing.Size(73, 22)
        Me.GraficoToolStripButton.Text = "&Grafico"
        '
        'RipristinaImpostazioniToolStripMenuItem
        '
        Me.RipristinaImpostazioniToolStripMenuItem.Image = My.Resources.Resources.bec
        Me.RipristinaImpostazioniToolStripMenuItem.Name = "RipristinaImpostazioniToolStripMenuItem"
        Me.RipristinaImpostazioniToolStripMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.RipristinaImpostazioniToolStripMenuItem.Text = "&Ripristina impostazioni"
        Me.RipristinaImpostazioniToolStripMenuItem.ToolTipText = "Ripristina impostazioni grafico"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'HelpToolStripButton
        '
        Me.HelpToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.HelpToolStripButton.Image = My.Resources.Resources.bdm
        Me.HelpToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.HelpToolStripButton.Name = "HelpToolStripButton"
        Me.HelpToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.HelpToolStripButton.Text = "Help"
        Me.HelpToolStripButton.ToolTipText = "Help"
        '
        'LabelTitolo
        '
        Me.LabelTitolo.AutoEllipsis = True
        Me.TableLayoutPanel1.SetColumnSpan(Me.LabelTitolo, 2)
        Me.LabelTitolo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelTitolo.Font = New System.Drawing.Font(System.Drawing.FontFamily.GenericSansSerif, 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelTitolo.ForeColor = System.Drawing.Color.DarkBlue
        Me.LabelTitolo.Location = New System.Drawing.Point(3, 0)
        Me.LabelTitolo.Name = "LabelTitolo"
        Me.LabelTitolo.Size = New System.Drawing.Size(763, 25)
        Me.LabelTitolo.TabIndex = 2
        Me.LabelTitolo.Text = "Label1"
        Me.LabelTitolo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'StatGumbelUser
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.HelpProvider1.SetHelpKeyword(Me, "StatGumbel")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Name = "StatGumbelUser"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.Size = New System.Drawing.Size(769, 449)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents AlfaTextBox As System.Windows.Forms.TextBox
    Friend WithEvents EpsilonTextBox As System.Windows.Forms.TextBox
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents ReadOnlySerieUser1 As DormeTo.Stat.UserControls.ReadOnlySerieUser
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents LabelTitolo As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents DurataMinTextBox As System.Windows.Forms.TextBox
    Friend WithEvents DurataOreTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TipoElaborazioneLabel As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents PanelFormula As System.Windows.Forms.Panel
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents CalcoliToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents GraficoToolStripButton As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents RipristinaImpostazioniToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents HelpToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider

End Class
End Namespace
