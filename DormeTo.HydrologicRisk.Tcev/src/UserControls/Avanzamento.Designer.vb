Namespace UserControls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Avanzamento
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
        Me.StatoLabel = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'StatoLabel
        '
        Me.StatoLabel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.StatoLabel.Location = New System.Drawing.Point(0, 0)
        Me.StatoLabel.Name = "StatoLabel"
        Me.StatoLabel.Padding = New System.Windows.Forms.Padding(6)
        Me.StatoLabel.Size = New System.Drawing.Size(300, 150)
        Me.StatoLabel.TabIndex = 0
        '
        'Avanzamento
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.StatoLabel)
        Me.Name = "Avanzamento"
        Me.Size = New System.Drawing.Size(300, 150)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents StatoLabel As System.Windows.Forms.Label

End Class
End Namespace
