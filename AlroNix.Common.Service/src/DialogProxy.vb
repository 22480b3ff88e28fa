''' <summary>
''' Impostazioni del server proxy usate da ProxyServer.SetProxySettings.
''' </summary>
Public Class DialogProxy

    ''' <summary>
    ''' Shows the stored proxy settings. In this code, only OK_Button_Click writes them back.
    ''' </summary>
    Private Sub DialogProxy_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CheckBoxUseProxy.Checked = My.Settings.UseProxy
        TextBoxProxyHost.Text = My.Settings.ProxyHost
        TextBoxProxyPort.Text = My.Settings.ProxyPort
        CheckBoxUseCredentials.Checked = My.Settings.UseCredentials
        TextBoxProxyUser.Text = My.Settings.ProxyUser
        TextBoxProxyPassword.Text = My.Settings.ProxyPassword
        TextBoxProxyDomain.Text = My.Settings.ProxyDomain
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        My.Settings.UseProxy = CheckBoxUseProxy.Checked
        My.Settings.ProxyHost = TextBoxProxyHost.Text
        My.Settings.ProxyPort = TextBoxProxyPort.Text
        My.Settings.UseCredentials = CheckBoxUseCredentials.Checked
        My.Settings.ProxyUser = TextBoxProxyUser.Text
        My.Settings.ProxyPassword = TextBoxProxyPassword.Text
        My.Settings.ProxyDomain = TextBoxProxyDomain.Text
        ' Save writes the values to the user settings store so they survive a restart.
        My.Settings.Save()
        ' Setting DialogResult to OK lets the caller of ShowDialog tell a confirmed edit from a
        ' cancelled one.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

End Class
