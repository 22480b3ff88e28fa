Namespace UserControls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class OpzGrafico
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
        Me.DisegnaTitoloCheckBox = New System.Windows.Forms.CheckBox()
        Me.DisegnaLegendaCheckBox = New System.Windows.Forms.CheckBox()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.ResetButton = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TitoloLegendaTextBox = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TitoloAsseXTextBox = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TitoloAsseYTextBox = New System.Windows.Forms.TextBox()
        Me.GrigliaXpCheckBox = New System.Windows.Forms.CheckBox()
        Me.GrigliaXsCheckBox = New System.Windows.Forms.CheckBox()
        Me.GrigliaYpCheckBox = New System.Windows.Forms.CheckBox()
        Me.GrigliaYsCheckBox = New System.Windows.Forms.CheckBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TitoloAsseY2TextBox = New System.Windows.Forms.TextBox()
        Me.TracciaEtichetteY2CheckBox = New System.Windows.Forms.CheckBox()
        Me.DisegnaTitoloAsseY2CheckBox = New System.Windows.Forms.CheckBox()
        Me.DisegnaTitoloAsseYCheckBox = New System.Windows.Forms.CheckBox()
        Me.TracciaEtichetteYCheckBox = New System.Windows.Forms.CheckBox()
        Me.DisegnaTitoloAsseXCheckBox = New System.Windows.Forms.CheckBox()
        Me.TracciaEtichetteXCheckBox = New System.Windows.Forms.CheckBox()
        Me.DisegnaTitoloLegendaCheckBox = New System.Windows.Forms.CheckBox()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'DisegnaTitoloCheckBox
        '
        Me.DisegnaTitoloCheckBox.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.DisegnaTitoloCheckBox.AutoSize = True
        Me.DisegnaTitoloCheckBox.Location = New System.Drawing.Point(3, 23)
        Me.DisegnaTitoloCheckBox.Name = "DisegnaTitoloCheckBox"
        Me.DisegnaTitoloCheckBox.Size = New System.Drawing.Size(122, 17)
        Me.DisegnaTitoloCheckBox.TabIndex = 1
        Me.DisegnaTitoloCheckBox.Text = My.Resources.OpzGrafico_uh
        Me.DisegnaTitoloCheckBox.UseVisualStyleBackColor = True
        '
        'DisegnaLegendaCheckBox
        '
        Me.DisegnaLegendaCheckBox.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.DisegnaLegendaCheckBox.AutoSize = True
        Me.DisegnaLegendaCheckBox.Location = New System.Drawing.Point(3, 117)
        Me.DisegnaLegendaCheckBox.Name = "DisegnaLegendaCheckBox"
        Me.DisegnaLegendaCheckBox.Size = New System.Drawing.Size(141, 17)
        Me.DisegnaLegendaCheckBox.TabIndex = 1
        Me.DisegnaLegendaCheckBox.Text = My.Resources.OpzGrafico_ui
        Me.DisegnaLegendaCheckBox.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.AutoScroll = True
        Me.TableLayoutPanel1.ColumnCount = 3
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel1.Controls.Add(Me.ResetButton, 0, 22)
        Me.TableLayoutPanel1.Controls.Add(Me.DisegnaLegendaCheckBox, 0, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.DisegnaTitoloCheckBox, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label2, 0, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.TitoloLegendaTextBox, 1, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.Label3, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label4, 0, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.Label5, 0, 10)
        Me.TableLayoutPanel1.Controls.Add(Me.Label6, 0, 11)
        Me.TableLayoutPanel1.Controls.Add(Me.TitoloAsseXTextBox, 1, 11)
        Me.TableLayoutPanel1.Controls.Add(Me.Label7, 0, 14)
        Me.TableLayoutPanel1.Controls.Add(Me.Label8, 0, 15)
        Me.TableLayoutPanel1.Controls.Add(Me.TitoloAsseYTextBox, 1, 15)
        Me.TableLayoutPanel1.Controls.Add(Me.GrigliaXpCheckBox, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.GrigliaXsCheckBox, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.GrigliaYpCheckBox, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.GrigliaYsCheckBox, 1, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Label9, 0, 18)
        Me.TableLayoutPanel1.Controls.Add(Me.Label10, 0, 19)
        Me.TableLayoutPanel1.Controls.Add(Me.TitoloAsseY2TextBox, 1, 19)
        Me.TableLayoutPanel1.Controls.Add(Me.TracciaEtichetteY2CheckBox, 0, 20)
        Me.TableLayoutPanel1.Controls.Add(Me.DisegnaTitoloAsseY2CheckBox, 1, 20)
        Me.TableLayoutPanel1.Controls.Add(Me.DisegnaTitoloAsseYCheckBox, 1, 16)
        Me.TableLayoutPanel1.Controls.Add(Me.TracciaEtichetteYCheckBox, 0, 16)
        Me.TableLayoutPanel1.Controls.Add(Me.DisegnaTitoloAsseXCheckBox, 1, 12)
        Me.TableLayoutPanel1.Controls.Add(Me.TracciaEtichetteXCheckBox, 0, 12)
        Me.TableLayoutPanel1.Controls.Add(Me.DisegnaTitoloLegendaCheckBox, 1, 8)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.MinimumSize = New System.Drawing.Size(394, 456)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 23
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 5.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 5.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 5.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 5.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(400, 464)
        Me.TableLayoutPanel1.TabIndex = 2
        '
        'ResetButton
        '
        Me.ResetButton.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.TableLayoutPanel1.SetColumnSpan(Me.ResetButton, 3)
        Me.ResetButton.Location = New System.Drawing.Point(3, 437)
        Me.ResetButton.Name = "ResetButton"
        Me.ResetButton.Size = New System.Drawing.Size(136, 23)
        Me.ResetButton.TabIndex = 17
        Me.ResetButton.Text = My.Resources.OpzGrafico_catBONIFICA
        Me.ResetButton.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(3, 143)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(126, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = My.Resources.OpzGrafico_uo
        '
        'TitoloLegendaTextBox
        '
        Me.TitoloLegendaTextBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TitoloLegendaTextBox.Location = New System.Drawing.Point(178, 140)
        Me.TitoloLegendaTextBox.Name = "TitoloLegendaTextBox"
        Me.TitoloLegendaTextBox.Size = New System.Drawing.Size(200, 20)
        Me.TitoloLegendaTextBox.TabIndex = 0
        '
        'Label3
        '
        Me.Label3.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label3.AutoSize = True
        Me.TableLayoutPanel1.SetColumnSpan(Me.Label3, 2)
        Me.Label3.Font = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(3, 3)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(107, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Grandezza Font:"
        '
        'Label4
        '
        Me.Label4.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label4.AutoSize = True
        Me.TableLayoutPanel1.SetColumnSpan(Me.Label4, 2)
        Me.Label4.Font = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(3, 97)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(107, 13)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "Assex Titolo Principale"
        '
        'Label5
        '
        Me.Label5.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label5.AutoSize = True
        Me.TableLayoutPanel1.SetColumnSpan(Me.Label5, 2)
        Me.Label5.Font = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(3, 194)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(134, 13)
        Me.Label5.TabIndex = 2
        Me.Label5.Text = My.Resources.OpzGrafico_uF
        '
        'Label6
        '
        Me.Label6.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(3, 217)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(110, 13)
        Me.Label6.TabIndex = 1
        Me.Label6.Text = "Titolo"
        '
        'TitoloAsseXTextBox
        '
        Me.TitoloAsseXTextBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TitoloAsseXTextBox.Location = New System.Drawing.Point(178, 214)
        Me.TitoloAsseXTextBox.Name = "TitoloAsseXTextBox"
        Me.TitoloAsseXTextBox.Size = New System.Drawing.Size(200, 20)
        Me.TitoloAsseXTextBox.TabIndex = 0
        '
        'Label7
        '
        Me.Label7.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label7.AutoSize = True
        Me.TableLayoutPanel1.SetColumnSpan(Me.Label7, 2)
        Me.Label7.Font = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(3, 268)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(138, 13)
        Me.Label7.TabIndex = 2
        Me.Label7.Text = "Assey Titolo Principale"
        '
        'Label8
        '
        Me.Label8.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(3, 291)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(110, 13)
        Me.Label8.TabIndex = 1
        Me.Label8.Text = "Titolo"
        '
        'TitoloAsseYTextBox
        '
        Me.TitoloAsseYTextBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TitoloAsseYTextBox.Location = New System.Drawing.Point(178, 288)
        Me.TitoloAsseYTextBox.Name = "TitoloAsseYTextBox"
        Me.TitoloAsseYTextBox.Size = New System.Drawing.Size(200, 20)
        Me.TitoloAsseYTextBox.TabIndex = 0
        '
        'GrigliaXpCheckBox
        '
        Me.GrigliaXpCheckBox.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.GrigliaXpCheckBox.AutoSize = True
        Me.GrigliaXpCheckBox.Location = New System.Drawing.Point(3, 46)
        Me.GrigliaXpCheckBox.Name = "GrigliaXpCheckBox"
        Me.GrigliaXpCheckBox.Size = New System.Drawing.Size(166, 17)
        Me.GrigliaXpCheckBox.TabIndex = 1
        Me.GrigliaXpCheckBox.Text = My.Resources.OpzGrafico_uJ
        Me.GrigliaXpCheckBox.UseVisualStyleBackColor = True
        '
        'GrigliaXsCheckBox
        '
        Me.GrigliaXsCheckBox.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.GrigliaXsCheckBox.AutoSize = True
        Me.GrigliaXsCheckBox.Location = New System.Drawing.Point(178, 46)
        Me.GrigliaXsCheckBox.Name = "GrigliaXsCheckBox"
        Me.GrigliaXsCheckBox.Size = New System.Drawing.Size(173, 17)
        Me.GrigliaXsCheckBox.TabIndex = 1
        Me.GrigliaXsCheckBox.Text = My.Resources.OpzGrafico_cR
        Me.GrigliaXsCheckBox.UseVisualStyleBackColor = True
        '
        'GrigliaYpCheckBox
        '
        Me.GrigliaYpCheckBox.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.GrigliaYpCheckBox.AutoSize = True
        Me.GrigliaYpCheckBox.Location = New System.Drawing.Point(3, 69)
        Me.GrigliaYpCheckBox.Name = "GrigliaYpCheckBox"
        Me.GrigliaYpCheckBox.Size = New System.Drawing.Size(169, 17)
        Me.GrigliaYpCheckBox.TabIndex = 1
        Me.GrigliaYpCheckBox.Text = My.Resources.OpzGrafico_uK
        Me.GrigliaYpCheckBox.UseVisualStyleBackColor = True
        '
        'GrigliaYsCheckBox
        '
        Me.GrigliaYsCheckBox.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.GrigliaYsCheckBox.AutoSize = True
        Me.GrigliaYsCheckBox.Location = New System.Drawing.Point(178, 69)
        Me.GrigliaYsCheckBox.Name = "GrigliaYsCheckBox"
        Me.GrigliaYsCheckBox.Size = New System.Drawing.Size(176, 17)
        Me.GrigliaYsCheckBox.TabIndex = 1
        Me.GrigliaYsCheckBox.Text = My.Resources.OpzGrafico_co
        Me.GrigliaYsCheckBox.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label9.AutoSize = True
        Me.TableLayoutPanel1.SetColumnSpan(Me.Label9, 2)
        Me.Label9.Font = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(3, 342)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(204, 13)
        Me.Label9.TabIndex = 2
        Me.Label9.Text = "Assey2 Titolo Principale"
        '
        'Label10
        '
        Me.Label10.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(3, 365)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(110, 13)
        Me.Label10.TabIndex = 1
        Me.Label10.Text = "Titolo"
        '
        'TitoloAsseY2TextBox
        '
        Me.TitoloAsseY2TextBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TitoloAsseY2TextBox.Location = New System.Drawing.Point(178, 362)
        Me.TitoloAsseY2TextBox.Name = "TitoloAsseY2TextBox"
        Me.TitoloAsseY2TextBox.Size = New System.Drawing.Size(200, 20)
        Me.TitoloAsseY2TextBox.TabIndex = 0
        '
        'TracciaEtichetteY2CheckBox
        '
        Me.TracciaEtichetteY2CheckBox.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.TracciaEtichetteY2CheckBox.AutoSize = True
        Me.TracciaEtichetteY2CheckBox.Location = New System.Drawing.Point(3, 388)
        Me.TracciaEtichetteY2CheckBox.Name = "TracciaEtichetteY2CheckBox"
        Me.TracciaEtichetteY2CheckBox.Size = New System.Drawing.Size(131, 17)
        Me.TracciaEtichetteY2CheckBox.TabIndex = 1
        Me.TracciaEtichetteY2CheckBox.Text = My.Resources.OpzGrafico_uI
        Me.TracciaEtichetteY2CheckBox.UseVisualStyleBackColor = True
        '
        'DisegnaTitoloAsseY2CheckBox
        '
        Me.DisegnaTitoloAsseY2CheckBox.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.DisegnaTitoloAsseY2CheckBox.AutoSize = True
        Me.DisegnaTitoloAsseY2CheckBox.Location = New System.Drawing.Point(178, 388)
        Me.DisegnaTitoloAsseY2CheckBox.Name = "DisegnaTitoloAsseY2CheckBox"
        Me.DisegnaTitoloAsseY2CheckBox.Size = New System.Drawing.Size(112, 17)
        Me.DisegnaTitoloAsseY2CheckBox.TabIndex = 1
        Me.DisegnaTitoloAsseY2CheckBox.Text = My.Resources.OpzGrafico_ua
        Me.DisegnaTitoloAsseY2CheckBox.UseVisualStyleBackColor = True
        '
        'DisegnaTitoloAsseYCheckBox
        '
        Me.DisegnaTitoloAsseYCheckBox.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.DisegnaTitoloAsseYCheckBox.AutoSize = True
        Me.DisegnaTitoloAsseYCheckBox.Location = New System.Drawing.Point(178, 314)
        Me.DisegnaTitoloAsseYCheckBox.Name = "DisegnaTitoloAsseYCheckBox"
        Me.DisegnaTitoloAsseYCheckBox.Size = New System.Drawing.Size(112, 17)
        Me.DisegnaTitoloAsseYCheckBox.TabIndex = 1
        Me.DisegnaTitoloAsseYCheckBox.Text = My.Resources.OpzGrafico_ua
        Me.DisegnaTitoloAsseYCheckBox.UseVisualStyleBackColor = True
        '
        'TracciaEtichetteYCheckBox
        '
        Me.TracciaEtichetteYCheckBox.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.TracciaEtichetteYCheckBox.AutoSize = True
        Me.TracciaEtichetteYCheckBox.Location = New System.Drawing.Point(3, 314)
        Me.TracciaEtichetteYCheckBox.Name = "TracciaEtichetteYCheckBox"
        Me.TracciaEtichetteYCheckBox.Size = New System.Drawing.Size(131, 17)
        Me.TracciaEtichetteYCheckBox.TabIndex = 1
        Me.TracciaEtichetteYCheckBox.Text = My.Resources.OpzGrafico_uI
        Me.TracciaEtichetteYCheckBox.UseVisualStyleBackColor = True
        '
        'DisegnaTitoloAsseXCheckBox
        '
        Me.DisegnaTitoloAsseXCheckBox.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.DisegnaTitoloAsseXCheckBox.AutoSize = True
        Me.DisegnaTitoloAsseXCheckBox.Location = New System.Drawing.Point(178, 240)
        Me.DisegnaTitoloAsseXCheckBox.Name = "DisegnaTitoloAsseXCheckBox"
        Me.DisegnaTitoloAsseXCheckBox.Size = New System.Drawing.Size(112, 17)
        Me.DisegnaTitoloAsseXCheckBox.TabIndex = 1
        Me.DisegnaTitoloAsseXCheckBox.Text = My.Resources.OpzGrafico_ua
        Me.DisegnaTitoloAsseXCheckBox.UseVisualStyleBackColor = True
        '
        'TracciaEtichetteXCheckBox
        '
        Me.TracciaEtichetteXCheckBox.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.TracciaEtichetteXCheckBox.AutoSize = True
        Me.TracciaEtichetteXCheckBox.Location = New System.Drawing.Point(3, 240)
        Me.TracciaEtichetteXCheckBox.Name = "TracciaEtichetteXCheckBox"
        Me.TracciaEtichetteXCheckBox.Size = New System.Drawing.Size(131, 17)
        Me.TracciaEtichetteXCheckBox.TabIndex = 1
        Me.TracciaEtichetteXCheckBox.Text = My.Resources.OpzGrafico_uI
        Me.TracciaEtichetteXCheckBox.UseVisualStyleBackColor = True
        '
        'DisegnaTitoloLegendaCheckBox
        '
        Me.DisegnaTitoloLegendaCheckBox.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.DisegnaTitoloLegendaCheckBox.AutoSize = True
        Me.DisegnaTitoloLegendaCheckBox.Location = New System.Drawing.Point(178, 166)
        Me.DisegnaTitoloLegendaCheckBox.Name = "DisegnaTitoloLegendaCheckBox"
        Me.DisegnaTitoloLegendaCheckBox.Size = New System.Drawing.Size(128, 17)
        Me.DisegnaTitoloLegendaCheckBox.TabIndex = 1
        Me.DisegnaTitoloLegendaCheckBox.Text = My.Resources.OpzGrafico_ce
        Me.DisegnaTitoloLegendaCheckBox.UseVisualStyleBackColor = True
        '
        'OpzGrafico
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.HelpProvider1.SetHelpKeyword(Me, "40BRE_GRAFICI.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.MinimumSize = New System.Drawing.Size(400, 464)
        Me.Name = "OpzGrafico"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.Size = New System.Drawing.Size(400, 464)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents DisegnaTitoloCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents DisegnaLegendaCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TitoloLegendaTextBox As System.Windows.Forms.TextBox
    Friend WithEvents DisegnaTitoloLegendaCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TitoloAsseXTextBox As System.Windows.Forms.TextBox
    Friend WithEvents DisegnaTitoloAsseXCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents TracciaEtichetteXCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TitoloAsseYTextBox As System.Windows.Forms.TextBox
    Friend WithEvents DisegnaTitoloAsseYCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents TracciaEtichetteYCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents GrigliaXpCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents GrigliaXsCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents GrigliaYpCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents GrigliaYsCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TitoloAsseY2TextBox As System.Windows.Forms.TextBox
    Friend WithEvents DisegnaTitoloAsseY2CheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents TracciaEtichetteY2CheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents ResetButton As System.Windows.Forms.Button
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider

End Class
End Namespace
