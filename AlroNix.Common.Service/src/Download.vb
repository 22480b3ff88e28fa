Imports AlroNix.Common.Licensing
''' <summary>
''' Dialog that checks for a newer version in three background steps (connection, latest version,
''' license eligibility) and enables the download button only if all three pass.
''' </summary>
Public Class Download
    Private _currVersion As String
    Private _sm As ServiceManager
    Private _swID As Integer
    Private _userID As Integer
    Private _url As String
    Private _lastVersion As String

    ''' <summary>
    ''' The constructor keeps currVersion only to show it in the final message; every network and
    ''' license check goes through sm.
    ''' </summary>
    Sub New(ByVal currVersion As String, ByVal sm As ServiceManager)
        ' Chiamata richiesta dalla finestra di progettazione.
        InitializeComponent()
        ' Aggiungere le eventuali istruzioni di inizializzazione dopo la chiamata a InitializeComponent().
        _currVersion = currVersion
        _sm = sm
        _swID = ServiceManager.SoftwareID
        ' _userID is set only when the passport check succeeds; otherwise it keeps the default 0.
        If ServiceManager.MyPassport.CheckPassport() Then
            _userID = ServiceManager.MyPassport.IdCliente
        End If
    End Sub

    Private Sub Download_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Label1.Text = "Controllo della connessione in corso..."
        ' Starts the chain: each RunWorkerCompleted handler starts the next worker only on
        ' success, so the three checks run strictly in order and a failure stops the chain with a
        ' message in Label1.
        BackgroundWorker1.RunWorkerAsync()
    End Sub


    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub BackgroundWorker1_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        e.Result = _sm.ConnessioneDisponibile()
    End Sub

    Private Sub BackgroundWorker1_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        If Not CBool(e.Result) Then
            Label1.Text = "Connessione non disponibile. Impossibile continuare"
        Else
            Label1.Text = "Controllo ultima versione disponibile. Attendere..."
            BackgroundWorker2.RunWorkerAsync()
        End If
    End Sub

    ''' <summary>
    ''' Runs off the UI thread and packs three values by position (0 = update flag, 1 = URL, 2 =
    ''' version) for BackgroundWorker2_RunWorkerCompleted. When there is no update, empty strings
    ''' are used instead of Nothing so the later ToString calls still work.
    ''' </summary>
    Private Sub BackgroundWorker2_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker2.DoWork
        Dim verificaAggiornamento As Boolean = _sm.AggiornamentoDiponibile
        Dim url As String
        Dim v As String
        If verificaAggiornamento Then
            url = _sm.UrlDownload
            v = _sm.UltimaVersioneDisponibile
        Else
            url = String.Empty
            v = String.Empty
        End If
        Dim result As New ArrayList
        result.Add(verificaAggiornamento)
        result.Add(url)
        result.Add(v)
        e.Result = result
    End Sub

    Private Sub BackgroundWorker2_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker2.RunWorkerCompleted
        If e.Error IsNot Nothing Then
            Label1.Text = "Impossibile verificare l'ultima versione disponibile"
            Return
        End If
        ' The indexes read here must match the order in which BackgroundWorker2_DoWork added the
        ' items.
        Dim data As ArrayList = CType(e.Result, ArrayList)
        Dim verificaAggiornamento As Boolean = CBool(data.Item(0))
        _url = data.Item(1).ToString
        _lastVersion = data.Item(2).ToString
        If Not verificaAggiornamento Then
            Label1.Text = "Il software è aggiornato all'ultima versione disponibile"
        Else
            Label1.Text = "Verifica dei requisiti per l'aggiornamento. Attendere..."
            BackgroundWorker3.RunWorkerAsync()
        End If
    End Sub

    Private Sub BackgroundWorker3_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker3.DoWork
        ' The result is a Boolean telling whether the license for this software code allows
        ' updating.
        e.Result = _sm.IsAggiornabile(_sm.License.DatiSoftware.Codice)
    End Sub

    Private Sub BackgroundWorker3_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker3.RunWorkerCompleted
        ' An exception and a negative answer are reported the same way, and ButtonDownload stays
        ' disabled in both cases.
        If e.Error IsNot Nothing OrElse Not CBool(e.Result) Then
            Label1.Text = "Lo stato della licenza non consente di aggiornare il software"
        Else
            ' {2} is a line break. With currVersion "1.0" and _lastVersion "1.1", the label shows
            ' three lines: the heading, "Versione corrente: 1.0" and "Versione disponibile: 1.1".
            Label1.Text = String.Format("Aggiornamento disponibile{2}Versione corrente: {0}{2}Versione disponibile: {1}", _currVersion, _lastVersion, Environment.NewLine)
            ButtonDownload.Enabled = True
        End If
    End Sub

    Private Sub ButtonDownload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDownload.Click
        Dim dialog As New FolderBrowserDialog
        dialog.Description = "Selezionare la cartella di destinazione"
        dialog.RootFolder = Environment.SpecialFolder.Desktop
        dialog.ShowNewFolderButton = True
        If dialog.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            ' The file name is everything after the last "/". For example, "dir/sub/setup.exe"
            ' gives "setup.exe". If there is no "/", LastIndexOf returns -1, so the whole URL is
            ' used.
            Dim fName As String = _url.Substring(_url.LastIndexOf("/") + 1)
            Dim fDest As String = IO.Path.Combine(dialog.SelectedPath, fName)
            ' The download is started before ShowDialog. ShowDialog blocks until the progress
            ' dialog closes, and only then is the dialog disposed.
            Dim p As New DownloadProgress(AddressOf DownloadCompletato)
            p.Download(_url, fDest)
            p.ShowDialog(Me)
            p.Dispose()
        End If
        dialog.Dispose()
    End Sub

    ''' <summary>
    ''' Passed to DownloadProgress as its callback; it receives a path and tells the user where the
    ''' installer was saved.
    ''' </summary>
    Private Sub DownloadCompletato(ByVal [file] As String)
        MessageBox.Show(String.Format("Il programma di installazione è stato salvato nella seguente posizione:{0}{1}{0}Chiudere il programma prima di avviare l'installazione dell'aggiornamento", Environment.NewLine, file), "Download completato", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub
End Class
