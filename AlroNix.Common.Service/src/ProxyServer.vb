Imports System.ServiceModel

Public Class ProxyServer

    ''' <summary>
    ''' Applica le eventuali impostazioni proxy
    ''' </summary>
    Friend Shared Sub SetProxySettings(Of TChannel As Class)(ByVal client As System.ServiceModel.ClientBase(Of TChannel))
        'Verifica proxy
        If My.Settings.UseProxy = True Then
            ' Only WSHttpBinding endpoints are configured. Any other binding, or UseProxy set to
            ' False, leaves the client unchanged.
            Dim binding = TryCast(client.Endpoint.Binding, System.ServiceModel.WSHttpBinding)

            If (binding IsNot Nothing) Then
                ' Impostazione dell'indirizzo proxy
                binding.ProxyAddress = New Uri(String.Format("{0}:{1}", My.Settings.ProxyHost, My.Settings.ProxyPort))
                ' Turned off so the explicit ProxyAddress is used instead of the system proxy.
                binding.UseDefaultWebProxy = False
                'Impostazione dei parametri di autenicazione proxy
                If binding.Security.Transport.ProxyCredentialType = System.ServiceModel.HttpProxyCredentialType.None Then
                    ' A binding with no proxy credential type is switched to Windows, so it then
                    ' takes the integrated branch below.
                    binding.Security.Transport.ProxyCredentialType = System.ServiceModel.HttpProxyCredentialType.Windows
                End If
                ' Basic gets a user name and password, while every other type, including Windows
                ' after the switch above, gets domain, user and password. In both cases
                ' credentials are taken from settings only when UseCredentials is False.
                If binding.Security.Transport.ProxyCredentialType = System.ServiceModel.HttpProxyCredentialType.Basic Then
                    If My.Settings.UseCredentials = False Then
                        client.ClientCredentials.UserName.UserName = My.Settings.ProxyUser
                        client.ClientCredentials.UserName.Password = My.Settings.ProxyPassword
                    End If
                    'sicurezza integrata
                Else
                    If My.Settings.UseCredentials = False Then
                        client.ClientCredentials.Windows.ClientCredential.Domain = My.Settings.ProxyDomain
                        client.ClientCredentials.Windows.ClientCredential.UserName = My.Settings.ProxyUser
                        client.ClientCredentials.Windows.ClientCredential.Password = My.Settings.ProxyPassword
                    End If
                End If
            End If
        End If
    End Sub

End Class
