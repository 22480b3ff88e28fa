Namespace UserControls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PioggiaUser
    Inherits System.Windows.Forms.UserControl

    'UserControl esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.DecPioggiaButton = New System.Windows.Forms.Button()
        Me.TextBoxAltezza = New System.Windows.Forms.TextBox()
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TextBoxNome = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.DescrUser1 = New DormeTo.Hydrology.Runoff.UserControls.DescrUser()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.AddToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.DeleteToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.DeleteAllToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.GraficoToolStripButton = New System.Windows.Forms.ToolStripSplitButton()
        Me.RipristinaImpostazioniToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.HelpToolStripButton = New System.Windows.Forms.ToolStripButton()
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
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.DecRButton = New System.Windows.Forms.Button()
        Me.DecNButton = New System.Windows.Forms.Button()
        Me.DecAButton = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TextBoxA = New System.Windows.Forms.TextBox()
        Me.TextBoxR = New System.Windows.Forms.TextBox()
        Me.TextBoxN = New System.Windows.Forms.TextBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.RadioButton2gg = New System.Windows.Forms.RadioButton()
        Me.RadioButton3gg = New System.Windows.Forms.RadioButton()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.DurataNumericUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label1.Location = New System.Drawing.Point(400, 131)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(169, 18)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Altezza di pioggia..........................."
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label2.Location = New System.Drawing.Point(400, 268)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(160, 25)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Altezza di pioggia[mm]"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'DecPioggiaButton
        '
        Me.DecPioggiaButton.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.DecPioggiaButton.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DecPioggiaButton.Location = New System.Drawing.Point(668, 271)
        Me.DecPioggiaButton.Margin = New System.Windows.Forms.Padding(1)
        Me.DecPioggiaButton.Name = "DecPioggiaButton"
        Me.DecPioggiaButton.Size = New System.Drawing.Size(30, 19)
        Me.DecPioggiaButton.TabIndex = 10
        Me.DecPioggiaButton.Text = "..."
        Me.DecPioggiaButton.UseVisualStyleBackColor = True
        '
        'TextBoxAltezza
        '
        Me.TextBoxAltezza.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.TextBoxAltezza.Location = New System.Drawing.Point(590, 271)
        Me.TextBoxAltezza.Name = "TextBoxAltezza"
        Me.TextBoxAltezza.Size = New System.Drawing.Size(74, 20)
        Me.TextBoxAltezza.TabIndex = 2
        Me.TextBoxAltezza.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'ListView1
        '
        Me.ListView1.AllowColumnReorder = True
        Me.ListView1.CheckBoxes = True
        Me.ListView1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader2, Me.ColumnHeader1, Me.ColumnHeader4, Me.ColumnHeader3})
        Me.TableLayoutPanel3.SetColumnSpan(Me.ListView1, 2)
        Me.ListView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListView1.FullRowSelect = True
        Me.ListView1.GridLines = True
        Me.ListView1.Location = New System.Drawing.Point(3, 128)
        Me.ListView1.Name = "ListView1"
        Me.TableLayoutPanel3.SetRowSpan(Me.ListView1, 6)
        Me.ListView1.Size = New System.Drawing.Size(391, 292)
        Me.ListView1.TabIndex = 5
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "ID"
        Me.ColumnHeader2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader2.Width = 45
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Durata [h]"
        Me.ColumnHeader1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader1.Width = 140
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Durata [min]"
        Me.ColumnHeader4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader4.Width = 140
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Altezza totale"
        Me.ColumnHeader3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader3.Width = 140
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.BackColor = System.Drawing.Color.Transparent
        Me.TableLayoutPanel3.ColumnCount = 5
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 90.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel3.Controls.Add(Me.TextBoxAltezza, 3, 9)
        Me.TableLayoutPanel3.Controls.Add(Me.DecPioggiaButton, 4, 9)
        Me.TableLayoutPanel3.Controls.Add(Me.Label2, 2, 9)
        Me.TableLayoutPanel3.Controls.Add(Me.StatusStrip1, 0, 12)
        Me.TableLayoutPanel3.Controls.Add(Me.TextBoxNome, 1, 4)
        Me.TableLayoutPanel3.Controls.Add(Me.Label6, 0, 4)
        Me.TableLayoutPanel3.Controls.Add(Me.DescrUser1, 2, 4)
        Me.TableLayoutPanel3.Controls.Add(Me.ToolStrip1, 0, 2)
        Me.TableLayoutPanel3.Controls.Add(Me.Label1, 2, 6)
        Me.TableLayoutPanel3.Controls.Add(Me.ListView1, 0, 6)
        Me.TableLayoutPanel3.Controls.Add(Me.GroupBox1, 2, 7)
        Me.TableLayoutPanel3.Controls.Add(Me.DurataNumericUpDown, 3, 6)
        Me.TableLayoutPanel3.Controls.Add(Me.GroupBox2, 2, 11)
        Me.TableLayoutPanel3.Controls.Add(Me.PictureBox1, 0, 0)
        Me.TableLayoutPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel3.MinimumSize = New System.Drawing.Size(620, 450)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 14
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 5.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 5.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 10.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 5.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 10.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 5.0!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(699, 450)
        Me.TableLayoutPanel3.TabIndex = 9
        '
        'StatusStrip1
        '
        Me.TableLayoutPanel3.SetColumnSpan(Me.StatusStrip1, 5)
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 423)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(699, 22)
        Me.StatusStrip1.TabIndex = 4
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(11, 17)
        Me.ToolStripStatusLabel1.Text = "-"
        '
        'TextBoxNome
        '
        Me.TextBoxNome.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxNome.Location = New System.Drawing.Point(98, 85)
        Me.TextBoxNome.Name = "TextBoxNome"
        Me.TextBoxNome.Size = New System.Drawing.Size(296, 20)
        Me.TextBoxNome.TabIndex = 13
        '
        'Label6
        '
        Me.Label6.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label6.Location = New System.Drawing.Point(3, 80)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(89, 30)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "Coefficiente r..................."
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'DescrUser1
        '
        Me.TableLayoutPanel3.SetColumnSpan(Me.DescrUser1, 3)
        Me.DescrUser1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DescrUser1.Element = Nothing
        Me.DescrUser1.Location = New System.Drawing.Point(400, 78)
        Me.DescrUser1.MinimumSize = New System.Drawing.Size(150, 36)
        Me.DescrUser1.Name = "DescrUser1"
        Me.DescrUser1.Size = New System.Drawing.Size(296, 36)
        Me.DescrUser1.TabIndex = 16
        '
        'ToolStrip1
        '
        Me.TableLayoutPanel3.SetColumnSpan(Me.ToolStrip1, 5)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AddToolStripButton, Me.ToolStripSeparator1, Me.DeleteToolStripButton, Me.DeleteAllToolStripButton, Me.ToolStripSeparator2, Me.GraficoToolStripButton, Me.ToolStripSeparator3, Me.HelpToolStripButton})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 45)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(699, 25)
        Me.ToolStrip1.TabIndex = 17
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'AddToolStripButton
        '
        Me.AddToolStripButton.Image = My.Resources.Resources.be_draw_table16
        Me.AddToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.AddToolStripButton.Name = "AddToolStripButton"
        Me.AddToolStripButton.Size = New System.Drawing.Size(99, 22)
        Me.AddToolStripButton.Text = "Aggiungi punto"
        Me.AddToolStripButton.ToolTipText = "Aggiungi i dati in tabella"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'DeleteToolStripButton
        '
        Me.DeleteToolStripButton.Image = My.Resources.Resources.be_remove_graph16
        Me.DeleteToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.DeleteToolStripButton.Name = "DeleteToolStripButton"
        Me.DeleteToolStripButton.Size = New System.Drawing.Size(112, 22)
        Me.DeleteToolStripButton.Text = "Rimuovi punto"
        Me.DeleteToolStripButton.ToolTipText = "Togli uno o piu' dati dalla curva"
        '
        'DeleteAllToolStripButton
        '
        Me.DeleteAllToolStripButton.Image = My.Resources.Resources.be_eraser16
        Me.DeleteAllToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.DeleteAllToolStripButton.Name = "DeleteAllToolStripButton"
        Me.DeleteAllToolStripButton.Size = New System.Drawing.Size(86, 22)
        Me.DeleteAllToolStripButton.Text = "Rimuovi tutti i punti"
        Me.DeleteAllToolStripButton.ToolTipText = "Togli tutti i dati dalla curva"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'GraficoToolStripButton
        '
        Me.GraficoToolStripButton.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RipristinaImpostazioniToolStripMenuItem})
        Me.GraficoToolStripButton.Image = My.Resources.Resources.Graf_visualizza
        Me.GraficoToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.GraficoToolStripButton.Name = "GraficoToolStripButton"
        Me.GraficoToolStripButton.Size = New System.Drawing.Size(73, 22)
        Me.GraficoToolStripButton.Text = "Grafico"
        Me.GraficoToolStripButton.ToolTipText = "Visualizza grafico"
        '
        'RipristinaImpostazioniToolStripMenuItem
        '
        Me.RipristinaImpostazioniToolStripMenuItem.Image = My.Resources.Resources.be_Restore16
        Me.RipristinaImpostazioniToolStripMenuItem.Name = "RipristinaImpostazioniToolStripMenuItem"
        Me.RipristinaImpostazioniToolStripMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.RipristinaImpostazioniToolStripMenuItem.Text = "Ripristina impostazioni"
        Me.RipristinaImpostazioniToolStripMenuItem.ToolTipText = "Ripristina le impostazioni del grafico"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'HelpToolStripButton
        '
        Me.HelpToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.HelpToolStripButton.Image = My.Resources.Resources.be_help16
        Me.HelpToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.HelpToolStripButton.Name = "HelpToolStripButton"
        Me.HelpToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.HelpToolStripButton.Text = "Apri guida del programma"
        Me.HelpToolStripButton.ToolTipText = "Apri guida del programma"
        '
        'GroupBox1
        '
        Me.TableLayoutPanel3.SetColumnSpan(Me.GroupBox1, 3)
        Me.GroupBox1.Controls.Add(Me.RadioButton30m)
        Me.GroupBox1.Controls.Add(Me.RadioButton25m)
        Me.GroupBox1.Controls.Add(Me.RadioButton20m)
        Me.GroupBox1.Controls.Add(Me.RadioButton15m)
        Me.GroupBox1.Controls.Add(Me.RadioButton10m)
        Me.GroupBox1.Controls.Add(Me.RadioButton24h)
        Me.GroupBox1.Controls.Add(Me.RadioButton12h)
        Me.GroupBox1.Controls.Add(Me.RadioButton3gg)
        Me.GroupBox1.Controls.Add(Me.RadioButton2gg)
        Me.GroupBox1.Controls.Add(Me.RadioButton6h)
        Me.GroupBox1.Controls.Add(Me.RadioButton3h)
        Me.GroupBox1.Controls.Add(Me.RadioButton1h)
        Me.GroupBox1.Controls.Add(Me.RadioButton05m)
        Me.GroupBox1.Location = New System.Drawing.Point(400, 158)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(296, 100)
        Me.GroupBox1.TabIndex = 46
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Tipo di pioggia"
        '
        'RadioButton30m
        '
        Me.RadioButton30m.AutoSize = True
        Me.RadioButton30m.Location = New System.Drawing.Point(73, 54)
        Me.RadioButton30m.Name = "RadioButton30m"
        Me.RadioButton30m.Size = New System.Drawing.Size(56, 17)
        Me.RadioButton30m.TabIndex = 0
        Me.RadioButton30m.TabStop = True
        Me.RadioButton30m.Text = "30m"
        Me.RadioButton30m.UseVisualStyleBackColor = True
        '
        'RadioButton25m
        '
        Me.RadioButton25m.AutoSize = True
        Me.RadioButton25m.Location = New System.Drawing.Point(73, 36)
        Me.RadioButton25m.Name = "RadioButton25m"
        Me.RadioButton25m.Size = New System.Drawing.Size(56, 17)
        Me.RadioButton25m.TabIndex = 0
        Me.RadioButton25m.TabStop = True
        Me.RadioButton25m.Text = "25m"
        Me.RadioButton25m.UseVisualStyleBackColor = True
        '
        'RadioButton20m
        '
        Me.RadioButton20m.AutoSize = True
        Me.RadioButton20m.Location = New System.Drawing.Point(73, 18)
        Me.RadioButton20m.Name = "RadioButton20m"
        Me.RadioButton20m.Size = New System.Drawing.Size(56, 17)
        Me.RadioButton20m.TabIndex = 0
        Me.RadioButton20m.TabStop = True
        Me.RadioButton20m.Text = "20m"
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
        Me.RadioButton15m.Text = "15m"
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
        Me.RadioButton10m.Text = "10m"
        Me.RadioButton10m.UseVisualStyleBackColor = True
        '
        'RadioButton24h
        '
        Me.RadioButton24h.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RadioButton24h.AutoSize = True
        Me.RadioButton24h.Location = New System.Drawing.Point(216, 36)
        Me.RadioButton24h.Name = "RadioButton24h"
        Me.RadioButton24h.Size = New System.Drawing.Size(55, 17)
        Me.RadioButton24h.TabIndex = 0
        Me.RadioButton24h.TabStop = True
        Me.RadioButton24h.Text = "24h"
        Me.RadioButton24h.UseVisualStyleBackColor = True
        '
        'RadioButton12h
        '
        Me.RadioButton12h.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RadioButton12h.AutoSize = True
        Me.RadioButton12h.Location = New System.Drawing.Point(216, 18)
        Me.RadioButton12h.Name = "RadioButton12h"
        Me.RadioButton12h.Size = New System.Drawing.Size(55, 17)
        Me.RadioButton12h.TabIndex = 0
        Me.RadioButton12h.TabStop = True
        Me.RadioButton12h.Text = "12h"
        Me.RadioButton12h.UseVisualStyleBackColor = True
        '
        'RadioButton6h
        '
        Me.RadioButton6h.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RadioButton6h.AutoSize = True
        Me.RadioButton6h.Location = New System.Drawing.Point(156, 54)
        Me.RadioButton6h.Name = "RadioButton6h"
        Me.RadioButton6h.Size = New System.Drawing.Size(49, 17)
        Me.RadioButton6h.TabIndex = 0
        Me.RadioButton6h.TabStop = True
        Me.RadioButton6h.Text = "6h"
        Me.RadioButton6h.UseVisualStyleBackColor = True
        '
        'RadioButton3h
        '
        Me.RadioButton3h.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RadioButton3h.AutoSize = True
        Me.RadioButton3h.Location = New System.Drawing.Point(156, 36)
        Me.RadioButton3h.Name = "RadioButton3h"
        Me.RadioButton3h.Size = New System.Drawing.Size(49, 17)
        Me.RadioButton3h.TabIndex = 0
        Me.RadioButton3h.TabStop = True
        Me.RadioButton3h.Text = "3h"
        Me.RadioButton3h.UseVisualStyleBackColor = True
        '
        'RadioButton1h
        '
        Me.RadioButton1h.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RadioButton1h.AutoSize = True
        Me.RadioButton1h.Location = New System.Drawing.Point(156, 18)
        Me.RadioButton1h.Name = "RadioButton1h"
        Me.RadioButton1h.Size = New System.Drawing.Size(49, 17)
        Me.RadioButton1h.TabIndex = 0
        Me.RadioButton1h.TabStop = True
        Me.RadioButton1h.Text = "1h"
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
        Me.RadioButton05m.Text = "0,5m"
        Me.RadioButton05m.UseVisualStyleBackColor = True
        '
        'DurataNumericUpDown
        '
        Me.DurataNumericUpDown.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.DurataNumericUpDown.Location = New System.Drawing.Point(590, 130)
        Me.DurataNumericUpDown.Maximum = New Decimal(New Integer() {14400, 0, 0, 0})
        Me.DurataNumericUpDown.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.DurataNumericUpDown.Name = "DurataNumericUpDown"
        Me.DurataNumericUpDown.Size = New System.Drawing.Size(74, 20)
        Me.DurataNumericUpDown.TabIndex = 45
        Me.DurataNumericUpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.DurataNumericUpDown.Value = New Decimal(New Integer() {60, 0, 0, 0})
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.DecRButton)
        Me.GroupBox2.Controls.Add(Me.DecNButton)
        Me.GroupBox2.Controls.Add(Me.DecAButton)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.TextBoxA)
        Me.GroupBox2.Controls.Add(Me.TextBoxR)
        Me.GroupBox2.Controls.Add(Me.TextBoxN)
        Me.GroupBox2.Location = New System.Drawing.Point(400, 309)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(174, 108)
        Me.GroupBox2.TabIndex = 10
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Modello di evento tipo SCS"
        '
        'DecRButton
        '
        Me.DecRButton.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.DecRButton.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DecRButton.Location = New System.Drawing.Point(135, 74)
        Me.DecRButton.Margin = New System.Windows.Forms.Padding(1)
        Me.DecRButton.Name = "DecRButton"
        Me.DecRButton.Size = New System.Drawing.Size(30, 19)
        Me.DecRButton.TabIndex = 10
        Me.DecRButton.Text = "..."
        Me.DecRButton.UseVisualStyleBackColor = True
        '
        'DecNButton
        '
        Me.DecNButton.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.DecNButton.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DecNButton.Location = New System.Drawing.Point(135, 47)
        Me.DecNButton.Margin = New System.Windows.Forms.Padding(1)
        Me.DecNButton.Name = "DecNButton"
        Me.DecNButton.Size = New System.Drawing.Size(30, 19)
        Me.DecNButton.TabIndex = 10
        Me.DecNButton.Text = "..."
        Me.DecNButton.UseVisualStyleBackColor = True
        '
        'DecAButton
        '
        Me.DecAButton.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.DecAButton.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DecAButton.Location = New System.Drawing.Point(135, 20)
        Me.DecAButton.Margin = New System.Windows.Forms.Padding(1)
        Me.DecAButton.Name = "DecAButton"
        Me.DecAButton.Size = New System.Drawing.Size(30, 19)
        Me.DecAButton.TabIndex = 10
        Me.DecAButton.Text = "..."
        Me.DecAButton.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label5.Location = New System.Drawing.Point(6, 69)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(25, 25)
        Me.Label5.TabIndex = 1
        Me.Label5.Text = "Rapporto ad 1 ora"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label4.Location = New System.Drawing.Point(6, 43)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(25, 25)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "Coefficiente n..................."
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label3.Location = New System.Drawing.Point(6, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(25, 25)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "Coefficiente a.............................. "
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
        Me.TableLayoutPanel3.SetColumnSpan(Me.PictureBox1, 5)
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox1.Image = My.Resources.Resources.runo
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Margin = New System.Windows.Forms.Padding(0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(699, 40)
        Me.PictureBox1.TabIndex = 47
        Me.PictureBox1.TabStop = False
        '
        'RadioButton2gg
        '
        Me.RadioButton2gg.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RadioButton2gg.AutoSize = True
        Me.RadioButton2gg.Location = New System.Drawing.Point(156, 77)
        Me.RadioButton2gg.Name = "RadioButton2gg"
        Me.RadioButton2gg.Size = New System.Drawing.Size(59, 17)
        Me.RadioButton2gg.TabIndex = 0
        Me.RadioButton2gg.TabStop = True
        Me.RadioButton2gg.Text = "2gg"
        Me.RadioButton2gg.UseVisualStyleBackColor = True
        '
        'RadioButton3gg
        '
        Me.RadioButton3gg.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RadioButton3gg.AutoSize = True
        Me.RadioButton3gg.Location = New System.Drawing.Point(216, 77)
        Me.RadioButton3gg.Name = "RadioButton3gg"
        Me.RadioButton3gg.Size = New System.Drawing.Size(59, 17)
        Me.RadioButton3gg.TabIndex = 0
        Me.RadioButton3gg.TabStop = True
        Me.RadioButton3gg.Text = "3gg"
        Me.RadioButton3gg.UseVisualStyleBackColor = True
        '
        'PioggiaUser
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Controls.Add(Me.TableLayoutPanel3)
        Me.HelpProvider1.SetHelpKeyword(Me, "Curva di pioggia")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.MinimumSize = New System.Drawing.Size(620, 450)
        Me.Name = "PioggiaUser"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.Size = New System.Drawing.Size(699, 450)
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.TableLayoutPanel3.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.DurataNumericUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TextBoxAltezza As System.Windows.Forms.TextBox
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TextBoxN As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxA As System.Windows.Forms.TextBox
    Friend WithEvents DecPioggiaButton As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents DecAButton As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents DecRButton As System.Windows.Forms.Button
    Friend WithEvents DecNButton As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TextBoxR As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents DescrUser1 As DormeTo.Hydrology.Runoff.UserControls.DescrUser
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents DeleteToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents DeleteAllToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents AddToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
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
    Friend WithEvents DurataNumericUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents TextBoxNome As System.Windows.Forms.TextBox
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents GraficoToolStripButton As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents RipristinaImpostazioniToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents HelpToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents RadioButton3gg As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2gg As System.Windows.Forms.RadioButton

End Class
End Namespace
