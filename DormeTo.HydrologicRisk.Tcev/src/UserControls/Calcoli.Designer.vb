Namespace UserControls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Calcoli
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
        Me.FrattileGroupBox = New System.Windows.Forms.GroupBox()
        Me.ProbabilitaGroupBox = New System.Windows.Forms.GroupBox()
        Me.RitornoLabel = New System.Windows.Forms.Label()
        Me.RitornoTextBox = New System.Windows.Forms.TextBox()
        Me.FrattileButton = New System.Windows.Forms.Button()
        Me.FrattileLabel = New System.Windows.Forms.Label()
        Me.FrattileTextBox = New System.Windows.Forms.TextBox()
        Me.CrescitaLabel = New System.Windows.Forms.Label()
        Me.CrescitaTextBox = New System.Windows.Forms.TextBox()
        Me.ValoreLabel = New System.Windows.Forms.Label()
        Me.ValoreTextBox = New System.Windows.Forms.TextBox()
        Me.ProbabilitaButton = New System.Windows.Forms.Button()
        Me.ProbabilitaLabel = New System.Windows.Forms.Label()
        Me.ProbabilitaTextBox = New System.Windows.Forms.TextBox()
        Me.TempoRitornoLabel = New System.Windows.Forms.Label()
        Me.TempoRitornoTextBox = New System.Windows.Forms.TextBox()
        Me.FrattileGroupBox.SuspendLayout()
        Me.ProbabilitaGroupBox.SuspendLayout()
        Me.SuspendLayout()
        '
        'FrattileGroupBox
        '
        Me.FrattileGroupBox.Controls.Add(Me.RitornoLabel)
        Me.FrattileGroupBox.Controls.Add(Me.RitornoTextBox)
        Me.FrattileGroupBox.Controls.Add(Me.FrattileButton)
        Me.FrattileGroupBox.Controls.Add(Me.FrattileLabel)
        Me.FrattileGroupBox.Controls.Add(Me.FrattileTextBox)
        Me.FrattileGroupBox.Controls.Add(Me.CrescitaLabel)
        Me.FrattileGroupBox.Controls.Add(Me.CrescitaTextBox)
        Me.FrattileGroupBox.Location = New System.Drawing.Point(3, 3)
        Me.FrattileGroupBox.Name = "FrattileGroupBox"
        Me.FrattileGroupBox.Size = New System.Drawing.Size(415, 112)
        Me.FrattileGroupBox.TabIndex = 0
        Me.FrattileGroupBox.TabStop = False
        Me.FrattileGroupBox.Text = "Frattile"
        '
        'RitornoLabel
        '
        Me.RitornoLabel.AutoSize = True
        Me.RitornoLabel.Location = New System.Drawing.Point(8, 22)
        Me.RitornoLabel.Name = "RitornoLabel"
        Me.RitornoLabel.TabIndex = 0
        Me.RitornoLabel.Text = "Tempo di ritorno T (anni)"
        '
        'RitornoTextBox
        '
        Me.RitornoTextBox.Location = New System.Drawing.Point(215, 19)
        Me.RitornoTextBox.Name = "RitornoTextBox"
        Me.RitornoTextBox.Size = New System.Drawing.Size(100, 20)
        Me.RitornoTextBox.TabIndex = 1
        '
        'FrattileButton
        '
        Me.FrattileButton.Location = New System.Drawing.Point(325, 17)
        Me.FrattileButton.Name = "FrattileButton"
        Me.FrattileButton.Size = New System.Drawing.Size(75, 23)
        Me.FrattileButton.TabIndex = 2
        Me.FrattileButton.Text = "Calcola"
        '
        'FrattileLabel
        '
        Me.FrattileLabel.AutoSize = True
        Me.FrattileLabel.Location = New System.Drawing.Point(8, 50)
        Me.FrattileLabel.Name = "FrattileLabel"
        Me.FrattileLabel.TabIndex = 3
        Me.FrattileLabel.Text = "Frattile x(T)"
        '
        'FrattileTextBox
        '
        Me.FrattileTextBox.Location = New System.Drawing.Point(215, 47)
        Me.FrattileTextBox.Name = "FrattileTextBox"
        Me.FrattileTextBox.ReadOnly = True
        Me.FrattileTextBox.Size = New System.Drawing.Size(100, 20)
        Me.FrattileTextBox.TabIndex = 4
        '
        'CrescitaLabel
        '
        Me.CrescitaLabel.AutoSize = True
        Me.CrescitaLabel.Location = New System.Drawing.Point(8, 78)
        Me.CrescitaLabel.Name = "CrescitaLabel"
        Me.CrescitaLabel.TabIndex = 5
        Me.CrescitaLabel.Text = "Fattore di crescita x(T)/media"
        '
        'CrescitaTextBox
        '
        Me.CrescitaTextBox.Location = New System.Drawing.Point(215, 75)
        Me.CrescitaTextBox.Name = "CrescitaTextBox"
        Me.CrescitaTextBox.ReadOnly = True
        Me.CrescitaTextBox.Size = New System.Drawing.Size(100, 20)
        Me.CrescitaTextBox.TabIndex = 6
        '
        'ProbabilitaGroupBox
        '
        Me.ProbabilitaGroupBox.Controls.Add(Me.ValoreLabel)
        Me.ProbabilitaGroupBox.Controls.Add(Me.ValoreTextBox)
        Me.ProbabilitaGroupBox.Controls.Add(Me.ProbabilitaButton)
        Me.ProbabilitaGroupBox.Controls.Add(Me.ProbabilitaLabel)
        Me.ProbabilitaGroupBox.Controls.Add(Me.ProbabilitaTextBox)
        Me.ProbabilitaGroupBox.Controls.Add(Me.TempoRitornoLabel)
        Me.ProbabilitaGroupBox.Controls.Add(Me.TempoRitornoTextBox)
        Me.ProbabilitaGroupBox.Location = New System.Drawing.Point(3, 121)
        Me.ProbabilitaGroupBox.Name = "ProbabilitaGroupBox"
        Me.ProbabilitaGroupBox.Size = New System.Drawing.Size(415, 112)
        Me.ProbabilitaGroupBox.TabIndex = 1
        Me.ProbabilitaGroupBox.TabStop = False
        Me.ProbabilitaGroupBox.Text = "Probabilità"
        '
        'ValoreLabel
        '
        Me.ValoreLabel.AutoSize = True
        Me.ValoreLabel.Location = New System.Drawing.Point(8, 22)
        Me.ValoreLabel.Name = "ValoreLabel"
        Me.ValoreLabel.TabIndex = 0
        Me.ValoreLabel.Text = "Valore x"
        '
        'ValoreTextBox
        '
        Me.ValoreTextBox.Location = New System.Drawing.Point(215, 19)
        Me.ValoreTextBox.Name = "ValoreTextBox"
        Me.ValoreTextBox.Size = New System.Drawing.Size(100, 20)
        Me.ValoreTextBox.TabIndex = 1
        '
        'ProbabilitaButton
        '
        Me.ProbabilitaButton.Location = New System.Drawing.Point(325, 17)
        Me.ProbabilitaButton.Name = "ProbabilitaButton"
        Me.ProbabilitaButton.Size = New System.Drawing.Size(75, 23)
        Me.ProbabilitaButton.TabIndex = 2
        Me.ProbabilitaButton.Text = "Calcola"
        '
        'ProbabilitaLabel
        '
        Me.ProbabilitaLabel.AutoSize = True
        Me.ProbabilitaLabel.Location = New System.Drawing.Point(8, 50)
        Me.ProbabilitaLabel.Name = "ProbabilitaLabel"
        Me.ProbabilitaLabel.TabIndex = 3
        Me.ProbabilitaLabel.Text = "Probabilità di non superamento F(x)"
        '
        'ProbabilitaTextBox
        '
        Me.ProbabilitaTextBox.Location = New System.Drawing.Point(215, 47)
        Me.ProbabilitaTextBox.Name = "ProbabilitaTextBox"
        Me.ProbabilitaTextBox.ReadOnly = True
        Me.ProbabilitaTextBox.Size = New System.Drawing.Size(100, 20)
        Me.ProbabilitaTextBox.TabIndex = 4
        '
        'TempoRitornoLabel
        '
        Me.TempoRitornoLabel.AutoSize = True
        Me.TempoRitornoLabel.Location = New System.Drawing.Point(8, 78)
        Me.TempoRitornoLabel.Name = "TempoRitornoLabel"
        Me.TempoRitornoLabel.TabIndex = 5
        Me.TempoRitornoLabel.Text = "Tempo di ritorno 1/(1 - F) (anni)"
        '
        'TempoRitornoTextBox
        '
        Me.TempoRitornoTextBox.Location = New System.Drawing.Point(215, 75)
        Me.TempoRitornoTextBox.Name = "TempoRitornoTextBox"
        Me.TempoRitornoTextBox.ReadOnly = True
        Me.TempoRitornoTextBox.Size = New System.Drawing.Size(100, 20)
        Me.TempoRitornoTextBox.TabIndex = 6
        '
        'Calcoli
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.FrattileGroupBox)
        Me.Controls.Add(Me.ProbabilitaGroupBox)
        Me.Name = "Calcoli"
        Me.Size = New System.Drawing.Size(427, 240)
        Me.FrattileGroupBox.ResumeLayout(False)
        Me.FrattileGroupBox.PerformLayout()
        Me.ProbabilitaGroupBox.ResumeLayout(False)
        Me.ProbabilitaGroupBox.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents FrattileGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents ProbabilitaGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents RitornoLabel As System.Windows.Forms.Label
    Friend WithEvents RitornoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents FrattileButton As System.Windows.Forms.Button
    Friend WithEvents FrattileLabel As System.Windows.Forms.Label
    Friend WithEvents FrattileTextBox As System.Windows.Forms.TextBox
    Friend WithEvents CrescitaLabel As System.Windows.Forms.Label
    Friend WithEvents CrescitaTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ValoreLabel As System.Windows.Forms.Label
    Friend WithEvents ValoreTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ProbabilitaButton As System.Windows.Forms.Button
    Friend WithEvents ProbabilitaLabel As System.Windows.Forms.Label
    Friend WithEvents ProbabilitaTextBox As System.Windows.Forms.TextBox
    Friend WithEvents TempoRitornoLabel As System.Windows.Forms.Label
    Friend WithEvents TempoRitornoTextBox As System.Windows.Forms.TextBox

End Class
End Namespace
