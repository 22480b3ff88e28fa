' Holds the session state for the station data service: whether the network is reachable, whether
' the account is valid, the user's credentials and credit balance, and the last station selection.
' CheckAccount calls CheckConnection first, then checks the account with the web service, using
' either the stored credential string or a login dialog, and finally reads the credit balance. The
' credential properties keep their defaults (0 or empty) until CheckAccount succeeds. ShowMap
' passes this instance to the map form and copies the selection back only when that form reports
' data. The constructor migrates user settings once.
Imports System.Net
Imports AlroNix.HydroService.Dialogs
Imports AlroNix.HydroService.Service.Stazioni
Imports AlroNix.Common.WaitTask
Imports AlroNix.HydroService.Service
Imports System.Drawing

Public Class DataLink

  Private _connessioneDisponibile As Boolean = False
  Private _accountValido As Boolean = False
  Private _idUtente As Integer = 0
  Private _userID As String = String.Empty
  Private _password As String = String.Empty

  ''' <summary>
  ''' Read only after a successful account check, and not reset when a later check fails, so it can
  ''' keep an older balance.
  ''' </summary>
  Private _creditiDisponibili As Integer = 0
  ''' <summary>
  ''' Created on the first ShowMap call and reused on later ones, so the same form instance is shown
  ''' each time.
  ''' </summary>
  Private _mapDialog As MainForm
  Private _datiDisponibili As Boolean = False
  ''' <summary>
  ''' Replaced only when the map form reports data, so a cancelled map session leaves the earlier
  ''' selection in place.
  ''' </summary>
  Private _datiSelezionati As Service.Stazioni.SelezionePluviografi

#Region " Properties "

  Public ReadOnly Property DatiDisponibili() As Boolean
    Get
      Return _datiDisponibili
    End Get
  End Property

  Public ReadOnly Property DatiSelezionati() As Service.Stazioni.SelezionePluviografi
    Get
      Return _datiSelezionati
    End Get
  End Property

  Friend ReadOnly Property ConnessioneDisponibile() As Boolean
    Get
      Return _connessioneDisponibile
    End Get
  End Property

  Friend ReadOnly Property AccountValido() As Boolean
    Get
      Return _accountValido
    End Get
  End Property

  Friend ReadOnly Property IdUtente() As Integer
    Get
      Return _idUtente
    End Get
  End Property

  Friend ReadOnly Property UserID() As String
    Get
      Return _userID
    End Get
  End Property

  Friend ReadOnly Property Password() As String
    Get
      Return _password
    End Get
  End Property

  Friend ReadOnly Property CreditiDisponibili() As Integer
    Get
      Return _creditiDisponibili
    End Get
  End Property

