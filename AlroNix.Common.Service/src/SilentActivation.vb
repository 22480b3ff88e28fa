' Checks whether the licence is valid. When it isn't and a connection is available, it queries the
' remote activation states, lets the user pick one if several come back, and requests activation
' for the chosen state. ActivateSync runs the whole chain on the calling thread. ActivateAsync
' runs the same steps as a chain of background workers, where each completed handler starts the
' next and every path ends by raising ActivationEnded. Both paths write the shared fields
' _connessioneDisponibile, _licenzaValida and _stato, which the read-only properties expose.
Imports System.Diagnostics
Imports System.ComponentModel
Imports System.Windows.Forms
Imports AlroNix.Common.Service.wcfWeldeVel

Public Class SilentActivation
    Private _sm As ServiceManager
    Private _connessioneDisponibile As Boolean
    Private _licenzaValida As Boolean
    Private _stato As ServiceStatoAttivazione
    Public ReadOnly Property LicenzaValida As Boolean
        Get
            Return _licenzaValida
        End Get
    End Property
    Public ReadOnly Property Stato As ServiceStatoAttivazione
        Get
            Return _stato
        End Get
    End Property
    Public ReadOnly Property ConnessioneDisponibile As Boolean
        Get
            Return _connessioneDisponibile
        End Get
    End Property
    Public Sub New(ByVal sm As ServiceManager)
        _sm = sm
        ' Created in the constructor rather than in ActivateAsync because the synchronous path
        ' starts this worker too.
        _bckObtainLicense = New BackgroundWorker
    End Sub
    Friend Sub ActivateAsync()
        ' New workers on every call; the WithEvents fields rewire their handlers to each new
        ' instance.
        _bckVerificaLicenza = New BackgroundWorker
        _bckStatoAttivazione = New BackgroundWorker
        _bckAttivaLicenza = New BackgroundWorker
        ' Only the connection test runs off the calling thread. The licence check, passport check
        ' and selection dialog run in completed handlers, which BackgroundWorker raises on the
        ' creating thread when it has a synchronization context.
        _bckVerificaLicenza.RunWorkerAsync()
    End Sub
    Friend Sub ActivateSync()
        Trace.WriteLine("Inizio verifica disponibilità connessione")
        _connessioneDisponibile = _sm.ConnessioneDisponibile
        Trace.WriteLine("Verifica disponibilità connessione: " & _connessioneDisponibile.ToString)
        _licenzaValida = _sm.License.CheckWithoutTimeLimit()
        If Not _licenzaValida AndAlso _connessioneDisponibile Then
            Trace.WriteLine("Licenza non trovata e connessione disponibile: inizio query attivazione")
            If ServiceManager.MyPassport.CheckPassport() Then
                ' License not activated and passport available: try activation
                Trace.WriteLine("Passport valido")
                Trace.WriteLine("Richiesta stato attivazione")
                Dim listaStato() As ServiceStatoAttivazione = _sm.QueryStatoAttivazione
                Trace.WriteLine("Stato attivazione: record rintracciati: " & listaStato.Length.ToString)
                ' With several records the user chooses one. Cancelling shows a warning and
                ' returns without requesting activation or starting the licence worker.
                If listaStato.Length > 1 Then
                    ' Selezione
                    Dim x As New Selezione(listaStato)
                    x.ShowDialog()
                    If x.DialogResult = DialogResult.OK Then
                        _stato = x.Selezionato
                    Else
                        MessageBox.Show("Attivazione annullata", "Messaggio", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        Exit Sub
                    End If
                Else
                    _stato = listaStato(0)
                End If
                ' Se il risultato è ok: si può richiedere la licenza
                If (_stato.Risultato = 0) AndAlso _sm.RichiestaAttivazione(_stato) Then
                    _licenzaValida = _sm.License.CheckWithoutTimeLimit
                End If
                Trace.WriteLine("Licenza valida: " & _licenzaValida.ToString)
                ' Started once the passport is valid and a state was chosen, whatever the
                ' activation outcome.
                _bckObtainLicense.RunWorkerAsync()
            End If
        End If
    End Sub
#Region " Verifica licenza attuale "
    Private WithEvents _bckVerificaLicenza As BackgroundWorker
    Private Sub _bckVerificaLicenza_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles _bckVerificaLicenza.DoWork
        _connessioneDisponibile = _sm.ConnessioneDisponibile
    End Sub
    Private Sub _bckVerificaLicenza_RunWorkerCompleted(ByVal sender As Object,
                                                       ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles _bckVerificaLicenza.RunWorkerCompleted
        _licenzaValida = _sm.License.CheckWithoutTimeLimit()
        If Not _licenzaValida AndAlso _connessioneDisponibile Then
            ' Unlike ActivateSync, this path requires the passport to exist and to open; Exist is
            ' tested first so OpenPassport is called only for an existing passport.
            If ServiceManager.MyPassport.Exist AndAlso ServiceManager.MyPassport.OpenPassport Then
                _bckStatoAttivazione.RunWorkerAsync()
            Else
                RaiseEvent ActivationEnded(Me, False)
            End If
        Else
            ' Also reached when the licence is already valid, so False here means no activation
            ' took place, not that the licence is invalid; callers should read LicenzaValida.
            RaiseEvent ActivationEnded(Me, False)
        End If
        End Sub
#End Region
#Region " Lettura stato attivazione "
    Private WithEvents _bckStatoAttivazione As BackgroundWorker
    Private Sub _bckStatoAttivazione_DoWork(ByVal sender As Object,
                                            ByVal e As System.ComponentModel.DoWorkEventArgs) Handles _bckStatoAttivazione.DoWork
        e.Result = _sm.QueryStatoAttivazione()
    End Sub
    Private WithEvents _bckAttivaLicenza As BackgroundWorker
    Private Sub _bckStatoAttivazione_RunWorkerCompleted(ByVal sender As Object,
                                                        ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles _bckStatoAttivazione.RunWorkerCompleted
        Dim listaStato() As ServiceStatoAttivazione = e.Result
        If listaStato.Length > 1 Then
            Dim x As New Selezione(listaStato)
            x.ShowDialog()
            If x.DialogResult = DialogResult.OK Then
                _stato = x.Selezionato
            Else
                MessageBox.Show("Attivazione annullata", "Messaggio", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                RaiseEvent ActivationEnded(Me, False)
                Exit Sub
            End If
        Else
            _stato = listaStato(0)
        End If
        ' Any nonzero Risultato ends the chain with False and no activation request.
        If _stato.Risultato = 0 Then
            _bckAttivaLicenza.RunWorkerAsync()
        Else
            RaiseEvent ActivationEnded(Me, False)
        End If
    End Sub
#End Region
#Region " Richiesta attivazione "
    Private WithEvents _bckObtainLicense As BackgroundWorker
    Private Sub _bckAttivaLicenza_DoWork(ByVal sender As Object,
                                         e As System.ComponentModel.DoWorkEventArgs) Handles _bckAttivaLicenza.DoWork
        ' _stato was set on the UI thread by the previous completed handler and is not changed
        ' again until this worker completes.
        e.Result = _sm.RichiestaAttivazione(_stato)
    End Sub
    Private Sub _bckAttivaLicenza_RunWorkerCompleted(ByVal sender As Object,
                                                     ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles _bckAttivaLicenza.RunWorkerCompleted
        ' A reported success is confirmed by rechecking the licence rather than taken as the final
        ' answer.
        If System.Convert.ToBoolean(e.Result) Then
            _licenzaValida = _sm.License.CheckWithoutTimeLimit
        Else
            _licenzaValida = False
        End If
        ' Raised before _bckObtainLicense starts, so handlers see the licence state as it was
        ' right after activation.
        RaiseEvent ActivationEnded(Me, _licenzaValida)
        _bckObtainLicense.RunWorkerAsync()
    End Sub
#End Region

    ''' <summary>
    ''' Raised on every ActivateAsync path, with True only when the request succeeded and the
    ''' recheck confirmed the licence; ActivateSync never raises it.
    ''' </summary>
    Public Event ActivationEnded(sender As Object, e As Boolean)
End Class
