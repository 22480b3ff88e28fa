<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Welcome
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.LabelProgramma = New System.Windows.Forms.Label()
        Me.LabelVersione = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'LabelProgramma
        '
        Me.LabelProgramma.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelProgramma.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelProgramma.ForeColor = System.Drawing.SystemColors.MenuHighlight
        Me.LabelProgramma.Name = "LabelProgramma"
        Me.LabelProgramma.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelVersione
        '
        Me.LabelVersione.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelVersione.Name = "LabelVersione"
        Me.LabelVersione.Size = New System.Drawing.Size(400, 30)
        Me.LabelVersione.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Welcome
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(400, 200)
        Me.Controls.Add(Me.LabelProgramma)
        Me.Controls.Add(Me.LabelVersione)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "Welcome"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LabelProgramma As System.Windows.Forms.Label
    Friend WithEvents LabelVersione As System.Windows.Forms.Label
End Class
