Imports System.IO
Imports AlroNix.Common.Service.wcfWeldeVel
Imports AlroNix.Common.Service.Wmi
Imports Microsoft.Win32
Imports System.Reflection
Imports System.ServiceModel
Imports System.Windows.Forms
Imports System.Resources
Imports System.Security.Cryptography

''' <summary>
''' Entry point for the licensing service. The constructor builds the shared Passport and Sistema,
''' resolves the per-software folder and creates the license, either inline or on a background
''' worker. The other members use the lazily created service client for identity checks, activation
''' and update queries.
''' </summary>
Public Class ServiceManager
    Implements IDisposable
    Private sw As StreamWriter

    ''' <summary>
    ''' Shared, so other classes read them through the Friend properties without an instance; each
    ''' constructor call overwrites them.
    ''' </summary>
    Private Shared _softwareID As Integer
    Private Shared _softwareVersion As Integer
    Private Shared _softwarePath As String
    Private Shared _myPassport As Passport
    Private Shared _mySystemData As Sistema

    Private _lic As ILicense
    Private _isServizioInizializzato As Boolean
    Private _isServizioInstallato As Boolean
    Public Delegate Sub HideWindowDelegate(msg As String)
    Public Shared Property HideWindow As HideWindowDelegate
    Private _serv As WeldeVelServClient
    ''' <summary>
    ''' Raised only on the asynchronous path, after CreaLicenza has run on the worker.
    ''' </summary>
    Public Event ServiceStarted(sender As Object, e As System.EventArgs)

    Friend Shared ReadOnly Property SoftwareID As Integer
        Get
            Return _softwareID
        End Get
    End Property

    Friend Shared ReadOnly Property SoftwareVersion As Integer
        Get
            Return _softwareVersion
        End Get
    End Property

    Friend Shared ReadOnly Property SoftwarePath As String
        Get
            Return _softwarePath
        End Get
    End Property

    Friend Shared ReadOnly Property MyPassport As Passport
        Get
            Return _myPassport
        End Get
    End Property

    Friend Shared ReadOnly Property MySystemData As Sistema
        Get
            Return _mySystemData
        End Get
    End Property

    Public ReadOnly Property License As ILicense
        Get
            Return _lic
        End Get
    End Property

    ''' <summary>
    ''' Verifica se il servizio è stato inizializzato completamente (tutte le librerie e proprietà sono caricate)
    ''' </summary>
    Public ReadOnly Property IsServizioInizializzato As Boolean
        Get
            Return _isServizioInizializzato
        End Get
    End Property

    <Runtime.InteropServices.ComVisible(False)>
    Public ReadOnly Property IsServizioInstallato As Boolean
        Get
            Return _isServizioInstallato
        End Get
    End Property

    Friend ReadOnly Property Servizio As WeldeVelServClient
        Get
            ' A faulted WCF client cannot be used again. So a new one is built, and given the
            ' proxy settings, whenever there is none or the current one is Faulted.
            If _serv Is Nothing OrElse (_serv IsNot Nothing AndAlso _serv.State = ServiceModel.CommunicationState.Faulted) Then
                Trace.WriteLine("Creazione istanza del servizio")
                _serv = New WeldeVelServClient
                ProxyServer.SetProxySettings(Of IWeldeVelServ)(_serv)
                Trace.WriteLine("Creazione istanza del servizio completata con successo")
            End If
            Return _serv
        End Get
    End Property

    Public Sub New(swId As Integer, swVer As Integer, runAsync As Boolean)
        Trace.WriteLine("Inizio")
        ' The Passport constructor already calls ConnessioneDisponibile, so a service client is
        ' created before the software ID and version fields are set.
        _myPassport = Passport.CreatePassport(Me)
        Trace.WriteLineIf(_myPassport Is Nothing, "Passport non creato")
        _mySystemData = Sistema.CreateSystem
        Trace.WriteLineIf(MySystemData Is Nothing, "Dati di sistema non rilevati")

        _isServizioInizializzato = False
        _isServizioInstallato = True
        ' The first run stores the current time as DateTime.ToBinary; later runs see a nonzero
        ' value and keep it.
        If My.Settings.rund = 0 Then
            My.Settings.rund = Now.ToBinary
            My.Settings.Save()
        End If

        Application.EnableVisualStyles()
        _softwareID = swId
        _softwareVersion = swVer

        Trace.WriteLine("Inizio ricerca percorso")
        ' Empty when no documents folder can be found; see CheckPath.
        _softwarePath = CheckPath(swId)
        Trace.WriteLine("Fine ricerca percorso: " & _softwarePath)

        ' Synchronous path: the license is created on the calling thread and ServiceStarted is not
        ' raised.
        If Not runAsync Then
            CreaLicenza()
            _isServizioInizializzato = True
            Exit Sub
        End If

        ' Asynchronous path: the constructor returns at once. IsServizioInizializzato becomes True
        ' and ServiceStarted fires in RunWorkerCompleted, which runs on the UI thread when the
        ' worker was started from one.
        Dim obj As New System.ComponentModel.BackgroundWorker
        AddHandler obj.DoWork, AddressOf BackgroundWorker_DoWork
        AddHandler obj.RunWorkerCompleted, AddressOf BackgroundWorker_RunWorkerCompleted
        obj.RunWorkerAsync()
    End Sub

    ''' <summary>
    ''' Uses the user's documents folder, or the PersonalFolder setting when that folder does not
    ''' exist, and makes sure a "&lt;NomeSocietà&gt;\sw&lt;id&gt;" folder exists below it. For
    ''' example, swId 12 gives "...\&lt;NomeSocietà&gt;\sw12". Returns an empty string when neither
    ''' base folder exists, and errors while creating folders are not caught.
    ''' </summary>
    Private Function CheckPath(swId As Integer) As String
        Dim ret As String = String.Empty

        Dim myPath As String = GetUserDocumentFolder()
        If Not Directory.Exists(myPath) AndAlso Directory.Exists(My.Settings.PersonalFolder) Then
            myPath = My.Settings.PersonalFolder
        End If
        If Directory.Exists(myPath) Then
            Dim softwPath = Path.Combine(myPath, My.Settings.NomeSocietà)
            If Not Directory.Exists(softwPath) Then
                Directory.CreateDirectory(softwPath)
            End If
            Dim swpath2 = Path.Combine(softwPath, $"sw{swId}")
            If Not Directory.Exists(swpath2) Then
                Directory.CreateDirectory(swpath2)
                ret = swpath2
            Else
                ret = swpath2
            End If

        End If

        Return ret
    End Function

    Private Sub BackgroundWorker_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs)
        Trace.WriteLine("Inizio creazione licenza")
        CreaLicenza()
    End Sub

    ''' <summary>
    ''' Runs after DoWork even if DoWork threw, so the flag is set and the event raised regardless
    ''' of the outcome.
    ''' </summary>
    Private Sub BackgroundWorker_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs)
        Trace.WriteLine("Fine creazione licenza")
        _isServizioInizializzato = True
        Trace.WriteLine("Invocazione evento Servizio avviato")
        RaiseEvent ServiceStarted(Me, EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' The license object comes back through the LicenseCreated callback, which stores it in _lic.
    ''' </summary>
    Friend Sub CreaLicenza()
        StartLicense.CreateLicense(AddressOf LicenseCreated)
    End Sub

    Private Sub LicenseCreated(lic As ILicense)
        _lic = lic
    End Sub

    ''' <summary>
    ''' Builds the encrypted request with Passport.k1. The write order is client ID, user, password,
    ''' software ID, version, then the four hardware IDs, and the receiver must read fields back in
    ''' that order. Strings carry BinaryWriter's length prefix.
    ''' </summary>
    Private Function EncodeData(p As Passport, pc As Sistema, swID As Integer, swVer As Integer) As Byte()
        Dim ms As New MemoryStream
        Dim mya As SymmetricAlgorithm = SymmetricAlgorithm.Create
        mya.Key = p.k1.Key
        mya.IV = p.k1.IV

        Dim cs As New CryptoStream(ms, mya.CreateEncryptor, CryptoStreamMode.Write)
        Dim b As New BinaryWriter(cs)
        b.Write(p.IdCliente)
        b.Write(p.UserID)
        b.Write(p.Password)
        b.Write(swID)
        b.Write(swVer)
        b.Write(pc.DiskDriveID)
        b.Write(pc.LogicalDiskID)
        b.Write(pc.MacAddress)
        b.Write(pc.ProcessorID)
        ' Closing the writer closes the CryptoStream, which writes the final padded block; ToArray
        ' still works on the closed MemoryStream.
        b.Close()

        Return ms.ToArray
    End Function

    ''' <summary>
    ''' Same envelope as the other overload, but after the credentials it writes the activation
    ''' state's fields through MyBinaryWriter.
    ''' </summary>
    Private Function EncodeData(p As Passport, pc As Sistema, swID As Integer, stato As ServiceStatoAttivazione) As Byte()
        Dim ms As New MemoryStream
        Dim mya As SymmetricAlgorithm = SymmetricAlgorithm.Create
        mya.Key = p.k1.Key
        mya.IV = p.k1.IV

        Dim cs As New CryptoStream(ms, mya.CreateEncryptor, CryptoStreamMode.Write)
        Dim b As New MyBinaryWriter(cs)
        b.Write(p.IdCliente)
        b.Write(p.UserID)
        b.Write(p.Password)
        b.Write(stato)
        b.Write(pc.DiskDriveID)
        b.Write(pc.LogicalDiskID)
        b.Write(pc.MacAddress)
        b.Write(pc.ProcessorID)
        b.Close()

        Return ms.ToArray
    End Function

    Friend Function RichiestaAttivazione(dati As ServiceStatoAttivazione) As Boolean
        Trace.WriteLine("Inizio richiesta attivazione")
        Dim ret As Boolean = False
        ' CheckPassport may show the login dialog. The reply is written to the license file and
        ' reloaded only if LicenseSW accepts it, so a rejected reply leaves the current file
        ' untouched; _lic must be a LicenseSW here.
        If _myPassport.CheckPassport Then
            Dim t() As Byte = EncodeData(_myPassport, _mySystemData, _softwareID, dati)
            Dim t2() As Byte = Servizio.RichiestaAttivazione(t)
            If CType(_lic, LicenseSW).CheckLicenseByteArray(t2) Then
                Dim fs As New FileStream(LicenseSW.GetLcenseFilePath, FileMode.Create)
                fs.Write(t2, 0, t2.Length)
                fs.Close()
                _lic.ReadLicense()
                ret = True
            End If
        End If
        Trace.WriteLine("Esito richiesta attivazione: " & ret.ToString)

        Return ret
    End Function

    ''' <summary>
    ''' Offline activation: the same encrypted request is saved to a .ric file chosen by the user.
    ''' </summary>
    Friend Sub CreaFileRichiestaAttivazione()
        If _myPassport.CheckPassport Then
            Dim t() As Byte = EncodeData(_myPassport, _mySystemData, _softwareID, _softwareVersion)
            Dim dlgSave As New SaveFileDialog
            dlgSave.InitialDirectory = GetDesktop()
            dlgSave.Title = Resmanager.GetString("Frase046")
            ' For example, client 57 and software 3 give "Request_57-3".
            dlgSave.FileName = $"Request_{_myPassport.IdCliente}-{_softwareID}"
            dlgSave.Filter = $"{Resmanager.GetString("Frase047")} AlroNix (*.ric)|*.ric"
            If dlgSave.ShowDialog = DialogResult.OK Then
                Dim fs As New FileStream(dlgSave.FileName, FileMode.Create, FileAccess.Write)
                fs.Write(t, 0, t.Length)
                fs.Close()
                MessageBox.Show($"{Resmanager.GetString("Frase048")}:{Environment.NewLine}{dlgSave.FileName}", Resmanager.GetString("Frase049"), MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

        End If
    End Sub

    ''' <summary>
    ''' Overwrites the license file with the chosen .lic file and then reloads it; the copy must
    ''' finish before ReadLicense so the new file is the one read.
    ''' </summary>
    Friend Sub InserisciFileLicenza()
        Dim dlgOpen As New OpenFileDialog
        dlgOpen.Filter = $"{Resmanager.GetString("Frase050")} AlroNix (*.lic)|*.lic"
        dlgOpen.Title = Resmanager.GetString("Frase051")
        dlgOpen.Multiselect = False
        dlgOpen.InitialDirectory = GetDesktop()
        If dlgOpen.ShowDialog = DialogResult.OK Then
            File.Copy(dlgOpen.FileName, LicenseSW.GetLcenseFilePath, True)
            MessageBox.Show(Resmanager.GetString("Frase052"), Resmanager.GetString("Frase049"), MessageBoxButtons.OK, MessageBoxIcon.Information)
            _lic.ReadLicense()
        End If
    End Sub

    ''' <summary>
    ''' Returns Nothing when offline. It does not call CheckPassport, so the Passport fields must
    ''' already be loaded, which IsAggiornabile does first.
    ''' </summary>
    Friend Function QueryStatoAttivazione() As ServiceStatoAttivazione()
        Dim ret() As ServiceStatoAttivazione
        If ConnessioneDisponibile Then
            Dim t() As Byte = EncodeData(_myPassport, _mySystemData, _softwareID, _softwareVersion)
            ret = Servizio.GetStatoAttivazione(t)
        Else
            ret = Nothing
        End If

        Return ret
    End Function

    Public Sub ShowStatoAttivazione()
        Trace.WriteLine("Inizio richiesta attivazione")
        Dim statoAtt As New SilentActivation(Me)
        ' Activation runs before any decision here, and its Stato and LicenzaValida drive the
        ' messages below.
        statoAtt.ActivateSync()
        Trace.WriteLine("Fine richiesta attivazione")
        ' And evaluates both sides. A hardware activation with an invalid license only shows the
        ' message and stops.
        If statoAtt.Stato.Tipo = ServiceTipoAttivazione.Hardware And Not statoAtt.LicenzaValida Then
            MessageBox.Show(Resmanager.GetString("Frase069"), Resmanager.GetString("Frase049"), MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        If Not statoAtt.LicenzaValida Then
            ' The manual activation dialog opens only when the license is invalid and there is no
            ' connection; online, nothing more is shown here.
            If Not statoAtt.ConnessioneDisponibile Then
                Dim attivazione As New Attivazione(Me)
                attivazione.ShowDialog()
            End If
        Else
            ' A valid license that is not time-limited gets an information message.
            If Not License.DatiSoftware.SoftwareTempo Then
                MessageBox.Show(Resmanager.GetString("Frase068"), Resmanager.GetString("Frase049"), MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End If
    End Sub

    Public Sub ShowStatoAttivazione2()
        ' Any exception while showing the dialog is caught and discarded, so the caller gets no
        ' error.
        Try
            Dim attivazione As New Attivazione(Me)
            attivazione.ShowDialog()
        Catch ex As Exception

        End Try
    End Sub

    Public Function ConnessioneDisponibile() As Boolean
        Dim ret As Boolean
        ' Any exception, including one from creating the client, is reported as False.
        Try
            ret = Servizio.CheckConnection
        Catch ex As Exception
            ret = False
        End Try
        Return ret
    End Function

    Public Function ShowSelezioneIntestazione(intCheck As String) As String
        Dim ret As String
        Dim sel As New SelIntestazione(Me, intCheck)
        sel.ShowDialog()
        ' Returns the chosen heading, or an empty string when the dialog is not confirmed.
        If sel.DialogResult = DialogResult.OK Then
            ret = sel.Intestazione
        Else
            ret = String.Empty
        End If
        Return ret
    End Function

    Public Function DatiUtenteEsistenti() As Boolean
        Return MyPassport.DatiUtenteEsistentiValidi
    End Function

    Public ReadOnly Property AggiornamentoDiponibile As Boolean
        Get
            ' Queries the service on every read, and exceptions reach the caller. For example, a
            ' server version of 12 against a current 11 gives True.
            Dim versione As Integer = Servizio.UltimaVersioneSoftware(_softwareID)
            Return (versione > _softwareVersion)
        End Get
    End Property

    Public ReadOnly Property UrlDownload As String
        Get
            Return Servizio.GetUrlDownloadSoftware(_softwareID)
        End Get
    End Property

    Public ReadOnly Property UltimaVersioneDisponibile As String
        Get
            Return Servizio.UltimaVersioneCompletaSoftware(_softwareID)
        End Get
    End Property

    ''' <summary>
    ''' True when some activation entry for artID is activatable and not tied to a previous version.
    ''' False when the passport check fails, when offline, or when no entry matches.
    ''' </summary>
    Public Function IsAggiornabile(artID As Integer) As Boolean
        Dim ret As Boolean = False
        If _myPassport.CheckPassport Then
            Dim stato() As ServiceStatoAttivazione = QueryStatoAttivazione()
            If stato IsNot Nothing Then
                For i As Integer = 0 To stato.Length - 1
                    If stato(i).CodiceProgramma = artID AndAlso stato(i).Risultato = ServiceRisultatoAttivazione.SoftwareAttivabile AndAlso stato(i).AttivazioneVersionePrecedente = False Then
                        Return True
                    End If
                Next
            End If
        End If

        Return ret
    End Function

    Public Sub ShowVersioneDisponibile(currVersion As String)
        Dim versioneDisponibile As New Download(currVersion, Me)
        versioneDisponibile.ShowDialog()
    End Sub

    Public Sub StartSilentUpdateSearch(currVersion As String)
        ' Offline, the search is not started.
        If ConnessioneDisponibile Then
            Dim silentUpd As New SilentUpdates(currVersion, Me)
            silentUpd.StartSearch()
        End If
    End Sub

    Public ReadOnly Property ListaFilmati() As DataTable
        Get
            ' Each read returns a new, empty table named "Video".
            Return New DataTable("Video")
        End Get
    End Property

    Public Sub ShowProxyConfig()
        Dim myProxyDialog As New DialogProxy
        myProxyDialog.ShowDialog()
    End Sub

    Public Shared Function GetExecutablePath() As String
        Dim ret As String
        Try
            ' Reads AppPath under HKLM\SOFTWARE. A missing key makes OpenSubKey return Nothing,
            ' and the resulting exception falls back to the folder of the executing assembly.
            ret = Registry.LocalMachine.OpenSubKey("SOFTWARE").OpenSubKey("AlroNix").GetValue("AppPath").ToString
        Catch ex As Exception
            Dim percorso As String = System.Reflection.Assembly.GetExecutingAssembly.Location
            Dim FI As New FileInfo(percorso)
            ret = FI.DirectoryName
        End Try
        Return ret
    End Function

    Public Shared Function GetDesktop() As String
        Dim ret As String = String.Empty
        Try
            ' Stays an empty string when the desktop path cannot be obtained.
            ret = My.Computer.FileSystem.SpecialDirectories.Desktop
        Catch ex As Exception
        End Try
        Return ret
    End Function

    ''' <summary>
    ''' Returns the NomeSocietà folder under the documents folder, creating it when needed. Returns
    ''' an empty string when there is no documents folder or creation fails.
    ''' </summary>
    Public Shared Function GetAlroNixUserFolder() As String
        Dim ret As String
        Dim pers As String = GetUserDocumentFolder()
        If Not String.IsNullOrEmpty(pers) Then
            Dim myFolder As String = Path.Combine(pers, My.Settings.NomeSocietà)
            If Directory.Exists(myFolder) = False Then
                Try
                    Directory.CreateDirectory(myFolder)
                Catch ex As Exception
                    Return String.Empty
                End Try

                If Not Directory.Exists(myFolder) Then
                    ret = String.Empty
                Else
                    ret = myFolder
                End If
            Else
                ret = Path.Combine(pers, My.Settings.NomeSocietà)
            End If
        Else
            ret = String.Empty
        End If

        Return ret
    End Function

    Public Shared Function GetUserDocumentFolder() As String
        Dim ret As String = String.Empty
        Try
            ' Falls back to the "Personal" Shell Folders registry value when the special folder is
            ' missing or throws, so the result can end up empty.
            ret = Environment.GetFolderPath(Environment.SpecialFolder.Personal)
            If Not Directory.Exists(ret) Then ret = GetPersonalFolder()
        Catch ex As Exception
            ret = GetPersonalFolder()
        End Try

        Return ret
    End Function

    Private Shared Function GetPersonalFolder() As String
        Dim ret As String
        Try
            ret = Registry.CurrentUser.OpenSubKey("SOFTWARE").OpenSubKey("Microsoft").OpenSubKey("Windows").OpenSubKey("CurrentVersion").OpenSubKey("Explorer").OpenSubKey("Shell Folders").GetValue("Personal").ToString
        Catch ex As Exception
            ret = String.Empty
        End Try
        Return ret
    End Function

    Private Shared _resmanager As ResourceManager

    Public Shared ReadOnly Property Resmanager As ResourceManager
        Get
            ' Created on first use and then reused; the base name points at the LocalizedStrings
            ' resources embedded in this assembly.
            If _resmanager Is Nothing Then _resmanager = New ResourceManager("AlroNix.Common.Service.LocalizedStrings", Assembly.GetExecutingAssembly)
            Return _resmanager
        End Get
    End Property

    Private disposedValue As Boolean = False ' Per rilevare chiamate ridondanti

    ' IDisposable
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        ' Closes sw only on the first call, and the disposing argument is not consulted.
        If Not Me.disposedValue Then
            If Not sw Is Nothing Then sw.Close()
        End If
        Me.disposedValue = True
    End Sub

#Region " IDisposable Support "
    ' Questo codice è aggiunto da Visual Basic per implementare in modo corretto il modello Disposable.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Non modificare questo codice. Inserire il codice di pulitura in Dispose(ByVal disposing As Boolean).
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region

End Class

''' <summary>
''' BinaryWriter with an extra overload that writes a ServiceStatoAttivazione field by field, in the
''' order the activation request uses.
''' </summary>
Public Class MyBinaryWriter
    Inherits BinaryWriter

    Public Sub New(st As Stream)
        MyBase.New(st)
    End Sub

    Public Overloads Sub Write(s As ServiceStatoAttivazione)
        MyBase.Write(s.MainCodiceProgramma)
        MyBase.Write(s.CodiceProgramma)
        MyBase.Write(s.NomeProgramma)
        MyBase.Write(s.Versione)
        ' Enum values are written as Int32, so the reader must read them as integers.
        MyBase.Write(CInt(s.Tipo))
        MyBase.Write(CInt(s.Risultato))
        MyBase.Write(s.LicenzeSoftwareDisponibili)
        MyBase.Write(s.SoftwarePosseduto)
        MyBase.Write(s.LicenzeRilasciate)
        MyBase.Write(s.LicenzeMaxSuperate)
        MyBase.Write(s.CambiPossibili)
        MyBase.Write(s.CambiEseguiti)
        MyBase.Write(s.AttivazioneVersionePrecedente)
    End Sub

End Class
