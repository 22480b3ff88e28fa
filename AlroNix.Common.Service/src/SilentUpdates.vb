' Looks for a newer version in the background as a two-step chain. b1 tests the connection, and
' its completion starts b2, which asks the remote service whether an update exists. b2's
' completion lets the service manager show the available version. An error or a False result at
' either step stops the chain silently.
Imports System.ComponentModel
Imports System.Diagnostics

Friend Class SilentUpdates
    ' Classe su base background.
    Private _currVersion As String
    Private _sm As ServiceManager
    Private _swID As Integer
    Private _userID As Integer
    Private _url As String
    Private _lastVersion As String
    Public Sub New(ByVal currVersion As String, ByVal sm As ServiceManager)
        _currVersion = currVersion
        _sm = sm
        _swID = ServiceManager.SoftwareID
        ' _userID keeps its default of 0 when the passport check fails.
        If ServiceManager.MyPassport.CheckPassport Then
            _userID = ServiceManager.MyPassport.IdCliente
        End If
        b1 = New BackgroundWorker
        b2 = New BackgroundWorker
    End Sub
    Public Sub StartSearch()
        b1.RunWorkerAsync()
    End Sub
    ' legge se esiste una connessione ad internet
    Private WithEvents b1 As BackgroundWorker
    Private Sub b1_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles b1.DoWork
        Trace.WriteLine("Inizio ricerca connessione")
        e.Result = _sm.ConnessioneDisponibile
    End Sub
    Private Sub b1_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles b1.RunWorkerCompleted
        ' e.Error is tested first because reading e.Result after a failed DoWork throws.
        If e.Error Is Nothing AndAlso System.Convert.ToBoolean(e.Result) Then
            b2.RunWorkerAsync()
        End If
    End Sub
    ' Legge se esiste un upgrade nel servizio remoto
    Private WithEvents b2 As BackgroundWorker
    Private Sub b2_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles b2.DoWork
        e.Result = _sm.AggiornamentoDiponibile
    End Sub
    Private Sub b2_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles b2.RunWorkerCompleted
        ' _currVersion, captured in the constructor, is handed to the manager so the notice can
        ' refer to the running version.
        If e.Error Is Nothing AndAlso System.Convert.ToBoolean(e.Result) Then
            ' abbiamo un aggiornamento: advertise
            _sm.ShowVersioneDisponibile(_currVersion)
        End If
    End Sub
End Class
