' Reads disks, network adapters and processors from the WMI classes Win32_LogicalDisk,
' Win32_NetworkAdapter and Win32_Processor in root\CIMV2 and copies selected properties into
' read-only snapshot objects. Each class has a shared GetData that runs one query, converts every
' returned object and drops entries that lack identifying values. Fields are assigned only inside
' their own class's GetData, so callers see values that cannot change afterwards. GetData never
' throws: whatever was collected before an exception is returned.
Namespace Wmi

''' <summary>
''' Snapshot of one logical disk; only GetData sets its fields.
''' </summary>
Friend Class LogicalDisk

    Private _caption As String
    Private _description As String
    Private _fileSystem As String
    Private _freeSpace As ULong
    Private _size As ULong
    Private _volumeSerialNumber As String

    Public ReadOnly Property Caption() As String
        Get
            Return _caption
        End Get
    End Property

    Public ReadOnly Property Description() As String
        Get
            Return _description
        End Get
    End Property

    Public ReadOnly Property FileSystem() As String
        Get
            Return _fileSystem
        End Get
    End Property

    Public ReadOnly Property FreeSpace() As ULong
        Get
            Return _freeSpace
        End Get
    End Property

    Public ReadOnly Property Size() As ULong
        Get
            Return _size
        End Get
    End Property

    Public ReadOnly Property VolumeSerialNumber() As String
        Get
            Return _volumeSerialNumber
        End Get
    End Property

    ''' <summary>
    ''' Builds the disk list. If query.Get fails, queryCollection stays Nothing: Using accepts
    ''' Nothing, but the For Each on Nothing throws, and the outer Catch returns the still-empty
    ''' list.
    ''' </summary>
    Public Shared Function GetData() As List(Of LogicalDisk)
        Dim datiDischi As New List(Of LogicalDisk)
        Try
            Using query As New System.Management.ManagementObjectSearcher("root\CIMV2", "SELECT * FROM Win32_LogicalDisk")
            Dim queryCollection As Management.ManagementObjectCollection = Nothing
            Try
                queryCollection = query.Get()
            Catch ex As Exception 'Errore accesso disco
            End Try

            Using queryCollection
            For Each disco As Management.ManagementObject In queryCollection
                ' Each ManagementObject is disposed as soon as its properties have been copied.
                Using disco
                Dim dati As New LogicalDisk
                dati._caption = Sistema.GetString(disco("Caption"))
                dati._description = Sistema.GetString(disco("Description"))
                dati._fileSystem = Sistema.GetString(disco("FileSystem"))
                ' Convert.ToUInt64 turns a Nothing property into 0, so a drive that reports no
                ' free space or size (for example, with no media) ends up with 0 here.
                dati._freeSpace = Convert.ToUInt64(disco("FreeSpace"))
                dati._size = Convert.ToUInt64(disco("Size"))
                dati._volumeSerialNumber = Sistema.GetString(disco("VolumeSerialNumber"))
                ' A disk is kept only if it has nonzero free space and size and a serial number;
                ' VB's <> treats Nothing as an empty string, so a Nothing serial is rejected too.
                ' A drive with Size 0 from the conversion above is therefore left out.
                If dati.FreeSpace <> 0 AndAlso dati.Size <> 0 AndAlso dati.VolumeSerialNumber <> String.Empty Then
                    datiDischi.Add(dati)
                End If
                End Using
            Next
            End Using
            End Using
        Catch ex As Management.ManagementException
            ' Any failure, including a bad conversion partway through, returns the disks added so
            ' far rather than propagating.
            Return datiDischi
        Catch ex As Exception
            Return datiDischi
        End Try
        Return datiDischi
    End Function

End Class

