' Builds a hardware fingerprint of four identifiers: a disk drive signature, a fixed logical disk
' value, a network adapter MAC address and a processor ID. The private constructor runs Scan, so
' each object from CreateSystem queries WMI once and afterwards only exposes the chosen strings. A
' Select function falls back to GenerateRandom when its WMI list is empty. That random value is
' persisted in user settings, so later scans on the same machine return the same identifier. The
' shared helpers trim WMI values and format byte counts.
Imports System.Collections.Generic

Namespace Wmi
Public Class Sistema

#Region " API "

    Private _diskDrives As List(Of DiskDrive)
    Private _logicalDisks As List(Of LogicalDisk)
    Private _networkAdapters As List(Of NetworkAdapter)
    Private _processors As List(Of Processor)

    Private _diskDriveID As String
    Private _logicalDiskID As String
    Private _macAddress As String
    Private _processorID As String

    Public ReadOnly Property DiskDriveID() As String
        Get
            Return _diskDriveID
        End Get
    End Property

    Public ReadOnly Property LogicalDiskID() As String
        Get
            Return _logicalDiskID
        End Get
    End Property

    Public ReadOnly Property MacAddress() As String
        Get
            Return _macAddress
        End Get
    End Property

    Public ReadOnly Property ProcessorID() As String
        Get
            Return _processorID
        End Get
    End Property

#End Region

    Private Sub New()
        Scan()
    End Sub

    Friend Shared Function CreateSystem() As Sistema
        Return New Sistema
    End Function

    ''' <summary>
    ''' Each list is loaded before its Select function is called because the selection reads that
    ''' field.
    ''' </summary>
    Private Sub Scan()
        _diskDrives = DiskDrive.GetData
        _diskDriveID = SelectDiskDrive()
        _logicalDiskID = "6AF331D8"
        _networkAdapters = NetworkAdapter.GetData
        _macAddress = SelectNetworkAdapter()
        _processors = Processor.GetData
        _processorID = SelectProcessor()
    End Sub

    Private Function GenerateRandom(ByVal index As Integer) As String
        ' A GUID in "N" format is 32 hex digits; upper-cased and cut to the first 16, it gives 16
        ' uppercase hex characters.
        Dim result As String = Guid.NewGuid.ToString("N").ToUpper.Substring(0, 16)
        Dim retString As String = String.Empty
        ' Each index has its own settings slot, p1 to p4, so the identifiers never share a random
        ' value. A new value is saved at once so the next run reuses it. Any other index returns
        ' an empty string.
        Select Case index
            Case 1
                If String.IsNullOrEmpty(My.Settings.p1) Then
                    retString = result
                    My.Settings.p1 = retString
                    My.Settings.Save()
                Else
                    retString = My.Settings.p1
                End If
            Case 2
                If String.IsNullOrEmpty(My.Settings.p2) Then
                    retString = result
                    My.Settings.p2 = retString
                    My.Settings.Save()
                Else
                    retString = My.Settings.p2
                End If
            Case 3
                If String.IsNullOrEmpty(My.Settings.p3) Then
                    retString = result
                    My.Settings.p3 = retString
                    My.Settings.Save()
                Else
                    retString = My.Settings.p3
                End If
            Case 4
                If String.IsNullOrEmpty(My.Settings.p4) Then
                    retString = result
                    My.Settings.p4 = retString
                    My.Settings.Save()
                Else
                    retString = My.Settings.p4
                End If
        End Select
        Return retString
    End Function

