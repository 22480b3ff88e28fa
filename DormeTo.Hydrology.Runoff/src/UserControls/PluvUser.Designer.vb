Imports System.Windows.Forms

Namespace UserControls
Partial Class PluvUser
    Inherits UserControl

    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.gbxPosPicco = New System.Windows.Forms.GroupBox()
        Me.lblDirezione = New System.Windows.Forms.Label()
        Me.rdoSinistra = New System.Windows.Forms.RadioButton()
        Me.rdoDestra = New System.Windows.Forms.RadioButton()
        Me.lblPosPicco = New System.Windows.Forms.Label()
        Me.cmbPosPicco = New System.Windows.Forms.ComboBox()
        Me.lblTipo = New System.Windows.Forms.Label()
        Me.cmbTipo = New System.Windows.Forms.ComboBox()
        Me.lblIntervallo = New System.Windows.Forms.Label()
        Me.lblDurata = New System.Windows.Forms.Label()
        Me.txtDurata = New System.Windows.Forms.TextBox()
        Me.trkRapporto = New System.Windows.Forms.TrackBar()
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.pbxTitolo = New System.Windows.Forms.PictureBox()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.lblStato = New System.Windows.Forms.ToolStripStatusLabel()
        Me.pnlTable1 = New System.Windows.Forms.Panel()
        Me.btnDecimaliTempo = New System.Windows.Forms.Button()
        Me.pnlTable2 = New System.Windows.Forms.Panel()
        Me.nudIntervallo = New System.Windows.Forms.NumericUpDown()
        Me.lvwPluviogramma = New System.Windows.Forms.ListView()
        Me.clmPasso = New System.Windows.Forms.ColumnHeader()
        Me.clmInizio = New System.Windows.Forms.ColumnHeader()
        Me.clmFine = New System.Windows.Forms.ColumnHeader()
        Me.clmPioggia = New System.Windows.Forms.ColumnHeader()
        Me.lblNome = New System.Windows.Forms.Label()
        Me.txtNome = New System.Windows.Forms.TextBox()
        Me.pnlTable4 = New System.Windows.Forms.Panel()
        Me.gbxRapporto = New System.Windows.Forms.GroupBox()
        Me.lblRapporto = New System.Windows.Forms.Label()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.txtNumeroPunti = New System.Windows.Forms.TextBox()
        Me.txtAltezzaTotale = New System.Windows.Forms.TextBox()
        Me.btnDecimali = New System.Windows.Forms.Button()
        Me.lblPrPlu = New System.Windows.Forms.Label()
        Me.lblNumeroPunti = New System.Windows.Forms.Label()
        Me.lblAltezzaTotale = New System.Windows.Forms.Label()
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip()
        Me.btnPluviogramma = New System.Windows.Forms.ToolStripSplitButton()
        Me.btnRipristinaGrafico = New System.Windows.Forms.ToolStripMenuItem()
        Me.DescrUser1 = New DescrUser()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.txtCurvaPioggia = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnSelezionaCurva = New System.Windows.Forms.ToolStripButton()
        Me.btnRimuoviCurva = New System.Windows.Forms.ToolStripButton()
        Me.btnApriCurva = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnGraficoCurva = New System.Windows.Forms.ToolStripButton()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnHelp = New System.Windows.Forms.ToolStripButton()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.gbxPosPicco.SuspendLayout()
        CType(Me.trkRapporto, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.pbxTitolo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        Me.pnlTable1.SuspendLayout()
        Me.pnlTable2.SuspendLayout()
        CType(Me.nudIntervallo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlTable4.SuspendLayout()
        Me.gbxRapporto.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.ToolStrip2.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'gbxPosPicco
        '
        Me.gbxPosPicco.Controls.Add(Me.lblDirezione)
        Me.gbxPosPicco.Controls.Add(Me.rdoSinistra)
        Me.gbxPosPicco.Controls.Add(Me.rdoDestra)
        Me.gbxPosPicco.Controls.Add(Me.lblPosPicco)
        Me.gbxPosPicco.Controls.Add(Me.cmbPosPicco)
        Me.gbxPosPicco.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbxPosPicco.Location = New System.Drawing.Point(212, 124)
        Me.gbxPosPicco.Name = "gbxPosPicco"
        Me.gbxPosPicco.Size = New System.Drawing.Size(264, 90)
        Me.gbxPosPicco.TabIndex = 23
        Me.gbxPosPicco.TabStop = False
        Me.gbxPosPicco.Text = "Tempo critico storico(giorni)"
        '
        'lblDirezione
        '
        Me.lblDirezione.AutoSize = True
        Me.lblDirezione.Location = New System.Drawing.Point(5, 48)
        Me.lblDirezione.Name = "lblDirezione"
        Me.lblDirezione.Size = New System.Drawing.Size(147, 13)
        Me.lblDirezione.TabIndex = 19
        Me.lblDirezione.Text = "Operational pluv. station name"
        '
        'rdoSinistra
        '
        Me.rdoSinistra.AutoSize = True
        Me.rdoSinistra.Location = New System.Drawing.Point(8, 65)
        Me.rdoSinistra.Name = "rdoSinistra"
        Me.rdoSinistra.Size = New System.Drawing.Size(99, 17)
        Me.rdoSinistra.TabIndex = 18
        Me.rdoSinistra.Text = "A"
        '
        'rdoDestra
        '
        Me.rdoDestra.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rdoDestra.AutoSize = True
        Me.rdoDestra.Checked = True
        Me.rdoDestra.Location = New System.Drawing.Point(144, 65)
        Me.rdoDestra.Name = "rdoDestra"
        Me.rdoDestra.Size = New System.Drawing.Size(96, 17)
        Me.rdoDestra.TabIndex = 17
        Me.rdoDestra.TabStop = True
        Me.rdoDestra.Text = "P"
        '
        'lblPosPicco
        '
        Me.lblPosPicco.AutoSize = True
        Me.lblPosPicco.Location = New System.Drawing.Point(5, 22)
        Me.lblPosPicco.Name = "lblPosPicco"
        Me.lblPosPicco.Size = New System.Drawing.Size(99, 13)
        Me.lblPosPicco.TabIndex = 16
        Me.lblPosPicco.Text = "Antecedent rainfall"
        '
        'cmbPosPicco
        '
        Me.cmbPosPicco.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbPosPicco.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPosPicco.Location = New System.Drawing.Point(110, 19)
        Me.cmbPosPicco.Name = "cmbPosPicco"
        Me.cmbPosPicco.Size = New System.Drawing.Size(148, 21)
        Me.cmbPosPicco.TabIndex = 15
        '
        'lblTipo
        '
        Me.lblTipo.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblTipo.AutoSize = True
        Me.lblTipo.Font = New System.Drawing.Font("MS Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTipo.ForeColor = System.Drawing.Color.DarkBlue
        Me.lblTipo.Location = New System.Drawing.Point(2, 14)
        Me.lblTipo.Name = "lblTipo"
        Me.lblTipo.Size = New System.Drawing.Size(117, 13)
        Me.lblTipo.TabIndex = 21
        Me.lblTipo.Text = "Rainfall-runoff line definition with station"
        '
        'cmbTipo
        '
        Me.cmbTipo.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbTipo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTipo.Items.AddRange(New Object() {"No station", "Pluviometric station", "Pluviographic station", "Raingauge station", "Synthetic station"})
        Me.cmbTipo.Location = New System.Drawing.Point(5, 31)
        Me.cmbTipo.Name = "cmbTipo"
        Me.cmbTipo.Size = New System.Drawing.Size(183, 21)
        Me.cmbTipo.TabIndex = 20
        '
        'lblIntervallo
        '
        Me.lblIntervallo.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblIntervallo.AutoSize = True
        Me.lblIntervallo.Font = New System.Drawing.Font("MS Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIntervallo.ForeColor = System.Drawing.Color.DarkBlue
        Me.lblIntervallo.Location = New System.Drawing.Point(3, 265)
        Me.lblIntervallo.Name = "lblIntervallo"
        Me.lblIntervallo.Size = New System.Drawing.Size(203, 13)
        Me.lblIntervallo.TabIndex = 19
        Me.lblIntervallo.Text = "Rainfall-runoff line description"
        '
        'lblDurata
        '
        Me.lblDurata.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblDurata.AutoSize = True
        Me.lblDurata.Font = New System.Drawing.Font("MS Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDurata.ForeColor = System.Drawing.Color.DarkBlue
        Me.lblDurata.Location = New System.Drawing.Point(3, 235)
        Me.lblDurata.Name = "lblDurata"
        Me.lblDurata.Size = New System.Drawing.Size(124, 13)
        Me.lblDurata.TabIndex = 18
        Me.lblDurata.Text = "Northern Apennines Line"
        '
        'txtDurata
        '
        Me.txtDurata.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.txtDurata.Location = New System.Drawing.Point(0, 6)
        Me.txtDurata.Name = "txtDurata"
        Me.txtDurata.Size = New System.Drawing.Size(71, 20)
        Me.txtDurata.TabIndex = 25
        Me.txtDurata.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'trkRapporto
        '
        Me.trkRapporto.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.trkRapporto.BackColor = System.Drawing.Color.WhiteSmoke
        Me.trkRapporto.Location = New System.Drawing.Point(6, 19)
        Me.trkRapporto.Maximum = 100
        Me.trkRapporto.Name = "trkRapporto"
        Me.trkRapporto.Size = New System.Drawing.Size(204, 45)
        Me.trkRapporto.SmallChange = 10
        Me.trkRapporto.TabIndex = 26
        Me.trkRapporto.TickFrequency = 10
        Me.trkRapporto.TickStyle = System.Windows.Forms.TickStyle.TopLeft
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 3
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 55.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 45.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.pbxTitolo, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.StatusStrip1, 0, 11)
        Me.TableLayoutPanel1.Controls.Add(Me.lblDurata, 0, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.lblIntervallo, 0, 8)
        Me.TableLayoutPanel1.Controls.Add(Me.pnlTable1, 1, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.pnlTable2, 1, 8)
        Me.TableLayoutPanel1.Controls.Add(Me.lvwPluviogramma, 0, 10)
        Me.TableLayoutPanel1.Controls.Add(Me.lblNome, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.txtNome, 1, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.pnlTable4, 0, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.gbxRapporto, 2, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.gbxPosPicco, 1, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel2, 2, 10)
        Me.TableLayoutPanel1.Controls.Add(Me.DescrUser1, 2, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.ToolStrip1, 0, 2)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 13
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 5.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 5.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 10.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 10.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 5.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(701, 475)
        Me.TableLayoutPanel1.TabIndex = 28
        '
        'pbxTitolo
        '
        Me.TableLayoutPanel1.SetColumnSpan(Me.pbxTitolo, 3)
        Me.pbxTitolo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pbxTitolo.Image = Global.DormeTo.Hydrology.Runoff.My.Resources.Resources.bbp
        Me.pbxTitolo.Location = New System.Drawing.Point(0, 0)
        Me.pbxTitolo.Margin = New System.Windows.Forms.Padding(0)
        Me.pbxTitolo.Name = "pbxTitolo"
        Me.pbxTitolo.Size = New System.Drawing.Size(701, 40)
        Me.pbxTitolo.TabIndex = 49
        Me.pbxTitolo.TabStop = False
        '
        'StatusStrip1
        '
        Me.TableLayoutPanel1.SetColumnSpan(Me.StatusStrip1, 3)
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblStato})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 448)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(701, 22)
        Me.StatusStrip1.TabIndex = 0
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'lblStato
        '
        Me.lblStato.BackColor = System.Drawing.Color.Transparent
        Me.lblStato.Name = "lblStato"
        Me.lblStato.Size = New System.Drawing.Size(11, 17)
        Me.lblStato.Text = ""
        '
        'pnlTable1
        '
        Me.pnlTable1.Controls.Add(Me.btnDecimaliTempo)
        Me.pnlTable1.Controls.Add(Me.txtDurata)
        Me.pnlTable1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlTable1.Location = New System.Drawing.Point(212, 227)
        Me.pnlTable1.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.pnlTable1.Name = "pnlTable1"
        Me.pnlTable1.Size = New System.Drawing.Size(267, 30)
        Me.pnlTable1.TabIndex = 29
        '
        'btnDecimaliTempo
        '
        Me.btnDecimaliTempo.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.btnDecimaliTempo.Font = New System.Drawing.Font("MS Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDecimaliTempo.Location = New System.Drawing.Point(75, 7)
        Me.btnDecimaliTempo.Margin = New System.Windows.Forms.Padding(1)
        Me.btnDecimaliTempo.Name = "btnDecimaliTempo"
        Me.btnDecimaliTempo.Size = New System.Drawing.Size(30, 19)
        Me.btnDecimaliTempo.TabIndex = 26
        Me.btnDecimaliTempo.Text = "..."
        Me.btnDecimaliTempo.UseVisualStyleBackColor = True
        '
        'pnlTable2
        '
        Me.pnlTable2.Controls.Add(Me.nudIntervallo)
        Me.pnlTable2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlTable2.Location = New System.Drawing.Point(212, 257)
        Me.pnlTable2.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.pnlTable2.Name = "pnlTable2"
        Me.pnlTable2.Size = New System.Drawing.Size(267, 30)
        Me.pnlTable2.TabIndex = 30
        '
        'nudIntervallo
        '
        Me.nudIntervallo.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.nudIntervallo.Location = New System.Drawing.Point(0, 6)
        Me.nudIntervallo.Maximum = New Decimal(New Integer() {180, 0, 0, 0})
        Me.nudIntervallo.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudIntervallo.Name = "nudIntervallo"
        Me.nudIntervallo.Size = New System.Drawing.Size(71, 20)
        Me.nudIntervallo.TabIndex = 26
        Me.nudIntervallo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nudIntervallo.Value = New Decimal(New Integer() {15, 0, 0, 0})
        '
        'lvwPluviogramma
        '
        Me.lvwPluviogramma.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.clmPasso, Me.clmInizio, Me.clmFine, Me.clmPioggia})
        Me.TableLayoutPanel1.SetColumnSpan(Me.lvwPluviogramma, 2)
        Me.lvwPluviogramma.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvwPluviogramma.FullRowSelect = True
        Me.lvwPluviogramma.GridLines = True
        Me.lvwPluviogramma.Location = New System.Drawing.Point(3, 300)
        Me.lvwPluviogramma.Name = "lvwPluviogramma"
        Me.lvwPluviogramma.Size = New System.Drawing.Size(473, 145)
        Me.lvwPluviogramma.TabIndex = 31
        Me.lvwPluviogramma.UseCompatibleStateImageBehavior = False
        Me.lvwPluviogramma.View = System.Windows.Forms.View.Details
        '
        'clmPasso
        '
        Me.clmPasso.Text = "DDA (Km²)"
        Me.clmPasso.Width = 30
        '
        'clmInizio
        '
        Me.clmInizio.Text = "Altitude"
        Me.clmInizio.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.clmInizio.Width = 100
        '
        'clmFine
        '
        Me.clmFine.Text = "Hp"
        Me.clmFine.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.clmFine.Width = 100
        '
        'clmPioggia
        '
        Me.clmPioggia.Text = "Note"
        Me.clmPioggia.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.clmPioggia.Width = 100
        '
        'lblNome
        '
        Me.lblNome.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblNome.AutoSize = True
        Me.lblNome.Font = New System.Drawing.Font("MS Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNome.ForeColor = System.Drawing.Color.DarkBlue
        Me.lblNome.Location = New System.Drawing.Point(3, 94)
        Me.lblNome.Name = "lblNome"
        Me.lblNome.Size = New System.Drawing.Size(124, 13)
        Me.lblNome.TabIndex = 21
        Me.lblNome.Text = "Pluviographic station name"
        '
        'txtNome
        '
        Me.txtNome.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNome.Location = New System.Drawing.Point(212, 91)
        Me.txtNome.Name = "txtNome"
        Me.txtNome.Size = New System.Drawing.Size(264, 20)
        Me.txtNome.TabIndex = 33
        '
        'pnlTable4
        '
        Me.pnlTable4.Controls.Add(Me.lblTipo)
        Me.pnlTable4.Controls.Add(Me.cmbTipo)
        Me.pnlTable4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlTable4.Location = New System.Drawing.Point(3, 124)
        Me.pnlTable4.Name = "pnlTable4"
        Me.pnlTable4.Size = New System.Drawing.Size(203, 90)
        Me.pnlTable4.TabIndex = 37
        '
        'gbxRapporto
        '
        Me.gbxRapporto.Controls.Add(Me.lblRapporto)
        Me.gbxRapporto.Controls.Add(Me.trkRapporto)
        Me.gbxRapporto.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbxRapporto.Location = New System.Drawing.Point(482, 124)
        Me.gbxRapporto.Name = "gbxRapporto"
        Me.gbxRapporto.Size = New System.Drawing.Size(216, 90)
        Me.gbxRapporto.TabIndex = 28
        Me.gbxRapporto.TabStop = False
        Me.gbxRapporto.Text = "Pluvgrafic stations"
        '
        'lblRapporto
        '
        Me.lblRapporto.AutoSize = True
        Me.lblRapporto.Location = New System.Drawing.Point(6, 61)
        Me.lblRapporto.Name = "lblRapporto"
        Me.lblRapporto.Size = New System.Drawing.Size(67, 13)
        Me.lblRapporto.TabIndex = 27
        Me.lblRapporto.Text = "Duration of precipitation"
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 3
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 35.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.txtNumeroPunti, 1, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.txtAltezzaTotale, 1, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.btnDecimali, 2, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.lblPrPlu, 0, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.lblNumeroPunti, 0, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.lblAltezzaTotale, 0, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.ToolStrip2, 0, 0)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(482, 300)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 6
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 5.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(216, 145)
        Me.TableLayoutPanel2.TabIndex = 38
        '
        'txtNumeroPunti
        '
        Me.txtNumeroPunti.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNumeroPunti.Location = New System.Drawing.Point(107, 53)
        Me.txtNumeroPunti.Name = "txtNumeroPunti"
        Me.txtNumeroPunti.ReadOnly = True
        Me.txtNumeroPunti.Size = New System.Drawing.Size(71, 20)
        Me.txtNumeroPunti.TabIndex = 3
        Me.txtNumeroPunti.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtAltezzaTotale
        '
        Me.txtAltezzaTotale.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtAltezzaTotale.Location = New System.Drawing.Point(107, 79)
        Me.txtAltezzaTotale.Name = "txtAltezzaTotale"
        Me.txtAltezzaTotale.ReadOnly = True
        Me.txtAltezzaTotale.Size = New System.Drawing.Size(71, 20)
        Me.txtAltezzaTotale.TabIndex = 3
        Me.txtAltezzaTotale.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btnDecimali
        '
        Me.btnDecimali.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDecimali.Font = New System.Drawing.Font("MS Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDecimali.Location = New System.Drawing.Point(182, 79)
        Me.btnDecimali.Margin = New System.Windows.Forms.Padding(1)
        Me.btnDecimali.Name = "btnDecimali"
        Me.btnDecimali.Size = New System.Drawing.Size(33, 19)
        Me.btnDecimali.TabIndex = 27
        Me.btnDecimali.Text = "..."
        Me.btnDecimali.UseVisualStyleBackColor = True
        '
        'lblPrPlu
        '
        Me.lblPrPlu.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblPrPlu.AutoSize = True
        Me.TableLayoutPanel2.SetColumnSpan(Me.lblPrPlu, 3)
        Me.lblPrPlu.Font = New System.Drawing.Font("MS Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPrPlu.ForeColor = System.Drawing.Color.DarkBlue
        Me.lblPrPlu.Location = New System.Drawing.Point(3, 31)
        Me.lblPrPlu.Name = "lblPrPlu"
        Me.lblPrPlu.Size = New System.Drawing.Size(53, 13)
        Me.lblPrPlu.TabIndex = 1
        Me.lblPrPlu.Text = "Precipitazione"
        '
        'lblNumeroPunti
        '
        Me.lblNumeroPunti.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblNumeroPunti.AutoSize = True
        Me.lblNumeroPunti.ForeColor = System.Drawing.Color.DarkBlue
        Me.lblNumeroPunti.Location = New System.Drawing.Point(3, 56)
        Me.lblNumeroPunti.Name = "lblNumeroPunti"
        Me.lblNumeroPunti.Size = New System.Drawing.Size(76, 13)
        Me.lblNumeroPunti.TabIndex = 28
        Me.lblNumeroPunti.Text = "Rainfall-Runoff area"
        '
        'lblAltezzaTotale
        '
        Me.lblAltezzaTotale.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblAltezzaTotale.AutoSize = True
        Me.lblAltezzaTotale.ForeColor = System.Drawing.Color.DarkBlue
        Me.lblAltezzaTotale.Location = New System.Drawing.Point(3, 82)
        Me.lblAltezzaTotale.Name = "lblAltezzaTotale"
        Me.lblAltezzaTotale.Size = New System.Drawing.Size(98, 13)
        Me.lblAltezzaTotale.TabIndex = 28
        Me.lblAltezzaTotale.Text = "Operational pluv. station"
        '
        'ToolStrip2
        '
        Me.TableLayoutPanel2.SetColumnSpan(Me.ToolStrip2, 3)
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnPluviogramma, Me.ToolStripSeparator3, Me.btnHelp})
        Me.ToolStrip2.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.Size = New System.Drawing.Size(216, 25)
        Me.ToolStrip2.TabIndex = 33
        Me.ToolStrip2.Text = "ToolStrip2"
        '
        'btnPluviogramma
        '
        Me.btnPluviogramma.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnRipristinaGrafico})
        Me.btnPluviogramma.Image = Global.DormeTo.Hydrology.Runoff.My.Resources.Resources.bdk
        Me.btnPluviogramma.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnPluviogramma.Name = "btnPluviogramma"
        Me.btnPluviogramma.Size = New System.Drawing.Size(73, 22)
        Me.btnPluviogramma.Text = "Export"
        Me.btnPluviogramma.ToolTipText = "Exports grafical data"
        '
        'btnRipristinaGrafico
        '
        Me.btnRipristinaGrafico.Image = Global.DormeTo.Hydrology.Runoff.My.Resources.Resources.bec
        Me.btnRipristinaGrafico.Name = "btnRipristinaGrafico"
        Me.btnRipristinaGrafico.Size = New System.Drawing.Size(190, 22)
        Me.btnRipristinaGrafico.Text = "Exports data to file"
        Me.btnRipristinaGrafico.ToolTipText = "Exports data to file"
        '
        'DescrUser1
        '
        Me.DescrUser1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DescrUser1.Element = Nothing
        Me.DescrUser1.Location = New System.Drawing.Point(482, 84)
        Me.DescrUser1.MinimumSize = New System.Drawing.Size(150, 36)
        Me.DescrUser1.Name = "DescrUser1"
        Me.DescrUser1.Size = New System.Drawing.Size(216, 36)
        Me.DescrUser1.TabIndex = 39
        '
        'ToolStrip1
        '
        Me.TableLayoutPanel1.SetColumnSpan(Me.ToolStrip1, 3)
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel1, Me.txtCurvaPioggia, Me.ToolStripSeparator1, Me.btnSelezionaCurva, Me.btnRimuoviCurva, Me.btnApriCurva, Me.ToolStripSeparator2, Me.btnGraficoCurva})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 45)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(701, 31)
        Me.ToolStrip1.TabIndex = 48
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(88, 28)
        Me.ToolStripLabel1.Text = "File"
        '
        'txtCurvaPioggia
        '
        Me.txtCurvaPioggia.Name = "txtCurvaPioggia"
        Me.txtCurvaPioggia.Size = New System.Drawing.Size(300, 31)
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 31)
        '
        'btnSelezionaCurva
        '
        Me.btnSelezionaCurva.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSelezionaCurva.Image = Global.DormeTo.Hydrology.Runoff.My.Resources.Resources.bed
        Me.btnSelezionaCurva.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSelezionaCurva.Name = "btnSelezionaCurva"
        Me.btnSelezionaCurva.Size = New System.Drawing.Size(28, 28)
        Me.btnSelezionaCurva.Text = "Save"
        Me.btnSelezionaCurva.ToolTipText = "Save"
        '
        'btnRimuoviCurva
        '
        Me.btnRimuoviCurva.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnRimuoviCurva.Image = Global.DormeTo.Hydrology.Runoff.My.Resources.Resources.bel
        Me.btnRimuoviCurva.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnRimuoviCurva.Name = "btnRimuoviCurva"
        Me.btnRimuoviCurva.Size = New System.Drawing.Size(28, 28)
        Me.btnRimuoviCurva.Text = "Undo"
        Me.btnRimuoviCurva.ToolTipText = "Undo the most recent execution limited to the current session"
        '
        'btnApriCurva
        '
        Me.btnApriCurva.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnApriCurva.Image = Global.DormeTo.Hydrology.Runoff.My.Resources.Resources.bdj
        Me.btnApriCurva.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnApriCurva.Name = "btnApriCurva"
        Me.btnApriCurva.Size = New System.Drawing.Size(28, 28)
        Me.btnApriCurva.Text = "Print"
        Me.btnApriCurva.ToolTipText = "Customizes and prints the current graph"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 31)
        '
        'btnGraficoCurva
        '
        Me.btnGraficoCurva.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnGraficoCurva.Image = Global.DormeTo.Hydrology.Runoff.My.Resources.Resources.bdl
        Me.btnGraficoCurva.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnGraficoCurva.Name = "btnGraficoCurva"
        Me.btnGraficoCurva.Size = New System.Drawing.Size(28, 28)
        Me.btnGraficoCurva.Text = "Export data"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'btnHelp
        '
        Me.btnHelp.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnHelp.Image = Global.DormeTo.Hydrology.Runoff.My.Resources.Resources.bdm
        Me.btnHelp.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New System.Drawing.Size(23, 22)
        Me.btnHelp.Text = "Save"
        Me.btnHelp.ToolTipText = "Settings"
        '
        'PluvUser
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.HelpProvider1.SetHelpKeyword(Me, "PluvUser")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.MinimumSize = New System.Drawing.Size(670, 475)
        Me.Name = "PluvUser"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.Size = New System.Drawing.Size(701, 475)
        Me.gbxPosPicco.ResumeLayout(False)
        Me.gbxPosPicco.PerformLayout()
        CType(Me.trkRapporto, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        CType(Me.pbxTitolo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.pnlTable1.ResumeLayout(False)
        Me.pnlTable1.PerformLayout()
        Me.pnlTable2.ResumeLayout(False)
        CType(Me.nudIntervallo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlTable4.ResumeLayout(False)
        Me.pnlTable4.PerformLayout()
        Me.gbxRapporto.ResumeLayout(False)
        Me.gbxRapporto.PerformLayout()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents gbxPosPicco As GroupBox
    Friend WithEvents lblDirezione As Windows.Forms.Label
    Friend WithEvents rdoSinistra As RadioButton
    Friend WithEvents rdoDestra As RadioButton
    Friend WithEvents lblPosPicco As Label
    Friend WithEvents cmbPosPicco As ComboBox
    Friend WithEvents lblTipo As Windows.Forms.Label
    Friend WithEvents cmbTipo As Windows.Forms.ComboBox
    Friend WithEvents lblIntervallo As Windows.Forms.Label
    Friend WithEvents lblDurata As Windows.Forms.Label
    Friend WithEvents txtDurata As Windows.Forms.TextBox
    Friend WithEvents trkRapporto As TrackBar
    Friend WithEvents ErrorProvider1 As Windows.Forms.ErrorProvider
    Friend WithEvents TableLayoutPanel1 As Windows.Forms.TableLayoutPanel
    Friend WithEvents pbxTitolo As Windows.Forms.PictureBox
    Friend WithEvents StatusStrip1 As Windows.Forms.StatusStrip
    Friend WithEvents lblStato As Windows.Forms.ToolStripStatusLabel
    Friend WithEvents pnlTable1 As Panel
    Friend WithEvents btnDecimaliTempo As Windows.Forms.Button
    Friend WithEvents pnlTable2 As Panel
    Friend WithEvents nudIntervallo As NumericUpDown
    Friend WithEvents lvwPluviogramma As Windows.Forms.ListView
    Friend WithEvents clmPasso As Windows.Forms.ColumnHeader
    Friend WithEvents clmInizio As Windows.Forms.ColumnHeader
    Friend WithEvents clmFine As Windows.Forms.ColumnHeader
    Friend WithEvents clmPioggia As Windows.Forms.ColumnHeader
    Friend WithEvents lblNome As Windows.Forms.Label
    Friend WithEvents txtNome As Windows.Forms.TextBox
    Friend WithEvents pnlTable4 As Panel
    Friend WithEvents gbxRapporto As Windows.Forms.GroupBox
    Friend WithEvents lblRapporto As Label
    Friend WithEvents TableLayoutPanel2 As Windows.Forms.TableLayoutPanel
    Friend WithEvents txtNumeroPunti As TextBox
    Friend WithEvents txtAltezzaTotale As Windows.Forms.TextBox
    Friend WithEvents btnDecimali As Button
    Friend WithEvents lblPrPlu As Label
    Friend WithEvents lblNumeroPunti As Windows.Forms.Label
    Friend WithEvents lblAltezzaTotale As Windows.Forms.Label
    Friend WithEvents ToolStrip2 As ToolStrip
    Friend WithEvents btnPluviogramma As Windows.Forms.ToolStripSplitButton
    Friend WithEvents btnRipristinaGrafico As Windows.Forms.ToolStripMenuItem
    Friend WithEvents DescrUser1 As DescrUser
    Friend WithEvents ToolStrip1 As Windows.Forms.ToolStrip
    Friend WithEvents ToolStripLabel1 As ToolStripLabel
    Friend WithEvents txtCurvaPioggia As Windows.Forms.ToolStripTextBox
    Friend WithEvents ToolStripSeparator1 As Windows.Forms.ToolStripSeparator
    Friend WithEvents btnSelezionaCurva As Windows.Forms.ToolStripButton
    Friend WithEvents btnRimuoviCurva As Windows.Forms.ToolStripButton
    Friend WithEvents btnApriCurva As Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As Windows.Forms.ToolStripSeparator
    Friend WithEvents btnGraficoCurva As ToolStripButton
    Friend WithEvents ToolTip1 As Windows.Forms.ToolTip
    Friend WithEvents ToolStripSeparator3 As Windows.Forms.ToolStripSeparator
    Friend WithEvents btnHelp As Windows.Forms.ToolStripButton
    Friend WithEvents HelpProvider1 As Windows.Forms.HelpProvider
End Class
End Namespace
