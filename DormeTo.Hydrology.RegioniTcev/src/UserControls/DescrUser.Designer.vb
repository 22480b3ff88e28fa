Namespace UserControls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DescrUser
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ButtonCambiaDescrizione = New System.Windows.Forms.Button()
        Me.TextBoxDescrizione = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'ButtonCambiaDescrizione
        '
        Me.ButtonCambiaDescrizione.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.ButtonCambiaDescrizione.Location = New System.Drawing.Point(4, 2)
        Me.ButtonCambiaDescrizione.Name = "ButtonCambiaDescrizione"
        Me.ButtonCambiaDescrizione.Size = New System.Drawing.Size(36, 32)
        Me.ButtonCambiaDescrizione.TabIndex = 0
        Me.ButtonCambiaDescrizione.UseVisualStyleBackColor = True
        '
        'TextBoxDescrizione
        '
        Me.TextBoxDescrizione.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxDescrizione.Location = New System.Drawing.Point(46, 8)
        Me.TextBoxDescrizione.Name = "TextBoxDescrizione"
        Me.TextBoxDescrizione.ReadOnly = True
        Me.TextBoxDescrizione.Size = New System.Drawing.Size(131, 20)
        Me.TextBoxDescrizione.TabIndex = 1
        '
        'DescrUser
        '
        Me.Controls.Add(Me.TextBoxDescrizione)
        Me.Controls.Add(Me.ButtonCambiaDescrizione)
        Me.MinimumSize = New System.Drawing.Size(150, 36)
        Me.Name = "DescrUser"
        Me.Size = New System.Drawing.Size(190, 36)
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
    Friend WithEvents ButtonCambiaDescrizione As System.Windows.Forms.Button
    Friend WithEvents TextBoxDescrizione As System.Windows.Forms.TextBox

End Class
End Namespace