#Region " Implementazione degli algoritmi di selezione "

    ' Disk Drive selection:
    ' If the collection is empty, select from a random sequence
    ' If the collection contains one element select that element signature
    ' If the collection contains more elements:
    ' - Take the largest disk
    Private Function SelectDiskDrive() As String
        If _diskDrives.Count = 0 Then
            Return GenerateRandom(1)
        ElseIf _diskDrives.Count = 1 Then
            Return _diskDrives(0).Signature.ToString
        Else
            ' The strict > means the first of equally large drives wins. For example, sizes of
            ' 250, 500 and 500 GB pick the second drive. If every size is 0, the result stays
            ' empty.
            Dim maxValue As ULong = 0UL
            Dim maxSignature As String = String.Empty
            For Each x As DiskDrive In _diskDrives
                If x.Size > maxValue Then
                    maxValue = x.Size
                    maxSignature = x.Signature.ToString
                End If
            Next
            Return maxSignature
        End If
    End Function

    ' Logical Disk selection:
    ' If the collection is empty, select from a random sequence
    ' If the collection contains one element select that element serial number
    ' If the collection contains more elements:
    ' - Take the disk with caption "C:D", otherwise the largest disk
    Private Function SelectLogicalDisk() As String
        If _logicalDisks.Count = 0 Then
            Return GenerateRandom(2)
        ElseIf _logicalDisks.Count = 1 Then
            Return _logicalDisks(0).VolumeSerialNumber.ToString
        Else
            Dim serialNumber As String = String.Empty
            Dim found As Boolean = False
            For Each x As LogicalDisk In _logicalDisks
                ' A caption of exactly "C:D" wins outright. Otherwise the largest volume's serial
                ' number is returned, with the first volume winning ties.
                If x.Caption = "C:D" Then
                    found = True
                    serialNumber = x.VolumeSerialNumber.ToString
                    Exit For
                End If
            Next
            If found Then
                Return serialNumber
            Else
                Dim maxValue As ULong = 0UL
                For Each x As LogicalDisk In _logicalDisks
                    If x.Size > maxValue Then
                        maxValue = x.Size
                        serialNumber = x.VolumeSerialNumber.ToString
                    End If
                Next
                Return serialNumber
            End If
        End If
    End Function

    ' NetworkAdapters selection:
    ' If the collection is empty, select from a random sequence
    ' If the collection contains one element select that element signature
    ' If the collection contains more elements:
    ' - Take the adapter that has the smallest DeviceId
    Private Function SelectNetworkAdapter() As String
        If _networkAdapters.Count = 0 Then
            Return GenerateRandom(3)
        ElseIf _networkAdapters.Count = 1 Then
            ' Colons are stripped, so 00:1A:2B:3C:4D:5E becomes 001A2B3C4D5E.
            Return _networkAdapters(0).MacAddress.Replace(":", "")
        Else
            Dim minMacAddress As String = String.Empty
            ' 1000 is a sentinel, so only numeric DeviceIDs below it compete. For example, IDs
            ' "7", "1" and "12" pick the adapter with ID 1. If none qualifies, the first adapter's
            ' MAC is used.
            Dim currDevice As Integer = 1000
            For Each x As NetworkAdapter In _networkAdapters
                If (IsNumeric(x.DeviceID)) Then
                    Dim y As Integer = Convert.ToInt32(x.DeviceID)
                    If y < currDevice Then
                        currDevice = y
                        minMacAddress = x.MacAddress.Replace(":", "")
                    End If
                End If
            Next
            If currDevice = 1000 Then
                Return _networkAdapters(0).MacAddress.Replace(":", "")
            Else
                Return minMacAddress
            End If
        End If
    End Function

    ' Processor selection:
    ' If the collection is empty, select from a random sequence
    ' Else take the first element
    Private Function SelectProcessor() As String
        If _processors.Count = 0 Then
            Return GenerateRandom(4)
        Else
            ' Only the first processor counts, so on multi-socket machines the result depends on
            ' WMI's enumeration order.
            Return _processors(0).ProcessorId
        End If
    End Function

#End Region

#Region " Routine statiche "

    ''' <summary>
    ''' Only spaces are trimmed, which removes the blank padding WMI strings often carry; a null
    ''' value becomes an empty string.
    ''' </summary>
    Friend Shared Function GetString(value As Object) As String
        If value Is Nothing Then
            Return String.Empty
        Else
            Return value.ToString.Trim(" "c)
        End If
    End Function

#End Region

    ''' <summary>
    ''' Picks the largest binary unit whose quotient exceeds 1, so exact boundaries fall to the
    ''' smaller unit. For example, 1536 gives "1.5 KB", 1024 gives "1024 Bytes", and 1048576 gives
    ''' "1024.0 KB".
    ''' </summary>
    Friend Shared Function Dimensione(ByVal d As ULong) As String
        If d / 1073741824.0 > 1 Then
            Return Format(d / 1073741824, "0.0") & " GB"
        ElseIf d / 1048576.0 > 1 Then
            Return Format(d / 1048576, "0.0") & " MB"
        ElseIf d / 1024.0 > 1 Then
            Return Format(d / 1024, "0.0") & " KB"
        Else
            Return d.ToString & " Bytes"
        End If
    End Function
End Class
End Namespace
