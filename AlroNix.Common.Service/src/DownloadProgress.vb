Imports System.ComponentModel
Imports System.Net
Imports System.IO

''' <summary>
''' Modal progress form for one WebClient transfer. Download or Upload starts it asynchronously, the
''' progress events update the bar and label, and the completed handler reports the outcome, cleans
''' up and closes the form.
''' </summary>
Public Class DownloadProgress
#Region "Tipi"
    ''' <summary>
    ''' Callback run only after a transfer finishes without error or cancellation. It receives the
    ''' local file path kept in FileDest.
    ''' </summary>
    Delegate Sub EndActionDelegate([file] As String)
    Public Enum ProtocolType As Integer
        Http = 0
        ftp = 1
    End Enum
#End Region
#Region "Variabili locali"
    Private _protocol As ProtocolType
    Private _userName As String
    Private _password As String
    Private _port As Integer
    Private _host As String
    ''' <summary>
    ''' A single client serves both directions, so its DownloadFile and UploadFile events all land
    ''' in this form.
    ''' </summary>
    Private WithEvents DownloadClient As New WebClient
#End Region
#Region "Dichiarazione di eventi"
    Private EndAction As EndActionDelegate
#End Region

#Region "Campi privati"
    ''' <summary>
    ''' Local file of the current transfer: the destination for Download, the source for Upload. It
    ''' is deleted when a download fails or is cancelled.
    ''' </summary>
    Private FileDest As String
    Private _showMessage As Boolean
#End Region

#Region "Proprietà"
    Public Property ShowMessage As Boolean
        Get
            Return _showMessage
        End Get
        Set(ByVal value As Boolean)
            _showMessage = value
        End Set
    End Property
    Public Property Protocol As ProtocolType
        Get
            Return _protocol
        End Get
        Set(ByVal value As ProtocolType)
            _protocol = value
        End Set
    End Property
    Public Property UserName As String
        Get
            Return _userName
        End Get
        Set(ByVal value As String)
            _userName = value
        End Set
    End Property
    Public Property Password As String
        Get
            Return _password
        End Get
        Set(ByVal value As String)
            _password = value
        End Set
    End Property
    Public Property Port As Integer
        Get
            Return _port
        End Get
        Set(ByVal value As Integer)
            _port = value
        End Set
    End Property
    Public Property Host As String
        Get
            Return _host
        End Get
        Set(ByVal value As String)
            _host = value
        End Set
    End Property
    Public ReadOnly Property IsBusy As Boolean
        Get
            Return DownloadClient.IsBusy
        End Get
    End Property
#End Region

#Region "Costruttore"
    Sub New(ByVal endAction As EndActionDelegate)
        ' Chiamata richiesta dalla finestra di progettazione.
        InitializeComponent()
        ' Aggiungere le eventuali istruzioni di inizializzazione dopo la chiamata a InitializeComponent().
        Me.EndAction = endAction
        ' Defaults are messages on, HTTP, empty credentials and port 80. Host, user, password and
        ' port are read only in ftp mode. For HTTP, the source string is the whole address.
        Me._showMessage = True
        Me._protocol = ProtocolType.Http
        Me._userName = String.Empty
        Me._password = String.Empty
        Me._host = String.Empty
        Me._port = 80
    End Sub
#End Region

#Region "Procedure pubbliche"
    Public Sub Download(ByVal source As String, ByVal dest As String)
        Using DownloadClient
            Me.FileDest = dest
            Dim uriResource As UriBuilder
            ' In ftp mode the address is built from the properties, with source as the path. For
            ' example, Host h, Port 21 and source /a.zip give an ftp address on h, port 21, path
            ' /a.zip.
            If Me._protocol = ProtocolType.ftp Then
                uriResource = New UriBuilder
                uriResource.Scheme = "ftp"
                uriResource.Host = Me._host
                uriResource.UserName = Me._userName
                uriResource.Password = Me._password
                uriResource.Port = Me._port
                uriResource.Path = source
            Else
                uriResource = New UriBuilder(source)
            End If
            ' Returns at once. Progress and completion arrive through the DownloadClient event
            ' handlers below.
            DownloadClient.DownloadFileAsync(uriResource.Uri, dest)
        End Using
    End Sub
#End Region

#Region "Eventi"
    Private Sub DownloadClient_DownloadFileCompleted(sender As Object, e As System.ComponentModel.AsyncCompletedEventArgs) Handles DownloadClient.DownloadFileCompleted
        ' There are three outcomes. An error removes the partial file. Success optionally shows a
        ' message and then calls EndAction. A user cancel also removes the file. The form closes
        ' in every case.
        If Not e.Cancelled AndAlso e.Error IsNot Nothing Then
            MessageBox.Show("Download non riuscito: " & e.Error.Message, "Errore", MessageBoxButtons.OK, MessageBoxIcon.Error)
            File.Delete(Me.FileDest)
        ElseIf Not e.Cancelled Then
            If Me._showMessage Then MessageBox.Show("Download completato", "Messaggio", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.EndAction.Invoke(Me.FileDest)
        Else
            MessageBox.Show("Download interrotto dall'utente", "Messaggio", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            File.Delete(Me.FileDest)
        End If
        Me.Close()
    End Sub

    Private Sub DownloadClient_DownloadProgressChanged(sender As Object, e As System.Net.DownloadProgressChangedEventArgs) Handles DownloadClient.DownloadProgressChanged
        Me.ProgressBar1.Value = e.ProgressPercentage
        ' When the total size is unknown, WebClient reports -1, which Dimensione prints as -1
        ' Bytes.
        Me.Label2.Text = Dimensione(e.BytesReceived) & " di " & Dimensione(e.TotalBytesToReceive)
    End Sub
#End Region

#Region "Procedure private"
    ''' <summary>
    ''' Picks the largest unit whose quotient is strictly above 1 and keeps one decimal. For
    ''' example, 1536 gives 1.5 KB, while exactly 1024 is not above 1 and stays 1024 Bytes.
    ''' </summary>
    Private Function Dimensione(ByVal d As Long) As String
        Dim s As String
        If d / 1073741824 > 1 Then
            s = Format(d / 1073741824, "0.0") & " GB"
        ElseIf d / 1048576 > 1 Then
            s = Format(d / 1048576, "0.0") & " MB"
        ElseIf d / 1024 > 1 Then
            s = Format(d / 1024, "0.0") & " KB"
        Else
            s = d.ToString & " Bytes"
        End If
        Return s
    End Function
#End Region

#Region "Gestori di evento form"

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The second button (No) is the default, so Enter does not cancel. A confirmed CancelAsync
        ' ends in the completed handler with Cancelled set.
        If MessageBox.Show("Annullare il download?", "Richiesta di annullamento", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
            Me.DownloadClient.CancelAsync()
        End If
    End Sub
#End Region


    Public Sub Upload(ByVal source As String, ByVal dest As String)
        Using DownloadClient
            ' Here FileDest holds the local source, and that is what EndAction receives on
            ' success. A failed upload leaves the file in place.
            Me.FileDest = source
            Dim uriResource As UriBuilder
            If Me._protocol = ProtocolType.ftp Then
                uriResource = New UriBuilder
                uriResource.Scheme = "ftp"
                uriResource.Host = Me._host
                uriResource.UserName = Me._userName
                uriResource.Password = Me._password
                uriResource.Port = Me._port
                uriResource.Path = dest
            Else
                ' For HTTP, the destination string is the full target address, and source is the
                ' local file sent.
                uriResource = New UriBuilder(dest)
            End If
            DownloadClient.UploadFileAsync(uriResource.Uri, source)
        End Using
    End Sub

    Private Sub DownloadClient_UploadFileCompleted(sender As Object, e As System.Net.UploadFileCompletedEventArgs) Handles DownloadClient.UploadFileCompleted
        ' Same three outcomes as the download handler, except that no local file is deleted.
        If Not e.Cancelled AndAlso e.Error IsNot Nothing Then
            MessageBox.Show("Upload non riuscito: " & e.Error.Message, "Errore", MessageBoxButtons.OK, MessageBoxIcon.Error)
        ElseIf Not e.Cancelled Then
            If Me._showMessage Then MessageBox.Show("Download completato", "Messaggio", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.EndAction.Invoke(Me.FileDest)
        Else
            MessageBox.Show("Download interrotto dall'utente", "Messaggio", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
        Me.Close()
    End Sub

    Private Sub DownloadClient_UploadProgressChanged(sender As Object, e As System.Net.UploadProgressChangedEventArgs) Handles DownloadClient.UploadProgressChanged
        ' Mirrors the download progress handler, counting bytes sent against the total to send.
        Me.ProgressBar1.Value = e.ProgressPercentage
        Me.Label2.Text = Dimensione(e.BytesSent) & " di " & Dimensione(e.TotalBytesToSend)
    End Sub

End Class
