Namespace UserControls
Partial Class SerieUser
    Inherits System.Windows.Forms.UserControl

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me._components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SerieUser))
        Me.MainLayoutPanel = New System.Windows.Forms.TableLayoutPanel
        Me.DetailsLayoutPanel = New System.Windows.Forms.TableLayoutPanel
        Me.SecondDetailLabel = New System.Windows.Forms.Label
        Me.DecSommaButton = New System.Windows.Forms.Button
        Me.FirstDetailTextBox = New System.Windows.Forms.TextBox
        Me.ThirdDetailLabel = New System.Windows.Forms.Label
        Me.SecondDetailTextBox = New System.Windows.Forms.TextBox
        Me.ThirdDetailTextBox = New System.Windows.Forms.TextBox
        Me.FourthDetailLabel = New System.Windows.Forms.Label
        Me.FifthDetailLabel = New System.Windows.Forms.Label
        Me.FourthDetailTextBox = New System.Windows.Forms.TextBox
        Me.SixthDetailLabel = New System.Windows.Forms.Label
        Me.FifthDetailTextBox = New System.Windows.Forms.TextBox
        Me.SeventhDetailLabel = New System.Windows.Forms.Label
        Me.EighthDetailLabel = New System.Windows.Forms.Label
        Me.SixthDetailTextBox = New System.Windows.Forms.TextBox
        Me.SeventhDetailTextBox = New System.Windows.Forms.TextBox
        Me.ConfirmButton = New System.Windows.Forms.Button
        Me.ExportButton = New System.Windows.Forms.Button
        Me.PrintButton = New System.Windows.Forms.Button
        Me.ImportButton = New System.Windows.Forms.Button
        Me.CloseButton = New System.Windows.Forms.Button
        Me.DecAsimmetriaButton = New System.Windows.Forms.Button
        Me.FirstDetailLabel = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.SommaTextBox = New System.Windows.Forms.TextBox
        Me.NavigationBar = New System.Windows.Forms.BindingNavigator(Me._components)
        Me.PositionLabel = New System.Windows.Forms.ToolStripLabel
        Me.FirstSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.PositionTextBox = New System.Windows.Forms.ToolStripTextBox
        Me.SecondSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.ThirdSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.FourthSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel
        Me.SerieListBox = New System.Windows.Forms.ListBox
        Me.TableLayoutPanel4 = New System.Windows.Forms.TableLayoutPanel
        Me.NameLabel = New System.Windows.Forms.Label
        Me.DecDatoButton = New System.Windows.Forms.Button
        Me.NameTextBox = New System.Windows.Forms.TextBox
        Me.TableLayoutPanel5 = New System.Windows.Forms.TableLayoutPanel
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me._components)
        Me.MoveFirstButton = New System.Windows.Forms.ToolStripButton
        Me.MovePreviousButton = New System.Windows.Forms.ToolStripButton
        Me.MoveNextButton = New System.Windows.Forms.ToolStripButton
        Me.MoveLastButton = New System.Windows.Forms.ToolStripButton
        Me.AddButton = New System.Windows.Forms.ToolStripButton
        Me.DeleteButton = New System.Windows.Forms.ToolStripButton
        Me.AddDatiToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.EditDatiToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.RefreshButton = New System.Windows.Forms.ToolStripButton
        Me.SaveButton = New System.Windows.Forms.ToolStripButton
        Me.CancelButton = New System.Windows.Forms.ToolStripButton
        Me.SortDescButton = New System.Windows.Forms.Button
        Me.SortAscButton = New System.Windows.Forms.Button
        Me.EditButton = New System.Windows.Forms.Button
        Me.ConfirmButton2 = New System.Windows.Forms.Button
        Me.CancelButton2 = New System.Windows.Forms.Button
        Me.SerieBindingSource = New System.Windows.Forms.BindingSource(Me._components)
        Me.MainLayoutPanel.SuspendLayout()
        Me.DetailsLayoutPanel.SuspendLayout()
        CType(Me.NavigationBar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.NavigationBar.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.TableLayoutPanel4.SuspendLayout()
        Me.TableLayoutPanel5.SuspendLayout()
        CType(Me.SerieBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MainLayoutPanel
        '
        Me.MainLayoutPanel.ColumnCount = 2
        Me.MainLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.MainLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.MainLayoutPanel.Controls.Add(Me.DetailsLayoutPanel, 1, 2)
        Me.MainLayoutPanel.Controls.Add(Me.NavigationBar, 0, 0)
        Me.MainLayoutPanel.Controls.Add(Me.TableLayoutPanel3, 0, 1)
        Me.MainLayoutPanel.Controls.Add(Me.TableLayoutPanel4, 1, 1)
        Me.MainLayoutPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainLayoutPanel.Location = New System.Drawing.Point(0, 0)
        Me.MainLayoutPanel.Name = StringTable.Intern(323)
        Me.MainLayoutPanel.RowCount = 3
        Me.MainLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.MainLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.MainLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.MainLayoutPanel.Size = New System.Drawing.Size(390, 340)
        Me.MainLayoutPanel.TabIndex = 0
        '
        'DetailsLayoutPanel
        '
        Me.DetailsLayoutPanel.ColumnCount = 3
        Me.DetailsLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.DetailsLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.DetailsLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.DetailsLayoutPanel.Controls.Add(Me.SecondDetailLabel, 0, 2)
        Me.DetailsLayoutPanel.Controls.Add(Me.DecSommaButton, 2, 3)
        Me.DetailsLayoutPanel.Controls.Add(Me.FirstDetailTextBox, 1, 2)
        Me.DetailsLayoutPanel.Controls.Add(Me.ThirdDetailLabel, 0, 4)
        Me.DetailsLayoutPanel.Controls.Add(Me.SecondDetailTextBox, 1, 4)
        Me.DetailsLayoutPanel.Controls.Add(Me.ThirdDetailTextBox, 1, 5)
        Me.DetailsLayoutPanel.Controls.Add(Me.FourthDetailLabel, 0, 5)
        Me.DetailsLayoutPanel.Controls.Add(Me.FifthDetailLabel, 0, 6)
        Me.DetailsLayoutPanel.Controls.Add(Me.FourthDetailTextBox, 1, 6)
        Me.DetailsLayoutPanel.Controls.Add(Me.SixthDetailLabel, 0, 7)
        Me.DetailsLayoutPanel.Controls.Add(Me.FifthDetailTextBox, 1, 7)
        Me.DetailsLayoutPanel.Controls.Add(Me.SeventhDetailLabel, 0, 8)
        Me.DetailsLayoutPanel.Controls.Add(Me.EighthDetailLabel, 0, 9)
        Me.DetailsLayoutPanel.Controls.Add(Me.SixthDetailTextBox, 1, 8)
        Me.DetailsLayoutPanel.Controls.Add(Me.SeventhDetailTextBox, 1, 9)
        Me.DetailsLayoutPanel.Controls.Add(Me.ConfirmButton, 2, 4)
        Me.DetailsLayoutPanel.Controls.Add(Me.ExportButton, 2, 5)
        Me.DetailsLayoutPanel.Controls.Add(Me.PrintButton, 2, 6)
        Me.DetailsLayoutPanel.Controls.Add(Me.ImportButton, 2, 7)
        Me.DetailsLayoutPanel.Controls.Add(Me.CloseButton, 2, 8)
        Me.DetailsLayoutPanel.Controls.Add(Me.DecAsimmetriaButton, 2, 9)
        Me.DetailsLayoutPanel.Controls.Add(Me.FirstDetailLabel, 0, 0)
        Me.DetailsLayoutPanel.Controls.Add(Me.Label10, 0, 3)
        Me.DetailsLayoutPanel.Controls.Add(Me.SommaTextBox, 1, 3)
        Me.DetailsLayoutPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DetailsLayoutPanel.Location = New System.Drawing.Point(119, 104)
        Me.DetailsLayoutPanel.MinimumSize = New System.Drawing.Size(230, 230)
        Me.DetailsLayoutPanel.Name = StringTable.Intern(872)
        Me.DetailsLayoutPanel.RowCount = 11
        Me.DetailsLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.DetailsLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 5.0!))
        Me.DetailsLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.DetailsLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.DetailsLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.DetailsLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.DetailsLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.DetailsLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.DetailsLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.DetailsLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.DetailsLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.DetailsLayoutPanel.Size = New System.Drawing.Size(268, 233)
        Me.DetailsLayoutPanel.TabIndex = 7
        '
        'SecondDetailLabel
        '
        Me.SecondDetailLabel.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.SecondDetailLabel.AutoSize = True
        Me.SecondDetailLabel.ForeColor = System.Drawing.Color.DarkBlue
        Me.SecondDetailLabel.Location = New System.Drawing.Point(3, 24)
        Me.SecondDetailLabel.Name = StringTable.Intern(414)
        Me.SecondDetailLabel.Size = New System.Drawing.Size(90, 13)
        Me.SecondDetailLabel.TabIndex = 1
        Me.SecondDetailLabel.Text = StringTable.Intern(916)
        '
        'DecSommaButton
        '
        Me.DecSommaButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DecSommaButton.Font = New System.Drawing.Font(StringTable.Intern(505), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DecSommaButton.Location = New System.Drawing.Point(239, 46)
        Me.DecSommaButton.Margin = New System.Windows.Forms.Padding(1)
        Me.DecSommaButton.Name = StringTable.Intern(965)
        Me.DecSommaButton.Size = New System.Drawing.Size(28, 19)
        Me.DecSommaButton.TabIndex = 7
        Me.DecSommaButton.Text = StringTable.Intern(960)
        Me.DecSommaButton.UseVisualStyleBackColor = True
        '
        'FirstDetailTextBox
        '
        Me.FirstDetailTextBox.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.FirstDetailTextBox.Location = New System.Drawing.Point(148, 21)
        Me.FirstDetailTextBox.Name = StringTable.Intern(980)
        Me.FirstDetailTextBox.ReadOnly = True
        Me.FirstDetailTextBox.Size = New System.Drawing.Size(87, 20)
        Me.FirstDetailTextBox.TabIndex = 2
        Me.FirstDetailTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ThirdDetailLabel
        '
        Me.ThirdDetailLabel.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.ThirdDetailLabel.AutoSize = True
        Me.ThirdDetailLabel.ForeColor = System.Drawing.Color.DarkBlue
        Me.ThirdDetailLabel.Location = New System.Drawing.Point(3, 74)
        Me.ThirdDetailLabel.Name = StringTable.Intern(991)
        Me.ThirdDetailLabel.Size = New System.Drawing.Size(75, 13)
        Me.ThirdDetailLabel.TabIndex = 1
        Me.ThirdDetailLabel.Text = StringTable.Intern(998)
        '
        'SecondDetailTextBox
        '
        Me.SecondDetailTextBox.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.SecondDetailTextBox.Location = New System.Drawing.Point(148, 71)
        Me.SecondDetailTextBox.Name = StringTable.Intern(1013)
        Me.SecondDetailTextBox.ReadOnly = True
        Me.SecondDetailTextBox.Size = New System.Drawing.Size(87, 20)
        Me.SecondDetailTextBox.TabIndex = 2
        Me.SecondDetailTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ThirdDetailTextBox
        '
        Me.ThirdDetailTextBox.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.ThirdDetailTextBox.Location = New System.Drawing.Point(148, 96)
        Me.ThirdDetailTextBox.Name = StringTable.Intern(1024)
        Me.ThirdDetailTextBox.ReadOnly = True
        Me.ThirdDetailTextBox.Size = New System.Drawing.Size(87, 20)
        Me.ThirdDetailTextBox.TabIndex = 2
        Me.ThirdDetailTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'FourthDetailLabel
        '
        Me.FourthDetailLabel.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.FourthDetailLabel.AutoSize = True
        Me.FourthDetailLabel.ForeColor = System.Drawing.Color.DarkBlue
        Me.FourthDetailLabel.Location = New System.Drawing.Point(3, 99)
        Me.FourthDetailLabel.Name = StringTable.Intern(1035)
        Me.FourthDetailLabel.Size = New System.Drawing.Size(83, 13)
        Me.FourthDetailLabel.TabIndex = 1
        Me.FourthDetailLabel.Text = StringTable.Intern(1042)
        '
        'FifthDetailLabel
        '
        Me.FifthDetailLabel.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.FifthDetailLabel.AutoSize = True
        Me.FifthDetailLabel.ForeColor = System.Drawing.Color.DarkBlue
        Me.FifthDetailLabel.Location = New System.Drawing.Point(3, 124)
        Me.FifthDetailLabel.Name = StringTable.Intern(1058)
        Me.FifthDetailLabel.Size = New System.Drawing.Size(71, 13)
        Me.FifthDetailLabel.TabIndex = 1
        Me.FifthDetailLabel.Text = StringTable.Intern(1065)
        '
        'FourthDetailTextBox
        '
        Me.FourthDetailTextBox.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.FourthDetailTextBox.Location = New System.Drawing.Point(148, 121)
        Me.FourthDetailTextBox.Name = StringTable.Intern(1079)
        Me.FourthDetailTextBox.ReadOnly = True
        Me.FourthDetailTextBox.Size = New System.Drawing.Size(87, 20)
        Me.FourthDetailTextBox.TabIndex = 2
        Me.FourthDetailTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'SixthDetailLabel
        '
        Me.SixthDetailLabel.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.SixthDetailLabel.AutoSize = True
        Me.SixthDetailLabel.ForeColor = System.Drawing.Color.DarkBlue
        Me.SixthDetailLabel.Location = New System.Drawing.Point(3, 149)
        Me.SixthDetailLabel.Name = StringTable.Intern(1092)
        Me.SixthDetailLabel.Size = New System.Drawing.Size(77, 13)
        Me.SixthDetailLabel.TabIndex = 1
        Me.SixthDetailLabel.Text = StringTable.Intern(1099)
        '
        'FifthDetailTextBox
        '
        Me.FifthDetailTextBox.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.FifthDetailTextBox.Location = New System.Drawing.Point(148, 146)
        Me.FifthDetailTextBox.Name = StringTable.Intern(1114)
        Me.FifthDetailTextBox.ReadOnly = True
        Me.FifthDetailTextBox.Size = New System.Drawing.Size(87, 20)
        Me.FifthDetailTextBox.TabIndex = 2
        Me.FifthDetailTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'SeventhDetailLabel
        '
        Me.SeventhDetailLabel.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.SeventhDetailLabel.AutoSize = True
        Me.SeventhDetailLabel.ForeColor = System.Drawing.Color.DarkBlue
        Me.SeventhDetailLabel.Location = New System.Drawing.Point(3, 174)
        Me.SeventhDetailLabel.Name = StringTable.Intern(1125)
        Me.SeventhDetailLabel.Size = New System.Drawing.Size(89, 13)
        Me.SeventhDetailLabel.TabIndex = 1
        Me.SeventhDetailLabel.Text = StringTable.Intern(1132)
        '
        'EighthDetailLabel
        '
        Me.EighthDetailLabel.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.EighthDetailLabel.AutoSize = True
        Me.EighthDetailLabel.ForeColor = System.Drawing.Color.DarkBlue
        Me.EighthDetailLabel.Location = New System.Drawing.Point(3, 199)
        Me.EighthDetailLabel.Name = StringTable.Intern(1151)
        Me.EighthDetailLabel.Size = New System.Drawing.Size(90, 13)
        Me.EighthDetailLabel.TabIndex = 1
        Me.EighthDetailLabel.Text = StringTable.Intern(1158)
        '
        'SixthDetailTextBox
        '
        Me.SixthDetailTextBox.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.SixthDetailTextBox.Location = New System.Drawing.Point(148, 171)
        Me.SixthDetailTextBox.Name = StringTable.Intern(1177)
        Me.SixthDetailTextBox.ReadOnly = True
        Me.SixthDetailTextBox.Size = New System.Drawing.Size(87, 20)
        Me.SixthDetailTextBox.TabIndex = 2
        Me.SixthDetailTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'SeventhDetailTextBox
        '
        Me.SeventhDetailTextBox.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.SeventhDetailTextBox.Location = New System.Drawing.Point(148, 196)
        Me.SeventhDetailTextBox.Name = StringTable.Intern(1193)
        Me.SeventhDetailTextBox.ReadOnly = True
        Me.SeventhDetailTextBox.Size = New System.Drawing.Size(87, 20)
        Me.SeventhDetailTextBox.TabIndex = 2
        Me.SeventhDetailTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ConfirmButton
        '
        Me.ConfirmButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ConfirmButton.Font = New System.Drawing.Font(StringTable.Intern(505), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ConfirmButton.Location = New System.Drawing.Point(239, 71)
        Me.ConfirmButton.Margin = New System.Windows.Forms.Padding(1)
        Me.ConfirmButton.Name = StringTable.Intern(1211)
        Me.ConfirmButton.Size = New System.Drawing.Size(28, 19)
        Me.ConfirmButton.TabIndex = 7
        Me.ConfirmButton.Text = StringTable.Intern(960)
        Me.ConfirmButton.UseVisualStyleBackColor = True
        '
        'ExportButton
        '
        Me.ExportButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ExportButton.Font = New System.Drawing.Font(StringTable.Intern(505), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExportButton.Location = New System.Drawing.Point(239, 96)
        Me.ExportButton.Margin = New System.Windows.Forms.Padding(1)
        Me.ExportButton.Name = StringTable.Intern(1224)
        Me.ExportButton.Size = New System.Drawing.Size(28, 19)
        Me.ExportButton.TabIndex = 7
        Me.ExportButton.Text = StringTable.Intern(960)
        Me.ExportButton.UseVisualStyleBackColor = True
        '
        'PrintButton
        '
        Me.PrintButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PrintButton.Font = New System.Drawing.Font(StringTable.Intern(505), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PrintButton.Location = New System.Drawing.Point(239, 121)
        Me.PrintButton.Margin = New System.Windows.Forms.Padding(1)
        Me.PrintButton.Name = StringTable.Intern(1237)
        Me.PrintButton.Size = New System.Drawing.Size(28, 19)
        Me.PrintButton.TabIndex = 7
        Me.PrintButton.Text = StringTable.Intern(960)
        Me.PrintButton.UseVisualStyleBackColor = True
        '
        'ImportButton
        '
        Me.ImportButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ImportButton.Font = New System.Drawing.Font(StringTable.Intern(505), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ImportButton.Location = New System.Drawing.Point(239, 146)
        Me.ImportButton.Margin = New System.Windows.Forms.Padding(1)
        Me.ImportButton.Name = StringTable.Intern(1252)
        Me.ImportButton.Size = New System.Drawing.Size(28, 19)
        Me.ImportButton.TabIndex = 7
        Me.ImportButton.Text = StringTable.Intern(960)
        Me.ImportButton.UseVisualStyleBackColor = True
        '
        'CloseButton
        '
        Me.CloseButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CloseButton.Font = New System.Drawing.Font(StringTable.Intern(505), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CloseButton.Location = New System.Drawing.Point(239, 171)
        Me.CloseButton.Margin = New System.Windows.Forms.Padding(1)
        Me.CloseButton.Name = StringTable.Intern(1268)
        Me.CloseButton.Size = New System.Drawing.Size(28, 19)
        Me.CloseButton.TabIndex = 7
        Me.CloseButton.Text = StringTable.Intern(960)
        Me.CloseButton.UseVisualStyleBackColor = True
        '
        'DecAsimmetriaButton
        '
        Me.DecAsimmetriaButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DecAsimmetriaButton.Font = New System.Drawing.Font(StringTable.Intern(505), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DecAsimmetriaButton.Location = New System.Drawing.Point(239, 196)
        Me.DecAsimmetriaButton.Margin = New System.Windows.Forms.Padding(1)
        Me.DecAsimmetriaButton.Name = StringTable.Intern(1286)
        Me.DecAsimmetriaButton.Size = New System.Drawing.Size(28, 19)
        Me.DecAsimmetriaButton.TabIndex = 7
        Me.DecAsimmetriaButton.Text = StringTable.Intern(960)
        Me.DecAsimmetriaButton.UseVisualStyleBackColor = True
        '
        'FirstDetailLabel
        '
        Me.FirstDetailLabel.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.FirstDetailLabel.AutoSize = True
        Me.DetailsLayoutPanel.SetColumnSpan(Me.FirstDetailLabel, 3)
        Me.FirstDetailLabel.Font = New System.Drawing.Font(StringTable.Intern(505), 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FirstDetailLabel.ForeColor = System.Drawing.Color.DarkBlue
        Me.FirstDetailLabel.Location = New System.Drawing.Point(3, 0)
        Me.FirstDetailLabel.Name = StringTable.Intern(376)
        Me.FirstDetailLabel.Size = New System.Drawing.Size(71, 13)
        Me.FirstDetailLabel.TabIndex = 0
        Me.FirstDetailLabel.Text = StringTable.Intern(1306)
        '
        'Label10
        '
        Me.Label10.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label10.AutoSize = True
        Me.Label10.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label10.Location = New System.Drawing.Point(3, 49)
        Me.Label10.Name = StringTable.Intern(1319)
        Me.Label10.Size = New System.Drawing.Size(45, 13)
        Me.Label10.TabIndex = 1
        Me.Label10.Text = StringTable.Intern(1327)
        '
        'SommaTextBox
        '
        Me.SommaTextBox.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.SommaTextBox.Location = New System.Drawing.Point(148, 46)
        Me.SommaTextBox.Name = StringTable.Intern(1334)
        Me.SommaTextBox.ReadOnly = True
        Me.SommaTextBox.Size = New System.Drawing.Size(87, 20)
        Me.SommaTextBox.TabIndex = 2
        Me.SommaTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'NavigationBar
        '
        Me.NavigationBar.AddNewItem = Nothing
        Me.MainLayoutPanel.SetColumnSpan(Me.NavigationBar, 2)
        Me.NavigationBar.CountItem = Me.PositionLabel
        Me.NavigationBar.DeleteItem = Nothing
        Me.NavigationBar.Dock = System.Windows.Forms.DockStyle.None
        Me.NavigationBar.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MoveFirstButton, Me.MovePreviousButton, Me.FirstSeparator, Me.PositionTextBox, Me.PositionLabel, Me.SecondSeparator, Me.MoveNextButton, Me.MoveLastButton, Me.ThirdSeparator, Me.AddButton, Me.DeleteButton, Me.ToolStripSeparator1, Me.AddDatiToolStripButton, Me.EditDatiToolStripButton, Me.RefreshButton, Me.FourthSeparator, Me.SaveButton, Me.CancelButton})
        Me.NavigationBar.Location = New System.Drawing.Point(0, 0)
        Me.NavigationBar.MoveFirstItem = Me.MoveFirstButton
        Me.NavigationBar.MoveLastItem = Me.MoveLastButton
        Me.NavigationBar.MoveNextItem = Me.MoveNextButton
        Me.NavigationBar.MovePreviousItem = Me.MovePreviousButton
        Me.NavigationBar.Name = StringTable.Intern(1347)
        Me.NavigationBar.PositionItem = Me.PositionTextBox
        Me.NavigationBar.Size = New System.Drawing.Size(381, 25)
        Me.NavigationBar.TabIndex = 4
        Me.NavigationBar.Text = StringTable.Intern(1347)
        '
        'PositionLabel
        '
        Me.PositionLabel.Name = StringTable.Intern(1365)
        Me.PositionLabel.Size = New System.Drawing.Size(34, 22)
        Me.PositionLabel.Text = StringTable.Intern(1391)
        Me.PositionLabel.ToolTipText = StringTable.Intern(1398)
        '
        'FirstSeparator
        '
        Me.FirstSeparator.Name = StringTable.Intern(1604)
        Me.FirstSeparator.Size = New System.Drawing.Size(6, 25)
        '
        'PositionTextBox
        '
        Me.PositionTextBox.AccessibleName = StringTable.Intern(1630)
        Me.PositionTextBox.AutoSize = False
        Me.PositionTextBox.Name = StringTable.Intern(1640)
        Me.PositionTextBox.Size = New System.Drawing.Size(50, 21)
        Me.PositionTextBox.Text = StringTable.Intern(1669)
        Me.PositionTextBox.ToolTipText = StringTable.Intern(1671)
        '
        'SecondSeparator
        '
        Me.SecondSeparator.Name = StringTable.Intern(1690)
        Me.SecondSeparator.Size = New System.Drawing.Size(6, 25)
        '
        'ThirdSeparator
        '
        Me.ThirdSeparator.Name = StringTable.Intern(1904)
        Me.ThirdSeparator.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = StringTable.Intern(1931)
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'FourthSeparator
        '
        Me.FourthSeparator.Name = StringTable.Intern(1951)
        Me.FourthSeparator.Size = New System.Drawing.Size(6, 25)
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.AutoScroll = True
        Me.TableLayoutPanel3.ColumnCount = 2
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel3.Controls.Add(Me.SortDescButton, 1, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.SerieListBox, 0, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.SortAscButton, 0, 0)
        Me.TableLayoutPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(3, 28)
        Me.TableLayoutPanel3.MinimumSize = New System.Drawing.Size(110, 280)
        Me.TableLayoutPanel3.Name = StringTable.Intern(1971)
        Me.TableLayoutPanel3.RowCount = 2
        Me.MainLayoutPanel.SetRowSpan(Me.TableLayoutPanel3, 2)
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(110, 309)
        Me.TableLayoutPanel3.TabIndex = 8
        '
        'SerieListBox
        '
        Me.TableLayoutPanel3.SetColumnSpan(Me.SerieListBox, 2)
        Me.SerieListBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SerieListBox.FormatString = StringTable.Intern(860)
        Me.SerieListBox.FormattingEnabled = True
        Me.SerieListBox.Location = New System.Drawing.Point(3, 27)
        Me.SerieListBox.Name = StringTable.Intern(863)
        Me.SerieListBox.Size = New System.Drawing.Size(104, 277)
        Me.SerieListBox.TabIndex = 3
        '
        'TableLayoutPanel4
        '
        Me.TableLayoutPanel4.ColumnCount = 4
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel4.Controls.Add(Me.NameLabel, 0, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.DecDatoButton, 3, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.NameTextBox, 2, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.EditButton, 1, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.TableLayoutPanel5, 1, 1)
        Me.TableLayoutPanel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel4.Location = New System.Drawing.Point(119, 28)
        Me.TableLayoutPanel4.MinimumSize = New System.Drawing.Size(230, 70)
        Me.TableLayoutPanel4.Name = StringTable.Intern(1989)
        Me.TableLayoutPanel4.RowCount = 2
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 36.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 36.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel4.Size = New System.Drawing.Size(268, 70)
        Me.TableLayoutPanel4.TabIndex = 8
        '
        'NameLabel
        '
        Me.NameLabel.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.NameLabel.AutoSize = True
        Me.NameLabel.ForeColor = System.Drawing.Color.DarkBlue
        Me.NameLabel.Location = New System.Drawing.Point(3, 11)
        Me.NameLabel.Name = StringTable.Intern(890)
        Me.NameLabel.Size = New System.Drawing.Size(96, 13)
        Me.NameLabel.TabIndex = 6
        Me.NameLabel.Text = StringTable.Intern(897)
        '
        'DecDatoButton
        '
        Me.DecDatoButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DecDatoButton.Font = New System.Drawing.Font(StringTable.Intern(505), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DecDatoButton.Location = New System.Drawing.Point(239, 8)
        Me.DecDatoButton.Margin = New System.Windows.Forms.Padding(1)
        Me.DecDatoButton.Name = StringTable.Intern(946)
        Me.DecDatoButton.Size = New System.Drawing.Size(28, 19)
        Me.DecDatoButton.TabIndex = 7
        Me.DecDatoButton.Text = StringTable.Intern(960)
        Me.DecDatoButton.UseVisualStyleBackColor = True
        '
        'NameTextBox
        '
        Me.NameTextBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.NameTextBox.Location = New System.Drawing.Point(145, 8)
        Me.NameTextBox.Name = StringTable.Intern(934)
        Me.NameTextBox.ReadOnly = True
        Me.NameTextBox.Size = New System.Drawing.Size(90, 20)
        Me.NameTextBox.TabIndex = 5
        Me.NameTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TableLayoutPanel5
        '
        Me.TableLayoutPanel5.ColumnCount = 2
        Me.TableLayoutPanel4.SetColumnSpan(Me.TableLayoutPanel5, 3)
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel5.Controls.Add(Me.ConfirmButton2, 0, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.CancelButton2, 1, 0)
        Me.TableLayoutPanel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel5.Location = New System.Drawing.Point(105, 39)
        Me.TableLayoutPanel5.Name = StringTable.Intern(2007)
        Me.TableLayoutPanel5.RowCount = 1
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel5.Size = New System.Drawing.Size(160, 30)
        Me.TableLayoutPanel5.TabIndex = 8
        '
        'MoveFirstButton
        '
        Me.MoveFirstButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.MoveFirstButton.Image = CType(resources.GetObject(StringTable.Intern(1424)), System.Drawing.Image)
        Me.MoveFirstButton.Name = StringTable.Intern(1460)
        Me.MoveFirstButton.RightToLeftAutoMirrorImage = True
        Me.MoveFirstButton.Size = New System.Drawing.Size(23, 22)
        Me.MoveFirstButton.Text = StringTable.Intern(1490)
        '
        'MovePreviousButton
        '
        Me.MovePreviousButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.MovePreviousButton.Image = CType(resources.GetObject(StringTable.Intern(1516)), System.Drawing.Image)
        Me.MovePreviousButton.Name = StringTable.Intern(1555)
        Me.MovePreviousButton.RightToLeftAutoMirrorImage = True
        Me.MovePreviousButton.Size = New System.Drawing.Size(23, 22)
        Me.MovePreviousButton.Text = StringTable.Intern(1588)
        '
        'MoveNextButton
        '
        Me.MoveNextButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.MoveNextButton.Image = CType(resources.GetObject(StringTable.Intern(1717)), System.Drawing.Image)
        Me.MoveNextButton.Name = StringTable.Intern(1752)
        Me.MoveNextButton.RightToLeftAutoMirrorImage = True
        Me.MoveNextButton.Size = New System.Drawing.Size(23, 22)
        Me.MoveNextButton.Text = StringTable.Intern(1781)
        '
        'MoveLastButton
        '
        Me.MoveLastButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.MoveLastButton.Image = CType(resources.GetObject(StringTable.Intern(1795)), System.Drawing.Image)
        Me.MoveLastButton.Name = StringTable.Intern(1830)
        Me.MoveLastButton.RightToLeftAutoMirrorImage = True
        Me.MoveLastButton.Size = New System.Drawing.Size(23, 22)
        Me.MoveLastButton.Text = StringTable.Intern(1859)
        '
        'AddButton
        '
        Me.AddButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.AddButton.Image = CType(resources.GetObject(StringTable.Intern(2025)), System.Drawing.Image)
        Me.AddButton.Name = StringTable.Intern(2058)
        Me.AddButton.RightToLeftAutoMirrorImage = True
        Me.AddButton.Size = New System.Drawing.Size(23, 22)
        Me.AddButton.Text = StringTable.Intern(2085)
        Me.AddButton.ToolTipText = StringTable.Intern(2100)
        '
        'DeleteButton
        '
        Me.DeleteButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.DeleteButton.Image = CType(resources.GetObject(StringTable.Intern(2120)), System.Drawing.Image)
        Me.DeleteButton.Name = StringTable.Intern(2153)
        Me.DeleteButton.RightToLeftAutoMirrorImage = True
        Me.DeleteButton.Size = New System.Drawing.Size(23, 22)
        Me.DeleteButton.Text = StringTable.Intern(2180)
        Me.DeleteButton.ToolTipText = StringTable.Intern(2180)
        '
        'AddDatiToolStripButton
        '
        Me.AddDatiToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.AddDatiToolStripButton.Image = My.Resources.Resources.Bitmap01
        Me.AddDatiToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.AddDatiToolStripButton.Name = StringTable.Intern(2205)
        Me.AddDatiToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.AddDatiToolStripButton.Text = StringTable.Intern(2228)
        Me.AddDatiToolStripButton.ToolTipText = StringTable.Intern(2245)
        '
        'EditDatiToolStripButton
        '
        Me.EditDatiToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.EditDatiToolStripButton.Image = My.Resources.Resources.Bitmap09
        Me.EditDatiToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.EditDatiToolStripButton.Name = StringTable.Intern(2269)
        Me.EditDatiToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.EditDatiToolStripButton.Text = StringTable.Intern(2228)
        Me.EditDatiToolStripButton.ToolTipText = StringTable.Intern(2293)
        '
        'RefreshButton
        '
        Me.RefreshButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.RefreshButton.Image = CType(resources.GetObject(StringTable.Intern(2316)), System.Drawing.Image)
        Me.RefreshButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.RefreshButton.Name = StringTable.Intern(2344)
        Me.RefreshButton.Size = New System.Drawing.Size(23, 22)
        Me.RefreshButton.Text = StringTable.Intern(2366)
        Me.RefreshButton.ToolTipText = StringTable.Intern(2387)
        '
        'SaveButton
        '
        Me.SaveButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.SaveButton.Image = My.Resources.Resources.Bitmap12
        Me.SaveButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SaveButton.Name = StringTable.Intern(2405)
        Me.SaveButton.Size = New System.Drawing.Size(23, 22)
        Me.SaveButton.Text = StringTable.Intern(2425)
        Me.SaveButton.ToolTipText = StringTable.Intern(2431)
        '
        'CancelButton
        '
        Me.CancelButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.CancelButton.Image = My.Resources.Resources.Bitmap11
        Me.CancelButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.CancelButton.Name = StringTable.Intern(2456)
        Me.CancelButton.Size = New System.Drawing.Size(23, 22)
        Me.CancelButton.Text = StringTable.Intern(2477)
        Me.CancelButton.ToolTipText = StringTable.Intern(2484)
        '
        'SortDescButton
        '
        Me.SortDescButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SortDescButton.Image = My.Resources.Resources.Bitmap14
        Me.SortDescButton.Location = New System.Drawing.Point(55, 0)
        Me.SortDescButton.Margin = New System.Windows.Forms.Padding(0)
        Me.SortDescButton.Name = StringTable.Intern(2509)
        Me.SortDescButton.Size = New System.Drawing.Size(55, 24)
        Me.SortDescButton.TabIndex = 8
        Me.ToolTip1.SetToolTip(Me.SortDescButton, StringTable.Intern(2524))
        Me.SortDescButton.UseVisualStyleBackColor = True
        '
        'SortAscButton
        '
        Me.SortAscButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SortAscButton.Image = My.Resources.Resources.Bitmap13
        Me.SortAscButton.Location = New System.Drawing.Point(0, 0)
        Me.SortAscButton.Margin = New System.Windows.Forms.Padding(0)
        Me.SortAscButton.Name = StringTable.Intern(2548)
        Me.SortAscButton.Size = New System.Drawing.Size(55, 24)
        Me.SortAscButton.TabIndex = 8
        Me.ToolTip1.SetToolTip(Me.SortAscButton, StringTable.Intern(2562))
        Me.SortAscButton.UseVisualStyleBackColor = True
        '
        'EditButton
        '
        Me.EditButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EditButton.Image = My.Resources.Resources.Bitmap08
        Me.EditButton.Location = New System.Drawing.Point(103, 2)
        Me.EditButton.Margin = New System.Windows.Forms.Padding(1)
        Me.EditButton.Name = StringTable.Intern(2584)
        Me.EditButton.Size = New System.Drawing.Size(38, 32)
        Me.EditButton.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.EditButton, StringTable.Intern(2595))
        Me.EditButton.UseVisualStyleBackColor = True
        '
        'ConfirmButton2
        '
        Me.ConfirmButton2.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ConfirmButton2.Image = My.Resources.Resources.Bitmap03
        Me.ConfirmButton2.Location = New System.Drawing.Point(1, 2)
        Me.ConfirmButton2.Margin = New System.Windows.Forms.Padding(1)
        Me.ConfirmButton2.Name = StringTable.Intern(2620)
        Me.ConfirmButton2.Size = New System.Drawing.Size(78, 26)
        Me.ConfirmButton2.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.ConfirmButton2, StringTable.Intern(2634))
        Me.ConfirmButton2.UseVisualStyleBackColor = True
        '
        'CancelButton2
        '
        Me.CancelButton2.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CancelButton2.Image = My.Resources.Resources.Bitmap05
        Me.CancelButton2.Location = New System.Drawing.Point(81, 2)
        Me.CancelButton2.Margin = New System.Windows.Forms.Padding(1)
        Me.CancelButton2.Name = StringTable.Intern(2653)
        Me.CancelButton2.Size = New System.Drawing.Size(78, 26)
        Me.CancelButton2.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.CancelButton2, StringTable.Intern(2666))
        Me.CancelButton2.UseVisualStyleBackColor = True
        '
        'SerieUser
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Controls.Add(Me.MainLayoutPanel)
        Me.MaximumSize = New System.Drawing.Size(420, 450)
        Me.MinimumSize = New System.Drawing.Size(390, 340)
        Me.Name = StringTable.Intern(2684)
        Me.Size = New System.Drawing.Size(390, 340)
        Me.MainLayoutPanel.ResumeLayout(False)
        Me.MainLayoutPanel.PerformLayout()
        Me.DetailsLayoutPanel.ResumeLayout(False)
        Me.DetailsLayoutPanel.PerformLayout()
        CType(Me.NavigationBar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.NavigationBar.ResumeLayout(False)
        Me.NavigationBar.PerformLayout()
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.TableLayoutPanel4.ResumeLayout(False)
        Me.TableLayoutPanel4.PerformLayout()
        Me.TableLayoutPanel5.ResumeLayout(False)
        CType(Me.SerieBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents MainLayoutPanel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents SerieListBox As System.Windows.Forms.ListBox
    Friend WithEvents NavigationBar As System.Windows.Forms.BindingNavigator
    Friend WithEvents PositionLabel As System.Windows.Forms.ToolStripLabel
    Friend WithEvents MoveFirstButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents MovePreviousButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents FirstSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PositionTextBox As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents SecondSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MoveNextButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents MoveLastButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ThirdSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AddButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents DeleteButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents FourthSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SaveButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents CancelButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents RefreshButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents SerieBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents NameTextBox As System.Windows.Forms.TextBox
    Friend WithEvents NameLabel As System.Windows.Forms.Label
    Friend WithEvents DetailsLayoutPanel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents FirstDetailLabel As System.Windows.Forms.Label
    Friend WithEvents SecondDetailLabel As System.Windows.Forms.Label
    Friend WithEvents FirstDetailTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ThirdDetailLabel As System.Windows.Forms.Label
    Friend WithEvents SecondDetailTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ThirdDetailTextBox As System.Windows.Forms.TextBox
    Friend WithEvents FourthDetailLabel As System.Windows.Forms.Label
    Friend WithEvents FifthDetailLabel As System.Windows.Forms.Label
    Friend WithEvents FourthDetailTextBox As System.Windows.Forms.TextBox
    Friend WithEvents SixthDetailLabel As System.Windows.Forms.Label
    Friend WithEvents FifthDetailTextBox As System.Windows.Forms.TextBox
    Friend WithEvents SeventhDetailLabel As System.Windows.Forms.Label
    Friend WithEvents EighthDetailLabel As System.Windows.Forms.Label
    Friend WithEvents SixthDetailTextBox As System.Windows.Forms.TextBox
    Friend WithEvents SeventhDetailTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ConfirmButton As System.Windows.Forms.Button
    Friend WithEvents ExportButton As System.Windows.Forms.Button
    Friend WithEvents PrintButton As System.Windows.Forms.Button
    Friend WithEvents ImportButton As System.Windows.Forms.Button
    Friend WithEvents CloseButton As System.Windows.Forms.Button
End Class
End Namespace
