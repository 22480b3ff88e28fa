Namespace UserControls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class OpzioniCalcolo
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
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.MaxIterazioniLabel = New System.Windows.Forms.Label()
        Me.MaxIterazioniNumericUpDown = New System.Windows.Forms.NumericUpDown()
        Me.TolleranzaLabel = New System.Windows.Forms.Label()
        Me.TolleranzaTextBox = New System.Windows.Forms.TextBox()
        Me.RipristinaButton = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        CType(Me.MaxIterazioniNumericUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.MaxIterazioniLabel)
        Me.GroupBox1.Controls.Add(Me.MaxIterazioniNumericUpDown)
        Me.GroupBox1.Controls.Add(Me.TolleranzaLabel)
        Me.GroupBox1.Controls.Add(Me.TolleranzaTextBox)
        Me.GroupBox1.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(287, 84)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Stima di massima verosimiglianza"
        '
        'MaxIterazioniLabel
        '
        Me.MaxIterazioniLabel.AutoSize = True
        Me.MaxIterazioniLabel.Location = New System.Drawing.Point(8, 24)
        Me.MaxIterazioniLabel.Name = "MaxIterazioniLabel"
        Me.MaxIterazioniLabel.TabIndex = 0
        Me.MaxIterazioniLabel.Text = "Numero massimo di iterazioni"
        '
        'MaxIterazioniNumericUpDown
        '
        Me.MaxIterazioniNumericUpDown.Location = New System.Drawing.Point(175, 21)
        Me.MaxIterazioniNumericUpDown.Maximum = New Decimal(New Integer() {10000000, 0, 0, 0})
        Me.MaxIterazioniNumericUpDown.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.MaxIterazioniNumericUpDown.Name = "MaxIterazioniNumericUpDown"
        Me.MaxIterazioniNumericUpDown.Size = New System.Drawing.Size(100, 20)
        Me.MaxIterazioniNumericUpDown.TabIndex = 1
        Me.MaxIterazioniNumericUpDown.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'TolleranzaLabel
        '
        Me.TolleranzaLabel.AutoSize = True
        Me.TolleranzaLabel.Location = New System.Drawing.Point(8, 53)
        Me.TolleranzaLabel.Name = "TolleranzaLabel"
        Me.TolleranzaLabel.TabIndex = 2
        Me.TolleranzaLabel.Text = "Tolleranza relativa"
        '
        'TolleranzaTextBox
        '
        Me.TolleranzaTextBox.Location = New System.Drawing.Point(175, 50)
        Me.TolleranzaTextBox.Name = "TolleranzaTextBox"
        Me.TolleranzaTextBox.Size = New System.Drawing.Size(100, 20)
        Me.TolleranzaTextBox.TabIndex = 3
        '
        'RipristinaButton
        '
        Me.RipristinaButton.Location = New System.Drawing.Point(3, 95)
        Me.RipristinaButton.Name = "RipristinaButton"
        Me.RipristinaButton.Size = New System.Drawing.Size(160, 23)
        Me.RipristinaButton.TabIndex = 1
        Me.RipristinaButton.Text = "Ripristina valori predefiniti"
        '
        'OpzioniCalcolo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.RipristinaButton)
        Me.Name = "OpzioniCalcolo"
        Me.Size = New System.Drawing.Size(293, 130)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.MaxIterazioniNumericUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents MaxIterazioniLabel As System.Windows.Forms.Label
    Friend WithEvents MaxIterazioniNumericUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents TolleranzaLabel As System.Windows.Forms.Label
    Friend WithEvents TolleranzaTextBox As System.Windows.Forms.TextBox
    Friend WithEvents RipristinaButton As System.Windows.Forms.Button

End Class
End Namespace
