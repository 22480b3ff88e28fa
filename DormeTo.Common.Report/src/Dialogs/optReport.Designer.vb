Namespace Dialogs
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class optReport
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
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.MargSupNumericUpDown = New System.Windows.Forms.NumericUpDown
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.MargInfNumericUpDown = New System.Windows.Forms.NumericUpDown
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.MargDxNumericUpDown = New System.Windows.Forms.NumericUpDown
        Me.MargSxNumericUpDown = New System.Windows.Forms.NumericUpDown
        Me.ResetButton = New System.Windows.Forms.Button
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.ComboBoxFont = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.NormaleNumericUpDown = New System.Windows.Forms.NumericUpDown
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Titolo4NumericUpDown = New System.Windows.Forms.NumericUpDown
        Me.Titolo3NumericUpDown = New System.Windows.Forms.NumericUpDown
        Me.Titolo2NumericUpDown = New System.Windows.Forms.NumericUpDown
        Me.Titolo1NumericUpDown = New System.Windows.Forms.NumericUpDown
        Me.TableLayoutPanel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.MargSupNumericUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MargInfNumericUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MargDxNumericUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MargSxNumericUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.NormaleNumericUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Titolo4NumericUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Titolo3NumericUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Titolo2NumericUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Titolo1NumericUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.GroupBox1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.GroupBox2, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.GroupBox3, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.ResetButton, 0, 3)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.MinimumSize = New System.Drawing.Size(306, 337)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 4
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 30.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(316, 409)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.GroupBox1.Controls.Add(Me.MargSupNumericUpDown)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.MargInfNumericUpDown)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.MargDxNumericUpDown)
        Me.GroupBox1.Controls.Add(Me.MargSxNumericUpDown)
        Me.GroupBox1.Location = New System.Drawing.Point(3, 14)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(294, 84)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Margini"
        '
        'MargSupNumericUpDown
        '
        Me.MargSupNumericUpDown.DecimalPlaces = 1
        Me.MargSupNumericUpDown.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.MargSupNumericUpDown.Location = New System.Drawing.Point(68, 20)
        Me.MargSupNumericUpDown.Maximum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.MargSupNumericUpDown.Minimum = New Decimal(New Integer() {5, 0, 0, 65536})
        Me.MargSupNumericUpDown.Name = "MargSupNumericUpDown"
        Me.MargSupNumericUpDown.Size = New System.Drawing.Size(60, 20)
        Me.MargSupNumericUpDown.TabIndex = 0
        Me.MargSupNumericUpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.MargSupNumericUpDown.Value = New Decimal(New Integer() {3, 0, 0, 0})
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(7, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(55, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Superiore"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(164, 22)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(48, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Sinistra"
        '
        'MargInfNumericUpDown
        '
        Me.MargInfNumericUpDown.DecimalPlaces = 1
        Me.MargInfNumericUpDown.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.MargInfNumericUpDown.Location = New System.Drawing.Point(225, 20)
        Me.MargInfNumericUpDown.Maximum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.MargInfNumericUpDown.Minimum = New Decimal(New Integer() {5, 0, 0, 65536})
        Me.MargInfNumericUpDown.Name = "MargInfNumericUpDown"
        Me.MargInfNumericUpDown.Size = New System.Drawing.Size(60, 20)
        Me.MargInfNumericUpDown.TabIndex = 0
        Me.MargInfNumericUpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.MargInfNumericUpDown.Value = New Decimal(New Integer() {20, 0, 0, 65536})
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(164, 51)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(41, 13)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "Inferiore"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(7, 51)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(44, 13)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "Destra"
        '
        'MargDxNumericUpDown
        '
        Me.MargDxNumericUpDown.DecimalPlaces = 1
        Me.MargDxNumericUpDown.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.MargDxNumericUpDown.Location = New System.Drawing.Point(225, 49)
        Me.MargDxNumericUpDown.Maximum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.MargDxNumericUpDown.Minimum = New Decimal(New Integer() {5, 0, 0, 65536})
        Me.MargDxNumericUpDown.Name = "MargDxNumericUpDown"
        Me.MargDxNumericUpDown.Size = New System.Drawing.Size(60, 20)
        Me.MargDxNumericUpDown.TabIndex = 0
        Me.MargDxNumericUpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.MargDxNumericUpDown.Value = New Decimal(New Integer() {20, 0, 0, 65536})
        '
        'MargSxNumericUpDown
        '
        Me.MargSxNumericUpDown.DecimalPlaces = 1
        Me.MargSxNumericUpDown.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.MargSxNumericUpDown.Location = New System.Drawing.Point(68, 49)
        Me.MargSxNumericUpDown.Maximum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.MargSxNumericUpDown.Minimum = New Decimal(New Integer() {5, 0, 0, 65536})
        Me.MargSxNumericUpDown.Name = "MargSxNumericUpDown"
        Me.MargSxNumericUpDown.Size = New System.Drawing.Size(60, 20)
        Me.MargSxNumericUpDown.TabIndex = 0
        Me.MargSxNumericUpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.MargSxNumericUpDown.Value = New Decimal(New Integer() {25, 0, 0, 65536})
        '
        'ResetButton
        '
        Me.ResetButton.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.ResetButton.Location = New System.Drawing.Point(3, 381)
        Me.ResetButton.Name = "ResetButton"
        Me.ResetButton.Size = New System.Drawing.Size(136, 23)
        Me.ResetButton.TabIndex = 14
        Me.ResetButton.Text = "Ripristina valori standard"
        Me.ResetButton.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.GroupBox2.Controls.Add(Me.ComboBoxFont)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Location = New System.Drawing.Point(3, 122)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(294, 57)
        Me.GroupBox2.TabIndex = 15
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Font"
        '
        'ComboBoxFont
        '
        Me.ComboBoxFont.FormattingEnabled = True
        Me.ComboBoxFont.Items.AddRange(New Object() {"Helvetica", "Times", "Courier"})
        Me.ComboBoxFont.Location = New System.Drawing.Point(164, 19)
        Me.ComboBoxFont.Name = "ComboBoxFont"
        Me.ComboBoxFont.Size = New System.Drawing.Size(121, 21)
        Me.ComboBoxFont.TabIndex = 0
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(7, 22)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(74, 13)
        Me.Label5.TabIndex = 1
        Me.Label5.Text = "Famiglia Font"
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.GroupBox3.Controls.Add(Me.NormaleNumericUpDown)
        Me.GroupBox3.Controls.Add(Me.Label6)
        Me.GroupBox3.Controls.Add(Me.Label10)
        Me.GroupBox3.Controls.Add(Me.Label9)
        Me.GroupBox3.Controls.Add(Me.Label8)
        Me.GroupBox3.Controls.Add(Me.Label7)
        Me.GroupBox3.Controls.Add(Me.Titolo4NumericUpDown)
        Me.GroupBox3.Controls.Add(Me.Titolo3NumericUpDown)
        Me.GroupBox3.Controls.Add(Me.Titolo2NumericUpDown)
        Me.GroupBox3.Controls.Add(Me.Titolo1NumericUpDown)
        Me.GroupBox3.Location = New System.Drawing.Point(3, 200)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(294, 165)
        Me.GroupBox3.TabIndex = 16
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Misura caratteri"
        '
        'NormaleNumericUpDown
        '
        Me.NormaleNumericUpDown.DecimalPlaces = 1
        Me.NormaleNumericUpDown.Location = New System.Drawing.Point(228, 19)
        Me.NormaleNumericUpDown.Maximum = New Decimal(New Integer() {14, 0, 0, 0})
        Me.NormaleNumericUpDown.Minimum = New Decimal(New Integer() {8, 0, 0, 0})
        Me.NormaleNumericUpDown.Name = "NormaleNumericUpDown"
        Me.NormaleNumericUpDown.Size = New System.Drawing.Size(60, 20)
        Me.NormaleNumericUpDown.TabIndex = 0
        Me.NormaleNumericUpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.NormaleNumericUpDown.Value = New Decimal(New Integer() {8, 0, 0, 0})
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(7, 21)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(135, 13)
        Me.Label6.TabIndex = 1
        Me.Label6.Text = "Dimensione carattere 4"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(7, 125)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(125, 13)
        Me.Label10.TabIndex = 1
        Me.Label10.Text = "Dimensione carattere 3"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(7, 99)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(125, 13)
        Me.Label9.TabIndex = 1
        Me.Label9.Text = "Dimensione carattere 2"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(7, 73)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(125, 13)
        Me.Label8.TabIndex = 1
        Me.Label8.Text = "Dimensione carattere 1"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(7, 47)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(125, 13)
        Me.Label7.TabIndex = 1
        Me.Label7.Text = "Dimensione carattere testo"
        '
        'Titolo4NumericUpDown
        '
        Me.Titolo4NumericUpDown.DecimalPlaces = 1
        Me.Titolo4NumericUpDown.Location = New System.Drawing.Point(228, 123)
        Me.Titolo4NumericUpDown.Maximum = New Decimal(New Integer() {18, 0, 0, 0})
        Me.Titolo4NumericUpDown.Minimum = New Decimal(New Integer() {8, 0, 0, 0})
        Me.Titolo4NumericUpDown.Name = "Titolo4NumericUpDown"
        Me.Titolo4NumericUpDown.Size = New System.Drawing.Size(60, 20)
        Me.Titolo4NumericUpDown.TabIndex = 0
        Me.Titolo4NumericUpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Titolo4NumericUpDown.Value = New Decimal(New Integer() {8, 0, 0, 0})
        '
        'Titolo3NumericUpDown
        '
        Me.Titolo3NumericUpDown.DecimalPlaces = 1
        Me.Titolo3NumericUpDown.Location = New System.Drawing.Point(228, 97)
        Me.Titolo3NumericUpDown.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.Titolo3NumericUpDown.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.Titolo3NumericUpDown.Name = "Titolo3NumericUpDown"
        Me.Titolo3NumericUpDown.Size = New System.Drawing.Size(60, 20)
        Me.Titolo3NumericUpDown.TabIndex = 0
        Me.Titolo3NumericUpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Titolo3NumericUpDown.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'Titolo2NumericUpDown
        '
        Me.Titolo2NumericUpDown.DecimalPlaces = 1
        Me.Titolo2NumericUpDown.Location = New System.Drawing.Point(228, 71)
        Me.Titolo2NumericUpDown.Maximum = New Decimal(New Integer() {22, 0, 0, 0})
        Me.Titolo2NumericUpDown.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.Titolo2NumericUpDown.Name = "Titolo2NumericUpDown"
        Me.Titolo2NumericUpDown.Size = New System.Drawing.Size(60, 20)
        Me.Titolo2NumericUpDown.TabIndex = 0
        Me.Titolo2NumericUpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Titolo2NumericUpDown.Value = New Decimal(New Integer() {12, 0, 0, 0})
        '
        'Titolo1NumericUpDown
        '
        Me.Titolo1NumericUpDown.DecimalPlaces = 1
        Me.Titolo1NumericUpDown.Location = New System.Drawing.Point(228, 45)
        Me.Titolo1NumericUpDown.Maximum = New Decimal(New Integer() {24, 0, 0, 0})
        Me.Titolo1NumericUpDown.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.Titolo1NumericUpDown.Name = "Titolo1NumericUpDown"
        Me.Titolo1NumericUpDown.Size = New System.Drawing.Size(60, 20)
        Me.Titolo1NumericUpDown.TabIndex = 0
        Me.Titolo1NumericUpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Titolo1NumericUpDown.Value = New Decimal(New Integer() {14, 0, 0, 0})
        '
        'optReport
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.MinimumSize = New System.Drawing.Size(316, 347)
        Me.Name = "optReport"
        Me.Size = New System.Drawing.Size(316, 409)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.MargSupNumericUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MargInfNumericUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MargDxNumericUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MargSxNumericUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.NormaleNumericUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Titolo4NumericUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Titolo3NumericUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Titolo2NumericUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Titolo1NumericUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents MargSupNumericUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents MargInfNumericUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents MargDxNumericUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents MargSxNumericUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents ResetButton As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents ComboBoxFont As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents NormaleNumericUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Titolo4NumericUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents Titolo3NumericUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents Titolo2NumericUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents Titolo1NumericUpDown As System.Windows.Forms.NumericUpDown

End Class
End Namespace