#End Region

  ''' <summary>
  ''' Upgrade migrates user settings saved by an earlier application version. Saving the Upgraded
  ''' flag right after it stops the migration from running again in later instances.
  ''' </summary>
  Private Shared Sub UpgradeSettings()
    If Not My.Settings.Upgraded Then
      My.Settings.Upgrade()
      My.Settings.Upgraded = True
      My.Settings.Save()
    End If
  End Sub

  Public Sub New()
    UpgradeSettings()
  End Sub

  ''' <summary>
  ''' Both host names must resolve through DNS. Any exception, such as no network or an unknown
  ''' host, gives False. Only name resolution is tested, not whether the service answers.
  ''' </summary>
  Public Function CheckConnection() As Boolean
    Try
      Dns.GetHostEntry("www.alronix.it")
      Dns.GetHostEntry("www.valdedor.it")
      _connessioneDisponibile = True
      Return True
    Catch ex As Exception
      _connessioneDisponibile = False
      Return False
    End Try
  End Function

  Public Function CheckAccount() As Boolean

    Dim myThread As Threading.Thread = Common.WaitTask.Wait.ShowWait("Verifica delle credenziali in corso...")

    ' Reset first so that every early exit or rejection returns False.
    _accountValido = False
    If CheckConnection() Then

      Dim ws As New it.valdedor.www.HydroService
      Dim cryptoData As New Crypto
      cryptoData.DecodeData(My.Settings.Credentials)
      If cryptoData.Decodificato Then
        _idUtente = cryptoData.IdUtente
        _userID = cryptoData.UserID
        _password = cryptoData.Password
        ' The Finally hides the wait indicator even if the service call throws. The exception
        ' still reaches the caller.
        Try
          _accountValido = ws.IsAccountValido(_userID, _password)
        Finally
          Common.WaitTask.Wait.HideWait(myThread, "Pronto")
        End Try
      Else

        ' Hidden before the modal login dialog so the wait indicator does not stay up behind it.
        Common.WaitTask.Wait.HideWait(myThread, "Pronto")
        Dim creds As New Global.AlroNix.Common.Service.Credenziali
        creds.ShowDialog()
        If creds.DialogResult = DialogResult.OK Then
          _idUtente = ws.GetUserIDFromAccount(creds.UserID, creds.Password)
          ' The service returns a positive id for an accepted account. For example, 0 means
          ' rejection and leads to the Stop message.
          If _idUtente > 0 Then
            _accountValido = True
            _userID = creds.UserID
            _password = creds.Password

            ' Credentials are saved only after the service accepts them, so a later call takes the
            ' stored-credential branch.
            Dim dati As String = cryptoData.EncodeData(_idUtente, creds.UserID, creds.Password)
            My.Settings.Credentials = dati
            My.Settings.Save()

            MessageBox.Show(String.Format("Le credenziali immesse sono valide.{0}Connessione ai servizi effettuata.", Environment.NewLine), _
                            My.Settings.AppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
          Else
            MessageBox.Show(String.Format("Le credenziali immesse non sono valide.{0}Connessione ai servizi non effettuata.", Environment.NewLine), _
                            My.Settings.AppName, MessageBoxButtons.OK, MessageBoxIcon.Stop)
          End If
        End If
        ' Disposed on every dialog result. Cancel leaves _accountValido False and shows no
        ' message.
        creds.Dispose()

      End If

      If _accountValido Then
        _creditiDisponibili = ws.GetCreditiDisponibili(_userID, _password, _idUtente)
      End If

    Else
      Common.WaitTask.Wait.HideWait(myThread, "Pronto")
      MessageBox.Show(String.Format("Impossibile connettersi ai servizi.{0}Il server potrebbe essere temporaneamente non disponibile o il computer potrebbe non essere connesso a Internet.", Environment.NewLine), _
                      My.Settings.AppName, MessageBoxButtons.OK, MessageBoxIcon.Error)
    End If

    Return _accountValido

  End Function

  ''' <summary>
  ''' Only the saved setting is cleared. The credentials already loaded into this instance's fields
  ''' stay as they are.
  ''' </summary>
  Public Sub ResetCredentials()
    My.Settings.Credentials = String.Empty
    My.Settings.Save()
    MessageBox.Show(String.Format("Le credenziali di accesso salvate sono state rimosse.{0}Saranno nuovamente richieste al prossimo accesso all'applicazione", Environment.NewLine), _
                    My.Settings.AppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
  End Sub

  Public Sub ShowMap()
    If _mapDialog Is Nothing Then _mapDialog = New MainForm(Me)
    _mapDialog.ShowDialog()
    _datiDisponibili = _mapDialog.DatiDisponibili
    If _datiDisponibili Then _datiSelezionati = _mapDialog.DatiSelezionati
  End Sub

#Region " Cerca pluviografi "

  ''' <summary>
  ''' Shared wrapper that forwards to SelezionePluviografi.Open and uses no DataLink state.
  ''' </summary>
  Public Shared Function Open() As Service.Stazioni.SelezionePluviografi
    Return Service.Stazioni.SelezionePluviografi.Open
  End Function

#End Region


End Class
