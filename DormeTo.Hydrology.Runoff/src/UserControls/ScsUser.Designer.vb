Namespace UserControls
Partial Class ScsUser
    Inherits System.Windows.Forms.UserControl

        ''' <summary>
        ''' Builds the whole control tree: it creates every control, suspends layout, sets
        ''' properties and grid cells, then resumes layout. DebuggerStepThrough makes the debugger
        ''' step over the body.
        ''' </summary>
        <System.Diagnostics.DebuggerStepThrough()> _
        Private Sub InitializeComponent()
            ' components owns the components constructed with it (the ErrorProvider and the ToolTip), so
            ' disposing it disposes them too.
            Me.components = New System.ComponentModel.Container()
            Me.TextBoxNome = New System.Windows.Forms.TextBox()
            Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
            Me.PictureBox1 = New System.Windows.Forms.PictureBox()
            Me.LabelNome = New System.Windows.Forms.Label()
            Me.LabelArea = New System.Windows.Forms.Label()
            Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
            Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
            Me.LabelTlag = New System.Windows.Forms.Label()
            Me.ListViewIdrogramma = New System.Windows.Forms.ListView()
            Me.ColumnHeaderNumero = New System.Windows.Forms.ColumnHeader()
            Me.ColumnHeaderTempo = New System.Windows.Forms.ColumnHeader()
            Me.ColumnHeaderPioggia = New System.Windows.Forms.ColumnHeader()
            Me.ColumnHeaderPioggiaPersa = New System.Windows.Forms.ColumnHeader()
            Me.ColumnHeaderPioggiaNetta = New System.Windows.Forms.ColumnHeader()
            Me.ColumnHeaderPortata = New System.Windows.Forms.ColumnHeader()
            Me.TableLayoutPanelRisultati = New System.Windows.Forms.TableLayoutPanel()
            Me.DecQMaxButton = New System.Windows.Forms.Button()
            Me.LabelRisultati = New System.Windows.Forms.Label()
            Me.LabelQMax = New System.Windows.Forms.Label()
            Me.TextBoxQMax = New System.Windows.Forms.TextBox()
            Me.LabelVolumeAfflusso = New System.Windows.Forms.Label()
            Me.TextBoxVolumeAfflusso = New System.Windows.Forms.TextBox()
            Me.LabelVolumeDeflusso = New System.Windows.Forms.Label()
            Me.TextBoxVolumeDeflusso = New System.Windows.Forms.TextBox()
            Me.DecVolumeAfflussoButton = New System.Windows.Forms.Button()
            Me.DecVolumeDeflussoButton = New System.Windows.Forms.Button()
            Me.LabelAltezzaAfflusso = New System.Windows.Forms.Label()
            Me.TextBoxAltezzaAfflusso = New System.Windows.Forms.TextBox()
            Me.DecAltezzaAfflussoButton = New System.Windows.Forms.Button()
            Me.LabelAltezzaDeflusso = New System.Windows.Forms.Label()
            Me.TextBoxAltezzaDeflusso = New System.Windows.Forms.TextBox()
            Me.DecAltezzaDeflussoButton = New System.Windows.Forms.Button()
            Me.LabelCoeffDeflusso = New System.Windows.Forms.Label()
            Me.TextBoxCoeffDeflusso = New System.Windows.Forms.TextBox()
            Me.DecCoeffDeflussoButton = New System.Windows.Forms.Button()
            Me.LabelCoeffUdom = New System.Windows.Forms.Label()
            Me.TextBoxCoeffUdom = New System.Windows.Forms.TextBox()
            Me.DecCoeffUdomButton = New System.Windows.Forms.Button()
            Me.LabelTempoPicco = New System.Windows.Forms.Label()
            Me.TextBoxTempoPicco = New System.Windows.Forms.TextBox()
            Me.DecTempoPiccoButton = New System.Windows.Forms.Button()
            Me.LabelDurata = New System.Windows.Forms.Label()
            Me.TextBoxDurata = New System.Windows.Forms.TextBox()
            Me.DecDurataButton = New System.Windows.Forms.Button()
            Me.ToolStrip2 = New System.Windows.Forms.ToolStrip()
            Me.GraficoToolStripButton = New System.Windows.Forms.ToolStripSplitButton()
            Me.RipristinaImpostazioniToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
            Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
            Me.HelpToolStripButton = New System.Windows.Forms.ToolStripButton()
            Me.LabelDt = New System.Windows.Forms.Label()
            Me.DescrUser1 = New DormeTo.Hydrology.Runoff.UserControls.DescrUser()
            Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
            Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
            Me.ToolStripTextBoxPluviogramma = New System.Windows.Forms.ToolStripTextBox()
            Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
            Me.ToolStripButtonSelezione = New System.Windows.Forms.ToolStripButton()
            Me.ToolStripButtonAnnullaSelezione = New System.Windows.Forms.ToolStripButton()
            Me.ToolStripButtonGoRef = New System.Windows.Forms.ToolStripButton()
            Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
            Me.ToolStripButtonGrafico = New System.Windows.Forms.ToolStripButton()
            Me.PanelArea = New System.Windows.Forms.Panel()
            Me.DecAreaButton = New System.Windows.Forms.Button()
            Me.TextBoxArea = New System.Windows.Forms.TextBox()
            Me.PanelTlag = New System.Windows.Forms.Panel()
            Me.DecTlagButton = New System.Windows.Forms.Button()
            Me.TextBoxTlag = New System.Windows.Forms.TextBox()
            Me.NumericUpDownDt = New System.Windows.Forms.NumericUpDown()
            Me.TableLayoutPanelParametri = New System.Windows.Forms.TableLayoutPanel()
            Me.LabelIA = New System.Windows.Forms.Label()
            Me.LabelCN = New System.Windows.Forms.Label()
            Me.NumericUpDownIA = New System.Windows.Forms.NumericUpDown()
            Me.NumericUpDownCN = New System.Windows.Forms.NumericUpDown()
            Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
            Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
            Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
            ' Each SuspendLayout and BeginInit here has a matching ResumeLayout or EndInit at the
            ' end of the method. A container added to this list needs both calls.
            Me.TableLayoutPanel1.SuspendLayout()
            CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.StatusStrip1.SuspendLayout()
            Me.TableLayoutPanelRisultati.SuspendLayout()
            Me.ToolStrip2.SuspendLayout()
            Me.ToolStrip1.SuspendLayout()
            Me.PanelArea.SuspendLayout()
            Me.PanelTlag.SuspendLayout()
            ' For a NumericUpDown, BeginInit also defers the Minimum/Maximum check on Value until
            ' EndInit, so the order in which Maximum, Minimum and Value are assigned below does
            ' not matter.
            CType(Me.NumericUpDownDt, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.TableLayoutPanelParametri.SuspendLayout()
            CType(Me.NumericUpDownIA, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.NumericUpDownCN, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.SuspendLayout()
            ' Anchored Left and Right, the text box stretches across both 50% columns it spans and
            ' stays vertically centred in the 40 px row.
            Me.TextBoxNome.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Me.TableLayoutPanel1.SetColumnSpan(Me.TextBoxNome, 2)
            Me.TextBoxNome.Location = New System.Drawing.Point(175, 91)
            Me.TextBoxNome.Name = "TextBoxNome"
            Me.TextBoxNome.Size = New System.Drawing.Size(324, 20)
            Me.TextBoxNome.TabIndex = 1
            ' Column 0 sizes to its widest label, columns 1 and 2 split what is left equally,
            ' column 3 sizes to content and column 4 is a fixed 80 px. At the designed 760 px
            ' width the two percent columns come out at 165 px each, the size the two docked input
            ' panels report.
            Me.TableLayoutPanel1.ColumnCount = 5
            Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
            Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
            Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
            Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
            Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 80.0!))
            ' Controls.Add takes the column first, then the row. The cell comes from these
            ' arguments, not from the order of the Add calls.
            Me.TableLayoutPanel1.Controls.Add(Me.PictureBox1, 0, 0)
            Me.TableLayoutPanel1.Controls.Add(Me.LabelNome, 0, 4)
            Me.TableLayoutPanel1.Controls.Add(Me.LabelArea, 0, 5)
            Me.TableLayoutPanel1.Controls.Add(Me.StatusStrip1, 0, 10)
            Me.TableLayoutPanel1.Controls.Add(Me.LabelTlag, 0, 6)
            Me.TableLayoutPanel1.Controls.Add(Me.ListViewIdrogramma, 0, 9)
            Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanelRisultati, 3, 9)
            Me.TableLayoutPanel1.Controls.Add(Me.LabelDt, 0, 7)
            Me.TableLayoutPanel1.Controls.Add(Me.DescrUser1, 3, 4)
            Me.TableLayoutPanel1.Controls.Add(Me.ToolStrip1, 0, 2)
            Me.TableLayoutPanel1.Controls.Add(Me.TextBoxNome, 1, 4)
            Me.TableLayoutPanel1.Controls.Add(Me.PanelArea, 1, 5)
            Me.TableLayoutPanel1.Controls.Add(Me.PanelTlag, 1, 6)
            Me.TableLayoutPanel1.Controls.Add(Me.NumericUpDownDt, 1, 7)
            Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanelParametri, 2, 5)
            ' With Dock Fill, the Location and Size below are only the designed values; docking
            ' sets the real ones.
            Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
            Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
            Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
            Me.TableLayoutPanel1.RowCount = 12
            ' Rows from top to bottom are: 40 px banner, 5 px gap, auto-sized toolbar, 5 px gap,
            ' 40 px, three 30 px input rows, 10 px gap, 100% list row, auto-sized status strip, 5
            ' px gap. There are twelve styles for the twelve rows in RowCount, so a new row needs
            ' both a style and a higher RowCount.
            Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
            Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 5.0!))
            Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
            Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 5.0!))
            Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
            Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
            Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
            Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
            Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 10.0!))
            ' Row 9 is the only percent row, so all spare height goes to the results list and the
            ' info grid beside it. At the 560 px minimum height, the fixed rows take
            ' 40+5+5+40+30+30+30+10+5 = 195 px, the toolbar row takes 31 and the status row 22.
            ' That leaves 560-248 = 312 px, which is the list's 306 px height plus its 3 px top
            ' and bottom margins.
            Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
            Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
            Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 5.0!))
            Me.TableLayoutPanel1.Size = New System.Drawing.Size(760, 560)
            Me.TableLayoutPanel1.TabIndex = 2
            Me.TableLayoutPanel1.SetColumnSpan(Me.PictureBox1, 5)
            ' Docked with zero margin and spanning all five columns of the fixed 40 px row, the
            ' image fills the 760×40 band exactly.
            Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Fill
            Me.PictureBox1.Image = My.Resources.Resources.bbp
            Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
            Me.PictureBox1.Margin = New System.Windows.Forms.Padding(0)
            Me.PictureBox1.Name = "PictureBox1"
            Me.PictureBox1.Size = New System.Drawing.Size(760, 40)
            Me.PictureBox1.TabIndex = 49
            Me.PictureBox1.TabStop = False
            ' A label anchored Left only is left-aligned and vertically centred in its cell.
            Me.LabelNome.Anchor = CType((System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
            Me.LabelNome.AutoSize = True
            Me.LabelNome.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.LabelNome.ForeColor = System.Drawing.Color.DarkBlue
            Me.LabelNome.Location = New System.Drawing.Point(3, 94)
            Me.LabelNome.Name = "LabelNome"
            Me.LabelNome.Size = New System.Drawing.Size(111, 13)
            Me.LabelNome.TabIndex = 24
            Me.LabelNome.Text = "Fatt. di confedenza"
            Me.LabelArea.Anchor = CType((System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
            Me.LabelArea.AutoSize = True
            Me.LabelArea.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.LabelArea.ForeColor = System.Drawing.Color.DarkBlue
            Me.LabelArea.Location = New System.Drawing.Point(3, 129)
            Me.LabelArea.Name = "LabelArea"
            Me.LabelArea.Size = New System.Drawing.Size(166, 13)
            Me.LabelArea.TabIndex = 25
            Me.LabelArea.Text = "C0,Perdita iniziale"
            Me.TableLayoutPanel1.SetColumnSpan(Me.StatusStrip1, 5)
            Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1})
            Me.StatusStrip1.Location = New System.Drawing.Point(0, 533)
            Me.StatusStrip1.Name = "StatusStrip1"
            Me.StatusStrip1.Size = New System.Drawing.Size(760, 22)
            Me.StatusStrip1.TabIndex = 39
            Me.StatusStrip1.Text = "statusStrip1"
            Me.ToolStripStatusLabel1.BackColor = System.Drawing.Color.Transparent
            Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
            Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(11, 17)
            Me.ToolStripStatusLabel1.Text = "_Generale"
            Me.LabelTlag.Anchor = CType((System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
            Me.LabelTlag.AutoSize = True
            Me.LabelTlag.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.LabelTlag.ForeColor = System.Drawing.Color.DarkBlue
            Me.LabelTlag.Location = New System.Drawing.Point(3, 159)
            Me.LabelTlag.Name = "LabelTlag"
            Me.LabelTlag.Size = New System.Drawing.Size(66, 13)
            Me.LabelTlag.TabIndex = 25
            Me.LabelTlag.Text = "Costante della piena"
            ' Header order is column index order. SubItems(n) shows under the header at index n,
            ' and index 0 is the item's own text. Widths total 30 + 60 (the default, since ColumnHeaderTempo
            ' sets none) + 4×100 = 490 px, against the list's 496 px.
            Me.ListViewIdrogramma.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeaderNumero, Me.ColumnHeaderTempo, Me.ColumnHeaderPioggia, Me.ColumnHeaderPioggiaPersa, Me.ColumnHeaderPioggiaNetta, Me.ColumnHeaderPortata})
            Me.TableLayoutPanel1.SetColumnSpan(Me.ListViewIdrogramma, 3)
            Me.ListViewIdrogramma.Dock = System.Windows.Forms.DockStyle.Fill
            Me.ListViewIdrogramma.FullRowSelect = True
            Me.ListViewIdrogramma.GridLines = True
            Me.ListViewIdrogramma.Location = New System.Drawing.Point(3, 224)
            Me.ListViewIdrogramma.Name = "ListViewIdrogramma"
            Me.ListViewIdrogramma.Size = New System.Drawing.Size(496, 306)
            Me.ListViewIdrogramma.TabIndex = 42
            Me.ListViewIdrogramma.UseCompatibleStateImageBehavior = False
            ' Column headers and grid lines only show in Details view.
            Me.ListViewIdrogramma.View = System.Windows.Forms.View.Details
            Me.ColumnHeaderNumero.Text = "Num."
            Me.ColumnHeaderNumero.Width = 30
            Me.ColumnHeaderTempo.Text = "T (min)"
            Me.ColumnHeaderTempo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
            Me.ColumnHeaderPioggia.Text = "Prec [cm]"
            Me.ColumnHeaderPioggia.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
            Me.ColumnHeaderPioggia.Width = 100
            Me.ColumnHeaderPioggiaPersa.Text = "Tipo Tc"
            Me.ColumnHeaderPioggiaPersa.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
            Me.ColumnHeaderPioggiaPersa.Width = 100
            Me.ColumnHeaderPioggiaNetta.Text = "Area bacino"
            Me.ColumnHeaderPioggiaNetta.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
            Me.ColumnHeaderPioggiaNetta.Width = 100
            Me.ColumnHeaderPortata.Text = "Larghezza rilievo (m)"
            Me.ColumnHeaderPortata.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
            Me.ColumnHeaderPortata.Width = 100
            ' The info grid has a label column, a stretching value column and a fixed 35 px button
            ' column. A button anchored left and right takes its cell width less its 1 px margins,
            ' 35 - 2 = 33 px, which is the width these buttons report.
            Me.TableLayoutPanelRisultati.ColumnCount = 3
            ' Spanning outer columns 3 and 4, the info grid gets their combined width less its own
            ' margins: 760 - 502 = 258, then 258 - 6 = 252 px at the designed size.
            Me.TableLayoutPanel1.SetColumnSpan(Me.TableLayoutPanelRisultati, 2)
            Me.TableLayoutPanelRisultati.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
            Me.TableLayoutPanelRisultati.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
            Me.TableLayoutPanelRisultati.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 35.0!))
            Me.TableLayoutPanelRisultati.Controls.Add(Me.DecQMaxButton, 2, 2)
            Me.TableLayoutPanelRisultati.Controls.Add(Me.LabelRisultati, 0, 1)
            Me.TableLayoutPanelRisultati.Controls.Add(Me.LabelQMax, 0, 2)
            Me.TableLayoutPanelRisultati.Controls.Add(Me.TextBoxQMax, 1, 2)
            Me.TableLayoutPanelRisultati.Controls.Add(Me.LabelVolumeAfflusso, 0, 5)
            Me.TableLayoutPanelRisultati.Controls.Add(Me.TextBoxVolumeAfflusso, 1, 5)
            Me.TableLayoutPanelRisultati.Controls.Add(Me.LabelVolumeDeflusso, 0, 6)
            Me.TableLayoutPanelRisultati.Controls.Add(Me.TextBoxVolumeDeflusso, 1, 6)
            Me.TableLayoutPanelRisultati.Controls.Add(Me.DecVolumeAfflussoButton, 2, 5)
            Me.TableLayoutPanelRisultati.Controls.Add(Me.DecVolumeDeflussoButton, 2, 6)
            Me.TableLayoutPanelRisultati.Controls.Add(Me.LabelAltezzaAfflusso, 0, 7)
            Me.TableLayoutPanelRisultati.Controls.Add(Me.TextBoxAltezzaAfflusso, 1, 7)
            Me.TableLayoutPanelRisultati.Controls.Add(Me.DecAltezzaAfflussoButton, 2, 7)
            Me.TableLayoutPanelRisultati.Controls.Add(Me.LabelAltezzaDeflusso, 0, 8)
            Me.TableLayoutPanelRisultati.Controls.Add(Me.TextBoxAltezzaDeflusso, 1, 8)
            Me.TableLayoutPanelRisultati.Controls.Add(Me.DecAltezzaDeflussoButton, 2, 8)
            Me.TableLayoutPanelRisultati.Controls.Add(Me.LabelCoeffDeflusso, 0, 9)
            Me.TableLayoutPanelRisultati.Controls.Add(Me.TextBoxCoeffDeflusso, 1, 9)
            Me.TableLayoutPanelRisultati.Controls.Add(Me.DecCoeffDeflussoButton, 2, 9)
            Me.TableLayoutPanelRisultati.Controls.Add(Me.LabelCoeffUdom, 0, 10)
            Me.TableLayoutPanelRisultati.Controls.Add(Me.TextBoxCoeffUdom, 1, 10)
            Me.TableLayoutPanelRisultati.Controls.Add(Me.DecCoeffUdomButton, 2, 10)
            ' Rows 3 and 4 are added after the rest but still sit between rows 2 and 5, because
            ' placement comes from the cell arguments.
            Me.TableLayoutPanelRisultati.Controls.Add(Me.LabelTempoPicco, 0, 3)
            Me.TableLayoutPanelRisultati.Controls.Add(Me.TextBoxTempoPicco, 1, 3)
            Me.TableLayoutPanelRisultati.Controls.Add(Me.DecTempoPiccoButton, 2, 3)
            Me.TableLayoutPanelRisultati.Controls.Add(Me.LabelDurata, 0, 4)
            Me.TableLayoutPanelRisultati.Controls.Add(Me.TextBoxDurata, 1, 4)
            Me.TableLayoutPanelRisultati.Controls.Add(Me.DecDurataButton, 2, 4)
            Me.TableLayoutPanelRisultati.Controls.Add(Me.ToolStrip2, 0, 0)
            Me.TableLayoutPanelRisultati.Dock = System.Windows.Forms.DockStyle.Fill
            Me.TableLayoutPanelRisultati.Location = New System.Drawing.Point(505, 224)
            Me.TableLayoutPanelRisultati.Name = "TableLayoutPanelRisultati"
            Me.TableLayoutPanelRisultati.RowCount = 12
            Me.TableLayoutPanelRisultati.RowStyles.Add(New System.Windows.Forms.RowStyle())
            Me.TableLayoutPanelRisultati.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
            Me.TableLayoutPanelRisultati.RowStyles.Add(New System.Windows.Forms.RowStyle())
            Me.TableLayoutPanelRisultati.RowStyles.Add(New System.Windows.Forms.RowStyle())
            Me.TableLayoutPanelRisultati.RowStyles.Add(New System.Windows.Forms.RowStyle())
            Me.TableLayoutPanelRisultati.RowStyles.Add(New System.Windows.Forms.RowStyle())
            Me.TableLayoutPanelRisultati.RowStyles.Add(New System.Windows.Forms.RowStyle())
            Me.TableLayoutPanelRisultati.RowStyles.Add(New System.Windows.Forms.RowStyle())
            Me.TableLayoutPanelRisultati.RowStyles.Add(New System.Windows.Forms.RowStyle())
            Me.TableLayoutPanelRisultati.RowStyles.Add(New System.Windows.Forms.RowStyle())
            Me.TableLayoutPanelRisultati.RowStyles.Add(New System.Windows.Forms.RowStyle())
            ' This 100% row comes after the last field row and takes the spare height, so the
            ' label/field rows stay packed at the top of the panel.
            Me.TableLayoutPanelRisultati.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
            Me.TableLayoutPanelRisultati.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
            Me.TableLayoutPanelRisultati.Size = New System.Drawing.Size(252, 306)
            Me.TableLayoutPanelRisultati.TabIndex = 43
            Me.DecQMaxButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Me.DecQMaxButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.DecQMaxButton.Location = New System.Drawing.Point(218, 53)
            Me.DecQMaxButton.Margin = New System.Windows.Forms.Padding(1)
            Me.DecQMaxButton.Name = "DecQMaxButton"
            Me.DecQMaxButton.Size = New System.Drawing.Size(33, 19)
            Me.DecQMaxButton.TabIndex = 26
            Me.DecQMaxButton.Text = "tTpic"
            Me.DecQMaxButton.UseVisualStyleBackColor = True
            Me.LabelRisultati.Anchor = CType((System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
            Me.LabelRisultati.AutoSize = True
            Me.LabelRisultati.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.LabelRisultati.ForeColor = System.Drawing.Color.DarkBlue
            Me.LabelRisultati.Location = New System.Drawing.Point(3, 31)
            Me.LabelRisultati.Name = "LabelRisultati"
            Me.LabelRisultati.Size = New System.Drawing.Size(53, 13)
            Me.LabelRisultati.TabIndex = 0
            Me.LabelRisultati.Text = "Litologia terreno"
            Me.LabelQMax.Anchor = CType((System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
            Me.LabelQMax.AutoSize = True
            Me.LabelQMax.ForeColor = System.Drawing.Color.DarkBlue
            Me.LabelQMax.Location = New System.Drawing.Point(3, 56)
            Me.LabelQMax.Name = "LabelQMax"
            Me.LabelQMax.Size = New System.Drawing.Size(99, 13)
            Me.LabelQMax.TabIndex = 0
            Me.LabelQMax.Text = "Box descrittivo"
            Me.TextBoxQMax.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Me.TextBoxQMax.Location = New System.Drawing.Point(137, 53)
            Me.TextBoxQMax.Name = "TextBoxQMax"
            ' The value fields in this panel are ReadOnly: the user can select and copy their text
            ' but not type into it, so only code sets it.
            Me.TextBoxQMax.ReadOnly = True
            Me.TextBoxQMax.Size = New System.Drawing.Size(77, 20)
            Me.TextBoxQMax.TabIndex = 1
            Me.TextBoxQMax.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
            Me.LabelVolumeAfflusso.Anchor = CType((System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
            Me.LabelVolumeAfflusso.AutoSize = True
            Me.LabelVolumeAfflusso.ForeColor = System.Drawing.Color.DarkBlue
            Me.LabelVolumeAfflusso.Location = New System.Drawing.Point(3, 134)
            Me.LabelVolumeAfflusso.Name = "LabelVolumeAfflusso"
            Me.LabelVolumeAfflusso.Size = New System.Drawing.Size(87, 13)
            Me.LabelVolumeAfflusso.TabIndex = 0
            Me.LabelVolumeAfflusso.Text = "Curva fittizio"
            Me.TextBoxVolumeAfflusso.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Me.TextBoxVolumeAfflusso.Location = New System.Drawing.Point(137, 131)
            Me.TextBoxVolumeAfflusso.Name = "TextBoxVolumeAfflusso"
            Me.TextBoxVolumeAfflusso.ReadOnly = True
            Me.TextBoxVolumeAfflusso.Size = New System.Drawing.Size(77, 20)
            Me.TextBoxVolumeAfflusso.TabIndex = 1
            Me.TextBoxVolumeAfflusso.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
            Me.LabelVolumeDeflusso.Anchor = CType((System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
            Me.LabelVolumeDeflusso.AutoSize = True
            Me.LabelVolumeDeflusso.ForeColor = System.Drawing.Color.DarkBlue
            Me.LabelVolumeDeflusso.Location = New System.Drawing.Point(3, 160)
            Me.LabelVolumeDeflusso.Name = "LabelVolumeDeflusso"
            Me.LabelVolumeDeflusso.Size = New System.Drawing.Size(90, 13)
            Me.LabelVolumeDeflusso.TabIndex = 0
            Me.LabelVolumeDeflusso.Text = "Tipo diagramma"
            Me.TextBoxVolumeDeflusso.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Me.TextBoxVolumeDeflusso.Location = New System.Drawing.Point(137, 157)
            Me.TextBoxVolumeDeflusso.Name = "TextBoxVolumeDeflusso"
            Me.TextBoxVolumeDeflusso.ReadOnly = True
            Me.TextBoxVolumeDeflusso.Size = New System.Drawing.Size(77, 20)
            Me.TextBoxVolumeDeflusso.TabIndex = 1
            Me.TextBoxVolumeDeflusso.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
            Me.DecVolumeAfflussoButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Me.DecVolumeAfflussoButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.DecVolumeAfflussoButton.Location = New System.Drawing.Point(218, 131)
            Me.DecVolumeAfflussoButton.Margin = New System.Windows.Forms.Padding(1)
            Me.DecVolumeAfflussoButton.Name = "DecVolumeAfflussoButton"
            Me.DecVolumeAfflussoButton.Size = New System.Drawing.Size(33, 19)
            Me.DecVolumeAfflussoButton.TabIndex = 26
            Me.DecVolumeAfflussoButton.Text = "tTpic"
            Me.DecVolumeAfflussoButton.UseVisualStyleBackColor = True
            Me.DecVolumeDeflussoButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Me.DecVolumeDeflussoButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.DecVolumeDeflussoButton.Location = New System.Drawing.Point(218, 157)
            Me.DecVolumeDeflussoButton.Margin = New System.Windows.Forms.Padding(1)
            Me.DecVolumeDeflussoButton.Name = "DecVolumeDeflussoButton"
            Me.DecVolumeDeflussoButton.Size = New System.Drawing.Size(33, 19)
            Me.DecVolumeDeflussoButton.TabIndex = 26
            Me.DecVolumeDeflussoButton.Text = "tTpic"
            Me.DecVolumeDeflussoButton.UseVisualStyleBackColor = True
            Me.LabelAltezzaAfflusso.Anchor = CType((System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
            Me.LabelAltezzaAfflusso.AutoSize = True
            Me.LabelAltezzaAfflusso.ForeColor = System.Drawing.Color.DarkBlue
            Me.LabelAltezzaAfflusso.Location = New System.Drawing.Point(3, 186)
            Me.LabelAltezzaAfflusso.Name = "LabelAltezzaAfflusso"
            Me.LabelAltezzaAfflusso.Size = New System.Drawing.Size(108, 13)
            Me.LabelAltezzaAfflusso.TabIndex = 0
            Me.LabelAltezzaAfflusso.Text = "Curve HecRas 4.1 "
            Me.TextBoxAltezzaAfflusso.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Me.TextBoxAltezzaAfflusso.Location = New System.Drawing.Point(137, 183)
            Me.TextBoxAltezzaAfflusso.Name = "TextBoxAltezzaAfflusso"
            Me.TextBoxAltezzaAfflusso.ReadOnly = True
            Me.TextBoxAltezzaAfflusso.Size = New System.Drawing.Size(77, 20)
            Me.TextBoxAltezzaAfflusso.TabIndex = 1
            Me.TextBoxAltezzaAfflusso.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
            Me.DecAltezzaAfflussoButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Me.DecAltezzaAfflussoButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.DecAltezzaAfflussoButton.Location = New System.Drawing.Point(218, 183)
            Me.DecAltezzaAfflussoButton.Margin = New System.Windows.Forms.Padding(1)
            Me.DecAltezzaAfflussoButton.Name = "DecAltezzaAfflussoButton"
            Me.DecAltezzaAfflussoButton.Size = New System.Drawing.Size(33, 19)
            Me.DecAltezzaAfflussoButton.TabIndex = 26
            Me.DecAltezzaAfflussoButton.Text = "tTpic"
            Me.DecAltezzaAfflussoButton.UseVisualStyleBackColor = True
            Me.LabelAltezzaDeflusso.Anchor = CType((System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
            Me.LabelAltezzaDeflusso.AutoSize = True
            Me.LabelAltezzaDeflusso.ForeColor = System.Drawing.Color.DarkBlue
            Me.LabelAltezzaDeflusso.Location = New System.Drawing.Point(3, 212)
            Me.LabelAltezzaDeflusso.Name = "LabelAltezzaDeflusso"
            Me.LabelAltezzaDeflusso.Size = New System.Drawing.Size(111, 13)
            Me.LabelAltezzaDeflusso.TabIndex = 0
            Me.LabelAltezzaDeflusso.Text = "Tipo pendio"
            Me.TextBoxAltezzaDeflusso.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Me.TextBoxAltezzaDeflusso.Location = New System.Drawing.Point(137, 209)
            Me.TextBoxAltezzaDeflusso.Name = "TextBoxAltezzaDeflusso"
            Me.TextBoxAltezzaDeflusso.ReadOnly = True
            Me.TextBoxAltezzaDeflusso.Size = New System.Drawing.Size(77, 20)
            Me.TextBoxAltezzaDeflusso.TabIndex = 1
            Me.TextBoxAltezzaDeflusso.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
            Me.DecAltezzaDeflussoButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Me.DecAltezzaDeflussoButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.DecAltezzaDeflussoButton.Location = New System.Drawing.Point(218, 209)
            Me.DecAltezzaDeflussoButton.Margin = New System.Windows.Forms.Padding(1)
            Me.DecAltezzaDeflussoButton.Name = "DecAltezzaDeflussoButton"
            Me.DecAltezzaDeflussoButton.Size = New System.Drawing.Size(33, 19)
            Me.DecAltezzaDeflussoButton.TabIndex = 26
            Me.DecAltezzaDeflussoButton.Text = "tTpic"
            Me.DecAltezzaDeflussoButton.UseVisualStyleBackColor = True
            Me.LabelCoeffDeflusso.Anchor = CType((System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
            Me.LabelCoeffDeflusso.AutoSize = True
            Me.LabelCoeffDeflusso.ForeColor = System.Drawing.Color.DarkBlue
            Me.LabelCoeffDeflusso.Location = New System.Drawing.Point(3, 238)
            Me.LabelCoeffDeflusso.Name = "LabelCoeffDeflusso"
            Me.LabelCoeffDeflusso.Size = New System.Drawing.Size(80, 13)
            Me.LabelCoeffDeflusso.TabIndex = 0
            Me.LabelCoeffDeflusso.Text = "Scala idrogramma"
            Me.TextBoxCoeffDeflusso.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Me.TextBoxCoeffDeflusso.Location = New System.Drawing.Point(137, 235)
            Me.TextBoxCoeffDeflusso.Name = "TextBoxCoeffDeflusso"
            Me.TextBoxCoeffDeflusso.ReadOnly = True
            Me.TextBoxCoeffDeflusso.Size = New System.Drawing.Size(77, 20)
            Me.TextBoxCoeffDeflusso.TabIndex = 1
            Me.TextBoxCoeffDeflusso.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
            Me.DecCoeffDeflussoButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Me.DecCoeffDeflussoButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.DecCoeffDeflussoButton.Location = New System.Drawing.Point(218, 235)
            Me.DecCoeffDeflussoButton.Margin = New System.Windows.Forms.Padding(1)
            Me.DecCoeffDeflussoButton.Name = "DecCoeffDeflussoButton"
            Me.DecCoeffDeflussoButton.Size = New System.Drawing.Size(33, 19)
            Me.DecCoeffDeflussoButton.TabIndex = 26
            Me.DecCoeffDeflussoButton.Text = "tTpic"
            Me.DecCoeffDeflussoButton.UseVisualStyleBackColor = True
            Me.LabelCoeffUdom.Anchor = CType((System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
            Me.LabelCoeffUdom.AutoSize = True
            Me.LabelCoeffUdom.ForeColor = System.Drawing.Color.DarkBlue
            Me.LabelCoeffUdom.Location = New System.Drawing.Point(3, 264)
            Me.LabelCoeffUdom.Name = "LabelCoeffUdom"
            Me.LabelCoeffUdom.Size = New System.Drawing.Size(128, 13)
            Me.LabelCoeffUdom.TabIndex = 0
            Me.LabelCoeffUdom.Text = "U.I. corpo idrico"
            Me.TextBoxCoeffUdom.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Me.TextBoxCoeffUdom.Location = New System.Drawing.Point(137, 261)
            Me.TextBoxCoeffUdom.Name = "TextBoxCoeffUdom"
            Me.TextBoxCoeffUdom.ReadOnly = True
            Me.TextBoxCoeffUdom.Size = New System.Drawing.Size(77, 20)
            Me.TextBoxCoeffUdom.TabIndex = 1
            Me.TextBoxCoeffUdom.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
            Me.DecCoeffUdomButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Me.DecCoeffUdomButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.DecCoeffUdomButton.Location = New System.Drawing.Point(218, 261)
            Me.DecCoeffUdomButton.Margin = New System.Windows.Forms.Padding(1)
            Me.DecCoeffUdomButton.Name = "DecCoeffUdomButton"
            Me.DecCoeffUdomButton.Size = New System.Drawing.Size(33, 19)
            Me.DecCoeffUdomButton.TabIndex = 26
            Me.DecCoeffUdomButton.Text = "tTpic"
            Me.DecCoeffUdomButton.UseVisualStyleBackColor = True
            Me.LabelTempoPicco.Anchor = CType((System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
            Me.LabelTempoPicco.AutoSize = True
            Me.LabelTempoPicco.ForeColor = System.Drawing.Color.DarkBlue
            Me.LabelTempoPicco.Location = New System.Drawing.Point(3, 82)
            Me.LabelTempoPicco.Name = "LabelTempoPicco"
            Me.LabelTempoPicco.Size = New System.Drawing.Size(95, 13)
            Me.LabelTempoPicco.TabIndex = 0
            Me.LabelTempoPicco.Text = "Ipotesi tc in funz. di"
            Me.TextBoxTempoPicco.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Me.TextBoxTempoPicco.Location = New System.Drawing.Point(137, 79)
            Me.TextBoxTempoPicco.Name = "TextBoxTempoPicco"
            Me.TextBoxTempoPicco.ReadOnly = True
            Me.TextBoxTempoPicco.Size = New System.Drawing.Size(77, 20)
            Me.TextBoxTempoPicco.TabIndex = 1
            Me.TextBoxTempoPicco.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
            Me.DecTempoPiccoButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Me.DecTempoPiccoButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.DecTempoPiccoButton.Location = New System.Drawing.Point(218, 79)
            Me.DecTempoPiccoButton.Margin = New System.Windows.Forms.Padding(1)
            Me.DecTempoPiccoButton.Name = "DecTempoPiccoButton"
            Me.DecTempoPiccoButton.Size = New System.Drawing.Size(33, 19)
            Me.DecTempoPiccoButton.TabIndex = 26
            Me.DecTempoPiccoButton.Text = "tTpic"
            Me.DecTempoPiccoButton.UseVisualStyleBackColor = True
            Me.LabelDurata.Anchor = CType((System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
            Me.LabelDurata.AutoSize = True
            Me.LabelDurata.ForeColor = System.Drawing.Color.DarkBlue
            Me.LabelDurata.Location = New System.Drawing.Point(3, 108)
            Me.LabelDurata.Name = "LabelDurata"
            Me.LabelDurata.Size = New System.Drawing.Size(102, 13)
            Me.LabelDurata.TabIndex = 0
            Me.LabelDurata.Text = "Num. parte[-]"
            Me.TextBoxDurata.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Me.TextBoxDurata.Location = New System.Drawing.Point(137, 105)
            Me.TextBoxDurata.Name = "TextBoxDurata"
            Me.TextBoxDurata.ReadOnly = True
            Me.TextBoxDurata.Size = New System.Drawing.Size(77, 20)
            Me.TextBoxDurata.TabIndex = 1
            Me.TextBoxDurata.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
            Me.DecDurataButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Me.DecDurataButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.DecDurataButton.Location = New System.Drawing.Point(218, 105)
            Me.DecDurataButton.Margin = New System.Windows.Forms.Padding(1)
            Me.DecDurataButton.Name = "DecDurataButton"
            Me.DecDurataButton.Size = New System.Drawing.Size(33, 19)
            Me.DecDurataButton.TabIndex = 26
            Me.DecDurataButton.Text = "tTpic"
            Me.DecDurataButton.UseVisualStyleBackColor = True
            Me.TableLayoutPanelRisultati.SetColumnSpan(Me.ToolStrip2, 3)
            ' Items appear from left to right in AddRange order.
            Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GraficoToolStripButton, Me.ToolStripSeparator3, Me.HelpToolStripButton})
            Me.ToolStrip2.Location = New System.Drawing.Point(0, 0)
            Me.ToolStrip2.Name = "ToolStrip2"
            Me.ToolStrip2.Size = New System.Drawing.Size(252, 25)
            Me.ToolStrip2.TabIndex = 27
            Me.ToolStrip2.Text = "tlsPreparation"
            ' Clicking the main part of the split button raises its ButtonClick; RipristinaImpostazioniToolStripMenuItem can only be
            ' reached through the drop-down arrow.
            Me.GraficoToolStripButton.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RipristinaImpostazioniToolStripMenuItem})
            Me.GraficoToolStripButton.Image = My.Resources.Resources.bdk
            ' Magenta pixels in the bitmap are drawn transparent.
            Me.GraficoToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
            Me.GraficoToolStripButton.Name = "GraficoToolStripButton"
            Me.GraficoToolStripButton.Size = New System.Drawing.Size(73, 22)
            Me.GraficoToolStripButton.Text = "tlsDownload"
            Me.GraficoToolStripButton.ToolTipText = "Modifica le impostazioni del calcolo"
            Me.RipristinaImpostazioniToolStripMenuItem.Image = My.Resources.Resources.bec
            Me.RipristinaImpostazioniToolStripMenuItem.Name = "RipristinaImpostazioniToolStripMenuItem"
            Me.RipristinaImpostazioniToolStripMenuItem.Size = New System.Drawing.Size(190, 22)
            Me.RipristinaImpostazioniToolStripMenuItem.Text = "Trace Synthetic hydrogram"
            Me.RipristinaImpostazioniToolStripMenuItem.ToolTipText = "Calcola e traccia idrogramma"
            Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
            Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
            ' In an image-only button the Text is never drawn; the ToolTipText below is what shows
            ' on hover.
            Me.HelpToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
            Me.HelpToolStripButton.Image = My.Resources.Resources.bdm
            Me.HelpToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
            Me.HelpToolStripButton.Name = "HelpToolStripButton"
            Me.HelpToolStripButton.Size = New System.Drawing.Size(23, 22)
            Me.HelpToolStripButton.Text = "Plotta idrogramma"
            Me.HelpToolStripButton.ToolTipText = "Carica (Traccia) un'idrogramma"
            Me.LabelDt.Anchor = CType((System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
            Me.LabelDt.AutoSize = True
            Me.LabelDt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.LabelDt.ForeColor = System.Drawing.Color.DarkBlue
            Me.LabelDt.Location = New System.Drawing.Point(3, 189)
            Me.LabelDt.Name = "LabelDt"
            Me.LabelDt.Size = New System.Drawing.Size(154, 13)
            Me.LabelDt.TabIndex = 25
            Me.LabelDt.Text = "Fattore di confedenza"
            Me.TableLayoutPanel1.SetColumnSpan(Me.DescrUser1, 2)
            Me.DescrUser1.Dock = System.Windows.Forms.DockStyle.Fill
            Me.DescrUser1.Element = Nothing
            Me.DescrUser1.Location = New System.Drawing.Point(505, 84)
            ' Row 4 is a fixed 40 px. This 36 px minimum height plus the 3 px top margin (y 84 =
            ' row start 81 + 3) fits inside it; a taller minimum would not.
            Me.DescrUser1.MinimumSize = New System.Drawing.Size(150, 36)
            Me.DescrUser1.Name = "DescrUser1"
            Me.DescrUser1.Size = New System.Drawing.Size(252, 36)
            Me.DescrUser1.TabIndex = 44
            Me.TableLayoutPanel1.SetColumnSpan(Me.ToolStrip1, 5)
            ' Icons on this strip are scaled to 24 px instead of the default 16, which is why its
            ' buttons are 28 px and the strip is 31 px tall. Outer row 2 is auto-sized, so this
            ' height sets that row.
            Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(24, 24)
            Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel1, Me.ToolStripTextBoxPluviogramma, Me.ToolStripSeparator2, Me.ToolStripButtonSelezione, Me.ToolStripButtonAnnullaSelezione, Me.ToolStripButtonGoRef, Me.ToolStripSeparator1, Me.ToolStripButtonGrafico})
            Me.ToolStrip1.Location = New System.Drawing.Point(0, 45)
            Me.ToolStrip1.Name = "ToolStrip1"
            Me.ToolStrip1.Size = New System.Drawing.Size(760, 31)
            Me.ToolStrip1.TabIndex = 47
            Me.ToolStrip1.Text = "tlsDownload"
            Me.ToolStripLabel1.Name = "ToolStripLabel1"
            Me.ToolStripLabel1.Size = New System.Drawing.Size(77, 28)
            Me.ToolStripLabel1.Text = "Nome scenario"
            Me.ToolStripTextBoxPluviogramma.Name = "ToolStripTextBoxPluviogramma"
            Me.ToolStripTextBoxPluviogramma.Size = New System.Drawing.Size(300, 31)
            Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
            Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 31)
            ' Like HelpToolStripButton, these image-only buttons show only their ToolTipText on hover.
            Me.ToolStripButtonSelezione.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
            Me.ToolStripButtonSelezione.Image = My.Resources.Resources.bed
            Me.ToolStripButtonSelezione.ImageTransparentColor = System.Drawing.Color.Magenta
            Me.ToolStripButtonSelezione.Name = "ToolStripButtonSelezione"
            Me.ToolStripButtonSelezione.Size = New System.Drawing.Size(28, 28)
            Me.ToolStripButtonSelezione.Text = "Plotta idrogramma"
            Me.ToolStripButtonSelezione.ToolTipText = "Salva l'idrogramma"
            Me.ToolStripButtonAnnullaSelezione.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
            Me.ToolStripButtonAnnullaSelezione.Image = My.Resources.Resources.bel
            Me.ToolStripButtonAnnullaSelezione.ImageTransparentColor = System.Drawing.Color.Magenta
            Me.ToolStripButtonAnnullaSelezione.Name = "ToolStripButtonAnnullaSelezione"
            Me.ToolStripButtonAnnullaSelezione.Size = New System.Drawing.Size(28, 28)
            Me.ToolStripButtonAnnullaSelezione.Text = "tlsDrawing"
            Me.ToolStripButtonAnnullaSelezione.ToolTipText = "Ordina serie numerica"
            Me.ToolStripButtonGoRef.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
            Me.ToolStripButtonGoRef.Image = My.Resources.Resources.bdj
            Me.ToolStripButtonGoRef.ImageTransparentColor = System.Drawing.Color.Magenta
            Me.ToolStripButtonGoRef.Name = "ToolStripButtonGoRef"
            Me.ToolStripButtonGoRef.Size = New System.Drawing.Size(28, 28)
            Me.ToolStripButtonGoRef.Text = "tlsDrawing"
            Me.ToolStripButtonGoRef.ToolTipText = "Carica (Seleziona) uno scenario esistente"
            Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
            Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 31)
            ' ToolStripButtonGrafico sets no ToolTipText, so with the default AutoToolTip its tooltip shows its Text.
            Me.ToolStripButtonGrafico.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
            Me.ToolStripButtonGrafico.Image = My.Resources.Resources.bdl
            Me.ToolStripButtonGrafico.ImageTransparentColor = System.Drawing.Color.Magenta
            Me.ToolStripButtonGrafico.Name = "ToolStripButtonGrafico"
            Me.ToolStripButtonGrafico.Size = New System.Drawing.Size(28, 28)
            Me.ToolStripButtonGrafico.Text = "tlsSetting"
            Me.PanelArea.Controls.Add(Me.DecAreaButton)
            Me.PanelArea.Controls.Add(Me.TextBoxArea)
            ' Docked Fill with zero margin, the panel takes the whole 165×30 cell at column 1, row
            ' 5.
            Me.PanelArea.Dock = System.Windows.Forms.DockStyle.Fill
            Me.PanelArea.Location = New System.Drawing.Point(172, 121)
            Me.PanelArea.Margin = New System.Windows.Forms.Padding(0)
            Me.PanelArea.Name = "PanelArea"
            Me.PanelArea.Size = New System.Drawing.Size(165, 30)
            Me.PanelArea.TabIndex = 38
            ' PanelArea and PanelTlag place their text box and button by absolute coordinates. Inside the 165
            ' px panel the text box runs from x 3 to 74 and the button from 78 to 108. Anchored
            ' Left only, both keep these positions as the panel widens.
            Me.DecAreaButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
            Me.DecAreaButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.DecAreaButton.Location = New System.Drawing.Point(78, 6)
            Me.DecAreaButton.Margin = New System.Windows.Forms.Padding(1)
            Me.DecAreaButton.Name = "DecAreaButton"
            Me.DecAreaButton.Size = New System.Drawing.Size(30, 19)
            Me.DecAreaButton.TabIndex = 26
            Me.DecAreaButton.Text = "tTpic"
            Me.DecAreaButton.UseVisualStyleBackColor = True
            Me.TextBoxArea.Anchor = CType((System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
            Me.TextBoxArea.Location = New System.Drawing.Point(3, 5)
            Me.TextBoxArea.Name = "TextBoxArea"
            Me.TextBoxArea.Size = New System.Drawing.Size(71, 20)
            Me.TextBoxArea.TabIndex = 25
            Me.TextBoxArea.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
            Me.PanelTlag.Controls.Add(Me.DecTlagButton)
            Me.PanelTlag.Controls.Add(Me.TextBoxTlag)
            Me.PanelTlag.Dock = System.Windows.Forms.DockStyle.Fill
            Me.PanelTlag.Location = New System.Drawing.Point(172, 151)
            Me.PanelTlag.Margin = New System.Windows.Forms.Padding(0)
            Me.PanelTlag.Name = "PanelTlag"
            Me.PanelTlag.Size = New System.Drawing.Size(165, 30)
            Me.PanelTlag.TabIndex = 38
            Me.DecTlagButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
            Me.DecTlagButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.DecTlagButton.Location = New System.Drawing.Point(78, 6)
            Me.DecTlagButton.Margin = New System.Windows.Forms.Padding(1)
            Me.DecTlagButton.Name = "DecTlagButton"
            Me.DecTlagButton.Size = New System.Drawing.Size(30, 19)
            Me.DecTlagButton.TabIndex = 26
            Me.DecTlagButton.Text = "tTpic"
            Me.DecTlagButton.UseVisualStyleBackColor = True
            Me.TextBoxTlag.Anchor = CType((System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
            Me.TextBoxTlag.Location = New System.Drawing.Point(3, 5)
            Me.TextBoxTlag.Name = "TextBoxTlag"
            Me.TextBoxTlag.Size = New System.Drawing.Size(71, 20)
            Me.TextBoxTlag.TabIndex = 25
            Me.TextBoxTlag.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
            Me.NumericUpDownDt.Anchor = CType((System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
            Me.NumericUpDownDt.Location = New System.Drawing.Point(175, 186)
            ' Whole numbers from 1 to 60 (DecimalPlaces stays at 0), starting at 5.
            Me.NumericUpDownDt.Maximum = New Decimal(New Integer() {60, 0, 0, 0})
            Me.NumericUpDownDt.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
            Me.NumericUpDownDt.Name = "NumericUpDownDt"
            Me.NumericUpDownDt.Size = New System.Drawing.Size(71, 20)
            Me.NumericUpDownDt.TabIndex = 41
            Me.NumericUpDownDt.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
            Me.NumericUpDownDt.Value = New Decimal(New Integer() {5, 0, 0, 0})
            Me.TableLayoutPanelParametri.ColumnCount = 2
            Me.TableLayoutPanel1.SetColumnSpan(Me.TableLayoutPanelParametri, 2)
            Me.TableLayoutPanelParametri.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
            Me.TableLayoutPanelParametri.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
            Me.TableLayoutPanelParametri.Controls.Add(Me.LabelIA, 0, 0)
            Me.TableLayoutPanelParametri.Controls.Add(Me.LabelCN, 0, 1)
            Me.TableLayoutPanelParametri.Controls.Add(Me.NumericUpDownIA, 1, 0)
            Me.TableLayoutPanelParametri.Controls.Add(Me.NumericUpDownCN, 1, 1)
            Me.TableLayoutPanelParametri.Location = New System.Drawing.Point(337, 121)
            Me.TableLayoutPanelParametri.Margin = New System.Windows.Forms.Padding(0)
            Me.TableLayoutPanelParametri.Name = "TableLayoutPanelParametri"
            Me.TableLayoutPanelParametri.RowCount = 2
            ' TableLayoutPanelParametri spans outer rows 5 and 6 (30 px each), and its two 50% rows split that 60 px
            ' back into 30 px each. This keeps each spinner level with the input panel in the same
            ' outer row: NumericUpDownIA sits at y 5 inside TableLayoutPanelParametri and TextBoxArea at y 5 inside PanelArea, and both containers
            ' start at outer y 121.
            Me.TableLayoutPanel1.SetRowSpan(Me.TableLayoutPanelParametri, 2)
            Me.TableLayoutPanelParametri.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
            Me.TableLayoutPanelParametri.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
            Me.TableLayoutPanelParametri.Size = New System.Drawing.Size(326, 60)
            Me.TableLayoutPanelParametri.TabIndex = 48
            Me.LabelIA.Anchor = CType((System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
            Me.LabelIA.AutoSize = True
            Me.LabelIA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.LabelIA.ForeColor = System.Drawing.Color.DarkBlue
            Me.LabelIA.Location = New System.Drawing.Point(3, 8)
            Me.LabelIA.Name = "LabelIA"
            Me.LabelIA.Size = New System.Drawing.Size(143, 13)
            Me.LabelIA.TabIndex = 25
            Me.LabelIA.Text = "Unità idrogeomorfologica bacino"
            Me.LabelCN.Anchor = CType((System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
            Me.LabelCN.AutoSize = True
            Me.LabelCN.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.LabelCN.ForeColor = System.Drawing.Color.DarkBlue
            Me.LabelCN.Location = New System.Drawing.Point(3, 38)
            Me.LabelCN.Name = "LabelCN"
            Me.LabelCN.Size = New System.Drawing.Size(91, 13)
            Me.LabelCN.TabIndex = 25
            Me.LabelCN.Text = "Descr. uso del suolo"
            Me.NumericUpDownIA.Anchor = CType((System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
            ' One decimal place, from the default Minimum of 0 up to 5, starting at 2.0. The
            ' arrows step by the default Increment of 1.
            Me.NumericUpDownIA.DecimalPlaces = 1
            Me.NumericUpDownIA.Location = New System.Drawing.Point(152, 5)
            Me.NumericUpDownIA.Maximum = New Decimal(New Integer() {5, 0, 0, 0})
            Me.NumericUpDownIA.Name = "NumericUpDownIA"
            Me.NumericUpDownIA.Size = New System.Drawing.Size(71, 20)
            Me.NumericUpDownIA.TabIndex = 40
            Me.NumericUpDownIA.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
            Me.NumericUpDownIA.Value = New Decimal(New Integer() {2, 0, 0, 0})
            Me.NumericUpDownCN.Anchor = CType((System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
            ' Maximum keeps the NumericUpDown default of 100, so this spinner runs from 0.0 to
            ' 100.0 and starts at 70.0.
            Me.NumericUpDownCN.DecimalPlaces = 1
            Me.NumericUpDownCN.Location = New System.Drawing.Point(152, 35)
            Me.NumericUpDownCN.Name = "NumericUpDownCN"
            Me.NumericUpDownCN.Size = New System.Drawing.Size(71, 20)
            Me.NumericUpDownCN.TabIndex = 40
            Me.NumericUpDownCN.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
            Me.NumericUpDownCN.Value = New Decimal(New Integer() {70, 0, 0, 0})
            Me.ErrorProvider1.ContainerControl = Me
            ' With AutoScaleMode None nothing is rescaled for the system font or DPI. Every pixel
            ' size above therefore stays as written: the 5, 10, 30 and 40 px rows, the 80 and 35
            ' px columns and the 33 px buttons.
            Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
            Me.BackColor = System.Drawing.Color.WhiteSmoke
            Me.Controls.Add(Me.TableLayoutPanel1)
            ' With HelpNavigator.Topic, pressing F1 on this control passes the keyword as the
            ' topic to open; SetShowHelp(True) turns that on.
            Me.HelpProvider1.SetHelpKeyword(Me, "328")
            Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
            ' MinimumSize equals the designed Size, so the control never gets smaller than the
            ' 760×560 that the fixed rows, columns and the 312 px list row were worked out for.
            Me.MinimumSize = New System.Drawing.Size(760, 560)
            Me.Name = "SCS"
            Me.HelpProvider1.SetShowHelp(Me, True)
            Me.Size = New System.Drawing.Size(760, 560)
            ' ResumeLayout(False) re-enables layout without running it, and the PerformLayout
            ' right after runs a single pass for that container.
            Me.TableLayoutPanel1.ResumeLayout(False)
            Me.TableLayoutPanel1.PerformLayout()
            CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
            Me.StatusStrip1.ResumeLayout(False)
            Me.StatusStrip1.PerformLayout()
            Me.TableLayoutPanelRisultati.ResumeLayout(False)
            Me.TableLayoutPanelRisultati.PerformLayout()
            Me.ToolStrip2.ResumeLayout(False)
            Me.ToolStrip2.PerformLayout()
            Me.ToolStrip1.ResumeLayout(False)
            Me.ToolStrip1.PerformLayout()
            Me.PanelArea.ResumeLayout(False)
            Me.PanelArea.PerformLayout()
            Me.PanelTlag.ResumeLayout(False)
            Me.PanelTlag.PerformLayout()
            ' From EndInit on, the spinner holds its Value to the Minimum–Maximum range.
            CType(Me.NumericUpDownDt, System.ComponentModel.ISupportInitialize).EndInit()
            Me.TableLayoutPanelParametri.ResumeLayout(False)
            Me.TableLayoutPanelParametri.PerformLayout()
            CType(Me.NumericUpDownIA, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.NumericUpDownCN, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
            ' No PerformLayout follows for the control itself; its layout runs on the next layout
            ' event, such as when it is shown or resized.
            Me.ResumeLayout(False)
        End Sub

    Friend WithEvents TextBoxNome As System.Windows.Forms.TextBox
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents LabelNome As System.Windows.Forms.Label
    Friend WithEvents LabelArea As System.Windows.Forms.Label
    Friend WithEvents PanelArea As System.Windows.Forms.Panel
    Friend WithEvents DecAreaButton As System.Windows.Forms.Button
    Friend WithEvents TextBoxArea As System.Windows.Forms.TextBox
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents LabelIA As System.Windows.Forms.Label
    Friend WithEvents NumericUpDownIA As System.Windows.Forms.NumericUpDown
    Friend WithEvents LabelCN As System.Windows.Forms.Label
    Friend WithEvents NumericUpDownCN As System.Windows.Forms.NumericUpDown
    Friend WithEvents LabelTlag As System.Windows.Forms.Label
    Friend WithEvents PanelTlag As System.Windows.Forms.Panel
    Friend WithEvents DecTlagButton As System.Windows.Forms.Button
    Friend WithEvents TextBoxTlag As System.Windows.Forms.TextBox
    Friend WithEvents LabelDt As System.Windows.Forms.Label
    Friend WithEvents NumericUpDownDt As System.Windows.Forms.NumericUpDown
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ListViewIdrogramma As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeaderNumero As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeaderTempo As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeaderPioggia As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeaderPioggiaPersa As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeaderPioggiaNetta As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeaderPortata As System.Windows.Forms.ColumnHeader
    Friend WithEvents TableLayoutPanelRisultati As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents LabelRisultati As System.Windows.Forms.Label
    Friend WithEvents LabelQMax As System.Windows.Forms.Label
    Friend WithEvents TextBoxQMax As System.Windows.Forms.TextBox
    Friend WithEvents DecQMaxButton As System.Windows.Forms.Button
    Friend WithEvents LabelVolumeAfflusso As System.Windows.Forms.Label
    Friend WithEvents TextBoxVolumeAfflusso As System.Windows.Forms.TextBox
    Friend WithEvents LabelVolumeDeflusso As System.Windows.Forms.Label
    Friend WithEvents TextBoxVolumeDeflusso As System.Windows.Forms.TextBox
    Friend WithEvents DecVolumeAfflussoButton As System.Windows.Forms.Button
    Friend WithEvents DecVolumeDeflussoButton As System.Windows.Forms.Button
    Friend WithEvents LabelAltezzaAfflusso As System.Windows.Forms.Label
    Friend WithEvents TextBoxAltezzaAfflusso As System.Windows.Forms.TextBox
    Friend WithEvents DecAltezzaAfflussoButton As System.Windows.Forms.Button
    Friend WithEvents LabelAltezzaDeflusso As System.Windows.Forms.Label
    Friend WithEvents TextBoxAltezzaDeflusso As System.Windows.Forms.TextBox
    Friend WithEvents DecAltezzaDeflussoButton As System.Windows.Forms.Button
    Friend WithEvents LabelCoeffDeflusso As System.Windows.Forms.Label
    Friend WithEvents TextBoxCoeffDeflusso As System.Windows.Forms.TextBox
    Friend WithEvents DecCoeffDeflussoButton As System.Windows.Forms.Button
    Friend WithEvents LabelCoeffUdom As System.Windows.Forms.Label
    Friend WithEvents TextBoxCoeffUdom As System.Windows.Forms.TextBox
    Friend WithEvents DecCoeffUdomButton As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents DescrUser1 As DormeTo.Hydrology.Runoff.UserControls.DescrUser
    Friend WithEvents LabelTempoPicco As System.Windows.Forms.Label
    Friend WithEvents TextBoxTempoPicco As System.Windows.Forms.TextBox
    Friend WithEvents DecTempoPiccoButton As System.Windows.Forms.Button
    Friend WithEvents LabelDurata As System.Windows.Forms.Label
    Friend WithEvents TextBoxDurata As System.Windows.Forms.TextBox
    Friend WithEvents DecDurataButton As System.Windows.Forms.Button
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripTextBoxPluviogramma As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButtonSelezione As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonAnnullaSelezione As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonGoRef As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButtonGrafico As System.Windows.Forms.ToolStripButton
    Friend WithEvents TableLayoutPanelParametri As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents ToolStrip2 As System.Windows.Forms.ToolStrip
    Friend WithEvents GraficoToolStripButton As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents RipristinaImpostazioniToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents HelpToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider

End Class
End Namespace
