Namespace UserControls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class OpzDefaultValue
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
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.ResetButton = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.MVRadioButton = New System.Windows.Forms.RadioButton
        Me.MomentiRadioButton = New System.Windows.Forms.RadioButton
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.IntervalloNumericUpDown = New System.Windows.Forms.NumericUpDown
        Me.RNumericUpDown = New System.Windows.Forms.NumericUpDown
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.TipoPluvComboBox = New System.Windows.Forms.ComboBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.NumericUpDownCN = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDownIA = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDownDt = New System.Windows.Forms.NumericUpDown
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.NumericUpDownDimMinimaSerie = New System.Windows.Forms.NumericUpDown
        Me.TableLayoutPanel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.IntervalloNumericUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RNumericUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        CType(Me.NumericUpDownCN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownIA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownDt, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        CType(Me.NumericUpDownDimMinimaSerie, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.ResetButton, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.GroupBox1, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.GroupBox2, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.GroupBox3, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.GroupBox4, 0, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.MinimumSize = New System.Drawing.Size(293, 379)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 5
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(299, 421)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'ResetButton
        '
        Me.ResetButton.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.TableLayoutPanel1.SetColumnSpan(Me.ResetButton, 3)
        Me.ResetButton.Location = New System.Drawing.Point(3, 394)
        Me.ResetButton.Name = "ResetButton"
        Me.ResetButton.Size = New System.Drawing.Size(136, 23)
        Me.ResetButton.TabIndex = 18
        Me.ResetButton.Text = "Ripristina"
        Me.ResetButton.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.MVRadioButton)
        Me.GroupBox1.Controls.Add(Me.MomentiRadioButton)
        Me.GroupBox1.Location = New System.Drawing.Point(3, 53)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(280, 72)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Metodo parametri distribuzione tempi di ritorno"
        '
        'MVRadioButton
        '
        Me.MVRadioButton.AutoSize = True
        Me.MVRadioButton.Location = New System.Drawing.Point(21, 43)
        Me.MVRadioButton.Name = "MVRadioButton"
        Me.MVRadioButton.Size = New System.Drawing.Size(140, 17)
        Me.MVRadioButton.TabIndex = 0
        Me.MVRadioButton.TabStop = True
        Me.MVRadioButton.Text = "Massima Verosimiglianza"
        Me.MVRadioButton.UseVisualStyleBackColor = True
        '
        'MomentiRadioButton
        '
        Me.MomentiRadioButton.AutoSize = True
        Me.MomentiRadioButton.Location = New System.Drawing.Point(21, 20)
        Me.MomentiRadioButton.Name = "MomentiRadioButton"
        Me.MomentiRadioButton.Size = New System.Drawing.Size(65, 17)
        Me.MomentiRadioButton.TabIndex = 0
        Me.MomentiRadioButton.TabStop = True
        Me.MomentiRadioButton.Text = "Momenti"
        Me.MomentiRadioButton.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.IntervalloNumericUpDown)
        Me.GroupBox2.Controls.Add(Me.RNumericUpDown)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.TipoPluvComboBox)
        Me.GroupBox2.Location = New System.Drawing.Point(3, 131)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(280, 129)
        Me.GroupBox2.TabIndex = 19
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Serie tempi critici Monte Carlo"
        '
        'IntervalloNumericUpDown
        '
        Me.IntervalloNumericUpDown.Location = New System.Drawing.Point(198, 96)
        Me.IntervalloNumericUpDown.Maximum = New Decimal(New Integer() {180, 0, 0, 0})
        Me.IntervalloNumericUpDown.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.IntervalloNumericUpDown.Name = "IntervalloNumericUpDown"
        Me.IntervalloNumericUpDown.Size = New System.Drawing.Size(76, 20)
        Me.IntervalloNumericUpDown.TabIndex = 27
        Me.IntervalloNumericUpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.IntervalloNumericUpDown.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'RNumericUpDown
        '
        Me.RNumericUpDown.DecimalPlaces = 1
        Me.RNumericUpDown.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.RNumericUpDown.Location = New System.Drawing.Point(198, 70)
        Me.RNumericUpDown.Maximum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.RNumericUpDown.Name = "RNumericUpDown"
        Me.RNumericUpDown.Size = New System.Drawing.Size(76, 20)
        Me.RNumericUpDown.TabIndex = 23
        Me.RNumericUpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 98)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(169, 13)
        Me.Label3.TabIndex = 22
        Me.Label3.Text = "Dt Idrogramma (s)"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 72)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(167, 13)
        Me.Label2.TabIndex = 22
        Me.Label2.Text = "Forma discretizzazione pluviogramma"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(193, 13)
        Me.Label1.TabIndex = 22
        Me.Label1.Text = "Giorni autocorrelati reali R (Chicago)"
        '
        'TipoPluvComboBox
        '
        Me.TipoPluvComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.TipoPluvComboBox.Items.AddRange(New Object() {"Rettangolare", "Triangolare", "Triangolare arretrato3", "Chicago0.3", "Chicago0.25"})
        Me.TipoPluvComboBox.Location = New System.Drawing.Point(9, 38)
        Me.TipoPluvComboBox.Name = "TipoPluvComboBox"
        Me.TipoPluvComboBox.Size = New System.Drawing.Size(183, 21)
        Me.TipoPluvComboBox.TabIndex = 21
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.NumericUpDownCN)
        Me.GroupBox3.Controls.Add(Me.NumericUpDownIA)
        Me.GroupBox3.Controls.Add(Me.NumericUpDownDt)
        Me.GroupBox3.Controls.Add(Me.Label7)
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Controls.Add(Me.Label6)
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Location = New System.Drawing.Point(3, 266)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(280, 122)
        Me.GroupBox3.TabIndex = 20
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Impostazioni SCS"
        '
        'NumericUpDownCN
        '
        Me.NumericUpDownCN.DecimalPlaces = 1
        Me.NumericUpDownCN.Location = New System.Drawing.Point(198, 92)
        Me.NumericUpDownCN.Name = "NumericUpDownCN"
        Me.NumericUpDownCN.Size = New System.Drawing.Size(76, 20)
        Me.NumericUpDownCN.TabIndex = 44
        Me.NumericUpDownCN.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'NumericUpDownIA
        '
        Me.NumericUpDownIA.DecimalPlaces = 1
        Me.NumericUpDownIA.Location = New System.Drawing.Point(198, 66)
        Me.NumericUpDownIA.Maximum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.NumericUpDownIA.Name = "NumericUpDownIA"
        Me.NumericUpDownIA.Size = New System.Drawing.Size(76, 20)
        Me.NumericUpDownIA.TabIndex = 43
        Me.NumericUpDownIA.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'NumericUpDownDt
        '
        Me.NumericUpDownDt.Location = New System.Drawing.Point(198, 17)
        Me.NumericUpDownDt.Maximum = New Decimal(New Integer() {60, 0, 0, 0})
        Me.NumericUpDownDt.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDownDt.Name = "NumericUpDownDt"
        Me.NumericUpDownDt.Size = New System.Drawing.Size(76, 20)
        Me.NumericUpDownDt.TabIndex = 42
        Me.NumericUpDownDt.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NumericUpDownDt.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(6, 94)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(78, 13)
        Me.Label7.TabIndex = 22
        Me.Label7.Text = "Dt Serie Precipitazioni SCS (min)"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(6, 68)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(118, 13)
        Me.Label5.TabIndex = 22
        Me.Label5.Text = "SCS (mm) Ia"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(6, 48)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(100, 13)
        Me.Label6.TabIndex = 22
        Me.Label6.Text = "SCS Numero di curva CN"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(6, 19)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(137, 13)
        Me.Label4.TabIndex = 22
        Me.Label4.Text = "Dt Serie Precipitazioni (min)"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label8)
        Me.GroupBox4.Controls.Add(Me.NumericUpDownDimMinimaSerie)
        Me.GroupBox4.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(280, 44)
        Me.GroupBox4.TabIndex = 21
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Dati"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(6, 20)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(125, 13)
        Me.Label8.TabIndex = 22
        Me.Label8.Text = "Dimensione minima serie"
        '
        'NumericUpDownDimMinimaSerie
        '
        Me.NumericUpDownDimMinimaSerie.Location = New System.Drawing.Point(198, 18)
        Me.NumericUpDownDimMinimaSerie.Maximum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.NumericUpDownDimMinimaSerie.Minimum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.NumericUpDownDimMinimaSerie.Name = "NumericUpDownDimMinimaSerie"
        Me.NumericUpDownDimMinimaSerie.Size = New System.Drawing.Size(76, 20)
        Me.NumericUpDownDimMinimaSerie.TabIndex = 42
        Me.NumericUpDownDimMinimaSerie.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NumericUpDownDimMinimaSerie.Value = New Decimal(New Integer() {5, 0, 0, 0})
        '
        'OpzDefaultValue
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.HelpProvider1.SetHelpKeyword(Me, "")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.MinimumSize = New System.Drawing.Size(298, 387)
        Me.Name = "OpzDefaultValue"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.Size = New System.Drawing.Size(299, 421)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.IntervalloNumericUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RNumericUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.NumericUpDownCN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownIA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownDt, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.NumericUpDownDimMinimaSerie, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents MVRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents MomentiRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents ResetButton As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents TipoPluvComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents RNumericUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents IntervalloNumericUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents NumericUpDownDt As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDownIA As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDownCN As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDownDimMinimaSerie As System.Windows.Forms.NumericUpDown

End Class
End Namespace
