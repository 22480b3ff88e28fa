Imports AlroNix.Common.Service

''' <summary>
''' Servizi comuni del programma: gestore delle licenze, stato della licenza (versione licenziata o
''' di valutazione) e guida in linea.
''' </summary>
Friend Module Start

#Region "Dichiarazioni"

    ''' <summary>
    ''' Gestore del servizio licenze, creato da Main_Load. La licenza si legge in background.
    ''' </summary>
    Friend WithEvents _sm As ServiceManager

    Friend Delegate Sub GenericEventDelegate(ByVal sender As Object, ByVal e As EventArgs)

    ''' <summary>
    ''' Azione eseguita quando cambia lo stato della licenza (Main vi aggiorna la barra di stato).
    ''' </summary>
    Friend LicenseAction As GenericEventDelegate

#End Region

#Region "Licenza"

    ''' <summary>
    ''' Come IsDemoSilent, ma avvisa l'utente quando il programma è la versione di valutazione.
    ''' </summary>
    Friend Function IsDemo(ByVal attesa As Integer) As Boolean
        If IsDemoSilent(attesa) Then
            MessageBox.Show("Versione di valutazione", My.Settings.MessageboxCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' True salvo che la licenza letta dal servizio superi la verifica. Attende al più attesa
    ''' millisecondi che la lettura della licenza, avviata in background, sia terminata.
    ''' </summary>
    Friend Function IsDemoSilent(ByVal attesa As Integer) As Boolean
        If _sm Is Nothing Then Return True
        Dim fine As Date = Now.AddMilliseconds(attesa)
        Do While _sm.License Is Nothing AndAlso Now < fine
            Threading.Thread.Sleep(20)
        Loop
        If _sm.License Is Nothing Then Return True
        Return Not _sm.License.Check()
    End Function

    ''' <summary>
    ''' Intestatario della licenza.
    ''' </summary>
    Friend ReadOnly Property TestoLicenza As String
        Get
            Return _sm.License.DatiIntestazione.Intestazione
        End Get
    End Property

    Private Sub _sm_ServiceStarted(ByVal sender As Object, ByVal e As EventArgs) Handles _sm.ServiceStarted
        If LicenseAction IsNot Nothing Then LicenseAction.Invoke(sender, e)
    End Sub

#End Region

    ''' <summary>
    ''' Guida in linea: file della guida nella cartella del programma.
    ''' </summary>
    Friend Sub SetHelp(ByVal hp As HelpProvider)
        DormeTo.Hydrology.Runoff.Common.Helper.SetHelp(hp)
    End Sub

End Module
