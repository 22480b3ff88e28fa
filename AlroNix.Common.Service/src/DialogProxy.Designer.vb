<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DialogProxy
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
        Me.CheckBoxUseProxy = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TextBoxProxyHost = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TextBoxProxyPort = New System.Windows.Forms.TextBox()
        Me.CheckBoxUseCredentials = New System.Windows.Forms.CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TextBoxProxyUser = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TextBoxProxyPassword = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TextBoxProxyDomain = New System.Windows.Forms.TextBox()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'CheckBoxUseProxy
        '
        Me.CheckBoxUseProxy.Location = New System.Drawing.Point(12, 12)
        Me.CheckBoxUseProxy.Name = "CheckBoxUseProxy"
        Me.CheckBoxUseProxy.Size = New System.Drawing.Size(286, 17)
        Me.CheckBoxUseProxy.TabIndex = 0
        Me.CheckBoxUseProxy.Text = "UseProxy"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 41)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(100, 13)
        Me.Label1.Text = "ProxyHost:"
        '
        'TextBoxProxyHost
        '
        Me.TextBoxProxyHost.Location = New System.Drawing.Point(118, 38)
        Me.TextBoxProxyHost.Name = "TextBoxProxyHost"
        Me.TextBoxProxyHost.Size = New System.Drawing.Size(180, 20)
        Me.TextBoxProxyHost.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(12, 67)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(100, 13)
        Me.Label2.Text = "ProxyPort:"
        '
        'TextBoxProxyPort
        '
        Me.TextBoxProxyPort.Location = New System.Drawing.Point(118, 64)
        Me.TextBoxProxyPort.Name = "TextBoxProxyPort"
        Me.TextBoxProxyPort.Size = New System.Drawing.Size(180, 20)
        Me.TextBoxProxyPort.TabIndex = 2
        '
        'CheckBoxUseCredentials
        '
        Me.CheckBoxUseCredentials.Location = New System.Drawing.Point(12, 90)
        Me.CheckBoxUseCredentials.Name = "CheckBoxUseCredentials"
        Me.CheckBoxUseCredentials.Size = New System.Drawing.Size(286, 17)
        Me.CheckBoxUseCredentials.TabIndex = 3
        Me.CheckBoxUseCredentials.Text = "UseCredentials"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(12, 119)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(100, 13)
        Me.Label3.Text = "ProxyUser:"
        '
        'TextBoxProxyUser
        '
        Me.TextBoxProxyUser.Location = New System.Drawing.Point(118, 116)
        Me.TextBoxProxyUser.Name = "TextBoxProxyUser"
        Me.TextBoxProxyUser.Size = New System.Drawing.Size(180, 20)
        Me.TextBoxProxyUser.TabIndex = 4
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(12, 145)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(100, 13)
        Me.Label4.Text = "ProxyPassword:"
        '
        'TextBoxProxyPassword
        '
        Me.TextBoxProxyPassword.Location = New System.Drawing.Point(118, 142)
        Me.TextBoxProxyPassword.Name = "TextBoxProxyPassword"
        Me.TextBoxProxyPassword.Size = New System.Drawing.Size(180, 20)
        Me.TextBoxProxyPassword.TabIndex = 5
        Me.TextBoxProxyPassword.UseSystemPasswordChar = True
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(12, 171)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(100, 13)
        Me.Label5.Text = "ProxyDomain:"
        '
        'TextBoxProxyDomain
        '
        Me.TextBoxProxyDomain.Location = New System.Drawing.Point(118, 168)
        Me.TextBoxProxyDomain.Name = "TextBoxProxyDomain"
        Me.TextBoxProxyDomain.Size = New System.Drawing.Size(180, 20)
        Me.TextBoxProxyDomain.TabIndex = 6
        '
        'OK_Button
        '
        Me.OK_Button.Location = New System.Drawing.Point(142, 200)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(75, 23)
        Me.OK_Button.TabIndex = 7
        Me.OK_Button.Text = "OK"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(223, 200)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(75, 23)
        Me.Cancel_Button.TabIndex = 8
        Me.Cancel_Button.Text = "Annulla"
        '
        'DialogProxy
        '
        Me.AcceptButton = Me.OK_Button
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(310, 235)
        Me.Controls.Add(Me.CheckBoxUseProxy)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TextBoxProxyHost)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TextBoxProxyPort)
        Me.Controls.Add(Me.CheckBoxUseCredentials)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TextBoxProxyUser)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.TextBoxProxyPassword)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.TextBoxProxyDomain)
        Me.Controls.Add(Me.OK_Button)
        Me.Controls.Add(Me.Cancel_Button)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DialogProxy"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CheckBoxUseProxy As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextBoxProxyHost As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TextBoxProxyPort As System.Windows.Forms.TextBox
    Friend WithEvents CheckBoxUseCredentials As System.Windows.Forms.CheckBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TextBoxProxyUser As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TextBoxProxyPassword As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TextBoxProxyDomain As System.Windows.Forms.TextBox
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button

End Class
