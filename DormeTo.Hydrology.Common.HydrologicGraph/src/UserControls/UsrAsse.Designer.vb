Namespace UserControls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UsrAsse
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
    'Può essere modificata con Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.ButtonColoreTitolo = New System.Windows.Forms.Button()
        Me.ButtonMofificaStileTitolo = New System.Windows.Forms.Button()
        Me.LabelDescrStileTitolo = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TextBoxTitolo = New System.Windows.Forms.TextBox()
        Me.CheckBoxTitolo = New System.Windows.Forms.CheckBox()
        Me.LabelTipo = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.ButtonColoreEtichette = New System.Windows.Forms.Button()
        Me.LabelDescrStileEtichette = New System.Windows.Forms.Label()
        Me.ButtonModificaStileEtichette = New System.Windows.Forms.Button()
        Me.CheckBoxEtichette = New System.Windows.Forms.CheckBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.PanelEsTickS = New System.Windows.Forms.Panel()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.PanelEsTickP = New System.Windows.Forms.Panel()
        Me.ButtonColoreTickS = New System.Windows.Forms.Button()
        Me.ButtonColoreTickP = New System.Windows.Forms.Button()
        Me.CheckBoxTickS = New System.Windows.Forms.CheckBox()
        Me.CheckBoxTickP = New System.Windows.Forms.CheckBox()
        Me.FontDialog1 = New System.Windows.Forms.FontDialog()
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.ComboBoxMin = New System.Windows.Forms.ComboBox()
        Me.TextBoxMin = New System.Windows.Forms.TextBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.ComboBoxMax = New System.Windows.Forms.ComboBox()
        Me.TextBoxMax = New System.Windows.Forms.TextBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.TextBoxTickP = New System.Windows.Forms.TextBox()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.TextBoxTickS = New System.Windows.Forms.TextBox()
        Me.CheckBoxReverseOrder = New System.Windows.Forms.CheckBox()
        Me.LabelScala = New System.Windows.Forms.Label()
        Me.ButtonApplicaValori = New System.Windows.Forms.Button()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
        Me.LabelNumero = New System.Windows.Forms.Label()
        Me.UsrFormatoNum1 = New DormeTo.Hydrology.Common.HydrologicGraph.UserControls.UsrFormatoNum()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel1.Controls.Add(Me.GroupBox1, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.LabelTipo, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.GroupBox2, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.GroupBox3, 1, 1)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 3
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(486, 288)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.ButtonColoreTitolo)
        Me.GroupBox1.Controls.Add(Me.ButtonMofificaStileTitolo)
        Me.GroupBox1.Controls.Add(Me.LabelDescrStileTitolo)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.TextBoxTitolo)
        Me.GroupBox1.Controls.Add(Me.CheckBoxTitolo)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.Location = New System.Drawing.Point(3, 43)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(221, 127)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Titolo"
        '
        'ButtonColoreTitolo
        '
        Me.ButtonColoreTitolo.Location = New System.Drawing.Point(113, 92)
        Me.ButtonColoreTitolo.Name = "ButtonColoreTitolo"
        Me.ButtonColoreTitolo.Size = New System.Drawing.Size(96, 23)
        Me.ButtonColoreTitolo.TabIndex = 5
        Me.ButtonColoreTitolo.Text = "Colore"
        Me.ButtonColoreTitolo.UseVisualStyleBackColor = True
        '
        'ButtonMofificaStileTitolo
        '
        Me.ButtonMofificaStileTitolo.Location = New System.Drawing.Point(10, 92)
        Me.ButtonMofificaStileTitolo.Name = "ButtonMofificaStileTitolo"
        Me.ButtonMofificaStileTitolo.Size = New System.Drawing.Size(97, 23)
        Me.ButtonMofificaStileTitolo.TabIndex = 4
        Me.ButtonMofificaStileTitolo.Text = "Modifica Stile"
        Me.ButtonMofificaStileTitolo.UseVisualStyleBackColor = True
        '
        'LabelDescrStileTitolo
        '
        Me.LabelDescrStileTitolo.AutoSize = True
        Me.LabelDescrStileTitolo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDescrStileTitolo.Location = New System.Drawing.Point(7, 76)
        Me.LabelDescrStileTitolo.Name = "LabelDescrStileTitolo"
        Me.LabelDescrStileTitolo.Size = New System.Drawing.Size(68, 13)
        Me.LabelDescrStileTitolo.TabIndex = 3
        Me.LabelDescrStileTitolo.Text = "Addominale"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(7, 49)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(33, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Titolo Addominale"
        '
        'TextBoxTitolo
        '
        Me.TextBoxTitolo.Location = New System.Drawing.Point(80, 46)
        Me.TextBoxTitolo.MaxLength = 30
        Me.TextBoxTitolo.Name = "TextBoxTitolo"
        Me.TextBoxTitolo.Size = New System.Drawing.Size(128, 20)
        Me.TextBoxTitolo.TabIndex = 1
        '
        'CheckBoxTitolo
        '
        Me.CheckBoxTitolo.AutoSize = True
        Me.CheckBoxTitolo.Location = New System.Drawing.Point(10, 19)
        Me.CheckBoxTitolo.Name = "CheckBoxTitolo"
        Me.CheckBoxTitolo.Size = New System.Drawing.Size(96, 17)
        Me.CheckBoxTitolo.TabIndex = 0
        Me.CheckBoxTitolo.Text = "Visualizza Titolo"
        Me.CheckBoxTitolo.UseVisualStyleBackColor = True
        '
        'LabelTipo
        '
        Me.LabelTipo.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelTipo.AutoSize = True
        Me.TableLayoutPanel1.SetColumnSpan(Me.LabelTipo, 2)
        Me.LabelTipo.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelTipo.ForeColor = System.Drawing.Color.DarkRed
        Me.LabelTipo.Location = New System.Drawing.Point(3, 12)
        Me.LabelTipo.Name = "LabelTipo"
        Me.LabelTipo.Size = New System.Drawing.Size(79, 16)
        Me.LabelTipo.TabIndex = 3
        Me.LabelTipo.Text = "LabelTipo"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.ButtonColoreEtichette)
        Me.GroupBox2.Controls.Add(Me.LabelDescrStileEtichette)
        Me.GroupBox2.Controls.Add(Me.ButtonModificaStileEtichette)
        Me.GroupBox2.Controls.Add(Me.CheckBoxEtichette)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox2.Location = New System.Drawing.Point(3, 176)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(221, 109)
        Me.GroupBox2.TabIndex = 7
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Etichette"
        '
        'ButtonColoreEtichette
        '
        Me.ButtonColoreEtichette.Location = New System.Drawing.Point(113, 66)
        Me.ButtonColoreEtichette.Name = "ButtonColoreEtichette"
        Me.ButtonColoreEtichette.Size = New System.Drawing.Size(96, 23)
        Me.ButtonColoreEtichette.TabIndex = 5
        Me.ButtonColoreEtichette.Text = "Colore"
        Me.ButtonColoreEtichette.UseVisualStyleBackColor = True
        '
        'LabelDescrStileEtichette
        '
        Me.LabelDescrStileEtichette.AutoSize = True
        Me.LabelDescrStileEtichette.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDescrStileEtichette.Location = New System.Drawing.Point(7, 50)
        Me.LabelDescrStileEtichette.Name = "LabelDescrStileEtichette"
        Me.LabelDescrStileEtichette.Size = New System.Drawing.Size(68, 13)
        Me.LabelDescrStileEtichette.TabIndex = 3
        Me.LabelDescrStileEtichette.Text = "Addominale"
        '
        'ButtonModificaStileEtichette
        '
        Me.ButtonModificaStileEtichette.Location = New System.Drawing.Point(10, 66)
        Me.ButtonModificaStileEtichette.Name = "ButtonModificaStileEtichette"
        Me.ButtonModificaStileEtichette.Size = New System.Drawing.Size(97, 23)
        Me.ButtonModificaStileEtichette.TabIndex = 4
        Me.ButtonModificaStileEtichette.Text = "Modifica Stile"
        Me.ButtonModificaStileEtichette.UseVisualStyleBackColor = True
        '
        'CheckBoxEtichette
        '
        Me.CheckBoxEtichette.AutoSize = True
        Me.CheckBoxEtichette.Location = New System.Drawing.Point(10, 19)
        Me.CheckBoxEtichette.Name = "CheckBoxEtichette"
        Me.CheckBoxEtichette.Size = New System.Drawing.Size(108, 17)
        Me.CheckBoxEtichette.TabIndex = 0
        Me.CheckBoxEtichette.Text = "Visualizza Etichette"
        Me.CheckBoxEtichette.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label7)
        Me.GroupBox3.Controls.Add(Me.PanelEsTickS)
        Me.GroupBox3.Controls.Add(Me.Label6)
        Me.GroupBox3.Controls.Add(Me.PanelEsTickP)
        Me.GroupBox3.Controls.Add(Me.ButtonColoreTickS)
        Me.GroupBox3.Controls.Add(Me.ButtonColoreTickP)
        Me.GroupBox3.Controls.Add(Me.CheckBoxTickS)
        Me.GroupBox3.Controls.Add(Me.CheckBoxTickP)
        Me.GroupBox3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox3.Location = New System.Drawing.Point(230, 43)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(254, 127)
        Me.GroupBox3.TabIndex = 8
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Tick"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(3, 92)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(50, 13)
        Me.Label7.TabIndex = 7
        Me.Label7.Text = "Scala"
        '
        'PanelEsTickS
        '
        Me.PanelEsTickS.Location = New System.Drawing.Point(63, 98)
        Me.PanelEsTickS.Name = "PanelEsTickS"
        Me.PanelEsTickS.Size = New System.Drawing.Size(73, 4)
        Me.PanelEsTickS.TabIndex = 6
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(3, 39)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(50, 13)
        Me.Label6.TabIndex = 7
        Me.Label6.Text = "Scala"
        '
        'PanelEsTickP
        '
        Me.PanelEsTickP.Location = New System.Drawing.Point(63, 45)
        Me.PanelEsTickP.Name = "PanelEsTickP"
        Me.PanelEsTickP.Size = New System.Drawing.Size(73, 4)
        Me.PanelEsTickP.TabIndex = 6
        '
        'ButtonColoreTickS
        '
        Me.ButtonColoreTickS.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.ButtonColoreTickS.Location = New System.Drawing.Point(149, 77)
        Me.ButtonColoreTickS.Name = "ButtonColoreTickS"
        Me.ButtonColoreTickS.Size = New System.Drawing.Size(96, 23)
        Me.ButtonColoreTickS.TabIndex = 5
        Me.ButtonColoreTickS.Text = "Colore"
        Me.ButtonColoreTickS.UseVisualStyleBackColor = True
        '
        'ButtonColoreTickP
        '
        Me.ButtonColoreTickP.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.ButtonColoreTickP.Location = New System.Drawing.Point(149, 21)
        Me.ButtonColoreTickP.Name = "ButtonColoreTickP"
        Me.ButtonColoreTickP.Size = New System.Drawing.Size(96, 23)
        Me.ButtonColoreTickP.TabIndex = 5
        Me.ButtonColoreTickP.Text = "Colore"
        Me.ButtonColoreTickP.UseVisualStyleBackColor = True
        '
        'CheckBoxTickS
        '
        Me.CheckBoxTickS.AutoSize = True
        Me.CheckBoxTickS.Location = New System.Drawing.Point(6, 72)
        Me.CheckBoxTickS.Name = "CheckBoxTickS"
        Me.CheckBoxTickS.Size = New System.Drawing.Size(102, 17)
        Me.CheckBoxTickS.TabIndex = 0
        Me.CheckBoxTickS.Text = "Mostra Tick Secondari"
        Me.CheckBoxTickS.UseVisualStyleBackColor = True
        '
        'CheckBoxTickP
        '
        Me.CheckBoxTickP.AutoSize = True
        Me.CheckBoxTickP.Location = New System.Drawing.Point(6, 19)
        Me.CheckBoxTickP.Name = "CheckBoxTickP"
        Me.CheckBoxTickP.Size = New System.Drawing.Size(97, 17)
        Me.CheckBoxTickP.TabIndex = 0
        Me.CheckBoxTickP.Text = "Mostra Tick Primari"
        Me.CheckBoxTickP.UseVisualStyleBackColor = True
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.MinimumSize = New System.Drawing.Size(500, 320)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(500, 320)
        Me.TabControl1.TabIndex = 1
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.TableLayoutPanel1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(492, 294)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "TabPage1"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.TableLayoutPanel2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(492, 294)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "TabPage2"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 3
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 150.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel2.Controls.Add(Me.Label2, 0, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.Label3, 0, 4)
        Me.TableLayoutPanel2.Controls.Add(Me.Label4, 0, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.Label5, 0, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.Panel1, 1, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.Panel2, 1, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.Panel3, 1, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.Panel4, 1, 4)
        Me.TableLayoutPanel2.Controls.Add(Me.CheckBoxReverseOrder, 0, 7)
        Me.TableLayoutPanel2.Controls.Add(Me.LabelScala, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.ButtonApplicaValori, 2, 2)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 9
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 35.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 35.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 35.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 35.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 10.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(486, 288)
        Me.TableLayoutPanel2.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(3, 121)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(83, 13)
        Me.Label2.TabIndex = 11
        Me.Label2.Text = "Scala Primaria"
        '
        'Label3
        '
        Me.Label3.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(3, 156)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(90, 13)
        Me.Label3.TabIndex = 11
        Me.Label3.Text = "Scala Secondaria"
        '
        'Label4
        '
        Me.Label4.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(3, 51)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(75, 13)
        Me.Label4.TabIndex = 11
        Me.Label4.Text = "Numero"
        '
        'Label5
        '
        Me.Label5.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(3, 86)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(83, 13)
        Me.Label5.TabIndex = 11
        Me.Label5.Text = "Numero"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.ComboBoxMin)
        Me.Panel1.Controls.Add(Me.TextBoxMin)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(139, 41)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(1)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(148, 33)
        Me.Panel1.TabIndex = 13
        '
        'ComboBoxMin
        '
        Me.ComboBoxMin.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxMin.FormattingEnabled = True
        Me.ComboBoxMin.Location = New System.Drawing.Point(3, 7)
        Me.ComboBoxMin.Name = "ComboBoxMin"
        Me.ComboBoxMin.Size = New System.Drawing.Size(108, 21)
        Me.ComboBoxMin.TabIndex = 1
        '
        'TextBoxMin
        '
        Me.TextBoxMin.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.TextBoxMin.Location = New System.Drawing.Point(3, 7)
        Me.TextBoxMin.Name = "TextBoxMin"
        Me.TextBoxMin.Size = New System.Drawing.Size(108, 20)
        Me.TextBoxMin.TabIndex = 10
        Me.TextBoxMin.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.ComboBoxMax)
        Me.Panel2.Controls.Add(Me.TextBoxMax)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(139, 76)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(1)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(148, 33)
        Me.Panel2.TabIndex = 13
        '
        'ComboBoxMax
        '
        Me.ComboBoxMax.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxMax.FormattingEnabled = True
        Me.ComboBoxMax.Location = New System.Drawing.Point(3, 7)
        Me.ComboBoxMax.Name = "ComboBoxMax"
        Me.ComboBoxMax.Size = New System.Drawing.Size(108, 21)
        Me.ComboBoxMax.TabIndex = 1
        '
        'TextBoxMax
        '
        Me.TextBoxMax.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.TextBoxMax.Location = New System.Drawing.Point(2, 7)
        Me.TextBoxMax.Name = "TextBoxMax"
        Me.TextBoxMax.Size = New System.Drawing.Size(109, 20)
        Me.TextBoxMax.TabIndex = 10
        Me.TextBoxMax.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.TextBoxTickP)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(139, 111)
        Me.Panel3.Margin = New System.Windows.Forms.Padding(1)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(148, 33)
        Me.Panel3.TabIndex = 13
        '
        'TextBoxTickP
        '
        Me.TextBoxTickP.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.TextBoxTickP.Location = New System.Drawing.Point(3, 7)
        Me.TextBoxTickP.Name = "TextBoxTickP"
        Me.TextBoxTickP.Size = New System.Drawing.Size(108, 20)
        Me.TextBoxTickP.TabIndex = 10
        Me.TextBoxTickP.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.TextBoxTickS)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(139, 146)
        Me.Panel4.Margin = New System.Windows.Forms.Padding(1)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(148, 33)
        Me.Panel4.TabIndex = 13
        '
        'TextBoxTickS
        '
        Me.TextBoxTickS.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.TextBoxTickS.Location = New System.Drawing.Point(3, 7)
        Me.TextBoxTickS.Name = "TextBoxTickS"
        Me.TextBoxTickS.Size = New System.Drawing.Size(108, 20)
        Me.TextBoxTickS.TabIndex = 10
        Me.TextBoxTickS.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CheckBoxReverseOrder
        '
        Me.CheckBoxReverseOrder.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.CheckBoxReverseOrder.AutoSize = True
        Me.CheckBoxReverseOrder.Location = New System.Drawing.Point(3, 196)
        Me.CheckBoxReverseOrder.Name = "CheckBoxReverseOrder"
        Me.CheckBoxReverseOrder.Size = New System.Drawing.Size(132, 17)
        Me.CheckBoxReverseOrder.TabIndex = 14
        Me.CheckBoxReverseOrder.Text = "Valori in Ordine Inverso"
        Me.CheckBoxReverseOrder.UseVisualStyleBackColor = True
        '
        'LabelScala
        '
        Me.LabelScala.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelScala.AutoSize = True
        Me.TableLayoutPanel2.SetColumnSpan(Me.LabelScala, 2)
        Me.LabelScala.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelScala.ForeColor = System.Drawing.Color.DarkRed
        Me.LabelScala.Location = New System.Drawing.Point(3, 12)
        Me.LabelScala.Name = "LabelScala"
        Me.LabelScala.Size = New System.Drawing.Size(79, 16)
        Me.LabelScala.TabIndex = 15
        Me.LabelScala.Text = "LabelTipo"
        '
        'ButtonApplicaValori
        '
        Me.ButtonApplicaValori.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.ButtonApplicaValori.Image = My.Resources.Resources.BitmapResource14
        Me.ButtonApplicaValori.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonApplicaValori.Location = New System.Drawing.Point(303, 92)
        Me.ButtonApplicaValori.Margin = New System.Windows.Forms.Padding(15, 3, 3, 3)
        Me.ButtonApplicaValori.Name = "ButtonApplicaValori"
        Me.TableLayoutPanel2.SetRowSpan(Me.ButtonApplicaValori, 2)
        Me.ButtonApplicaValori.Size = New System.Drawing.Size(116, 36)
        Me.ButtonApplicaValori.TabIndex = 12
        Me.ButtonApplicaValori.Text = "Applica Valori"
        Me.ButtonApplicaValori.UseVisualStyleBackColor = True
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.TableLayoutPanel3)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(492, 294)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "TabPage3"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.ColumnCount = 1
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.Controls.Add(Me.LabelNumero, 0, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.UsrFormatoNum1, 0, 1)
        Me.TableLayoutPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 2
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(486, 288)
        Me.TableLayoutPanel3.TabIndex = 10
        '
        'LabelNumero
        '
        Me.LabelNumero.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelNumero.AutoSize = True
        Me.LabelNumero.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelNumero.ForeColor = System.Drawing.Color.DarkRed
        Me.LabelNumero.Location = New System.Drawing.Point(3, 12)
        Me.LabelNumero.Name = "LabelNumero"
        Me.LabelNumero.Size = New System.Drawing.Size(79, 16)
        Me.LabelNumero.TabIndex = 16
        Me.LabelNumero.Text = "LabelTipo"
        '
        'UsrFormatoNum1
        '
        Me.UsrFormatoNum1.BackColor = System.Drawing.Color.Transparent
        Me.UsrFormatoNum1.Formato = Nothing
        Me.UsrFormatoNum1.Location = New System.Drawing.Point(3, 43)
        Me.UsrFormatoNum1.MinimumSize = New System.Drawing.Size(220, 110)
        Me.UsrFormatoNum1.Name = "UsrFormatoNum1"
        Me.UsrFormatoNum1.Size = New System.Drawing.Size(359, 130)
        Me.UsrFormatoNum1.TabIndex = 9
        '
        'UsrAsse
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.TabControl1)
        Me.MinimumSize = New System.Drawing.Size(500, 320)
        Me.Name = "UsrAsse"
        Me.Size = New System.Drawing.Size(500, 320)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.TableLayoutPanel3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ButtonColoreTitolo As System.Windows.Forms.Button
    Friend WithEvents ButtonMofificaStileTitolo As System.Windows.Forms.Button
    Friend WithEvents LabelDescrStileTitolo As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextBoxTitolo As System.Windows.Forms.TextBox
    Friend WithEvents CheckBoxTitolo As System.Windows.Forms.CheckBox
    Friend WithEvents LabelTipo As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents ButtonColoreEtichette As System.Windows.Forms.Button
    Friend WithEvents LabelDescrStileEtichette As System.Windows.Forms.Label
    Friend WithEvents ButtonModificaStileEtichette As System.Windows.Forms.Button
    Friend WithEvents FontDialog1 As System.Windows.Forms.FontDialog
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TextBoxMin As System.Windows.Forms.TextBox
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TextBoxMax As System.Windows.Forms.TextBox
    Friend WithEvents UsrFormatoNum1 As DormeTo.Hydrology.Common.HydrologicGraph.UserControls.UsrFormatoNum
    Friend WithEvents TextBoxTickP As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TextBoxTickS As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ButtonApplicaValori As System.Windows.Forms.Button
    Friend WithEvents ComboBoxMin As System.Windows.Forms.ComboBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents ComboBoxMax As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBoxEtichette As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBoxTickP As System.Windows.Forms.CheckBox
    Friend WithEvents ButtonColoreTickP As System.Windows.Forms.Button
    Friend WithEvents CheckBoxTickS As System.Windows.Forms.CheckBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents PanelEsTickP As System.Windows.Forms.Panel
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents PanelEsTickS As System.Windows.Forms.Panel
    Friend WithEvents ButtonColoreTickS As System.Windows.Forms.Button
    Friend WithEvents CheckBoxReverseOrder As System.Windows.Forms.CheckBox
    Friend WithEvents LabelScala As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents LabelNumero As System.Windows.Forms.Label
    Private WithEvents TabControl1 As System.Windows.Forms.TabControl

End Class
End Namespace
