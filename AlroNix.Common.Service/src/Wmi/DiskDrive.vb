' Reads the physical disk drives through the WMI class Win32_DiskDrive into read-only DiskDrive
' objects; GetData is the only code that fills their fields. Drives with a zero signature, and
' drives whose media type mentions Removable, are left out. Any WMI error returns the drives
' collected so far, possibly none. Sistema uses the list to choose a drive signature and supplies
' the string and size helpers used here.
Imports System.Management

Namespace Wmi
Class DiskDrive

#Region " Classe informativa "

    Private _descrizione As String
    Private _deviceID As String
    Private _interfaceType As String
    Private _manufacturer As String
    Private _mediaType As String
    Private _model As String
    Private _signature As ULong
    Private _size As ULong

    Public ReadOnly Property Descrizione() As String
        Get
            Return _descrizione
        End Get
    End Property

    Public ReadOnly Property DeviceID() As String
        Get
            Return _deviceID
        End Get
    End Property

    ' The interface type of the device. Sample values include IDE, SCSI, SATA, etc.
    Public ReadOnly Property InterfaceType() As String
        Get
            Return _interfaceType
        End Get
    End Property

    ' The manufacturer of the disk drive.
    Public ReadOnly Property Manufacturer() As String
        Get
            Return _manufacturer
        End Get
    End Property

    ' The media type of the physical disk. 
    Public ReadOnly Property MediaType() As String
        Get
            Return _mediaType
        End Get
    End Property

    ' The manufacturer's model number of the disk drive.
    Public ReadOnly Property Model() As String
        Get
            Return _model
        End Get
    End Property

    ' A unique identifier for the disk drive with this computer system. 
    Public ReadOnly Property Signature() As ULong
        Get
            Return _signature
        End Get
    End Property

    ' The size of the disk drive. This property was inherited from CIM_MediaAccessDevice.
    Public ReadOnly Property Size() As ULong
        Get
            Return _size
        End Get
    End Property

    ''' <summary>
    ''' Empty when the drive reported no size. Otherwise a Size of 500107862016 is 465.76 GiB, which
    ''' formats as the caption followed by " - 465.8 GB".
    ''' </summary>
    Public ReadOnly Property DescrizioneCompleta() As String
        Get
            If Me.Size = 0 Then
                Return String.Empty
            Else
                Return String.Format("{0} - {1}", Me.Descrizione, Sistema.Dimensione(Me.Size))
            End If
        End Get
    End Property

    Public Shared Function GetData() As List(Of DiskDrive)
        Dim retList As New List(Of DiskDrive)
        Try
            ' The searcher, the collection and each ManagementObject are disposed in turn because
            ' they wrap COM resources.
            Using query As New ManagementObjectSearcher("root\CIMV2", "SELECT * FROM Win32_DiskDrive")
            ' ... recupero dei dati
            Dim data As ManagementObjectCollection = Nothing
            ' If the query throws, data stays Nothing. The For Each then throws, the Finally skips
            ' Dispose, and the outer Catch returns the empty list.
            Try
                data = query.Get()
            Catch ex As System.Exception

            End Try
            ' ... processing dei risultati
            Try
            For Each valore As ManagementObject In data
                Using valore
                Dim currDiskDrive As New DiskDrive
                currDiskDrive._descrizione = Sistema.GetString(valore("Caption"))
                currDiskDrive._deviceID = Sistema.GetString(valore("DeviceID"))
                currDiskDrive._interfaceType = Sistema.GetString(valore("InterfaceType"))
                currDiskDrive._manufacturer = Sistema.GetString(valore("Manufacturer"))
                currDiskDrive._mediaType = Sistema.GetString(valore("MediaType"))
                currDiskDrive._model = Sistema.GetString(valore("Model"))             ' string
                ' Convert.ToUInt64 returns 0 for a null WMI value, so a missing Signature or Size
                ' becomes 0 rather than an exception.
                currDiskDrive._signature = Convert.ToUInt64(valore("Signature"))      ' UInt32 (e quindi ulong)
                currDiskDrive._size = Convert.ToUInt64(valore("Size"))
                ' Zero-signature drives are skipped, so any signature Sistema picks from this list
                ' is nonzero.
                If (currDiskDrive.Signature <> 0) AndAlso (currDiskDrive.Signature <> 0) Then
                    ' The match ignores case, so a MediaType such as "Removable Media" drops the
                    ' drive, while an empty MediaType keeps it.
                    If currDiskDrive.MediaType.IndexOf("Removable", StringComparison.OrdinalIgnoreCase) = -1 Then
                        retList.Add(currDiskDrive)
                    End If
                End If
                End Using
            Next
            Finally
                If data IsNot Nothing Then data.Dispose()
            End Try
            End Using
        Catch ex As ManagementException
            ' Both catches return whatever was added before the failure.
            Return retList
        Catch ex As System.Exception
            Return retList
        End Try
        Return retList
    End Function

#End Region

End Class
End Namespace
