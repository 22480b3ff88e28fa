Namespace Dialogs
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EditZona
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(EditZona))
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.NomeTextBox = New System.Windows.Forms.TextBox()
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.DurataNumericUpDown = New System.Windows.Forms.NumericUpDown()
        Me.LsTextBox = New System.Windows.Forms.TextBox()
        Me.TsTextBox = New System.Windows.Forms.TextBox()
        Me.AddButton = New System.Windows.Forms.Button()
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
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
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.RadioButtonDurataUnica = New System.Windows.Forms.RadioButton()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.RemoveToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ListView2 = New System.Windows.Forms.ListView()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.LargeImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.SmallImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.AddSzButton = New System.Windows.Forms.Button()
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.DelSzButton = New System.Windows.Forms.Button()
        Me.EditSzButton = New System.Windows.Forms.Button()
        Me.DeleteAllToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.DescrUser1 = New DormeTo.Hydrology.RegioniTcev.UserControls.DescrUser()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        CType(Me.DurataNumericUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.OK_Button.Location = New System.Drawing.Point(591, 439)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(100, 26)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "OK"
        '
        'Label1
        '
        Me.Label1.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label1.Location = New System.Drawing.Point(3, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(136, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Definizione della Zona:"
        '
        'NomeTextBox
        '
        Me.NomeTextBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.NomeTextBox.Location = New System.Drawing.Point(145, 11)
        Me.NomeTextBox.Name = "NomeTextBox"
        Me.NomeTextBox.Size = New System.Drawing.Size(283, 20)
        Me.NomeTextBox.TabIndex = 2
        '
        'ListView1
        '
        Me.ListView1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader5, Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4})
        Me.TableLayoutPanel2.SetColumnSpan(Me.ListView1, 2)
        Me.ListView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListView1.FullRowSelect = True
        Me.ListView1.GridLines = True
        Me.ListView1.LargeImageList = Me.LargeImageList
        Me.ListView1.Location = New System.Drawing.Point(3, 75)
        Me.ListView1.MultiSelect = False
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(425, 220)
        Me.ListView1.SmallImageList = Me.SmallImageList
        Me.ListView1.TabIndex = 3
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Pioggia Lorda"
        Me.ColumnHeader1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader1.Width = 120
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Durata (min)"
        Me.ColumnHeader2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader2.Width = 100
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Altezza Pioggia"
        Me.ColumnHeader3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader3.Width = 80
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Tempo Scenario"
        Me.ColumnHeader4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader4.Width = 80
        '
        'DurataNumericUpDown
        '
        Me.DurataNumericUpDown.Location = New System.Drawing.Point(6, 73)
        Me.DurataNumericUpDown.Maximum = New Decimal(New Integer() {1440, 0, 0, 0})
        Me.DurataNumericUpDown.Name = "DurataNumericUpDown"
        Me.DurataNumericUpDown.Size = New System.Drawing.Size(75, 20)
        Me.DurataNumericUpDown.TabIndex = 4
        Me.DurataNumericUpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LsTextBox
        '
        Me.LsTextBox.Location = New System.Drawing.Point(142, 159)
        Me.LsTextBox.Name = "LsTextBox"
        Me.LsTextBox.Size = New System.Drawing.Size(100, 20)
        Me.LsTextBox.TabIndex = 5
        Me.LsTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TsTextBox
        '
        Me.TsTextBox.Location = New System.Drawing.Point(142, 185)
        Me.TsTextBox.Name = "TsTextBox"
        Me.TsTextBox.Size = New System.Drawing.Size(100, 20)
        Me.TsTextBox.TabIndex = 5
        Me.TsTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'AddButton
        '
        Me.AddButton.Location = New System.Drawing.Point(81, 211)
        Me.AddButton.Name = "AddButton"
        Me.AddButton.Size = New System.Drawing.Size(161, 26)
        Me.AddButton.TabIndex = 6
        Me.AddButton.Text = "Aggiungi Parametro"
        Me.AddButton.UseVisualStyleBackColor = True
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.RadioButton30m)
        Me.GroupBox1.Controls.Add(Me.RadioButton25m)
        Me.GroupBox1.Controls.Add(Me.RadioButton20m)
        Me.GroupBox1.Controls.Add(Me.RadioButton15m)
        Me.GroupBox1.Controls.Add(Me.RadioButton10m)
        Me.GroupBox1.Controls.Add(Me.RadioButtonDurataUnica)
        Me.GroupBox1.Controls.Add(Me.RadioButton24h)
        Me.GroupBox1.Controls.Add(Me.RadioButton12h)
        Me.GroupBox1.Controls.Add(Me.RadioButton6h)
        Me.GroupBox1.Controls.Add(Me.RadioButton3h)
        Me.GroupBox1.Controls.Add(Me.RadioButton1h)
        Me.GroupBox1.Controls.Add(Me.RadioButton05m)
        Me.GroupBox1.Location = New System.Drawing.Point(98, 15)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(144, 133)
        Me.GroupBox1.TabIndex = 46
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Scenario Pioggia Lorda"
        '
        'RadioButton30m
        '
        Me.RadioButton30m.AutoSize = True
        Me.RadioButton30m.Location = New System.Drawing.Point(7, 108)
        Me.RadioButton30m.Name = "RadioButton30m"
        Me.RadioButton30m.Size = New System.Drawing.Size(56, 17)
        Me.RadioButton30m.TabIndex = 0
        Me.RadioButton30m.TabStop = True
        Me.RadioButton30m.Text = "30 min."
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
        Me.RadioButton25m.Text = "25 min."
        Me.RadioButton25m.UseVisualStyleBackColor = True
        '
        'RadioButton20m
        '
        Me.RadioButton20m.AutoSize = True
        Me.RadioButton20m.Location = New System.Drawing.Point(7, 72)
        Me.RadioButton20m.Name = "RadioButton20m"
        Me.RadioButton20m.Size = New System.Drawing.Size(56, 17)
        Me.RadioButton20m.TabIndex = 0
        Me.RadioButton20m.TabStop = True
        Me.RadioButton20m.Text = "20 min."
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
        Me.RadioButton15m.Text = "15 min."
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
        Me.RadioButton10m.Text = "10 min."
        Me.RadioButton10m.UseVisualStyleBackColor = True
        '
        'RadioButton24h
        '
        Me.RadioButton24h.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RadioButton24h.AutoSize = True
        Me.RadioButton24h.Location = New System.Drawing.Point(74, 90)
        Me.RadioButton24h.Name = "RadioButton24h"
        Me.RadioButton24h.Size = New System.Drawing.Size(55, 17)
        Me.RadioButton24h.TabIndex = 0
        Me.RadioButton24h.TabStop = True
        Me.RadioButton24h.Text = "24 ore."
        Me.RadioButton24h.UseVisualStyleBackColor = True
        '
        'RadioButton12h
        '
        Me.RadioButton12h.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RadioButton12h.AutoSize = True
        Me.RadioButton12h.Location = New System.Drawing.Point(74, 72)
        Me.RadioButton12h.Name = "RadioButton12h"
        Me.RadioButton12h.Size = New System.Drawing.Size(55, 17)
        Me.RadioButton12h.TabIndex = 0
        Me.RadioButton12h.TabStop = True
        Me.RadioButton12h.Text = "12 ore."
        Me.RadioButton12h.UseVisualStyleBackColor = True
        '
        'RadioButton6h
        '
        Me.RadioButton6h.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RadioButton6h.AutoSize = True
        Me.RadioButton6h.Location = New System.Drawing.Point(74, 54)
        Me.RadioButton6h.Name = "RadioButton6h"
        Me.RadioButton6h.Size = New System.Drawing.Size(49, 17)
        Me.RadioButton6h.TabIndex = 0
        Me.RadioButton6h.TabStop = True
        Me.RadioButton6h.Text = "6 ore."
        Me.RadioButton6h.UseVisualStyleBackColor = True
        '
        'RadioButton3h
        '
        Me.RadioButton3h.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RadioButton3h.AutoSize = True
        Me.RadioButton3h.Location = New System.Drawing.Point(74, 36)
        Me.RadioButton3h.Name = "RadioButton3h"
        Me.RadioButton3h.Size = New System.Drawing.Size(49, 17)
        Me.RadioButton3h.TabIndex = 0
        Me.RadioButton3h.TabStop = True
        Me.RadioButton3h.Text = "3 ore."
        Me.RadioButton3h.UseVisualStyleBackColor = True
        '
        'RadioButton1h
        '
        Me.RadioButton1h.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RadioButton1h.AutoSize = True
        Me.RadioButton1h.Location = New System.Drawing.Point(74, 18)
        Me.RadioButton1h.Name = "RadioButton1h"
        Me.RadioButton1h.Size = New System.Drawing.Size(49, 17)
        Me.RadioButton1h.TabIndex = 0
        Me.RadioButton1h.TabStop = True
        Me.RadioButton1h.Text = "1 ora."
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
        Me.RadioButton05m.Text = "05 min."
        Me.RadioButton05m.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 3
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel2.Controls.Add(Me.Label1, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.ListView1, 0, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.NomeTextBox, 1, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.GroupBox2, 2, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.ToolStrip1, 0, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.ListView2, 0, 6)
        Me.TableLayoutPanel2.Controls.Add(Me.Label5, 0, 5)
        Me.TableLayoutPanel2.Controls.Add(Me.OK_Button, 2, 7)
        Me.TableLayoutPanel2.Controls.Add(Me.TableLayoutPanel1, 2, 6)
        Me.TableLayoutPanel2.Controls.Add(Me.DescrUser1, 2, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Button1, 0, 7)
        Me.TableLayoutPanel2.Controls.Add(Me.Button2, 1, 7)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 8
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 5.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 5.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(694, 468)
        Me.TableLayoutPanel2.TabIndex = 47
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.LsTextBox)
        Me.GroupBox2.Controls.Add(Me.TsTextBox)
        Me.GroupBox2.Controls.Add(Me.DurataNumericUpDown)
        Me.GroupBox2.Controls.Add(Me.GroupBox1)
        Me.GroupBox2.Controls.Add(Me.AddButton)
        Me.GroupBox2.Location = New System.Drawing.Point(434, 50)
        Me.GroupBox2.Name = "GroupBox2"
        Me.TableLayoutPanel2.SetRowSpan(Me.GroupBox2, 2)
        Me.GroupBox2.Size = New System.Drawing.Size(257, 245)
        Me.GroupBox2.TabIndex = 48
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Parametri"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(6, 188)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(36, 13)
        Me.Label4.TabIndex = 47
        Me.Label4.Text = "Ts(h):"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 162)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(52, 13)
        Me.Label3.TabIndex = 47
        Me.Label3.Text = "ls(mm):"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(3, 55)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(78, 13)
        Me.Label2.TabIndex = 47
        Me.Label2.Text = "Durata Evento"
        '
        'RadioButtonDurataUnica
        '
        Me.RadioButtonDurataUnica.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RadioButtonDurataUnica.AutoSize = True
        Me.RadioButtonDurataUnica.Location = New System.Drawing.Point(74, 108)
        Me.RadioButtonDurataUnica.Name = "RadioButtonDurataUnica"
        Me.RadioButtonDurataUnica.Size = New System.Drawing.Size(53, 17)
        Me.RadioButtonDurataUnica.TabIndex = 0
        Me.RadioButtonDurataUnica.TabStop = True
        Me.RadioButtonDurataUnica.Text = "libera"
        Me.RadioButtonDurataUnica.UseVisualStyleBackColor = True
        '
        'ToolStrip1
        '
        Me.TableLayoutPanel2.SetColumnSpan(Me.ToolStrip1, 2)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RemoveToolStripButton, Me.DeleteAllToolStripButton})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 47)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(431, 25)
        Me.ToolStrip1.TabIndex = 49
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'RemoveToolStripButton
        '
        Me.RemoveToolStripButton.Image = CType(resources.GetObject("RemoveToolStripButton.Image"), System.Drawing.Image)
        Me.RemoveToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.RemoveToolStripButton.Name = "RemoveToolStripButton"
        Me.RemoveToolStripButton.Size = New System.Drawing.Size(85, 22)
        Me.RemoveToolStripButton.Text = "Cancella"
        Me.RemoveToolStripButton.ToolTipText = "Rimuovi parametri selezionati"
        '
        'ListView2
        '
        Me.TableLayoutPanel2.SetColumnSpan(Me.ListView2, 2)
        Me.ListView2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListView2.LargeImageList = Me.LargeImageList
        Me.ListView2.Location = New System.Drawing.Point(3, 336)
        Me.ListView2.Name = "ListView2"
        Me.ListView2.Size = New System.Drawing.Size(425, 97)
        Me.ListView2.SmallImageList = Me.SmallImageList
        Me.ListView2.TabIndex = 50
        Me.ListView2.UseCompatibleStateImageBehavior = False
        '
        'Label5
        '
        Me.Label5.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label5.Location = New System.Drawing.Point(3, 311)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(112, 13)
        Me.Label5.TabIndex = 1
        Me.Label5.Text = "Sottozona Meteorica:"
        '
        'LargeImageList
        '
        Me.LargeImageList.ImageStream = CType(resources.GetObject("LargeImageList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.LargeImageList.TransparentColor = System.Drawing.Color.Transparent
        Me.LargeImageList.Images.SetKeyName(0, "weather.ico")
        Me.LargeImageList.Images.SetKeyName(1, "image1.ico")
        '
        'SmallImageList
        '
        Me.SmallImageList.ImageStream = CType(resources.GetObject("SmallImageList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.SmallImageList.TransparentColor = System.Drawing.Color.Transparent
        Me.SmallImageList.Images.SetKeyName(0, "weather.ico")
        Me.SmallImageList.Images.SetKeyName(1, "18.ico")
        '
        'AddSzButton
        '
        Me.AddSzButton.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.AddSzButton.Image = Global.DormeTo.Hydrology.RegioniTcev.My.Resources.Resources.ImageNine
        Me.AddSzButton.Location = New System.Drawing.Point(3, 9)
        Me.AddSzButton.Name = "AddSzButton"
        Me.AddSzButton.Size = New System.Drawing.Size(71, 78)
        Me.AddSzButton.TabIndex = 51
        Me.AddSzButton.Text = "Aggiungi Sottozona"
        Me.AddSzButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.AddSzButton.UseVisualStyleBackColor = True
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "ID"
        Me.ColumnHeader5.Width = 30
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.TableLayoutPanel1.ColumnCount = 3
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 34.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.AddSzButton, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.DelSzButton, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.EditSzButton, 2, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(444, 336)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(236, 97)
        Me.TableLayoutPanel1.TabIndex = 52
        '
        'DelSzButton
        '
        Me.DelSzButton.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.DelSzButton.Image = Global.DormeTo.Hydrology.RegioniTcev.My.Resources.Resources.ImageTwo
        Me.DelSzButton.Location = New System.Drawing.Point(81, 9)
        Me.DelSzButton.Name = "DelSzButton"
        Me.DelSzButton.Size = New System.Drawing.Size(71, 78)
        Me.DelSzButton.TabIndex = 51
        Me.DelSzButton.Text = "Cancella Sottozona"
        Me.DelSzButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.DelSzButton.UseVisualStyleBackColor = True
        '
        'EditSzButton
        '
        Me.EditSzButton.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.EditSzButton.Image = Global.DormeTo.Hydrology.RegioniTcev.My.Resources.Resources.ImageFive
        Me.EditSzButton.Location = New System.Drawing.Point(161, 9)
        Me.EditSzButton.Name = "EditSzButton"
        Me.EditSzButton.Size = New System.Drawing.Size(71, 78)
        Me.EditSzButton.TabIndex = 51
        Me.EditSzButton.Text = "Modifica Sottozona"
        Me.EditSzButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.EditSzButton.UseVisualStyleBackColor = True
        '
        'DeleteAllToolStripButton
        '
        Me.DeleteAllToolStripButton.Image = Global.DormeTo.Hydrology.RegioniTcev.My.Resources.Resources.ImageThree
        Me.DeleteAllToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.DeleteAllToolStripButton.Name = "DeleteAllToolStripButton"
        Me.DeleteAllToolStripButton.Size = New System.Drawing.Size(91, 22)
        Me.DeleteAllToolStripButton.Text = "Cancella Tutto"
        Me.DeleteAllToolStripButton.ToolTipText = "Rimuovi tutti i paramentri"
        '
        'DescrUser1
        '
        Me.DescrUser1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DescrUser1.Element = Nothing
        Me.DescrUser1.Location = New System.Drawing.Point(434, 3)
        Me.DescrUser1.MinimumSize = New System.Drawing.Size(150, 36)
        Me.DescrUser1.Name = "DescrUser1"
        Me.DescrUser1.Size = New System.Drawing.Size(257, 36)
        Me.DescrUser1.TabIndex = 53
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(3, 439)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 54
        Me.Button1.Text = "Button1"
        Me.Button1.UseVisualStyleBackColor = True
        Me.Button1.Visible = False
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(145, 439)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(75, 23)
        Me.Button2.TabIndex = 55
        Me.Button2.Text = "Button2"
        Me.Button2.UseVisualStyleBackColor = True
        Me.Button2.Visible = False
        '
        'EditZona
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(694, 468)
        Me.Controls.Add(Me.TableLayoutPanel2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "EditZona"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Modifica Scenari"
        CType(Me.DurataNumericUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents NomeTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents DurataNumericUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents LsTextBox As System.Windows.Forms.TextBox
    Friend WithEvents TsTextBox As System.Windows.Forms.TextBox
    Friend WithEvents AddButton As System.Windows.Forms.Button
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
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
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents RadioButtonDurataUnica As System.Windows.Forms.RadioButton
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents RemoveToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ListView2 As System.Windows.Forms.ListView
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents LargeImageList As System.Windows.Forms.ImageList
    Friend WithEvents SmallImageList As System.Windows.Forms.ImageList
    Friend WithEvents AddSzButton As System.Windows.Forms.Button
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents DelSzButton As System.Windows.Forms.Button
    Friend WithEvents EditSzButton As System.Windows.Forms.Button
    Friend WithEvents DeleteAllToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents DescrUser1 As DormeTo.Hydrology.RegioniTcev.UserControls.DescrUser
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button

End Class
End Namespace
