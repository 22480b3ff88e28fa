Namespace UserControls
< _
Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PioggiaStatUser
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
    'Può essere modificata mediante Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.TextBoxNome = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.DescrUser1 = New DormeTo.Hydrology.Runoff.UserControls.DescrUser()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripTextBoxElaborazione = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButtonSelezione = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButtonAnnullaSelezione = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButtonGoRef = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripDropDownButtonGrafico = New System.Windows.Forms.ToolStripDropDownButton()
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip()
        Me.GraficoToolStripButton = New System.Windows.Forms.ToolStripSplitButton()
        Me.RipristinaImpostazioniToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.HelpToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.T100RadioButton = New System.Windows.Forms.RadioButton()
        Me.T50RadioButton = New System.Windows.Forms.RadioButton()
        Me.T20RadioButton = New System.Windows.Forms.RadioButton()
        Me.T10RadioButton = New System.Windows.Forms.RadioButton()
        Me.T5RadioButton = New System.Windows.Forms.RadioButton()
        Me.T2RadioButton = New System.Windows.Forms.RadioButton()
        Me.T1000RadioButton = New System.Windows.Forms.RadioButton()
        Me.T500RadioButton = New System.Windows.Forms.RadioButton()
        Me.T200RadioButton = New System.Windows.Forms.RadioButton()
        Me.TempoRitornoTextBox = New System.Windows.Forms.TextBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.DecRButton = New System.Windows.Forms.Button()
        Me.DecNButton = New System.Windows.Forms.Button()
        Me.DecAButton = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TextBoxA = New System.Windows.Forms.TextBox()
        Me.TextBoxR = New System.Windows.Forms.TextBox()
        Me.TextBoxN = New System.Windows.Forms.TextBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.ToolStrip2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 3
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.TextBoxNome, 1, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.Label7, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.DescrUser1, 2, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.ToolStrip1, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.ListView1, 0, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.StatusStrip1, 0, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel2, 2, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.PictureBox1, 0, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 8
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 5.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 5.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 5.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(796, 477)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'TextBoxNome
        '
        Me.TextBoxNome.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxNome.Location = New System.Drawing.Point(52, 91)
        Me.TextBoxNome.Name = "TextBoxNome"
        Me.TextBoxNome.Size = New System.Drawing.Size(367, 20)
        Me.TextBoxNome.TabIndex = 34
        '
        'Label7
        '
        Me.Label7.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label7.Location = New System.Drawing.Point(3, 94)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(43, 13)
        Me.Label7.TabIndex = 35
        Me.Label7.Text = "Nome"
        '
        'DescrUser1
        '
        Me.DescrUser1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DescrUser1.Element = Nothing
        Me.DescrUser1.Location = New System.Drawing.Point(425, 84)
        Me.DescrUser1.MinimumSize = New System.Drawing.Size(150, 36)
        Me.DescrUser1.Name = "DescrUser1"
        Me.DescrUser1.Size = New System.Drawing.Size(368, 36)
        Me.DescrUser1.TabIndex = 40
        '
        'ToolStrip1
        '
        Me.TableLayoutPanel1.SetColumnSpan(Me.ToolStrip1, 3)
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel1, Me.ToolStripTextBoxElaborazione, Me.ToolStripSeparator2, Me.ToolStripButtonSelezione, Me.ToolStripButtonAnnullaSelezione, Me.ToolStripButtonGoRef, Me.ToolStripSeparator1, Me.ToolStripDropDownButtonGrafico})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 45)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(796, 31)
        Me.ToolStrip1.TabIndex = 49
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(137, 28)
        Me.ToolStripLabel1.Text = "Elaborazione di Pioggia"
        '
        'ToolStripTextBoxElaborazione
        '
        Me.ToolStripTextBoxElaborazione.Name = "ToolStripTextBoxElaborazione"
        Me.ToolStripTextBoxElaborazione.Size = New System.Drawing.Size(300, 31)
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 31)
        '
        'ToolStripButtonSelezione
        '
        Me.ToolStripButtonSelezione.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonSelezione.Image = My.Resources.Resources.bed
        Me.ToolStripButtonSelezione.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonSelezione.Name = "ToolStripButtonSelezione"
        Me.ToolStripButtonSelezione.Size = New System.Drawing.Size(28, 28)
        Me.ToolStripButtonSelezione.Text = "Seleziona Elaborazione"
        Me.ToolStripButtonSelezione.ToolTipText = "Seleziona Elaborazione"
        '
        'ToolStripButtonAnnullaSelezione
        '
        Me.ToolStripButtonAnnullaSelezione.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonAnnullaSelezione.Image = My.Resources.Resources.bel
        Me.ToolStripButtonAnnullaSelezione.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonAnnullaSelezione.Name = "ToolStripButtonAnnullaSelezione"
        Me.ToolStripButtonAnnullaSelezione.Size = New System.Drawing.Size(28, 28)
        Me.ToolStripButtonAnnullaSelezione.Text = "Annulla Selezione"
        Me.ToolStripButtonAnnullaSelezione.ToolTipText = "Annulla Selezione"
        '
        'ToolStripButtonGoRef
        '
        Me.ToolStripButtonGoRef.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonGoRef.Image = My.Resources.Resources.bdj
        Me.ToolStripButtonGoRef.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonGoRef.Name = "ToolStripButtonGoRef"
        Me.ToolStripButtonGoRef.Size = New System.Drawing.Size(28, 28)
        Me.ToolStripButtonGoRef.Text = "Vai a pagina Altezza di Pioggia"
        Me.ToolStripButtonGoRef.ToolTipText = "Vai a pagina Altezza di Pioggia"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 31)
        '
        'ToolStripDropDownButtonGrafico
        '
        Me.ToolStripDropDownButtonGrafico.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripDropDownButtonGrafico.Image = My.Resources.Resources.bdl
        Me.ToolStripDropDownButtonGrafico.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDropDownButtonGrafico.Name = "ToolStripDropDownButtonGrafico"
        Me.ToolStripDropDownButtonGrafico.Size = New System.Drawing.Size(37, 28)
        Me.ToolStripDropDownButtonGrafico.Text = k.aud(23706)
        '
        'ListView1
        '
        Me.ListView1.AllowColumnReorder = True
        Me.ListView1.CheckBoxes = True
        Me.TableLayoutPanel1.SetColumnSpan(Me.ListView1, 2)
        Me.ListView1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader2, Me.ColumnHeader1, Me.ColumnHeader4, Me.ColumnHeader3})
        Me.ListView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListView1.FullRowSelect = True
        Me.ListView1.GridLines = True
        Me.ListView1.Location = New System.Drawing.Point(3, 124)
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(416, 325)
        Me.ListView1.TabIndex = 51
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Durata [h]"
        Me.ColumnHeader2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader2.Width = 45
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "altezza a [mm]"
        Me.ColumnHeader1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader1.Width = 140
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "op"
        Me.ColumnHeader4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader4.Width = 140
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "durata [min]"
        Me.ColumnHeader3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader3.Width = 140
        '
        'StatusStrip1
        '
        Me.TableLayoutPanel1.SetColumnSpan(Me.StatusStrip1, 3)
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 452)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(796, 20)
        Me.StatusStrip1.TabIndex = 52
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(11, 15)
        Me.ToolStripStatusLabel1.Text = k.aud(6366)
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 2
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.ToolStrip2, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Label1, 0, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.GroupBox1, 1, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.TempoRitornoTextBox, 0, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.Panel1, 0, 3)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(425, 124)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 4
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(368, 325)
        Me.TableLayoutPanel2.TabIndex = 54
        '
        'ToolStrip2
        '
        Me.TableLayoutPanel2.SetColumnSpan(Me.ToolStrip2, 2)
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GraficoToolStripButton, Me.ToolStripSeparator3, Me.HelpToolStripButton})
        Me.ToolStrip2.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.Size = New System.Drawing.Size(368, 25)
        Me.ToolStrip2.TabIndex = 55
        Me.ToolStrip2.Text = "ToolStrip2"
        '
        'GraficoToolStripButton
        '
        Me.GraficoToolStripButton.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RipristinaImpostazioniToolStripMenuItem})
        Me.GraficoToolStripButton.Image = My.Resources.Resources.bdk
        Me.GraficoToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.GraficoToolStripButton.Name = "GraficoToolStripButton"
        Me.GraficoToolStripButton.Size = New System.Drawing.Size(73, 22)
        Me.GraficoToolStripButton.Text = k.aud(18458)
        Me.GraficoToolStripButton.ToolTipText = k.aud(23201)
        '
        'RipristinaImpostazioniToolStripMenuItem
        '
        Me.RipristinaImpostazioniToolStripMenuItem.Image = My.Resources.Resources.bec
        Me.RipristinaImpostazioniToolStripMenuItem.Name = "RipristinaImpostazioniToolStripMenuItem"
        Me.RipristinaImpostazioniToolStripMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.RipristinaImpostazioniToolStripMenuItem.Text = k.aud(22536)
        Me.RipristinaImpostazioniToolStripMenuItem.ToolTipText = k.aud(22560)
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'HelpToolStripButton
        '
        Me.HelpToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.HelpToolStripButton.Image = My.Resources.Resources.bdm
        Me.HelpToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.HelpToolStripButton.Name = "HelpToolStripButton"
        Me.HelpToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.HelpToolStripButton.Text = "Seleziona Elaborazione"
        Me.HelpToolStripButton.ToolTipText = k.aud(22641)
        '
        'Label1
        '
        Me.Label1.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label1.Location = New System.Drawing.Point(3, 33)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(139, 13)
        Me.Label1.TabIndex = 35
        Me.Label1.Text = "Tempo Ritorno:"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.T100RadioButton)
        Me.GroupBox1.Controls.Add(Me.T50RadioButton)
        Me.GroupBox1.Controls.Add(Me.T20RadioButton)
        Me.GroupBox1.Controls.Add(Me.T10RadioButton)
        Me.GroupBox1.Controls.Add(Me.T5RadioButton)
        Me.GroupBox1.Controls.Add(Me.T2RadioButton)
        Me.GroupBox1.Controls.Add(Me.T1000RadioButton)
        Me.GroupBox1.Controls.Add(Me.T500RadioButton)
        Me.GroupBox1.Controls.Add(Me.T200RadioButton)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.Location = New System.Drawing.Point(148, 28)
        Me.GroupBox1.MaximumSize = New System.Drawing.Size(230, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.TableLayoutPanel2.SetRowSpan(Me.GroupBox1, 2)
        Me.GroupBox1.Size = New System.Drawing.Size(217, 124)
        Me.GroupBox1.TabIndex = 54
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Tempi di ritorno predefiniti"
        '
        'T100RadioButton
        '
        Me.T100RadioButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.T100RadioButton.AutoSize = True
        Me.T100RadioButton.Location = New System.Drawing.Point(99, 18)
        Me.T100RadioButton.Name = "T100RadioButton"
        Me.T100RadioButton.Size = New System.Drawing.Size(66, 17)
        Me.T100RadioButton.TabIndex = 0
        Me.T100RadioButton.TabStop = True
        Me.T100RadioButton.Tag = "100"
        Me.T100RadioButton.Text = "T = 100"
        Me.T100RadioButton.UseVisualStyleBackColor = True
        '
        'T50RadioButton
        '
        Me.T50RadioButton.AutoSize = True
        Me.T50RadioButton.Location = New System.Drawing.Point(13, 98)
        Me.T50RadioButton.Name = "T50RadioButton"
        Me.T50RadioButton.Size = New System.Drawing.Size(60, 17)
        Me.T50RadioButton.TabIndex = 0
        Me.T50RadioButton.TabStop = True
        Me.T50RadioButton.Tag = "50"
        Me.T50RadioButton.Text = "T = 50"
        Me.T50RadioButton.UseVisualStyleBackColor = True
        '
        'T20RadioButton
        '
        Me.T20RadioButton.AutoSize = True
        Me.T20RadioButton.Location = New System.Drawing.Point(13, 78)
        Me.T20RadioButton.Name = "T20RadioButton"
        Me.T20RadioButton.Size = New System.Drawing.Size(60, 17)
        Me.T20RadioButton.TabIndex = 0
        Me.T20RadioButton.TabStop = True
        Me.T20RadioButton.Tag = "20"
        Me.T20RadioButton.Text = "T = 20"
        Me.T20RadioButton.UseVisualStyleBackColor = True
        '
        'T10RadioButton
        '
        Me.T10RadioButton.AutoSize = True
        Me.T10RadioButton.Location = New System.Drawing.Point(13, 58)
        Me.T10RadioButton.Name = "T10RadioButton"
        Me.T10RadioButton.Size = New System.Drawing.Size(60, 17)
        Me.T10RadioButton.TabIndex = 0
        Me.T10RadioButton.TabStop = True
        Me.T10RadioButton.Tag = "10"
        Me.T10RadioButton.Text = "T = 10"
        Me.T10RadioButton.UseVisualStyleBackColor = True
        '
        'T5RadioButton
        '
        Me.T5RadioButton.AutoSize = True
        Me.T5RadioButton.Location = New System.Drawing.Point(13, 38)
        Me.T5RadioButton.Name = "T5RadioButton"
        Me.T5RadioButton.Size = New System.Drawing.Size(54, 17)
        Me.T5RadioButton.TabIndex = 0
        Me.T5RadioButton.TabStop = True
        Me.T5RadioButton.Tag = "5"
        Me.T5RadioButton.Text = "T = 5"
        Me.T5RadioButton.UseVisualStyleBackColor = True
        '
        'T2RadioButton
        '
        Me.T2RadioButton.AutoSize = True
        Me.T2RadioButton.Location = New System.Drawing.Point(13, 18)
        Me.T2RadioButton.Name = "T2RadioButton"
        Me.T2RadioButton.Size = New System.Drawing.Size(54, 17)
        Me.T2RadioButton.TabIndex = 0
        Me.T2RadioButton.TabStop = True
        Me.T2RadioButton.Tag = "2"
        Me.T2RadioButton.Text = "T = 2"
        Me.T2RadioButton.UseVisualStyleBackColor = True
        '
        'T1000RadioButton
        '
        Me.T1000RadioButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.T1000RadioButton.AutoSize = True
        Me.T1000RadioButton.Location = New System.Drawing.Point(99, 78)
        Me.T1000RadioButton.Name = "T1000RadioButton"
        Me.T1000RadioButton.Size = New System.Drawing.Size(72, 17)
        Me.T1000RadioButton.TabIndex = 0
        Me.T1000RadioButton.TabStop = True
        Me.T1000RadioButton.Tag = "1000"
        Me.T1000RadioButton.Text = "T = 1000"
        Me.T1000RadioButton.UseVisualStyleBackColor = True
        '
        'T500RadioButton
        '
        Me.T500RadioButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.T500RadioButton.AutoSize = True
        Me.T500RadioButton.Location = New System.Drawing.Point(99, 58)
        Me.T500RadioButton.Name = "T500RadioButton"
        Me.T500RadioButton.Size = New System.Drawing.Size(66, 17)
        Me.T500RadioButton.TabIndex = 0
        Me.T500RadioButton.TabStop = True
        Me.T500RadioButton.Tag = "500"
        Me.T500RadioButton.Text = "T = 500"
        Me.T500RadioButton.UseVisualStyleBackColor = True
        '
        'T200RadioButton
        '
        Me.T200RadioButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.T200RadioButton.AutoSize = True
        Me.T200RadioButton.Location = New System.Drawing.Point(99, 38)
        Me.T200RadioButton.Name = "T200RadioButton"
        Me.T200RadioButton.Size = New System.Drawing.Size(66, 17)
        Me.T200RadioButton.TabIndex = 0
        Me.T200RadioButton.TabStop = True
        Me.T200RadioButton.Tag = "200"
        Me.T200RadioButton.Text = "T = 200"
        Me.T200RadioButton.UseVisualStyleBackColor = True
        '
        'TempoRitornoTextBox
        '
        Me.TempoRitornoTextBox.Location = New System.Drawing.Point(3, 58)
        Me.TempoRitornoTextBox.Name = "TempoRitornoTextBox"
        Me.TempoRitornoTextBox.Size = New System.Drawing.Size(100, 20)
        Me.TempoRitornoTextBox.TabIndex = 50
        Me.TempoRitornoTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Panel1
        '
        Me.TableLayoutPanel2.SetColumnSpan(Me.Panel1, 2)
        Me.Panel1.Controls.Add(Me.GroupBox2)
        Me.Panel1.Location = New System.Drawing.Point(3, 158)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(362, 194)
        Me.Panel1.TabIndex = 53
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.DecRButton)
        Me.GroupBox2.Controls.Add(Me.DecNButton)
        Me.GroupBox2.Controls.Add(Me.DecAButton)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.TextBoxA)
        Me.GroupBox2.Controls.Add(Me.TextBoxR)
        Me.GroupBox2.Controls.Add(Me.TextBoxN)
        Me.GroupBox2.Location = New System.Drawing.Point(3, 12)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(174, 108)
        Me.GroupBox2.TabIndex = 11
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Riepilogo"
        '
        'DecRButton
        '
        Me.DecRButton.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.DecRButton.Font = New System.Drawing.Font("Arial", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DecRButton.Location = New System.Drawing.Point(135, 74)
        Me.DecRButton.Margin = New System.Windows.Forms.Padding(1)
        Me.DecRButton.Name = "DecRButton"
        Me.DecRButton.Size = New System.Drawing.Size(30, 19)
        Me.DecRButton.TabIndex = 10
        Me.DecRButton.Text = "Dec"
        Me.DecRButton.UseVisualStyleBackColor = True
        '
        'DecNButton
        '
        Me.DecNButton.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.DecNButton.Font = New System.Drawing.Font("Arial", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DecNButton.Location = New System.Drawing.Point(135, 47)
        Me.DecNButton.Margin = New System.Windows.Forms.Padding(1)
        Me.DecNButton.Name = "DecNButton"
        Me.DecNButton.Size = New System.Drawing.Size(30, 19)
        Me.DecNButton.TabIndex = 10
        Me.DecNButton.Text = "Dec"
        Me.DecNButton.UseVisualStyleBackColor = True
        '
        'DecAButton
        '
        Me.DecAButton.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.DecAButton.Font = New System.Drawing.Font("Arial", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DecAButton.Location = New System.Drawing.Point(135, 20)
        Me.DecAButton.Margin = New System.Windows.Forms.Padding(1)
        Me.DecAButton.Name = "DecAButton"
        Me.DecAButton.Size = New System.Drawing.Size(30, 19)
        Me.DecAButton.TabIndex = 10
        Me.DecAButton.Text = "Dec"
        Me.DecAButton.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label5.Location = New System.Drawing.Point(6, 69)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(25, 25)
        Me.Label5.TabIndex = 1
        Me.Label5.Text = "a"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label2.Location = New System.Drawing.Point(6, 43)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(25, 25)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "r"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label3.Location = New System.Drawing.Point(6, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(25, 25)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "n"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBoxA
        '
        Me.TextBoxA.Location = New System.Drawing.Point(41, 19)
        Me.TextBoxA.Name = "TextBoxA"
        Me.TextBoxA.ReadOnly = True
        Me.TextBoxA.Size = New System.Drawing.Size(88, 20)
        Me.TextBoxA.TabIndex = 8
        Me.TextBoxA.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBoxR
        '
        Me.TextBoxR.Location = New System.Drawing.Point(41, 73)
        Me.TextBoxR.Name = "TextBoxR"
        Me.TextBoxR.ReadOnly = True
        Me.TextBoxR.Size = New System.Drawing.Size(88, 20)
        Me.TextBoxR.TabIndex = 9
        Me.TextBoxR.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBoxN
        '
        Me.TextBoxN.Location = New System.Drawing.Point(41, 46)
        Me.TextBoxN.Name = "TextBoxN"
        Me.TextBoxN.ReadOnly = True
        Me.TextBoxN.Size = New System.Drawing.Size(88, 20)
        Me.TextBoxN.TabIndex = 9
        Me.TextBoxN.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'PictureBox1
        '
        Me.TableLayoutPanel1.SetColumnSpan(Me.PictureBox1, 3)
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox1.Image = My.Resources.Resources.bbp
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Margin = New System.Windows.Forms.Padding(0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(796, 40)
        Me.PictureBox1.TabIndex = 55
        Me.PictureBox1.TabStop = False
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'PioggiaStatUser
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.HelpProvider1.SetHelpKeyword(Me, "Pioggia_Stat.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Name = "PioggiaStatUser"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.Size = New System.Drawing.Size(796, 477)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TextBoxNome As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButtonSelezione As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonAnnullaSelezione As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonGoRef As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TempoRitornoTextBox As System.Windows.Forms.TextBox
    ''' <summary>
    ''' ListView
    ''' </summary>
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents DecRButton As System.Windows.Forms.Button
    Friend WithEvents DecNButton As System.Windows.Forms.Button
    Friend WithEvents DecAButton As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TextBoxA As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxR As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxN As System.Windows.Forms.TextBox
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents T100RadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents T50RadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents T20RadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents T10RadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents T5RadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents T2RadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents T1000RadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents T500RadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents T200RadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents DescrUser1 As DormeTo.Hydrology.Runoff.UserControls.DescrUser
    Friend WithEvents ToolStripTextBoxElaborazione As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ToolStripDropDownButtonGrafico As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents ToolStrip2 As System.Windows.Forms.ToolStrip
    ''' <summary>
    ''' GraficoToolStripButton
    ''' </summary>
    Friend WithEvents GraficoToolStripButton As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents RipristinaImpostazioniToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents HelpToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider

End Class
End Namespace