''' <summary>
''' Snapshot of one network adapter; only GetData sets its fields.
''' </summary>
Friend Class NetworkAdapter

    Private _caption As String
    Private _adapterType As String
    Private _description As String
    Private _deviceID As String
    Private _macAddress As String
    Private _manufacturer As String
    Private _name As String
    Private _netConnectionID As String
    Private _productName As String

    Public ReadOnly Property Caption() As String
        Get
            Return _caption
        End Get
    End Property

    Public ReadOnly Property AdapterType() As String
        Get
            Return _adapterType
        End Get
    End Property

    Public ReadOnly Property Description() As String
        Get
            Return _description
        End Get
    End Property

    Public ReadOnly Property DeviceID() As String
        Get
            Return _deviceID
        End Get
    End Property

    Public ReadOnly Property MacAddress() As String
        Get
            Return _macAddress
        End Get
    End Property

    Public ReadOnly Property Manufacturer() As String
        Get
            Return _manufacturer
        End Get
    End Property

    Public ReadOnly Property Name() As String
        Get
            Return _name
        End Get
    End Property

    Public ReadOnly Property NetConnectionID() As String
        Get
            Return _netConnectionID
        End Get
    End Property

    Public ReadOnly Property ProductName() As String
        Get
            Return _productName
        End Get
    End Property

    ''' <summary>
    ''' Builds the adapter list in the same way as the disk query: a failed query leaves the
    ''' collection Nothing, and the outer Catch returns an empty list.
    ''' </summary>
    Public Shared Function GetData() As List(Of NetworkAdapter)
        Dim datiSchede As New List(Of NetworkAdapter)
        Try
            Using query As New System.Management.ManagementObjectSearcher("root\CIMV2", "SELECT * FROM Win32_NetworkAdapter")
            Dim queryCollection As Management.ManagementObjectCollection = Nothing
            Try
                queryCollection = query.Get()
            Catch ex As Exception 'Errore accesso scheda
            End Try

            Using queryCollection
            For Each scheda As Management.ManagementObject In queryCollection
                Dim dati As New NetworkAdapter
                dati._caption = Sistema.GetString(scheda("Caption"))
                dati._adapterType = Sistema.GetString(scheda("AdapterType"))
                dati._description = Sistema.GetString(scheda("Description"))
                dati._deviceID = Sistema.GetString(scheda("DeviceID"))
                dati._macAddress = Sistema.GetString(scheda("MACAddress"))
                dati._manufacturer = Sistema.GetString(scheda("Manufacturer"))
                dati._name = Sistema.GetString(scheda("Name"))
                dati._netConnectionID = Sistema.GetString(scheda("NetConnectionID"))
                dati._productName = Sistema.GetString(scheda("ProductName"))

                ' An adapter is kept only if it has a MAC address, a connection ID and a device
                ' ID. One with a MAC but no NetConnectionID is dropped.
                If dati.MacAddress <> String.Empty AndAlso _
                    dati.NetConnectionID <> String.Empty AndAlso _
                    dati.DeviceID <> String.Empty Then
                    datiSchede.Add(dati)
                End If
            Next
            End Using
            End Using
        Catch ex As Management.ManagementException
            ' Exceptions end the scan early and return the adapters collected up to that point.
            Return datiSchede
        Catch ex As Exception
            Return datiSchede
        End Try
        Return datiSchede
    End Function

End Class

''' <summary>
''' Snapshot of one processor; only GetData sets its fields.
''' </summary>
Friend Class Processor

    Private _caption As String
    Private _maxClockSpeed As Integer
    Private _extClock As Integer
    Private _manufacturer As String
    Private _name As String
    Private _processorId As String

    Public ReadOnly Property Caption() As String
        Get
            Return _caption
        End Get
    End Property

    Public ReadOnly Property MaxClockSpeed() As Integer
        Get
            Return _maxClockSpeed
        End Get
    End Property

    Public ReadOnly Property ExtClock() As Integer
        Get
            Return _extClock
        End Get
    End Property

    Public ReadOnly Property Manufacturer() As String
        Get
            Return _manufacturer
        End Get
    End Property

    Public ReadOnly Property Name() As String
        Get
            Return _name
        End Get
    End Property

    Public ReadOnly Property ProcessorId() As String
        Get
            Return _processorId
        End Get
    End Property

    ''' <summary>
    ''' Builds the processor list with the same error handling as the other two queries, so the
    ''' result can be empty but is never Nothing.
    ''' </summary>
    Public Shared Function GetData() As List(Of Processor)
        Dim datiProc As New List(Of Processor)
        Try
            Using query As New System.Management.ManagementObjectSearcher("root\CIMV2", "SELECT * FROM Win32_Processor")
            Dim queryCollection As Management.ManagementObjectCollection = Nothing
            Try
                queryCollection = query.Get()
            Catch ex As Exception 'Errore accesso proc
            End Try

            Using queryCollection
            For Each proc As Management.ManagementObject In queryCollection
                Dim dati As New Processor
                dati._caption = Sistema.GetString(proc("Caption"))
                ' Convert.ToInt32 yields 0 for a Nothing clock value, and that does not exclude
                ' the processor.
                dati._maxClockSpeed = Convert.ToInt32(proc("MaxClockSpeed"))
                dati._extClock = Convert.ToInt32(proc("ExtClock"))
                dati._manufacturer = Sistema.GetString(proc("Manufacturer"))
                dati._name = Sistema.GetString(proc("Name"))
                dati._processorId = Sistema.GetString(proc("ProcessorId"))

                ' ProcessorId is the only filter: a processor without one is skipped whatever its
                ' other values.
                If dati.ProcessorId <> String.Empty Then
                    datiProc.Add(dati)
                End If
            Next
            End Using
            End Using
        Catch ex As Management.ManagementException
            ' On failure, returns the processors read before the exception.
            Return datiProc
        Catch ex As Exception
            Return datiProc
        End Try
        Return datiProc
    End Function

End Class

End Namespace
