Namespace UserControls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class StatTcev3User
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
Me.components = New System.ComponentModel.Container()
Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
Me.LsTextBox = New System.Windows.Forms.TextBox()
Me.TsTextBox = New System.Windows.Forms.TextBox()
Me.DurataMinTextBox = New System.Windows.Forms.TextBox()
Me.DurataOreTextBox = New System.Windows.Forms.TextBox()
Me.Label1 = New System.Windows.Forms.Label()
Me.Label2 = New System.Windows.Forms.Label()
Me.TipoElaborazioneLabel = New System.Windows.Forms.Label()
Me.PanelFormula = New System.Windows.Forms.Panel()
Me.Label4 = New System.Windows.Forms.Label()
Me.Label3 = New System.Windows.Forms.Label()
Me.Label5 = New System.Windows.Forms.Label()
Me.Label6 = New System.Windows.Forms.Label()
Me.Label7 = New System.Windows.Forms.Label()
Me.Label8 = New System.Windows.Forms.Label()
Me.L1TextBox = New System.Windows.Forms.TextBox()
Me.T1TextBox = New System.Windows.Forms.TextBox()
Me.L2TextBox = New System.Windows.Forms.TextBox()
Me.T2TextBox = New System.Windows.Forms.TextBox()
Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
Me.SelRegToolStripButton = New System.Windows.Forms.ToolStripButton()
Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
Me.EditToolStripButton = New System.Windows.Forms.ToolStripButton()
Me.ConfirmToolStripButton = New System.Windows.Forms.ToolStripButton()
Me.CancelToolStripButton = New System.Windows.Forms.ToolStripButton()
Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
Me.RicalcolaToolStripButton = New System.Windows.Forms.ToolStripButton()
Me.CalcoliToolStripButton = New System.Windows.Forms.ToolStripButton()
Me.GraficoToolStripButton = New System.Windows.Forms.ToolStripSplitButton()
Me.RipristinaImpostazioniToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
Me.DeleteToolStripButton = New System.Windows.Forms.ToolStripButton()
Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
Me.HelpToolStripButton = New System.Windows.Forms.ToolStripButton()
Me.LabelDescrParametri = New System.Windows.Forms.Label()
Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
Me.Label9 = New System.Windows.Forms.Label()
Me.MediaTextBox = New System.Windows.Forms.TextBox()
Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
Me.TableLayoutPanel2.SuspendLayout()
Me.ToolStrip1.SuspendLayout()
Me.StatusStrip1.SuspendLayout()
CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
Me.SuspendLayout()
'
'TableLayoutPanel2
'
Me.TableLayoutPanel2.ColumnCount = 6
Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 140.0!))
Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 140.0!))
Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
Me.TableLayoutPanel2.Controls.Add(Me.LsTextBox, 1, 6)
Me.TableLayoutPanel2.Controls.Add(Me.TsTextBox, 1, 7)
Me.TableLayoutPanel2.Controls.Add(Me.DurataMinTextBox, 1, 2)
Me.TableLayoutPanel2.Controls.Add(Me.DurataOreTextBox, 1, 3)
Me.TableLayoutPanel2.Controls.Add(Me.Label1, 0, 3)
Me.TableLayoutPanel2.Controls.Add(Me.Label2, 0, 2)
Me.TableLayoutPanel2.Controls.Add(Me.TipoElaborazioneLabel, 0, 5)
Me.TableLayoutPanel2.Controls.Add(Me.PanelFormula, 0, 13)
Me.TableLayoutPanel2.Controls.Add(Me.Label4, 0, 6)
Me.TableLayoutPanel2.Controls.Add(Me.Label3, 0, 7)
Me.TableLayoutPanel2.Controls.Add(Me.Label5, 3, 6)
Me.TableLayoutPanel2.Controls.Add(Me.Label6, 3, 7)
Me.TableLayoutPanel2.Controls.Add(Me.Label7, 3, 8)
Me.TableLayoutPanel2.Controls.Add(Me.Label8, 3, 9)
Me.TableLayoutPanel2.Controls.Add(Me.L1TextBox, 4, 6)
Me.TableLayoutPanel2.Controls.Add(Me.T1TextBox, 4, 7)
Me.TableLayoutPanel2.Controls.Add(Me.L2TextBox, 4, 8)
Me.TableLayoutPanel2.Controls.Add(Me.T2TextBox, 4, 9)
Me.TableLayoutPanel2.Controls.Add(Me.ToolStrip1, 0, 0)
Me.TableLayoutPanel2.Controls.Add(Me.LabelDescrParametri, 0, 8)
Me.TableLayoutPanel2.Controls.Add(Me.StatusStrip1, 0, 14)
Me.TableLayoutPanel2.Controls.Add(Me.Label9, 0, 11)
Me.TableLayoutPanel2.Controls.Add(Me.MediaTextBox, 1, 11)
Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
Me.TableLayoutPanel2.Location = New System.Drawing.Point(0, 0)
Me.TableLayoutPanel2.MinimumSize = New System.Drawing.Size(336, 300)
Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
Me.TableLayoutPanel2.RowCount = 15
Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 5.0!))
Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 10.0!))
Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 5.0!))
Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 5.0!))
Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
Me.TableLayoutPanel2.Size = New System.Drawing.Size(564, 394)
Me.TableLayoutPanel2.TabIndex = 2
'
'LsTextBox
'
Me.LsTextBox.Anchor = System.Windows.Forms.AnchorStyles.None
Me.LsTextBox.Location = New System.Drawing.Point(142, 115)
Me.LsTextBox.Name = "LsTextBox"
Me.LsTextBox.ReadOnly = True
Me.LsTextBox.Size = New System.Drawing.Size(100, 20)
Me.LsTextBox.TabIndex = 0
Me.LsTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
'
'TsTextBox
'
Me.TsTextBox.Anchor = System.Windows.Forms.AnchorStyles.None
Me.TsTextBox.Location = New System.Drawing.Point(142, 141)
Me.TsTextBox.Name = "TsTextBox"
Me.TsTextBox.ReadOnly = True
Me.TsTextBox.Size = New System.Drawing.Size(100, 20)
Me.TsTextBox.TabIndex = 0
Me.TsTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
'
'DurataMinTextBox
'
Me.DurataMinTextBox.Anchor = System.Windows.Forms.AnchorStyles.None
Me.DurataMinTextBox.Location = New System.Drawing.Point(142, 33)
Me.DurataMinTextBox.Name = "DurataMinTextBox"
Me.DurataMinTextBox.ReadOnly = True
Me.DurataMinTextBox.Size = New System.Drawing.Size(100, 20)
Me.DurataMinTextBox.TabIndex = 0
Me.DurataMinTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
'
'DurataOreTextBox
'
Me.DurataOreTextBox.Anchor = System.Windows.Forms.AnchorStyles.None
Me.DurataOreTextBox.Location = New System.Drawing.Point(142, 59)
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
Me.Label1.Location = New System.Drawing.Point(3, 62)
Me.Label1.Name = "Label1"
Me.Label1.Size = New System.Drawing.Size(103, 13)
Me.Label1.TabIndex = 1
Me.Label1.Text = "Statistica L.S. (mm):"
'
'Label2
'
Me.Label2.Anchor = System.Windows.Forms.AnchorStyles.Left
Me.Label2.AutoSize = True
Me.Label2.ForeColor = System.Drawing.Color.DarkBlue
Me.Label2.Location = New System.Drawing.Point(3, 36)
Me.Label2.Name = "Label2"
Me.Label2.Size = New System.Drawing.Size(104, 13)
Me.Label2.TabIndex = 1
Me.Label2.Text = "Durata adottata (h):"
'
'TipoElaborazioneLabel
'
Me.TipoElaborazioneLabel.Anchor = System.Windows.Forms.AnchorStyles.Left
Me.TipoElaborazioneLabel.AutoSize = True
Me.TableLayoutPanel2.SetColumnSpan(Me.TipoElaborazioneLabel, 2)
Me.TipoElaborazioneLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.TipoElaborazioneLabel.ForeColor = System.Drawing.Color.DarkBlue
Me.TipoElaborazioneLabel.Location = New System.Drawing.Point(3, 95)
Me.TipoElaborazioneLabel.Name = "TipoElaborazioneLabel"
Me.TipoElaborazioneLabel.Size = New System.Drawing.Size(163, 13)
Me.TipoElaborazioneLabel.TabIndex = 1
Me.TipoElaborazioneLabel.Text = "TipoElaborazione"
'
'PanelFormula
'
Me.PanelFormula.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
Me.TableLayoutPanel2.SetColumnSpan(Me.PanelFormula, 5)
Me.PanelFormula.Location = New System.Drawing.Point(3, 255)
Me.PanelFormula.MaximumSize = New System.Drawing.Size(0, 100)
Me.PanelFormula.Name = "PanelFormula"
Me.PanelFormula.Size = New System.Drawing.Size(479, 100)
Me.PanelFormula.TabIndex = 2
'
'Label4
'
Me.Label4.Anchor = System.Windows.Forms.AnchorStyles.Left
Me.Label4.AutoSize = True
Me.Label4.ForeColor = System.Drawing.Color.DarkBlue
Me.Label4.Location = New System.Drawing.Point(3, 118)
Me.Label4.Name = "Label4"
Me.Label4.Size = New System.Drawing.Size(52, 13)
Me.Label4.TabIndex = 1
Me.Label4.Text = "Parametri da Modello:"
'
'Label3
'
Me.Label3.Anchor = System.Windows.Forms.AnchorStyles.Left
Me.Label3.AutoSize = True
Me.Label3.ForeColor = System.Drawing.Color.DarkBlue
Me.Label3.Location = New System.Drawing.Point(3, 144)
Me.Label3.Name = "Label3"
Me.Label3.Size = New System.Drawing.Size(36, 13)
Me.Label3.TabIndex = 1
Me.Label3.Text = "1/Ts2:"
'
'Label5
'
Me.Label5.Anchor = System.Windows.Forms.AnchorStyles.Left
Me.Label5.AutoSize = True
Me.Label5.ForeColor = System.Drawing.Color.DarkBlue
Me.Label5.Location = New System.Drawing.Point(285, 118)
Me.Label5.Name = "Label5"
Me.Label5.Size = New System.Drawing.Size(57, 13)
Me.Label5.TabIndex = 1
Me.Label5.Text = "Ts2 (anni):"
'
'Label6
'
Me.Label6.Anchor = System.Windows.Forms.AnchorStyles.Left
Me.Label6.AutoSize = True
Me.Label6.ForeColor = System.Drawing.Color.DarkBlue
Me.Label6.Location = New System.Drawing.Point(285, 144)
Me.Label6.Name = "Label6"
Me.Label6.Size = New System.Drawing.Size(41, 13)
Me.Label6.TabIndex = 1
Me.Label6.Text = "1/Ts1:"
'
'Label7
'
Me.Label7.Anchor = System.Windows.Forms.AnchorStyles.Left
Me.Label7.AutoSize = True
Me.Label7.ForeColor = System.Drawing.Color.DarkBlue
Me.Label7.Location = New System.Drawing.Point(285, 170)
Me.Label7.Name = "Label7"
Me.Label7.Size = New System.Drawing.Size(57, 13)
Me.Label7.TabIndex = 1
Me.Label7.Text = "L2 (mm/ora apparente):"
'
'Label8
'
Me.Label8.Anchor = System.Windows.Forms.AnchorStyles.Left
Me.Label8.AutoSize = True
Me.Label8.ForeColor = System.Drawing.Color.DarkBlue
Me.Label8.Location = New System.Drawing.Point(285, 196)
Me.Label8.Name = "Label8"
Me.Label8.Size = New System.Drawing.Size(41, 13)
Me.Label8.TabIndex = 1
Me.Label8.Text = "Parametri regionali:"
'
'L1TextBox
'
Me.L1TextBox.Anchor = System.Windows.Forms.AnchorStyles.None
Me.L1TextBox.Location = New System.Drawing.Point(365, 115)
Me.L1TextBox.Name = "L1TextBox"
Me.L1TextBox.ReadOnly = True
Me.L1TextBox.Size = New System.Drawing.Size(100, 20)
Me.L1TextBox.TabIndex = 0
Me.L1TextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
'
'T1TextBox
'
Me.T1TextBox.Anchor = System.Windows.Forms.AnchorStyles.None
Me.T1TextBox.Location = New System.Drawing.Point(365, 141)
Me.T1TextBox.Name = "T1TextBox"
Me.T1TextBox.ReadOnly = True
Me.T1TextBox.Size = New System.Drawing.Size(100, 20)
Me.T1TextBox.TabIndex = 0
Me.T1TextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
'
'L2TextBox
'
Me.L2TextBox.Anchor = System.Windows.Forms.AnchorStyles.None
Me.L2TextBox.Location = New System.Drawing.Point(365, 167)
Me.L2TextBox.Name = "L2TextBox"
Me.L2TextBox.ReadOnly = True
Me.L2TextBox.Size = New System.Drawing.Size(100, 20)
Me.L2TextBox.TabIndex = 0
Me.L2TextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
'
'T2TextBox
'
Me.T2TextBox.Anchor = System.Windows.Forms.AnchorStyles.None
Me.T2TextBox.Location = New System.Drawing.Point(365, 193)
Me.T2TextBox.Name = "T2TextBox"
Me.T2TextBox.ReadOnly = True
Me.T2TextBox.Size = New System.Drawing.Size(100, 20)
Me.T2TextBox.TabIndex = 0
Me.T2TextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
'
'ToolStrip1
'
Me.TableLayoutPanel2.SetColumnSpan(Me.ToolStrip1, 6)
Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SelRegToolStripButton, Me.ToolStripSeparator1, Me.EditToolStripButton, Me.ConfirmToolStripButton, Me.CancelToolStripButton, Me.ToolStripSeparator2, Me.RicalcolaToolStripButton, Me.CalcoliToolStripButton, Me.GraficoToolStripButton, Me.ToolStripSeparator3, Me.DeleteToolStripButton, Me.ToolStripSeparator4, Me.HelpToolStripButton})
Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
Me.ToolStrip1.Name = "ToolStrip1"
Me.ToolStrip1.Size = New System.Drawing.Size(564, 25)
Me.ToolStrip1.TabIndex = 3
Me.ToolStrip1.Text = "ToolStrip1"
'
'SelRegToolStripButton
'
Me.SelRegToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
Me.SelRegToolStripButton.Image = My.Resources.Resources.bem
Me.SelRegToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
Me.SelRegToolStripButton.Name = "SelRegToolStripButton"
Me.SelRegToolStripButton.Size = New System.Drawing.Size(23, 22)
Me.SelRegToolStripButton.Text = "Selezione Parametri"
Me.SelRegToolStripButton.ToolTipText = "Selezione Parametri"
'
'ToolStripSeparator1
'
Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
'
'EditToolStripButton
'
Me.EditToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
Me.EditToolStripButton.Image = My.Resources.Resources.bbz
Me.EditToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
Me.EditToolStripButton.Name = "EditToolStripButton"
Me.EditToolStripButton.Size = New System.Drawing.Size(23, 22)
Me.EditToolStripButton.Text = "Selezione Parametri"
Me.EditToolStripButton.ToolTipText = "Modifica Parametri"
'
'ConfirmToolStripButton
'
Me.ConfirmToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
Me.ConfirmToolStripButton.Image = My.Resources.Resources.bbt
Me.ConfirmToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
Me.ConfirmToolStripButton.Name = "ConfirmToolStripButton"
Me.ConfirmToolStripButton.Size = New System.Drawing.Size(23, 22)
Me.ConfirmToolStripButton.Text = "Selezione Parametri"
Me.ConfirmToolStripButton.ToolTipText = "Conferma parametri"
'
'CancelToolStripButton
'
Me.CancelToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
Me.CancelToolStripButton.Image = My.Resources.Resources.bbs
Me.CancelToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
Me.CancelToolStripButton.Name = "CancelToolStripButton"
Me.CancelToolStripButton.Size = New System.Drawing.Size(23, 22)
Me.CancelToolStripButton.Text = "Annulla modifica"
Me.CancelToolStripButton.ToolTipText = "Annulla modifica"
'
'ToolStripSeparator2
'
Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
'
'RicalcolaToolStripButton
'
Me.RicalcolaToolStripButton.Image = My.Resources.Resources.beb
Me.RicalcolaToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
Me.RicalcolaToolStripButton.Name = "RicalcolaToolStripButton"
Me.RicalcolaToolStripButton.Size = New System.Drawing.Size(117, 22)
Me.RicalcolaToolStripButton.Text = "Ricalcola"
Me.RicalcolaToolStripButton.ToolTipText = "Ricalcola Distribuzione e Grafico"
'
'CalcoliToolStripButton
'
Me.CalcoliToolStripButton.Image = My.Resources.Resources.bbq
Me.CalcoliToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
Me.CalcoliToolStripButton.Name = "CalcoliToolStripButton"
Me.CalcoliToolStripButton.Size = New System.Drawing.Size(57, 22)
Me.CalcoliToolStripButton.Text = "Mostra Calcoli"
Me.CalcoliToolStripButton.ToolTipText = "Mostra Calcoli"
'
'GraficoToolStripButton
'
Me.GraficoToolStripButton.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RipristinaImpostazioniToolStripMenuItem})
Me.GraficoToolStripButton.Image = My.Resources.Resources.bdk
Me.GraficoToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
Me.GraficoToolStripButton.Name = "GraficoToolStripButton"
Me.GraficoToolStripButton.Size = New System.Drawing.Size(73, 22)
Me.GraficoToolStripButton.Text = "Grafico"
'
'RipristinaImpostazioniToolStripMenuItem
'
Me.RipristinaImpostazioniToolStripMenuItem.Image = My.Resources.Resources.bec
Me.RipristinaImpostazioniToolStripMenuItem.Name = "RipristinaImpostazioniToolStripMenuItem"
Me.RipristinaImpostazioniToolStripMenuItem.Size = New System.Drawing.Size(190, 22)
Me.RipristinaImpostazioniToolStripMenuItem.Text = "Ripristina Impostazioni"
Me.RipristinaImpostazioniToolStripMenuItem.ToolTipText = "Ripristina Impostazioni"
'
'ToolStripSeparator3
'
Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
'
'DeleteToolStripButton
'
Me.DeleteToolStripButton.Image = My.Resources.Resources.bbx
Me.DeleteToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
Me.DeleteToolStripButton.Name = "DeleteToolStripButton"
Me.DeleteToolStripButton.Size = New System.Drawing.Size(128, 22)
Me.DeleteToolStripButton.Text = "Elimina Serie Corrente"
Me.DeleteToolStripButton.ToolTipText = "Elimina Serie Corrente"
'
'ToolStripSeparator4
'
Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
'
'HelpToolStripButton
'
Me.HelpToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
Me.HelpToolStripButton.Image = My.Resources.Resources.bdm
Me.HelpToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
Me.HelpToolStripButton.Name = "HelpToolStripButton"
Me.HelpToolStripButton.Size = New System.Drawing.Size(23, 22)
Me.HelpToolStripButton.Text = "Selezione Parametri"
Me.HelpToolStripButton.ToolTipText = "Guida"
'
'LabelDescrParametri
'
Me.TableLayoutPanel2.SetColumnSpan(Me.LabelDescrParametri, 2)
Me.LabelDescrParametri.Dock = System.Windows.Forms.DockStyle.Fill
Me.LabelDescrParametri.ForeColor = System.Drawing.Color.DarkBlue
Me.LabelDescrParametri.Location = New System.Drawing.Point(3, 164)
Me.LabelDescrParametri.Name = "LabelDescrParametri"
Me.LabelDescrParametri.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
Me.TableLayoutPanel2.SetRowSpan(Me.LabelDescrParametri, 2)
Me.LabelDescrParametri.Size = New System.Drawing.Size(256, 52)
Me.LabelDescrParametri.TabIndex = 4
'
'StatusStrip1
'
Me.TableLayoutPanel2.SetColumnSpan(Me.StatusStrip1, 6)
Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1})
Me.StatusStrip1.Location = New System.Drawing.Point(0, 372)
Me.StatusStrip1.Name = "StatusStrip1"
Me.StatusStrip1.Size = New System.Drawing.Size(564, 22)
Me.StatusStrip1.TabIndex = 5
Me.StatusStrip1.Text = "StatusStrip1"
'
'ToolStripStatusLabel1
'
Me.ToolStripStatusLabel1.BackColor = System.Drawing.Color.Transparent
Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(11, 17)
Me.ToolStripStatusLabel1.Text = "*"
'
'Label9
'
Me.Label9.Anchor = System.Windows.Forms.AnchorStyles.Left
Me.Label9.AutoSize = True
Me.Label9.ForeColor = System.Drawing.Color.DarkBlue
Me.Label9.Location = New System.Drawing.Point(3, 227)
Me.Label9.Name = "Label9"
Me.Label9.Size = New System.Drawing.Size(116, 13)
Me.Label9.TabIndex = 1
Me.Label9.Text = "MeanL.S"
'
'MediaTextBox
'
Me.MediaTextBox.Anchor = System.Windows.Forms.AnchorStyles.None
Me.MediaTextBox.Location = New System.Drawing.Point(142, 224)
Me.MediaTextBox.Name = "MediaTextBox"
Me.MediaTextBox.Size = New System.Drawing.Size(100, 20)
Me.MediaTextBox.TabIndex = 0
Me.MediaTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
'
'ErrorProvider1
'
Me.ErrorProvider1.ContainerControl = Me
'
'StatTcev3User
'
Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
Me.BackColor = System.Drawing.Color.WhiteSmoke
Me.Controls.Add(Me.TableLayoutPanel2)
Me.HelpProvider1.SetHelpKeyword(Me, "Parametri_TCEV_3.htm")
Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
Me.Name = "StatTcev3User"
Me.HelpProvider1.SetShowHelp(Me, True)
Me.Size = New System.Drawing.Size(564, 394)
Me.TableLayoutPanel2.ResumeLayout(False)
Me.TableLayoutPanel2.PerformLayout()
Me.ToolStrip1.ResumeLayout(False)
Me.ToolStrip1.PerformLayout()
Me.StatusStrip1.ResumeLayout(False)
Me.StatusStrip1.PerformLayout()
CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
Me.ResumeLayout(False)

End Sub
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents LsTextBox As System.Windows.Forms.TextBox
    Friend WithEvents TsTextBox As System.Windows.Forms.TextBox
    Friend WithEvents DurataMinTextBox As System.Windows.Forms.TextBox
    Friend WithEvents DurataOreTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TipoElaborazioneLabel As System.Windows.Forms.Label
    Friend WithEvents PanelFormula As System.Windows.Forms.Panel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents L1TextBox As System.Windows.Forms.TextBox
    Friend WithEvents T1TextBox As System.Windows.Forms.TextBox
    Friend WithEvents L2TextBox As System.Windows.Forms.TextBox
    Friend WithEvents T2TextBox As System.Windows.Forms.TextBox
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents SelRegToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents EditToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ConfirmToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents CancelToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents RicalcolaToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents CalcoliToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents LabelDescrParametri As System.Windows.Forms.Label
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents MediaTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DeleteToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents GraficoToolStripButton As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents RipristinaImpostazioniToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents HelpToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
End Class
End Namespace
