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
            Me.bqw = New System.Windows.Forms.TextBox()
            Me.bqx = New System.Windows.Forms.TableLayoutPanel()
            Me.btm = New System.Windows.Forms.PictureBox()
            Me.bqy = New System.Windows.Forms.Label()
            Me.bqz = New System.Windows.Forms.Label()
            Me.brd = New System.Windows.Forms.StatusStrip()
            Me.brp = New System.Windows.Forms.ToolStripStatusLabel()
            Me.brj = New System.Windows.Forms.Label()
            Me.brq = New System.Windows.Forms.ListView()
            Me.brr = New System.Windows.Forms.ColumnHeader()
            Me.brs = New System.Windows.Forms.ColumnHeader()
            Me.brt = New System.Windows.Forms.ColumnHeader()
            Me.bru = New System.Windows.Forms.ColumnHeader()
            Me.brv = New System.Windows.Forms.ColumnHeader()
            Me.brw = New System.Windows.Forms.ColumnHeader()
            Me.brx = New System.Windows.Forms.TableLayoutPanel()
            Me.bsb = New System.Windows.Forms.Button()
            Me.bry = New System.Windows.Forms.Label()
            Me.brz = New System.Windows.Forms.Label()
            Me.bsa = New System.Windows.Forms.TextBox()
            Me.bsc = New System.Windows.Forms.Label()
            Me.bsd = New System.Windows.Forms.TextBox()
            Me.bse = New System.Windows.Forms.Label()
            Me.bsf = New System.Windows.Forms.TextBox()
            Me.bsg = New System.Windows.Forms.Button()
            Me.bsh = New System.Windows.Forms.Button()
            Me.bsi = New System.Windows.Forms.Label()
            Me.bsj = New System.Windows.Forms.TextBox()
            Me.bsk = New System.Windows.Forms.Button()
            Me.bsl = New System.Windows.Forms.Label()
            Me.bsm = New System.Windows.Forms.TextBox()
            Me.bsn = New System.Windows.Forms.Button()
            Me.bso = New System.Windows.Forms.Label()
            Me.bsp = New System.Windows.Forms.TextBox()
            Me.bsq = New System.Windows.Forms.Button()
            Me.bsr = New System.Windows.Forms.Label()
            Me.bss = New System.Windows.Forms.TextBox()
            Me.bst = New System.Windows.Forms.Button()
            Me.bsw = New System.Windows.Forms.Label()
            Me.bsx = New System.Windows.Forms.TextBox()
            Me.bsy = New System.Windows.Forms.Button()
            Me.bsz = New System.Windows.Forms.Label()
            Me.bta = New System.Windows.Forms.TextBox()
            Me.btb = New System.Windows.Forms.Button()
            Me.btn = New System.Windows.Forms.ToolStrip()
            Me.bto = New System.Windows.Forms.ToolStripSplitButton()
            Me.btp = New System.Windows.Forms.ToolStripMenuItem()
            Me.btq = New System.Windows.Forms.ToolStripSeparator()
            Me.btr = New System.Windows.Forms.ToolStripButton()
            Me.brn = New System.Windows.Forms.Label()
            Me.bsv = New DormeTo.Hydrology.Runoff.UserControls.DescrUser()
            Me.btc = New System.Windows.Forms.ToolStrip()
            Me.btd = New System.Windows.Forms.ToolStripLabel()
            Me.bte = New System.Windows.Forms.ToolStripTextBox()
            Me.btf = New System.Windows.Forms.ToolStripSeparator()
            Me.btg = New System.Windows.Forms.ToolStripButton()
            Me.bth = New System.Windows.Forms.ToolStripButton()
            Me.bti = New System.Windows.Forms.ToolStripButton()
            Me.btj = New System.Windows.Forms.ToolStripSeparator()
            Me.btk = New System.Windows.Forms.ToolStripButton()
            Me.bra = New System.Windows.Forms.Panel()
            Me.brb = New System.Windows.Forms.Button()
            Me.brc = New System.Windows.Forms.TextBox()
            Me.brk = New System.Windows.Forms.Panel()
            Me.brl = New System.Windows.Forms.Button()
            Me.brm = New System.Windows.Forms.TextBox()
            Me.bro = New System.Windows.Forms.NumericUpDown()
            Me.btl = New System.Windows.Forms.TableLayoutPanel()
            Me.brf = New System.Windows.Forms.Label()
            Me.brh = New System.Windows.Forms.Label()
            Me.brg = New System.Windows.Forms.NumericUpDown()
            Me.bri = New System.Windows.Forms.NumericUpDown()
            Me.bre = New System.Windows.Forms.ErrorProvider(Me.components)
            Me.bsu = New System.Windows.Forms.ToolTip(Me.components)
            Me.bts = New System.Windows.Forms.HelpProvider()
            ' Each SuspendLayout and BeginInit here has a matching ResumeLayout or EndInit at the
            ' end of the method. A container added to this list needs both calls.
            Me.bqx.SuspendLayout()
            CType(Me.btm, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.brd.SuspendLayout()
            Me.brx.SuspendLayout()
            Me.btn.SuspendLayout()
            Me.btc.SuspendLayout()
            Me.bra.SuspendLayout()
            Me.brk.SuspendLayout()
            ' For a NumericUpDown, BeginInit also defers the Minimum/Maximum check on Value until
            ' EndInit, so the order in which Maximum, Minimum and Value are assigned below does
            ' not matter.
            CType(Me.bro, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.btl.SuspendLayout()
            CType(Me.brg, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.bri, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.bre, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.SuspendLayout()
            ' Anchored Left and Right, the text box stretches across both 50% columns it spans and
            ' stays vertically centred in the 40 px row.
            Me.bqw.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Me.bqx.SetColumnSpan(Me.bqw, 2)
            Me.bqw.Location = New System.Drawing.Point(175, 91)
            Me.bqw.Name = "areabunit"
            Me.bqw.Size = New System.Drawing.Size(324, 20)
            Me.bqw.TabIndex = 1
            ' Column 0 sizes to its widest label, columns 1 and 2 split what is left equally,
            ' column 3 sizes to content and column 4 is a fixed 80 px. At the designed 760 px
            ' width the two percent columns come out at 165 px each, the size the two docked input
            ' panels report.
            Me.bqx.ColumnCount = 5
            Me.bqx.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
            Me.bqx.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
            Me.bqx.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
            Me.bqx.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
            Me.bqx.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 80.0!))
            ' Controls.Add takes the column first, then the row. The cell comes from these
            ' arguments, not from the order of the Add calls.
            Me.bqx.Controls.Add(Me.btm, 0, 0)
            Me.bqx.Controls.Add(Me.bqy, 0, 4)
            Me.bqx.Controls.Add(Me.bqz, 0, 5)
            Me.bqx.Controls.Add(Me.brd, 0, 10)
            Me.bqx.Controls.Add(Me.brj, 0, 6)
            Me.bqx.Controls.Add(Me.brq, 0, 9)
            Me.bqx.Controls.Add(Me.brx, 3, 9)
            Me.bqx.Controls.Add(Me.brn, 0, 7)
            Me.bqx.Controls.Add(Me.bsv, 3, 4)
            Me.bqx.Controls.Add(Me.btc, 0, 2)
            Me.bqx.Controls.Add(Me.bqw, 1, 4)
            Me.bqx.Controls.Add(Me.bra, 1, 5)
            Me.bqx.Controls.Add(Me.brk, 1, 6)
            Me.bqx.Controls.Add(Me.bro, 1, 7)
            Me.bqx.Controls.Add(Me.btl, 2, 5)
            ' With Dock Fill, the Location and Size below are only the designed values; docking
            ' sets the real ones.
            Me.bqx.Dock = System.Windows.Forms.DockStyle.Fill
            Me.bqx.Location = New System.Drawing.Point(0, 0)
            Me.bqx.Name = "tbpChart"
            Me.bqx.RowCount = 12
            ' Rows from top to bottom are: 40 px banner, 5 px gap, auto-sized toolbar, 5 px gap,
            ' 40 px, three 30 px input rows, 10 px gap, 100% list row, auto-sized status strip, 5
            ' px gap. There are twelve styles for the twelve rows in RowCount, so a new row needs
            ' both a style and a higher RowCount.
            Me.bqx.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
            Me.bqx.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 5.0!))
            Me.bqx.RowStyles.Add(New System.Windows.Forms.RowStyle())
            Me.bqx.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 5.0!))
            Me.bqx.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
            Me.bqx.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
            Me.bqx.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
            Me.bqx.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
            Me.bqx.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 10.0!))
            ' Row 9 is the only percent row, so all spare height goes to the results list and the
            ' info grid beside it. At the 560 px minimum height, the fixed rows take
            ' 40+5+5+40+30+30+30+10+5 = 195 px, the toolbar row takes 31 and the status row 22.
            ' That leaves 560-248 = 312 px, which is the list's 306 px height plus its 3 px top
            ' and bottom margins.
            Me.bqx.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
            Me.bqx.RowStyles.Add(New System.Windows.Forms.RowStyle())
            Me.bqx.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 5.0!))
            Me.bqx.Size = New System.Drawing.Size(760, 560)
            Me.bqx.TabIndex = 2
            Me.bqx.SetColumnSpan(Me.btm, 5)
            ' Docked with zero margin and spanning all five columns of the fixed 40 px row, the
            ' image fills the 760×40 band exactly.
            Me.btm.Dock = System.Windows.Forms.DockStyle.Fill
            Me.btm.Image = My.Resources.Resources.bbp
            Me.btm.Location = New System.Drawing.Point(0, 0)
            Me.btm.Margin = New System.Windows.Forms.Padding(0)
            Me.btm.Name = "bmp"
            Me.btm.Size = New System.Drawing.Size(760, 40)
            Me.btm.TabIndex = 49
            Me.btm.TabStop = False
            ' A label anchored Left only is left-aligned and vertically centred in its cell.
            Me.bqy.Anchor = CType((System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
            Me.bqy.AutoSize = True
            Me.bqy.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.bqy.ForeColor = System.Drawing.Color.DarkBlue
            Me.bqy.Location = New System.Drawing.Point(3, 94)
            Me.bqy.Name = "AreaConfr"
            Me.bqy.Size = New System.Drawing.Size(111, 13)
            Me.bqy.TabIndex = 24
            Me.bqy.Text = "Fatt. di confedenza"
            Me.bqz.Anchor = CType((System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
            Me.bqz.AutoSize = True
            Me.bqz.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.bqz.ForeColor = System.Drawing.Color.DarkBlue
            Me.bqz.Location = New System.Drawing.Point(3, 129)
            Me.bqz.Name = "label14"
            Me.bqz.Size = New System.Drawing.Size(166, 13)
            Me.bqz.TabIndex = 25
            Me.bqz.Text = "C0,Perdita iniziale"
            Me.bqx.SetColumnSpan(Me.brd, 5)
            Me.brd.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.brp})
            Me.brd.Location = New System.Drawing.Point(0, 533)
            Me.brd.Name = "statusStrip1"
            Me.brd.Size = New System.Drawing.Size(760, 22)
            Me.brd.TabIndex = 39
            Me.brd.Text = "statusStrip1"
            Me.brp.BackColor = System.Drawing.Color.Transparent
            Me.brp.Name = "toolStripStatusLabel1"
            Me.brp.Size = New System.Drawing.Size(11, 17)
            Me.brp.Text = "_Generale"
            Me.brj.Anchor = CType((System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
            Me.brj.AutoSize = True
            Me.brj.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.brj.ForeColor = System.Drawing.Color.DarkBlue
            Me.brj.Location = New System.Drawing.Point(3, 159)
            Me.brj.Name = "GCurv"
            Me.brj.Size = New System.Drawing.Size(66, 13)
            Me.brj.TabIndex = 25
            Me.brj.Text = "Costante della piena"
            ' Header order is column index order. SubItems(n) shows under the header at index n,
            ' and index 0 is the item's own text. Widths total 30 + 60 (the default, since brs
            ' sets none) + 4×100 = 490 px, against the list's 496 px.
            Me.brq.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.brr, Me.brs, Me.brt, Me.bru, Me.brv, Me.brw})
            Me.bqx.SetColumnSpan(Me.brq, 3)
            Me.brq.Dock = System.Windows.Forms.DockStyle.Fill
            Me.brq.FullRowSelect = True
            Me.brq.GridLines = True
            Me.brq.Location = New System.Drawing.Point(3, 224)
            Me.brq.Name = "pFCalc"
            Me.brq.Size = New System.Drawing.Size(496, 306)
            Me.brq.TabIndex = 42
            Me.brq.UseCompatibleStateImageBehavior = False
            ' Column headers and grid lines only show in Details view.
            Me.brq.View = System.Windows.Forms.View.Details
            Me.brr.Text = "Num."
            Me.brr.Width = 30
            Me.brs.Text = "T (min)"
            Me.brs.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
            Me.brt.Text = "Prec [cm]"
            Me.brt.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
            Me.brt.Width = 100
            Me.bru.Text = "Tipo Tc"
            Me.bru.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
            Me.bru.Width = 100
            Me.brv.Text = "Area bacino"
            Me.brv.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
            Me.brv.Width = 100
            Me.brw.Text = "Larghezza rilievo (m)"
            Me.brw.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
            Me.brw.Width = 100
            ' The info grid has a label column, a stretching value column and a fixed 35 px button
            ' column. A button anchored left and right takes its cell width less its 1 px margins,
            ' 35 - 2 = 33 px, which is the width these buttons report.
            Me.brx.ColumnCount = 3
            ' Spanning outer columns 3 and 4, the info grid gets their combined width less its own
            ' margins: 760 - 502 = 258, then 258 - 6 = 252 px at the designed size.
            Me.bqx.SetColumnSpan(Me.brx, 2)
            Me.brx.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
            Me.brx.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
            Me.brx.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 35.0!))
            Me.brx.Controls.Add(Me.bsb, 2, 2)
            Me.brx.Controls.Add(Me.bry, 0, 1)
            Me.brx.Controls.Add(Me.brz, 0, 2)
            Me.brx.Controls.Add(Me.bsa, 1, 2)
            Me.brx.Controls.Add(Me.bsc, 0, 5)
            Me.brx.Controls.Add(Me.bsd, 1, 5)
            Me.brx.Controls.Add(Me.bse, 0, 6)
            Me.brx.Controls.Add(Me.bsf, 1, 6)
            Me.brx.Controls.Add(Me.bsg, 2, 5)
            Me.brx.Controls.Add(Me.bsh, 2, 6)
            Me.brx.Controls.Add(Me.bsi, 0, 7)
            Me.brx.Controls.Add(Me.bsj, 1, 7)
            Me.brx.Controls.Add(Me.bsk, 2, 7)
            Me.brx.Controls.Add(Me.bsl, 0, 8)
            Me.brx.Controls.Add(Me.bsm, 1, 8)
            Me.brx.Controls.Add(Me.bsn, 2, 8)
            Me.brx.Controls.Add(Me.bso, 0, 9)
            Me.brx.Controls.Add(Me.bsp, 1, 9)
            Me.brx.Controls.Add(Me.bsq, 2, 9)
            Me.brx.Controls.Add(Me.bsr, 0, 10)
            Me.brx.Controls.Add(Me.bss, 1, 10)
            Me.brx.Controls.Add(Me.bst, 2, 10)
            ' Rows 3 and 4 are added after the rest but still sit between rows 2 and 5, because
            ' placement comes from the cell arguments.
            Me.brx.Controls.Add(Me.bsw, 0, 3)
            Me.brx.Controls.Add(Me.bsx, 1, 3)
            Me.brx.Controls.Add(Me.bsy, 2, 3)
            Me.brx.Controls.Add(Me.bsz, 0, 4)
            Me.brx.Controls.Add(Me.bta, 1, 4)
            Me.brx.Controls.Add(Me.btb, 2, 4)
            Me.brx.Controls.Add(Me.btn, 0, 0)
            Me.brx.Dock = System.Windows.Forms.DockStyle.Fill
            Me.brx.Location = New System.Drawing.Point(505, 224)
            Me.brx.Name = "tlpInfo"
            Me.brx.RowCount = 12
            Me.brx.RowStyles.Add(New System.Windows.Forms.RowStyle())
            Me.brx.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
            Me.brx.RowStyles.Add(New System.Windows.Forms.RowStyle())
            Me.brx.RowStyles.Add(New System.Windows.Forms.RowStyle())
            Me.brx.RowStyles.Add(New System.Windows.Forms.RowStyle())
            Me.brx.RowStyles.Add(New System.Windows.Forms.RowStyle())
            Me.brx.RowStyles.Add(New System.Windows.Forms.RowStyle())
            Me.brx.RowStyles.Add(New System.Windows.Forms.RowStyle())
            Me.brx.RowStyles.Add(New System.Windows.Forms.RowStyle())
            Me.brx.RowStyles.Add(New System.Windows.Forms.RowStyle())
            Me.brx.RowStyles.Add(New System.Windows.Forms.RowStyle())
            ' This 100% row comes after the last field row and takes the spare height, so the
            ' label/field rows stay packed at the top of the panel.
            Me.brx.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
            Me.brx.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
            Me.brx.Size = New System.Drawing.Size(252, 306)
            Me.brx.TabIndex = 43
            Me.bsb.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Me.bsb.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.bsb.Location = New System.Drawing.Point(218, 53)
            Me.bsb.Margin = New System.Windows.Forms.Padding(1)
            Me.bsb.Name = "bnd"
            Me.bsb.Size = New System.Drawing.Size(33, 19)
            Me.bsb.TabIndex = 26
            Me.bsb.Text = "tTpic"
            Me.bsb.UseVisualStyleBackColor = True
            Me.bry.Anchor = CType((System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
            Me.bry.AutoSize = True
            Me.bry.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.bry.ForeColor = System.Drawing.Color.DarkBlue
            Me.bry.Location = New System.Drawing.Point(3, 31)
            Me.bry.Name = "lbLito"
            Me.bry.Size = New System.Drawing.Size(53, 13)
            Me.bry.TabIndex = 0
            Me.bry.Text = "Litologia terreno"
            Me.brz.Anchor = CType((System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
            Me.brz.AutoSize = True
            Me.brz.ForeColor = System.Drawing.Color.DarkBlue
            Me.brz.Location = New System.Drawing.Point(3, 56)
            Me.brz.Name = "lbNote"
            Me.brz.Size = New System.Drawing.Size(99, 13)
            Me.brz.TabIndex = 0
            Me.brz.Text = "Box descrittivo"
            Me.bsa.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Me.bsa.Location = New System.Drawing.Point(137, 53)
            Me.bsa.Name = "bma"
            ' The value fields in this panel are ReadOnly: the user can select and copy their text
            ' but not type into it, so only code sets it.
            Me.bsa.ReadOnly = True
            Me.bsa.Size = New System.Drawing.Size(77, 20)
            Me.bsa.TabIndex = 1
            Me.bsa.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
            Me.bsc.Anchor = CType((System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
            Me.bsc.AutoSize = True
            Me.bsc.ForeColor = System.Drawing.Color.DarkBlue
            Me.bsc.Location = New System.Drawing.Point(3, 134)
            Me.bsc.Name = "aijc"
            Me.bsc.Size = New System.Drawing.Size(87, 13)
            Me.bsc.TabIndex = 0
            Me.bsc.Text = "Curva fittizio"
            Me.bsd.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Me.bsd.Location = New System.Drawing.Point(137, 131)
            Me.bsd.Name = "bta"
            Me.bsd.ReadOnly = True
            Me.bsd.Size = New System.Drawing.Size(77, 20)
            Me.bsd.TabIndex = 1
            Me.bsd.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
            Me.bse.Anchor = CType((System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
            Me.bse.AutoSize = True
            Me.bse.ForeColor = System.Drawing.Color.DarkBlue
            Me.bse.Location = New System.Drawing.Point(3, 160)
            Me.bse.Name = "bjc"
            Me.bse.Size = New System.Drawing.Size(90, 13)
            Me.bse.TabIndex = 0
            Me.bse.Text = "Tipo diagramma"
            Me.bsf.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Me.bsf.Location = New System.Drawing.Point(137, 157)
            Me.bsf.Name = "buw"
            Me.bsf.ReadOnly = True
            Me.bsf.Size = New System.Drawing.Size(77, 20)
            Me.bsf.TabIndex = 1
            Me.bsf.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
            Me.bsg.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Me.bsg.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.bsg.Location = New System.Drawing.Point(218, 131)
            Me.bsg.Margin = New System.Windows.Forms.Padding(1)
            Me.bsg.Name = "pgr"
            Me.bsg.Size = New System.Drawing.Size(33, 19)
            Me.bsg.TabIndex = 26
            Me.bsg.Text = "tTpic"
            Me.bsg.UseVisualStyleBackColor = True
            Me.bsh.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Me.bsh.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.bsh.Location = New System.Drawing.Point(218, 157)
            Me.bsh.Margin = New System.Windows.Forms.Padding(1)
            Me.bsh.Name = "bln"
            Me.bsh.Size = New System.Drawing.Size(33, 19)
            Me.bsh.TabIndex = 26
            Me.bsh.Text = "tTpic"
            Me.bsh.UseVisualStyleBackColor = True
            Me.bsi.Anchor = CType((System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
            Me.bsi.AutoSize = True
            Me.bsi.ForeColor = System.Drawing.Color.DarkBlue
            Me.bsi.Location = New System.Drawing.Point(3, 186)
            Me.bsi.Name = "bpd"
            Me.bsi.Size = New System.Drawing.Size(108, 13)
            Me.bsi.TabIndex = 0
            Me.bsi.Text = "Curve HecRas 4.1 "
            Me.bsj.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Me.bsj.Location = New System.Drawing.Point(137, 183)
            Me.bsj.Name = "bta"
            Me.bsj.ReadOnly = True
            Me.bsj.Size = New System.Drawing.Size(77, 20)
            Me.bsj.TabIndex = 1
            Me.bsj.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
            Me.bsk.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Me.bsk.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.bsk.Location = New System.Drawing.Point(218, 183)
            Me.bsk.Margin = New System.Windows.Forms.Padding(1)
            Me.bsk.Name = "bpn"
            Me.bsk.Size = New System.Drawing.Size(33, 19)
            Me.bsk.TabIndex = 26
            Me.bsk.Text = "tTpic"
            Me.bsk.UseVisualStyleBackColor = True
            Me.bsl.Anchor = CType((System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
            Me.bsl.AutoSize = True
            Me.bsl.ForeColor = System.Drawing.Color.DarkBlue
            Me.bsl.Location = New System.Drawing.Point(3, 212)
            Me.bsl.Name = "bps"
            Me.bsl.Size = New System.Drawing.Size(111, 13)
            Me.bsl.TabIndex = 0
            Me.bsl.Text = "Tipo pendio"
            Me.bsm.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Me.bsm.Location = New System.Drawing.Point(137, 209)
            Me.bsm.Name = "bna"
            Me.bsm.ReadOnly = True
            Me.bsm.Size = New System.Drawing.Size(77, 20)
            Me.bsm.TabIndex = 1
            Me.bsm.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
            Me.bsn.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Me.bsn.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.bsn.Location = New System.Drawing.Point(218, 209)
            Me.bsn.Margin = New System.Windows.Forms.Padding(1)
            Me.bsn.Name = "dzUgeotag"
            Me.bsn.Size = New System.Drawing.Size(33, 19)
            Me.bsn.TabIndex = 26
            Me.bsn.Text = "tTpic"
            Me.bsn.UseVisualStyleBackColor = True
            Me.bso.Anchor = CType((System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
            Me.bso.AutoSize = True
            Me.bso.ForeColor = System.Drawing.Color.DarkBlue
            Me.bso.Location = New System.Drawing.Point(3, 238)
            Me.bso.Name = "boe"
            Me.bso.Size = New System.Drawing.Size(80, 13)
            Me.bso.TabIndex = 0
            Me.bso.Text = "Scala idrogramma"
            Me.bsp.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Me.bsp.Location = New System.Drawing.Point(137, 235)
            Me.bsp.Name = "bpb"
            Me.bsp.ReadOnly = True
            Me.bsp.Size = New System.Drawing.Size(77, 20)
            Me.bsp.TabIndex = 1
            Me.bsp.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
            Me.bsq.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Me.bsq.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.bsq.Location = New System.Drawing.Point(218, 235)
            Me.bsq.Margin = New System.Windows.Forms.Padding(1)
            Me.bsq.Name = "bad"
            Me.bsq.Size = New System.Drawing.Size(33, 19)
            Me.bsq.TabIndex = 26
            Me.bsq.Text = "tTpic"
            Me.bsq.UseVisualStyleBackColor = True
            Me.bsr.Anchor = CType((System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
            Me.bsr.AutoSize = True
            Me.bsr.ForeColor = System.Drawing.Color.DarkBlue
            Me.bsr.Location = New System.Drawing.Point(3, 264)
            Me.bsr.Name = "bca"
            Me.bsr.Size = New System.Drawing.Size(128, 13)
            Me.bsr.TabIndex = 0
            Me.bsr.Text = "U.I. corpo idrico"
            Me.bss.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Me.bss.Location = New System.Drawing.Point(137, 261)
            Me.bss.Name = "buh"
            Me.bss.ReadOnly = True
            Me.bss.Size = New System.Drawing.Size(77, 20)
            Me.bss.TabIndex = 1
            Me.bss.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
            Me.bst.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Me.bst.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.bst.Location = New System.Drawing.Point(218, 261)
            Me.bst.Margin = New System.Windows.Forms.Padding(1)
            Me.bst.Name = "bnn"
            Me.bst.Size = New System.Drawing.Size(33, 19)
            Me.bst.TabIndex = 26
            Me.bst.Text = "tTpic"
            Me.bst.UseVisualStyleBackColor = True
            Me.bsw.Anchor = CType((System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
            Me.bsw.AutoSize = True
            Me.bsw.ForeColor = System.Drawing.Color.DarkBlue
            Me.bsw.Location = New System.Drawing.Point(3, 82)
            Me.bsw.Name = "lbTipoTc"
            Me.bsw.Size = New System.Drawing.Size(95, 13)
            Me.bsw.TabIndex = 0
            Me.bsw.Text = "Ipotesi tc in funz. di"
            Me.bsx.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Me.bsx.Location = New System.Drawing.Point(137, 79)
            Me.bsx.Name = "bha"
            Me.bsx.ReadOnly = True
            Me.bsx.Size = New System.Drawing.Size(77, 20)
            Me.bsx.TabIndex = 1
            Me.bsx.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
            Me.bsy.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Me.bsy.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.bsy.Location = New System.Drawing.Point(218, 79)
            Me.bsy.Margin = New System.Windows.Forms.Padding(1)
            Me.bsy.Name = "bam"
            Me.bsy.Size = New System.Drawing.Size(33, 19)
            Me.bsy.TabIndex = 26
            Me.bsy.Text = "tTpic"
            Me.bsy.UseVisualStyleBackColor = True
            Me.bsz.Anchor = CType((System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
            Me.bsz.AutoSize = True
            Me.bsz.ForeColor = System.Drawing.Color.DarkBlue
            Me.bsz.Location = New System.Drawing.Point(3, 108)
            Me.bsz.Name = "bma"
            Me.bsz.Size = New System.Drawing.Size(102, 13)
            Me.bsz.TabIndex = 0
            Me.bsz.Text = "Num. parte[-]"
            Me.bta.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Me.bta.Location = New System.Drawing.Point(137, 105)
            Me.bta.Name = "bje"
            Me.bta.ReadOnly = True
            Me.bta.Size = New System.Drawing.Size(77, 20)
            Me.bta.TabIndex = 1
            Me.bta.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
            Me.btb.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Me.btb.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.btb.Location = New System.Drawing.Point(218, 105)
            Me.btb.Margin = New System.Windows.Forms.Padding(1)
            Me.btb.Name = "bne"
            Me.btb.Size = New System.Drawing.Size(33, 19)
            Me.btb.TabIndex = 26
            Me.btb.Text = "tTpic"
            Me.btb.UseVisualStyleBackColor = True
            Me.brx.SetColumnSpan(Me.btn, 3)
            ' Items appear from left to right in AddRange order.
            Me.btn.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.bto, Me.btq, Me.btr})
            Me.btn.Location = New System.Drawing.Point(0, 0)
            Me.btn.Name = "tlsPreparation"
            Me.btn.Size = New System.Drawing.Size(252, 25)
            Me.btn.TabIndex = 27
            Me.btn.Text = "tlsPreparation"
            ' Clicking the main part of the split button raises its ButtonClick; btp can only be
            ' reached through the drop-down arrow.
            Me.bto.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btp})
            Me.bto.Image = My.Resources.Resources.bdk
            ' Magenta pixels in the bitmap are drawn transparent.
            Me.bto.ImageTransparentColor = System.Drawing.Color.Magenta
            Me.bto.Name = "mmScsCn"
            Me.bto.Size = New System.Drawing.Size(73, 22)
            Me.bto.Text = "tlsDownload"
            Me.bto.ToolTipText = "Modifica le impostazioni del calcolo"
            Me.btp.Image = My.Resources.Resources.bec
            Me.btp.Name = "toolStripMenuItem1"
            Me.btp.Size = New System.Drawing.Size(190, 22)
            Me.btp.Text = "Trace Synthetic hydrogram"
            Me.btp.ToolTipText = "Calcola e traccia idrogramma"
            Me.btq.Name = "bns"
            Me.btq.Size = New System.Drawing.Size(6, 25)
            ' In an image-only button the Text is never drawn; the ToolTipText below is what shows
            ' on hover.
            Me.btr.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
            Me.btr.Image = My.Resources.Resources.bdm
            Me.btr.ImageTransparentColor = System.Drawing.Color.Magenta
            Me.btr.Name = "btnChartDraw"
            Me.btr.Size = New System.Drawing.Size(23, 22)
            Me.btr.Text = "Plotta idrogramma"
            Me.btr.ToolTipText = "Carica (Traccia) un'idrogramma"
            Me.brn.Anchor = CType((System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
            Me.brn.AutoSize = True
            Me.brn.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.brn.ForeColor = System.Drawing.Color.DarkBlue
            Me.brn.Location = New System.Drawing.Point(3, 189)
            Me.brn.Name = "lbInitFcond"
            Me.brn.Size = New System.Drawing.Size(154, 13)
            Me.brn.TabIndex = 25
            Me.brn.Text = "Fattore di confedenza"
            Me.bqx.SetColumnSpan(Me.bsv, 2)
            Me.bsv.Dock = System.Windows.Forms.DockStyle.Fill
            Me.bsv.Element = Nothing
            Me.bsv.Location = New System.Drawing.Point(505, 84)
            ' Row 4 is a fixed 40 px. This 36 px minimum height plus the 3 px top margin (y 84 =
            ' row start 81 + 3) fits inside it; a taller minimum would not.
            Me.bsv.MinimumSize = New System.Drawing.Size(150, 36)
            Me.bsv.Name = "bml"
            Me.bsv.Size = New System.Drawing.Size(252, 36)
            Me.bsv.TabIndex = 44
            Me.bqx.SetColumnSpan(Me.btc, 5)
            ' Icons on this strip are scaled to 24 px instead of the default 16, which is why its
            ' buttons are 28 px and the strip is 31 px tall. Outer row 2 is auto-sized, so this
            ' height sets that row.
            Me.btc.ImageScalingSize = New System.Drawing.Size(24, 24)
            Me.btc.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btd, Me.bte, Me.btf, Me.btg, Me.bth, Me.bti, Me.btj, Me.btk})
            Me.btc.Location = New System.Drawing.Point(0, 45)
            Me.btc.Name = "tlsDownload"
            Me.btc.Size = New System.Drawing.Size(760, 31)
            Me.btc.TabIndex = 47
            Me.btc.Text = "tlsDownload"
            Me.btd.Name = "btnListScs"
            Me.btd.Size = New System.Drawing.Size(77, 28)
            Me.btd.Text = "Nome scenario"
            Me.bte.Name = "pcgId"
            Me.bte.Size = New System.Drawing.Size(300, 31)
            Me.btf.Name = "stnSeparator"
            Me.btf.Size = New System.Drawing.Size(6, 31)
            ' Like btr, these image-only buttons show only their ToolTipText on hover.
            Me.btg.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
            Me.btg.Image = My.Resources.Resources.bed
            Me.btg.ImageTransparentColor = System.Drawing.Color.Magenta
            Me.btg.Name = "btnOpen"
            Me.btg.Size = New System.Drawing.Size(28, 28)
            Me.btg.Text = "Plotta idrogramma"
            Me.btg.ToolTipText = "Salva l'idrogramma"
            Me.bth.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
            Me.bth.Image = My.Resources.Resources.bel
            Me.bth.ImageTransparentColor = System.Drawing.Color.Magenta
            Me.bth.Name = "btnDrawing"
            Me.bth.Size = New System.Drawing.Size(28, 28)
            Me.bth.Text = "tlsDrawing"
            Me.bth.ToolTipText = "Ordina serie numerica"
            Me.bti.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
            Me.bti.Image = My.Resources.Resources.bdj
            Me.bti.ImageTransparentColor = System.Drawing.Color.Magenta
            Me.bti.Name = "btnAddDrawing"
            Me.bti.Size = New System.Drawing.Size(28, 28)
            Me.bti.Text = "tlsDrawing"
            Me.bti.ToolTipText = "Carica (Seleziona) uno scenario esistente"
            Me.btj.Name = "btnToolBarCreate"
            Me.btj.Size = New System.Drawing.Size(6, 31)
            ' btk sets no ToolTipText, so with the default AutoToolTip its tooltip shows its Text.
            Me.btk.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
            Me.btk.Image = My.Resources.Resources.bdl
            Me.btk.ImageTransparentColor = System.Drawing.Color.Magenta
            Me.btk.Name = "btnSetting"
            Me.btk.Size = New System.Drawing.Size(28, 28)
            Me.btk.Text = "tlsSetting"
            Me.bra.Controls.Add(Me.brb)
            Me.bra.Controls.Add(Me.brc)
            ' Docked Fill with zero margin, the panel takes the whole 165×30 cell at column 1, row
            ' 5.
            Me.bra.Dock = System.Windows.Forms.DockStyle.Fill
            Me.bra.Location = New System.Drawing.Point(172, 121)
            Me.bra.Margin = New System.Windows.Forms.Padding(0)
            Me.bra.Name = "bpm"
            Me.bra.Size = New System.Drawing.Size(165, 30)
            Me.bra.TabIndex = 38
            ' bra and brk place their text box and button by absolute coordinates. Inside the 165
            ' px panel the text box runs from x 3 to 74 and the button from 78 to 108. Anchored
            ' Left only, both keep these positions as the panel widens.
            Me.brb.Anchor = CType((System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
            Me.brb.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.brb.Location = New System.Drawing.Point(78, 6)
            Me.brb.Margin = New System.Windows.Forms.Padding(1)
            Me.brb.Name = "bsn"
            Me.brb.Size = New System.Drawing.Size(30, 19)
            Me.brb.TabIndex = 26
            Me.brb.Text = "tTpic"
            Me.brb.UseVisualStyleBackColor = True
            Me.brc.Anchor = CType((System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
            Me.brc.Location = New System.Drawing.Point(3, 5)
            Me.brc.Name = "buy"
            Me.brc.Size = New System.Drawing.Size(71, 20)
            Me.brc.TabIndex = 25
            Me.brc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
            Me.brk.Controls.Add(Me.brl)
            Me.brk.Controls.Add(Me.brm)
            Me.brk.Dock = System.Windows.Forms.DockStyle.Fill
            Me.brk.Location = New System.Drawing.Point(172, 151)
            Me.brk.Margin = New System.Windows.Forms.Padding(0)
            Me.brk.Name = "bqb"
            Me.brk.Size = New System.Drawing.Size(165, 30)
            Me.brk.TabIndex = 38
            Me.brl.Anchor = CType((System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
            Me.brl.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.brl.Location = New System.Drawing.Point(78, 6)
            Me.brl.Margin = New System.Windows.Forms.Padding(1)
            Me.brl.Name = "bea"
            Me.brl.Size = New System.Drawing.Size(30, 19)
            Me.brl.TabIndex = 26
            Me.brl.Text = "tTpic"
            Me.brl.UseVisualStyleBackColor = True
            Me.brm.Anchor = CType((System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
            Me.brm.Location = New System.Drawing.Point(3, 5)
            Me.brm.Name = "bea"
            Me.brm.Size = New System.Drawing.Size(71, 20)
            Me.brm.TabIndex = 25
            Me.brm.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
            Me.bro.Anchor = CType((System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
            Me.bro.Location = New System.Drawing.Point(175, 186)
            ' Whole numbers from 1 to 60 (DecimalPlaces stays at 0), starting at 5.
            Me.bro.Maximum = New Decimal(New Integer() {60, 0, 0, 0})
            Me.bro.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
            Me.bro.Name = "bqf"
            Me.bro.Size = New System.Drawing.Size(71, 20)
            Me.bro.TabIndex = 41
            Me.bro.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
            Me.bro.Value = New Decimal(New Integer() {5, 0, 0, 0})
            Me.btl.ColumnCount = 2
            Me.bqx.SetColumnSpan(Me.btl, 2)
            Me.btl.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
            Me.btl.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
            Me.btl.Controls.Add(Me.brf, 0, 0)
            Me.btl.Controls.Add(Me.brh, 0, 1)
            Me.btl.Controls.Add(Me.brg, 1, 0)
            Me.btl.Controls.Add(Me.bri, 1, 1)
            Me.btl.Location = New System.Drawing.Point(337, 121)
            Me.btl.Margin = New System.Windows.Forms.Padding(0)
            Me.btl.Name = "tlpTc"
            Me.btl.RowCount = 2
            ' btl spans outer rows 5 and 6 (30 px each), and its two 50% rows split that 60 px
            ' back into 30 px each. This keeps each spinner level with the input panel in the same
            ' outer row: brg sits at y 5 inside btl and brc at y 5 inside bra, and both containers
            ' start at outer y 121.
            Me.bqx.SetRowSpan(Me.btl, 2)
            Me.btl.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
            Me.btl.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
            Me.btl.Size = New System.Drawing.Size(326, 60)
            Me.btl.TabIndex = 48
            Me.brf.Anchor = CType((System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
            Me.brf.AutoSize = True
            Me.brf.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.brf.ForeColor = System.Drawing.Color.DarkBlue
            Me.brf.Location = New System.Drawing.Point(3, 8)
            Me.brf.Name = "lzGUnit"
            Me.brf.Size = New System.Drawing.Size(143, 13)
            Me.brf.TabIndex = 25
            Me.brf.Text = "Unità idrogeomorfologica bacino"
            Me.brh.Anchor = CType((System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
            Me.brh.AutoSize = True
            Me.brh.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.brh.ForeColor = System.Drawing.Color.DarkBlue
            Me.brh.Location = New System.Drawing.Point(3, 38)
            Me.brh.Name = "lbFholiage"
            Me.brh.Size = New System.Drawing.Size(91, 13)
            Me.brh.TabIndex = 25
            Me.brh.Text = "Descr. uso del suolo"
            Me.brg.Anchor = CType((System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
            ' One decimal place, from the default Minimum of 0 up to 5, starting at 2.0. The
            ' arrows step by the default Increment of 1.
            Me.brg.DecimalPlaces = 1
            Me.brg.Location = New System.Drawing.Point(152, 5)
            Me.brg.Maximum = New Decimal(New Integer() {5, 0, 0, 0})
            Me.brg.Name = "bqd"
            Me.brg.Size = New System.Drawing.Size(71, 20)
            Me.brg.TabIndex = 40
            Me.brg.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
            Me.brg.Value = New Decimal(New Integer() {2, 0, 0, 0})
            Me.bri.Anchor = CType((System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
            ' Maximum keeps the NumericUpDown default of 100, so this spinner runs from 0.0 to
            ' 100.0 and starts at 70.0.
            Me.bri.DecimalPlaces = 1
            Me.bri.Location = New System.Drawing.Point(152, 35)
            Me.bri.Name = "bqe"
            Me.bri.Size = New System.Drawing.Size(71, 20)
            Me.bri.TabIndex = 40
            Me.bri.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
            Me.bri.Value = New Decimal(New Integer() {70, 0, 0, 0})
            Me.bre.ContainerControl = Me
            ' With AutoScaleMode None nothing is rescaled for the system font or DPI. Every pixel
            ' size above therefore stays as written: the 5, 10, 30 and 40 px rows, the 80 and 35
            ' px columns and the 33 px buttons.
            Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
            Me.BackColor = System.Drawing.Color.WhiteSmoke
            Me.Controls.Add(Me.bqx)
            ' With HelpNavigator.Topic, pressing F1 on this control passes the keyword as the
            ' topic to open; SetShowHelp(True) turns that on.
            Me.bts.SetHelpKeyword(Me, "328")
            Me.bts.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
            ' MinimumSize equals the designed Size, so the control never gets smaller than the
            ' 760×560 that the fixed rows, columns and the 312 px list row were worked out for.
            Me.MinimumSize = New System.Drawing.Size(760, 560)
            Me.Name = "SCS"
            Me.bts.SetShowHelp(Me, True)
            Me.Size = New System.Drawing.Size(760, 560)
            ' ResumeLayout(False) re-enables layout without running it, and the PerformLayout
            ' right after runs a single pass for that container.
            Me.bqx.ResumeLayout(False)
            Me.bqx.PerformLayout()
            CType(Me.btm, System.ComponentModel.ISupportInitialize).EndInit()
            Me.brd.ResumeLayout(False)
            Me.brd.PerformLayout()
            Me.brx.ResumeLayout(False)
            Me.brx.PerformLayout()
            Me.btn.ResumeLayout(False)
            Me.btn.PerformLayout()
            Me.btc.ResumeLayout(False)
            Me.btc.PerformLayout()
            Me.bra.ResumeLayout(False)
            Me.bra.PerformLayout()
            Me.brk.ResumeLayout(False)
            Me.brk.PerformLayout()
            ' From EndInit on, the spinner holds its Value to the Minimum–Maximum range.
            CType(Me.bro, System.ComponentModel.ISupportInitialize).EndInit()
            Me.btl.ResumeLayout(False)
            Me.btl.PerformLayout()
            CType(Me.brg, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.bri, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.bre, System.ComponentModel.ISupportInitialize).EndInit()
            ' No PerformLayout follows for the control itself; its layout runs on the next layout
            ' event, such as when it is shown or resized.
            Me.ResumeLayout(False)
        End Sub

    Friend WithEvents bqw As System.Windows.Forms.TextBox
    Friend WithEvents bqx As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents bqy As System.Windows.Forms.Label
    Friend WithEvents bqz As System.Windows.Forms.Label
    Friend WithEvents bra As System.Windows.Forms.Panel
    Friend WithEvents brb As System.Windows.Forms.Button
    Friend WithEvents brc As System.Windows.Forms.TextBox
    Friend WithEvents brd As System.Windows.Forms.StatusStrip
    Friend WithEvents bre As System.Windows.Forms.ErrorProvider
    Friend WithEvents brf As System.Windows.Forms.Label
    Friend WithEvents brg As System.Windows.Forms.NumericUpDown
    Friend WithEvents brh As System.Windows.Forms.Label
    Friend WithEvents bri As System.Windows.Forms.NumericUpDown
    Friend WithEvents brj As System.Windows.Forms.Label
    Friend WithEvents brk As System.Windows.Forms.Panel
    Friend WithEvents brl As System.Windows.Forms.Button
    Friend WithEvents brm As System.Windows.Forms.TextBox
    Friend WithEvents brn As System.Windows.Forms.Label
    Friend WithEvents bro As System.Windows.Forms.NumericUpDown
    Friend WithEvents brp As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents brq As System.Windows.Forms.ListView
    Friend WithEvents brr As System.Windows.Forms.ColumnHeader
    Friend WithEvents brs As System.Windows.Forms.ColumnHeader
    Friend WithEvents brt As System.Windows.Forms.ColumnHeader
    Friend WithEvents bru As System.Windows.Forms.ColumnHeader
    Friend WithEvents brv As System.Windows.Forms.ColumnHeader
    Friend WithEvents brw As System.Windows.Forms.ColumnHeader
    Friend WithEvents brx As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents bry As System.Windows.Forms.Label
    Friend WithEvents brz As System.Windows.Forms.Label
    Friend WithEvents bsa As System.Windows.Forms.TextBox
    Friend WithEvents bsb As System.Windows.Forms.Button
    Friend WithEvents bsc As System.Windows.Forms.Label
    Friend WithEvents bsd As System.Windows.Forms.TextBox
    Friend WithEvents bse As System.Windows.Forms.Label
    Friend WithEvents bsf As System.Windows.Forms.TextBox
    Friend WithEvents bsg As System.Windows.Forms.Button
    Friend WithEvents bsh As System.Windows.Forms.Button
    Friend WithEvents bsi As System.Windows.Forms.Label
    Friend WithEvents bsj As System.Windows.Forms.TextBox
    Friend WithEvents bsk As System.Windows.Forms.Button
    Friend WithEvents bsl As System.Windows.Forms.Label
    Friend WithEvents bsm As System.Windows.Forms.TextBox
    Friend WithEvents bsn As System.Windows.Forms.Button
    Friend WithEvents bso As System.Windows.Forms.Label
    Friend WithEvents bsp As System.Windows.Forms.TextBox
    Friend WithEvents bsq As System.Windows.Forms.Button
    Friend WithEvents bsr As System.Windows.Forms.Label
    Friend WithEvents bss As System.Windows.Forms.TextBox
    Friend WithEvents bst As System.Windows.Forms.Button
    Friend WithEvents bsu As System.Windows.Forms.ToolTip
    Friend WithEvents bsv As DormeTo.Hydrology.Runoff.UserControls.DescrUser
    Friend WithEvents bsw As System.Windows.Forms.Label
    Friend WithEvents bsx As System.Windows.Forms.TextBox
    Friend WithEvents bsy As System.Windows.Forms.Button
    Friend WithEvents bsz As System.Windows.Forms.Label
    Friend WithEvents bta As System.Windows.Forms.TextBox
    Friend WithEvents btb As System.Windows.Forms.Button
    Friend WithEvents btc As System.Windows.Forms.ToolStrip
    Friend WithEvents btd As System.Windows.Forms.ToolStripLabel
    Friend WithEvents bte As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents btf As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btg As System.Windows.Forms.ToolStripButton
    Friend WithEvents bth As System.Windows.Forms.ToolStripButton
    Friend WithEvents bti As System.Windows.Forms.ToolStripButton
    Friend WithEvents btj As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btk As System.Windows.Forms.ToolStripButton
    Friend WithEvents btl As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents btm As System.Windows.Forms.PictureBox
    Friend WithEvents btn As System.Windows.Forms.ToolStrip
    Friend WithEvents bto As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents btp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btq As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btr As System.Windows.Forms.ToolStripButton
    Friend WithEvents bts As System.Windows.Forms.HelpProvider

End Class
End Namespace
