Namespace UserControls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ReadOnlySerieUser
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ReadOnlySerieUser))
        Me.MainLayout = New System.Windows.Forms.TableLayoutPanel()
        Me.ValuesList = New System.Windows.Forms.ListBox()
        Me.DetailLayout = New System.Windows.Forms.TableLayoutPanel()
        Me.CurrentLabel = New System.Windows.Forms.Label()
        Me.CurrentTextBox = New System.Windows.Forms.TextBox()
        Me.DecimalsDataButton = New System.Windows.Forms.Button()
        Me.DecimalsSumButton = New System.Windows.Forms.Button()
        Me.DimensionTextBox = New System.Windows.Forms.TextBox()
        Me.DimensionLabel = New System.Windows.Forms.Label()
        Me.MinTextBox = New System.Windows.Forms.TextBox()
        Me.MaxTextBox = New System.Windows.Forms.TextBox()
        Me.MinLabel = New System.Windows.Forms.Label()
        Me.MaxLabel = New System.Windows.Forms.Label()
        Me.MediaTextBox = New System.Windows.Forms.TextBox()
        Me.MediaLabel = New System.Windows.Forms.Label()
        Me.SqmTextBox = New System.Windows.Forms.TextBox()
        Me.SqmLabel = New System.Windows.Forms.Label()
        Me.CoeffVarLabel = New System.Windows.Forms.Label()
        Me.CoeffVarTextBox = New System.Windows.Forms.TextBox()
        Me.AsimmetriaTextBox = New System.Windows.Forms.TextBox()
        Me.DecimalsMinButton = New System.Windows.Forms.Button()
        Me.DecimalsMaxButton = New System.Windows.Forms.Button()
        Me.DecimalsMediaButton = New System.Windows.Forms.Button()
        Me.DecimalsDevStdButton = New System.Windows.Forms.Button()
        Me.DecimalsCoeffVarButton = New System.Windows.Forms.Button()
        Me.DecimalsAsimmetriaButton = New System.Windows.Forms.Button()
        Me.TitleLabel = New System.Windows.Forms.Label()
        Me.UnitLabel = New System.Windows.Forms.Label()
        Me.SommaTextBox = New System.Windows.Forms.TextBox()
        Me.NavigatorBar = New System.Windows.Forms.BindingNavigator(Me.components)
        Me.CountItem = New System.Windows.Forms.ToolStripLabel()
        Me.MoveFirstItem = New System.Windows.Forms.ToolStripButton()
        Me.MovePreviousItem = New System.Windows.Forms.ToolStripButton()
        Me.NavigatorSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.PositionItem = New System.Windows.Forms.ToolStripTextBox()
        Me.NavigatorSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.MoveNextItem = New System.Windows.Forms.ToolStripButton()
        Me.MoveLastItem = New System.Windows.Forms.ToolStripButton()
        Me.NoteLabel = New System.Windows.Forms.Label()
        Me.DataBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.MainLayout.SuspendLayout()
        Me.DetailLayout.SuspendLayout()
        CType(Me.NavigatorBar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.NavigatorBar.SuspendLayout()
        CType(Me.DataBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MainLayout
        '
        Me.MainLayout.ColumnCount = 2
        Me.MainLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.MainLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.MainLayout.Controls.Add(Me.ValuesList, 0, 1)
        Me.MainLayout.Controls.Add(Me.DetailLayout, 1, 1)
        Me.MainLayout.Controls.Add(Me.NavigatorBar, 0, 0)
        Me.MainLayout.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainLayout.Location = New System.Drawing.Point(0, 0)
        Me.MainLayout.MinimumSize = New System.Drawing.Size(350, 280)
        Me.MainLayout.Name = "TableLayoutPanel1"
        Me.MainLayout.RowCount = 2
        Me.MainLayout.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.MainLayout.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.MainLayout.Size = New System.Drawing.Size(350, 285)
        Me.MainLayout.TabIndex = 1
        '
        'ValuesList
        '
        Me.ValuesList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ValuesList.FormatString = ""
        Me.ValuesList.FormattingEnabled = True
        Me.ValuesList.Location = New System.Drawing.Point(3, 28)
        Me.ValuesList.Name = "ListBox1"
        Me.ValuesList.Size = New System.Drawing.Size(104, 251)
        Me.ValuesList.TabIndex = 3
        '
        'DetailLayout
        '
        Me.DetailLayout.ColumnCount = 3
        Me.DetailLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.DetailLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.DetailLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.DetailLayout.Controls.Add(Me.NoteLabel, 0, 2)
        Me.DetailLayout.Controls.Add(Me.CurrentLabel, 0, 3)
        Me.DetailLayout.Controls.Add(Me.CurrentTextBox, 1, 2)
        Me.DetailLayout.Controls.Add(Me.DecimalsDataButton, 2, 2)
        Me.DetailLayout.Controls.Add(Me.DecimalsSumButton, 2, 4)
        Me.DetailLayout.Controls.Add(Me.DimensionTextBox, 1, 3)
        Me.DetailLayout.Controls.Add(Me.DimensionLabel, 0, 5)
        Me.DetailLayout.Controls.Add(Me.MinTextBox, 1, 5)
        Me.DetailLayout.Controls.Add(Me.MaxTextBox, 1, 6)
        Me.DetailLayout.Controls.Add(Me.MinLabel, 0, 6)
        Me.DetailLayout.Controls.Add(Me.MaxLabel, 0, 7)
        Me.DetailLayout.Controls.Add(Me.MediaTextBox, 1, 7)
        Me.DetailLayout.Controls.Add(Me.MediaLabel, 0, 8)
        Me.DetailLayout.Controls.Add(Me.SqmTextBox, 1, 8)
        Me.DetailLayout.Controls.Add(Me.SqmLabel, 0, 9)
        Me.DetailLayout.Controls.Add(Me.CoeffVarLabel, 0, 10)
        Me.DetailLayout.Controls.Add(Me.CoeffVarTextBox, 1, 9)
        Me.DetailLayout.Controls.Add(Me.AsimmetriaTextBox, 1, 10)
        Me.DetailLayout.Controls.Add(Me.DecimalsMinButton, 2, 5)
        Me.DetailLayout.Controls.Add(Me.DecimalsMaxButton, 2, 6)
        Me.DetailLayout.Controls.Add(Me.DecimalsMediaButton, 2, 7)
        Me.DetailLayout.Controls.Add(Me.DecimalsDevStdButton, 2, 8)
        Me.DetailLayout.Controls.Add(Me.DecimalsCoeffVarButton, 2, 9)
        Me.DetailLayout.Controls.Add(Me.DecimalsAsimmetriaButton, 2, 10)
        Me.DetailLayout.Controls.Add(Me.TitleLabel, 0, 0)
        Me.DetailLayout.Controls.Add(Me.UnitLabel, 0, 4)
        Me.DetailLayout.Controls.Add(Me.SommaTextBox, 1, 4)
        Me.DetailLayout.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DetailLayout.Location = New System.Drawing.Point(113, 28)
        Me.DetailLayout.MinimumSize = New System.Drawing.Size(230, 230)
        Me.DetailLayout.Name = "TableLayoutPanel2"
        Me.DetailLayout.RowCount = 12
        Me.DetailLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.DetailLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 5.0!))
        Me.DetailLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.DetailLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.DetailLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.DetailLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.DetailLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.DetailLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.DetailLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.DetailLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.DetailLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.DetailLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.DetailLayout.Size = New System.Drawing.Size(234, 254)
        Me.DetailLayout.TabIndex = 7
        '
        'CurrentLabel
        '
        Me.CurrentLabel.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.CurrentLabel.AutoSize = True
        Me.CurrentLabel.ForeColor = System.Drawing.Color.DarkBlue
        Me.CurrentLabel.Location = New System.Drawing.Point(3, 56)
        Me.CurrentLabel.Name = "Label2"
        Me.CurrentLabel.Size = New System.Drawing.Size(90, 13)
        Me.CurrentLabel.TabIndex = 1
        Me.CurrentLabel.Text = "Dato corrente"
        '
        'CurrentTextBox
        '
        Me.CurrentTextBox.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.CurrentTextBox.Location = New System.Drawing.Point(114, 28)
        Me.CurrentTextBox.Name = "CurrTextBox"
        Me.CurrentTextBox.ReadOnly = True
        Me.CurrentTextBox.Size = New System.Drawing.Size(87, 20)
        Me.CurrentTextBox.TabIndex = 5
        Me.CurrentTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'DecimalsDataButton
        '
        Me.DecimalsDataButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DecimalsDataButton.Font = New System.Drawing.Font("Arial", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DecimalsDataButton.Location = New System.Drawing.Point(205, 28)
        Me.DecimalsDataButton.Margin = New System.Windows.Forms.Padding(1)
        Me.DecimalsDataButton.Name = "DecDatoButton"
        Me.DecimalsDataButton.Size = New System.Drawing.Size(28, 19)
        Me.DecimalsDataButton.TabIndex = 7
        Me.DecimalsDataButton.Text = "..."
        Me.DecimalsDataButton.UseVisualStyleBackColor = True
        '
        'DecimalsSumButton
        '
        Me.DecimalsSumButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DecimalsSumButton.Font = New System.Drawing.Font("Arial", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DecimalsSumButton.Location = New System.Drawing.Point(205, 78)
        Me.DecimalsSumButton.Margin = New System.Windows.Forms.Padding(1)
        Me.DecimalsSumButton.Name = "DecSommaButton"
        Me.DecimalsSumButton.Size = New System.Drawing.Size(28, 19)
        Me.DecimalsSumButton.TabIndex = 7
        Me.DecimalsSumButton.Text = "..."
        Me.DecimalsSumButton.UseVisualStyleBackColor = True
        '
        'DimensionTextBox
        '
        Me.DimensionTextBox.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.DimensionTextBox.Location = New System.Drawing.Point(114, 53)
        Me.DimensionTextBox.Name = "DimTextBox"
        Me.DimensionTextBox.ReadOnly = True
        Me.DimensionTextBox.Size = New System.Drawing.Size(87, 20)
        Me.DimensionTextBox.TabIndex = 2
        Me.DimensionTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'DimensionLabel
        '
        Me.DimensionLabel.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.DimensionLabel.AutoSize = True
        Me.DimensionLabel.ForeColor = System.Drawing.Color.DarkBlue
        Me.DimensionLabel.Location = New System.Drawing.Point(3, 106)
        Me.DimensionLabel.Name = "Label3"
        Me.DimensionLabel.Size = New System.Drawing.Size(75, 13)
        Me.DimensionLabel.TabIndex = 1
        Me.DimensionLabel.Text = "Dimensione Serie"
        '
        'MinTextBox
        '
        Me.MinTextBox.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.MinTextBox.Location = New System.Drawing.Point(114, 103)
        Me.MinTextBox.Name = "MinTextBox"
        Me.MinTextBox.ReadOnly = True
        Me.MinTextBox.Size = New System.Drawing.Size(87, 20)
        Me.MinTextBox.TabIndex = 2
        Me.MinTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'MaxTextBox
        '
        Me.MaxTextBox.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.MaxTextBox.Location = New System.Drawing.Point(114, 128)
        Me.MaxTextBox.Name = "MaxTextBox"
        Me.MaxTextBox.ReadOnly = True
        Me.MaxTextBox.Size = New System.Drawing.Size(87, 20)
        Me.MaxTextBox.TabIndex = 2
        Me.MaxTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'MinLabel
        '
        Me.MinLabel.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.MinLabel.AutoSize = True
        Me.MinLabel.ForeColor = System.Drawing.Color.DarkBlue
        Me.MinLabel.Location = New System.Drawing.Point(3, 131)
        Me.MinLabel.Name = "Label4"
        Me.MinLabel.Size = New System.Drawing.Size(83, 13)
        Me.MinLabel.TabIndex = 1
        Me.MinLabel.Text = "Minimo Campione"
        '
        'MaxLabel
        '
        Me.MaxLabel.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.MaxLabel.AutoSize = True
        Me.MaxLabel.ForeColor = System.Drawing.Color.DarkBlue
        Me.MaxLabel.Location = New System.Drawing.Point(3, 156)
        Me.MaxLabel.Name = "Label5"
        Me.MaxLabel.Size = New System.Drawing.Size(71, 13)
        Me.MaxLabel.TabIndex = 1
        Me.MaxLabel.Text = "Massimo Campione"
        '
        'MediaTextBox
        '
        Me.MediaTextBox.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.MediaTextBox.Location = New System.Drawing.Point(114, 153)
        Me.MediaTextBox.Name = "MediaTextBox"
        Me.MediaTextBox.ReadOnly = True
        Me.MediaTextBox.Size = New System.Drawing.Size(87, 20)
        Me.MediaTextBox.TabIndex = 2
        Me.MediaTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'MediaLabel
        '
        Me.MediaLabel.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.MediaLabel.AutoSize = True
        Me.MediaLabel.ForeColor = System.Drawing.Color.DarkBlue
        Me.MediaLabel.Location = New System.Drawing.Point(3, 181)
        Me.MediaLabel.Name = "Label6"
        Me.MediaLabel.Size = New System.Drawing.Size(77, 13)
        Me.MediaLabel.TabIndex = 1
        Me.MediaLabel.Text = "Media Campione"
        '
        'SqmTextBox
        '
        Me.SqmTextBox.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.SqmTextBox.Location = New System.Drawing.Point(114, 178)
        Me.SqmTextBox.Name = "SqmTextBox"
        Me.SqmTextBox.ReadOnly = True
        Me.SqmTextBox.Size = New System.Drawing.Size(87, 20)
        Me.SqmTextBox.TabIndex = 2
        Me.SqmTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'SqmLabel
        '
        Me.SqmLabel.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.SqmLabel.AutoSize = True
        Me.SqmLabel.ForeColor = System.Drawing.Color.DarkBlue
        Me.SqmLabel.Location = New System.Drawing.Point(3, 206)
        Me.SqmLabel.Name = "Label7"
        Me.SqmLabel.Size = New System.Drawing.Size(89, 13)
        Me.SqmLabel.TabIndex = 1
        Me.SqmLabel.Text = "Deviazione Standard"
        '
        'CoeffVarLabel
        '
        Me.CoeffVarLabel.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.CoeffVarLabel.AutoSize = True
        Me.CoeffVarLabel.ForeColor = System.Drawing.Color.DarkBlue
        Me.CoeffVarLabel.Location = New System.Drawing.Point(3, 231)
        Me.CoeffVarLabel.Name = "Label8"
        Me.CoeffVarLabel.Size = New System.Drawing.Size(90, 13)
        Me.CoeffVarLabel.TabIndex = 1
        Me.CoeffVarLabel.Text = "Coeff. Variazione"
        '
        'CoeffVarTextBox
        '
        Me.CoeffVarTextBox.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.CoeffVarTextBox.Location = New System.Drawing.Point(114, 203)
        Me.CoeffVarTextBox.Name = "CoeffVarTextBox"
        Me.CoeffVarTextBox.ReadOnly = True
        Me.CoeffVarTextBox.Size = New System.Drawing.Size(87, 20)
        Me.CoeffVarTextBox.TabIndex = 2
        Me.CoeffVarTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'AsimmetriaTextBox
        '
        Me.AsimmetriaTextBox.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.AsimmetriaTextBox.Location = New System.Drawing.Point(114, 228)
        Me.AsimmetriaTextBox.Name = "AsimmetriaTextBox"
        Me.AsimmetriaTextBox.ReadOnly = True
        Me.AsimmetriaTextBox.Size = New System.Drawing.Size(87, 20)
        Me.AsimmetriaTextBox.TabIndex = 2
        Me.AsimmetriaTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'DecimalsMinButton
        '
        Me.DecimalsMinButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DecimalsMinButton.Font = New System.Drawing.Font("Arial", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DecimalsMinButton.Location = New System.Drawing.Point(205, 103)
        Me.DecimalsMinButton.Margin = New System.Windows.Forms.Padding(1)
        Me.DecimalsMinButton.Name = "DecMinButton"
        Me.DecimalsMinButton.Size = New System.Drawing.Size(28, 19)
        Me.DecimalsMinButton.TabIndex = 7
        Me.DecimalsMinButton.Text = "..."
        Me.DecimalsMinButton.UseVisualStyleBackColor = True
        '
        'DecimalsMaxButton
        '
        Me.DecimalsMaxButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DecimalsMaxButton.Font = New System.Drawing.Font("Arial", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DecimalsMaxButton.Location = New System.Drawing.Point(205, 128)
        Me.DecimalsMaxButton.Margin = New System.Windows.Forms.Padding(1)
        Me.DecimalsMaxButton.Name = "DecMaxButton"
        Me.DecimalsMaxButton.Size = New System.Drawing.Size(28, 19)
        Me.DecimalsMaxButton.TabIndex = 7
        Me.DecimalsMaxButton.Text = "..."
        Me.DecimalsMaxButton.UseVisualStyleBackColor = True
        '
        'DecimalsMediaButton
        '
        Me.DecimalsMediaButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DecimalsMediaButton.Font = New System.Drawing.Font("Arial", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DecimalsMediaButton.Location = New System.Drawing.Point(205, 153)
        Me.DecimalsMediaButton.Margin = New System.Windows.Forms.Padding(1)
        Me.DecimalsMediaButton.Name = "DecMediaButton"
        Me.DecimalsMediaButton.Size = New System.Drawing.Size(28, 19)
        Me.DecimalsMediaButton.TabIndex = 7
        Me.DecimalsMediaButton.Text = "..."
        Me.DecimalsMediaButton.UseVisualStyleBackColor = True
        '
        'DecimalsDevStdButton
        '
        Me.DecimalsDevStdButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DecimalsDevStdButton.Font = New System.Drawing.Font("Arial", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DecimalsDevStdButton.Location = New System.Drawing.Point(205, 178)
        Me.DecimalsDevStdButton.Margin = New System.Windows.Forms.Padding(1)
        Me.DecimalsDevStdButton.Name = "DecDevStdButton"
        Me.DecimalsDevStdButton.Size = New System.Drawing.Size(28, 19)
        Me.DecimalsDevStdButton.TabIndex = 7
        Me.DecimalsDevStdButton.Text = "..."
        Me.DecimalsDevStdButton.UseVisualStyleBackColor = True
        '
        'DecimalsCoeffVarButton
        '
        Me.DecimalsCoeffVarButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DecimalsCoeffVarButton.Font = New System.Drawing.Font("Arial", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DecimalsCoeffVarButton.Location = New System.Drawing.Point(205, 203)
        Me.DecimalsCoeffVarButton.Margin = New System.Windows.Forms.Padding(1)
        Me.DecimalsCoeffVarButton.Name = "DecCoeffVarButton"
        Me.DecimalsCoeffVarButton.Size = New System.Drawing.Size(28, 19)
        Me.DecimalsCoeffVarButton.TabIndex = 7
        Me.DecimalsCoeffVarButton.Text = "..."
        Me.DecimalsCoeffVarButton.UseVisualStyleBackColor = True
        '
        'DecimalsAsimmetriaButton
        '
        Me.DecimalsAsimmetriaButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DecimalsAsimmetriaButton.Font = New System.Drawing.Font("Arial", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DecimalsAsimmetriaButton.Location = New System.Drawing.Point(205, 228)
        Me.DecimalsAsimmetriaButton.Margin = New System.Windows.Forms.Padding(1)
        Me.DecimalsAsimmetriaButton.Name = "DecAsimmetriaButton"
        Me.DecimalsAsimmetriaButton.Size = New System.Drawing.Size(28, 19)
        Me.DecimalsAsimmetriaButton.TabIndex = 7
        Me.DecimalsAsimmetriaButton.Text = "..."
        Me.DecimalsAsimmetriaButton.UseVisualStyleBackColor = True
        '
        'TitleLabel
        '
        Me.TitleLabel.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.TitleLabel.AutoSize = True
        Me.DetailLayout.SetColumnSpan(Me.TitleLabel, 3)
        Me.TitleLabel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TitleLabel.ForeColor = System.Drawing.Color.DarkBlue
        Me.TitleLabel.Location = New System.Drawing.Point(3, 3)
        Me.TitleLabel.Name = "Label1"
        Me.TitleLabel.Size = New System.Drawing.Size(71, 13)
        Me.TitleLabel.TabIndex = 0
        Me.TitleLabel.Text = "Somma"
        '
        'UnitLabel
        '
        Me.UnitLabel.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.UnitLabel.AutoSize = True
        Me.UnitLabel.ForeColor = System.Drawing.Color.DarkBlue
        Me.UnitLabel.Location = New System.Drawing.Point(3, 81)
        Me.UnitLabel.Name = "Label10"
        Me.UnitLabel.Size = New System.Drawing.Size(45, 13)
        Me.UnitLabel.TabIndex = 1
        Me.UnitLabel.Text = "Media Aritmetica"
        '
        'SommaTextBox
        '
        Me.SommaTextBox.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.SommaTextBox.Location = New System.Drawing.Point(114, 78)
        Me.SommaTextBox.Name = "SommaTextBox"
        Me.SommaTextBox.ReadOnly = True
        Me.SommaTextBox.Size = New System.Drawing.Size(87, 20)
        Me.SommaTextBox.TabIndex = 2
        Me.SommaTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'NavigatorBar
        '
        Me.NavigatorBar.AddNewItem = Nothing
        Me.MainLayout.SetColumnSpan(Me.NavigatorBar, 2)
        Me.NavigatorBar.CountItem = Me.CountItem
        Me.NavigatorBar.DeleteItem = Nothing
        Me.NavigatorBar.Dock = System.Windows.Forms.DockStyle.None
        Me.NavigatorBar.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MoveFirstItem, Me.MovePreviousItem, Me.NavigatorSeparator1, Me.PositionItem, Me.CountItem, Me.NavigatorSeparator2, Me.MoveNextItem, Me.MoveLastItem})
        Me.NavigatorBar.Location = New System.Drawing.Point(0, 0)
        Me.NavigatorBar.MoveFirstItem = Me.MoveFirstItem
        Me.NavigatorBar.MoveLastItem = Me.MoveLastItem
        Me.NavigatorBar.MoveNextItem = Me.MoveNextItem
        Me.NavigatorBar.MovePreviousItem = Me.MovePreviousItem
        Me.NavigatorBar.Name = "BindingNavigator1"
        Me.NavigatorBar.PositionItem = Me.PositionItem
        Me.NavigatorBar.Size = New System.Drawing.Size(202, 25)
        Me.NavigatorBar.TabIndex = 4
        Me.NavigatorBar.Text = "BindingNavigator1"
        '
        'CountItem
        '
        Me.CountItem.Name = "BindingNavigatorCountItem"
        Me.CountItem.Size = New System.Drawing.Size(34, 22)
        Me.CountItem.Text = ""
        Me.CountItem.ToolTipText = "Numero totale di voci"
        '
        'MoveFirstItem
        '
        Me.MoveFirstItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.MoveFirstItem.Image = CType(resources.GetObject("BindingNavigatorMoveFirstItem.Image"), System.Drawing.Image)
        Me.MoveFirstItem.Name = "BindingNavigatorMoveFirstItem"
        Me.MoveFirstItem.RightToLeftAutoMirrorImage = True
        Me.MoveFirstItem.Size = New System.Drawing.Size(23, 22)
        Me.MoveFirstItem.Text = "Sposta al primo"
        '
        'MovePreviousItem
        '
        Me.MovePreviousItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.MovePreviousItem.Image = CType(resources.GetObject("BindingNavigatorMovePreviousItem.Image"), System.Drawing.Image)
        Me.MovePreviousItem.Name = "BindingNavigatorMovePreviousItem"
        Me.MovePreviousItem.RightToLeftAutoMirrorImage = True
        Me.MovePreviousItem.Size = New System.Drawing.Size(23, 22)
        Me.MovePreviousItem.Text = "Sposta al precedente"
        '
        'NavigatorSeparator1
        '
        Me.NavigatorSeparator1.Name = "BindingNavigatorSeparator"
        Me.NavigatorSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'PositionItem
        '
        Me.PositionItem.AccessibleName = "Posizione"
        Me.PositionItem.AutoSize = False
        Me.PositionItem.Name = "BindingNavigatorPositionItem"
        Me.PositionItem.Size = New System.Drawing.Size(50, 21)
        Me.PositionItem.Text = "0"
        Me.PositionItem.ToolTipText = "Posizione corrente"
        '
        'NavigatorSeparator2
        '
        Me.NavigatorSeparator2.Name = "BindingNavigatorSeparator1"
        Me.NavigatorSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'MoveNextItem
        '
        Me.MoveNextItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.MoveNextItem.Image = CType(resources.GetObject("BindingNavigatorMoveNextItem.Image"), System.Drawing.Image)
        Me.MoveNextItem.Name = "BindingNavigatorMoveNextItem"
        Me.MoveNextItem.RightToLeftAutoMirrorImage = True
        Me.MoveNextItem.Size = New System.Drawing.Size(23, 22)
        Me.MoveNextItem.Text = "Sposta al successivo"
        '
        'MoveLastItem
        '
        Me.MoveLastItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.MoveLastItem.Image = CType(resources.GetObject("BindingNavigatorMoveLastItem.Image"), System.Drawing.Image)
        Me.MoveLastItem.Name = "BindingNavigatorMoveLastItem"
        Me.MoveLastItem.RightToLeftAutoMirrorImage = True
        Me.MoveLastItem.Size = New System.Drawing.Size(23, 22)
        Me.MoveLastItem.Text = "Sposta all'ultimo"
        '
        'NoteLabel
        '
        Me.NoteLabel.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.NoteLabel.AutoSize = True
        Me.NoteLabel.ForeColor = System.Drawing.Color.DarkBlue
        Me.NoteLabel.Location = New System.Drawing.Point(3, 31)
        Me.NoteLabel.Name = "Label9"
        Me.NoteLabel.Size = New System.Drawing.Size(96, 13)
        Me.NoteLabel.TabIndex = 6
        Me.NoteLabel.Text = "Campione"
        '
        'DataBindingSource
        '
        '
        'ReadOnlySerieUser
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Controls.Add(Me.MainLayout)
        Me.MinimumSize = New System.Drawing.Size(350, 285)
        Me.Name = "ReadOnlySerieUser"
        Me.Size = New System.Drawing.Size(350, 285)
        Me.MainLayout.ResumeLayout(False)
        Me.MainLayout.PerformLayout()
        Me.DetailLayout.ResumeLayout(False)
        Me.DetailLayout.PerformLayout()
        CType(Me.NavigatorBar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.NavigatorBar.ResumeLayout(False)
        Me.NavigatorBar.PerformLayout()
        CType(Me.DataBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents MainLayout As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents ValuesList As System.Windows.Forms.ListBox
    Friend WithEvents DetailLayout As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents CurrentLabel As System.Windows.Forms.Label
    Friend WithEvents CurrentTextBox As System.Windows.Forms.TextBox
    Friend WithEvents DecimalsDataButton As System.Windows.Forms.Button
    Friend WithEvents DecimalsSumButton As System.Windows.Forms.Button
    Friend WithEvents DimensionTextBox As System.Windows.Forms.TextBox
    Friend WithEvents DimensionLabel As System.Windows.Forms.Label
    Friend WithEvents MinTextBox As System.Windows.Forms.TextBox
    Friend WithEvents MaxTextBox As System.Windows.Forms.TextBox
    Friend WithEvents MinLabel As System.Windows.Forms.Label
    Friend WithEvents MaxLabel As System.Windows.Forms.Label
    Friend WithEvents MediaTextBox As System.Windows.Forms.TextBox
    Friend WithEvents MediaLabel As System.Windows.Forms.Label
    Friend WithEvents SqmTextBox As System.Windows.Forms.TextBox
    Friend WithEvents SqmLabel As System.Windows.Forms.Label
    Friend WithEvents CoeffVarLabel As System.Windows.Forms.Label
    Friend WithEvents CoeffVarTextBox As System.Windows.Forms.TextBox
    Friend WithEvents AsimmetriaTextBox As System.Windows.Forms.TextBox
    Friend WithEvents DecimalsMinButton As System.Windows.Forms.Button
    Friend WithEvents DecimalsMaxButton As System.Windows.Forms.Button
    Friend WithEvents DecimalsMediaButton As System.Windows.Forms.Button
    Friend WithEvents DecimalsDevStdButton As System.Windows.Forms.Button
    Friend WithEvents DecimalsCoeffVarButton As System.Windows.Forms.Button
    Friend WithEvents DecimalsAsimmetriaButton As System.Windows.Forms.Button
    Friend WithEvents TitleLabel As System.Windows.Forms.Label
    Friend WithEvents UnitLabel As System.Windows.Forms.Label
    Friend WithEvents SommaTextBox As System.Windows.Forms.TextBox
    Friend WithEvents NavigatorBar As System.Windows.Forms.BindingNavigator
    Friend WithEvents CountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents MoveFirstItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents MovePreviousItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents NavigatorSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PositionItem As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents NavigatorSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MoveNextItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents MoveLastItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents NoteLabel As System.Windows.Forms.Label
    Friend WithEvents DataBindingSource As System.Windows.Forms.BindingSource

End Class
End Namespace
