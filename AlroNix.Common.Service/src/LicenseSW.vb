Imports System.IO
Imports System.Security.Cryptography

''' <summary>
''' Modulo iniziale per la verifica della attivazione di un programma
''' </summary>
Friend Class StartLicense
    ''' <summary>
    ''' Viene chiamopo quando la licenza è pronta per essere letta dall'applicativo
    ''' </summary>
    Public Delegate Sub LicenseCreatedDelegate(ByVal lic As ILicense)
    ''' <summary>
    ''' Holds the last callback passed to CreateLicense. It is shared, so a later call replaces the
    ''' callback for the whole process.
    ''' </summary>
    Private Shared _LicenseCreated As LicenseCreatedDelegate

    Public Sub New()
        'Non serve
    End Sub

    ''' <summary>
    ''' Crea la licenza adatta e attende che venga decisa la conclusione della operazione
    ''' </summary>
    Shared Sub CreateLicense(ByVal afterCreated As LicenseCreatedDelegate)
        ' The callback is stored before the call, so the shared field refers to it while it runs.
        ' A Nothing argument makes the Invoke below throw a NullReferenceException.
        _LicenseCreated = afterCreated
        ' The license is built and handed over synchronously. The LicenseSW constructor has
        ' already read and decoded the file by the time the callback receives it.
        _LicenseCreated.Invoke(New LicenseSW)
    End Sub

End Class

''' <summary>
''' Contiene le informazioni per testare se il software è stato attivato regolaremente
''' </summary>
Public Class LicenseSW
    Implements ILicense

    ''' <summary>
    ''' Filled only by DecodeData. It stays Nothing when the file or the path is missing, and it may
    ''' be only partly filled when decoding fails midway.
    ''' </summary>
    Protected _intestazioneLicenza As Intestazione
    ''' <summary>
    ''' Same lifetime as _intestazioneLicenza. The checks read it only after _licenseFileExist has
    ''' let them through.
    ''' </summary>
    Protected _datiLicenza As Software
    ''' <summary>
    ''' True only when DecodeData read every field to the end. It gates SoftwareCode and
    ''' CheckWithoutTimeLimit, so partly decoded data is never compared.
    ''' </summary>
    Protected _licenseFileExist As Boolean

    ''' <summary>
    ''' Indica se la licenza è di Hardware o di Software
    ''' </summary>
    Public Overridable ReadOnly Property IsSoftwareLicense As Boolean Implements ILicense.IsSoftwareLicense
        Get
            ' Fixed at True here. The property is Overridable, so a derived license type can
            ' report otherwise.
            Return True
        End Get
    End Property
    ''' <summary>
    ''' Dati relativi alla intestazione del cliente
    ''' </summary>
    Public Overridable ReadOnly Property DatiIntestazione As Intestazione Implements ILicense.DatiIntestazione
        Get
            Return _intestazioneLicenza
        End Get
    End Property

    ''' <summary>
    ''' Dati relativi al software attivato
    ''' </summary>
    Public ReadOnly Property DatiSoftware As Software Implements ILicense.DatiSoftware
        Get
            Return _datiLicenza
        End Get
    End Property

    ''' <summary>
    ''' Indica il codice del programma
    ''' </summary>
    Public ReadOnly Property SoftwareCode As String Implements ILicense.SoftwareCode
        Get
            ' Keeps the getter from reading DatiSoftware while it is Nothing, which happens
            ' whenever no license was decoded.
            If _licenseFileExist Then
                Return DatiSoftware.SoftwareCode
            Else
                Return String.Empty
            End If
        End Get
    End Property

    ''' <summary>
    ''' Istanzia una Licenza Software
    ''' </summary>
    Friend Sub New()
        ' Reading happens in the constructor, so every new LicenseSW reflects the file on disk at
        ' the moment it is created.
        ReadLicenseFile()
    End Sub

    ''' <summary>
    ''' Running this again replaces the decoded data and the existence flag, which lets
    ''' ILicense.ReadLicense refresh after a new file is written.
    ''' </summary>
    Friend Sub ReadLicenseFile()

        Trace.WriteLine("Inizio decodifica file di licenza")
        _licenseFileExist = DecodeFile()
    End Sub

    'Lettura della licenza
    Private Sub Read() Implements ILicense.ReadLicense
        ReadLicenseFile()
    End Sub

    'Lettura di un file
    Private Function DecodeFile() As Boolean
        ' An empty path means the install folder is unknown, and it is treated as no license.
        Dim fPath As String = GetLcenseFilePath()
        Trace.WriteLine("Percorso file di licenza: " & fPath)
        If fPath = String.Empty Then
            Return False
        End If

        ' A missing file is not an error. The method returns False without calling the decoder, so
        ' nothing is deleted.
        Dim file As New FileInfo(GetLcenseFilePath)
        Trace.WriteLineIf(file.Exists = False, "Percorso file di licenza non trovato")
        If file.Exists = False Then
            Return False
        End If
        ' The stream is handed to DecodeData, which closes it on the success path through the
        ' reader and on the failure path directly.
        Dim stFile As New FileStream(GetLcenseFilePath, FileMode.Open)
        Return DecodeData(stFile)
    End Function

    ''' <summary>
    ''' Validates license bytes held in memory with the same decoder as the file. On success it also
    ''' replaces this instance's decoded data. A failure runs the same catch as a file failure,
    ''' which deletes the file at GetLcenseFilePath.
    ''' </summary>
    Friend Function CheckLicenseByteArray(ByVal b() As Byte) As Boolean
        Dim st As New MemoryStream(b)
        Return DecodeData(st)
    End Function

    ''' <summary>
    ''' The layout is read strictly in this order: the customer code, seven customer strings, three
    ''' numeric fields stored as text, six software strings (code, name and four hardware IDs), a
    ''' Boolean and an Int64 date. Each string is length-prefixed by BinaryReader and then passed
    ''' through DecodeString, so the writer must keep exactly this order.
    ''' </summary>
    Private Function DecodeData(ByVal st As Stream) As Boolean
        'Apro lo strumento per decriptare
        Trace.WriteLine("Inizio decodifica file di licenza")
        Dim result As Boolean = False
        Dim miosimmetrico As Passport = ServiceManager.MyPassport

        ' Called with no argument, this creates the platform's default symmetric algorithm. The
        ' passport's key and IV must fit its sizes, or the assignments throw and the catch rejects
        ' the license.
        Dim mySimClient As SymmetricAlgorithm = SymmetricAlgorithm.Create
        ' Senza chiavi (risorsa Settings assente) anche l'assegnazione fallisce: la licenza e' rifiutata.
        Try
        mySimClient.Key = miosimmetrico.k1.Key
        mySimClient.IV = miosimmetrico.k1.IV
        ' Decryption happens as the reader pulls bytes. A wrong key or a damaged file shows up as
        ' an exception on some later read, and the same catch handles it.
        Dim cs As New CryptoStream(st, mySimClient.CreateDecryptor, CryptoStreamMode.Read)
        Dim br As New BinaryReader(cs)
        Dim s As String
            s = miosimmetrico.DecodeString(br.ReadString)
            ' The first field is the customer code as decimal text. Convert.ToUInt32 throws on
            ' negative or non-numeric text such as "-1", which rejects the whole file.
            Dim cdCliente As UInt32 = Convert.ToUInt32(s)
            _intestazioneLicenza = New Intestazione(cdCliente)
            _intestazioneLicenza.Intestazione = miosimmetrico.DecodeString(br.ReadString)
            _intestazioneLicenza.Indirizzo = miosimmetrico.DecodeString(br.ReadString)
            _intestazioneLicenza.Località = miosimmetrico.DecodeString(br.ReadString)
            _intestazioneLicenza.Nazione = miosimmetrico.DecodeString(br.ReadString)
            _intestazioneLicenza.PartitaIva = miosimmetrico.DecodeString(br.ReadString)
            _intestazioneLicenza.CodiceFiscale = miosimmetrico.DecodeString(br.ReadString)
            _intestazioneLicenza.Email = miosimmetrico.DecodeString(br.ReadString)
            _datiLicenza = New Software
            ' These three integers are stored as decoded text. For example, "3" becomes 3, while
            ' an empty string throws and ends decoding.
            _datiLicenza.MainSoftwareID = Convert.ToInt32(miosimmetrico.DecodeString(br.ReadString))
            _datiLicenza.Codice = Convert.ToInt32(miosimmetrico.DecodeString(br.ReadString))
            _datiLicenza.Versione = Convert.ToInt32(miosimmetrico.DecodeString(br.ReadString))
            _datiLicenza.SoftwareCode = miosimmetrico.DecodeString(br.ReadString)
            _datiLicenza.SoftwareName = miosimmetrico.DecodeString(br.ReadString)
            _datiLicenza.HardwareID1 = miosimmetrico.DecodeString(br.ReadString)
            _datiLicenza.HardwareID2 = miosimmetrico.DecodeString(br.ReadString)
            _datiLicenza.HardwareID3 = miosimmetrico.DecodeString(br.ReadString)
            _datiLicenza.HardwareID4 = miosimmetrico.DecodeString(br.ReadString)

            ' The last two fields are raw values read without DecodeString: one byte for the
            ' time-limit flag and eight bytes for the expiry. FromBinary restores the expiry with
            ' its DateTimeKind.
            _datiLicenza.SoftwareTempo = br.ReadBoolean
            _datiLicenza.Scadenza = System.DateTime.FromBinary(br.ReadInt64)
            ' Closing the reader also closes the CryptoStream and the underlying stream, which
            ' releases the file handle.
            br.Close()
            ' Set only after the last field is read, so a file truncated at any point yields
            ' False.
            result = True
            Trace.WriteLine("Fine decodifica file di licenza")

        Catch ex As Exception
            ' Any failure (wrong key, bad number, short stream) lands here. Fields assigned before
            ' the failing read keep their values, but the False result keeps the checks from using
            ' them.
            st.Close()
            ' An unreadable license is removed from disk, so the next start finds no file instead
            ' of failing on the same content.
            File.Delete(GetLcenseFilePath)
            result = False
            Trace.WriteLine("Errore decodifica file di licenza")
        End Try
        Return result
    End Function

    ''' <summary>
    ''' Returns an empty string instead of throwing when the install folder is not set, and callers
    ''' treat an empty string as no license.
    ''' </summary>
    Friend Shared Function GetLcenseFilePath() As String
        If ServiceManager.SoftwarePath IsNot Nothing Then
            Return Path.Combine(ServiceManager.SoftwarePath, My.Settings.LicenseFilename)
        Else
            Return String.Empty
        End If
    End Function

    Friend Sub DeleteLicenseFile()
        File.Delete(GetLcenseFilePath)
        ' The result is discarded. Deleting the file does not reset _licenseFileExist, so this
        ' check runs on the data still in memory. For a valid time-limited license it can also
        ' write the last-run time through CheckTimeLimit.
        Check()
    End Sub

    Private Sub DeleteLicense() Implements ILicense.DeleteLicense
        DeleteLicenseFile()
    End Sub

    ''' <summary>
    ''' The checks short-circuit in order. The time check, which writes settings, runs only after
    ''' the hardware, program ID and version checks pass.
    ''' </summary>
    Public Overridable Function Check() As Boolean Implements ILicense.Check
        If CheckWithoutTimeLimit() = False Then
            Return False
        End If
        If CheckTimeLimit() = False Then
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Verifica la validità del programma senza verificare la validità temporale
    ''' </summary>
    ''' <returns>True se la licenza è valida per i dati disponibili</returns>
    Overridable Function CheckWithoutTimeLimit() As Boolean Implements ILicense.CheckWithoutTimeLimit
        ' Counts how many of this machine's four hardware identifiers match the license.
        Dim i As Integer = 0
        Dim result As Boolean
        If _licenseFileExist = False Then
            Return False
        End If
        'Verifica la Licenza
        Const livelloMinimoSicurezza As Integer = 2
        ' VB string equality treats Nothing and an empty string as equal. An identifier the
        ' machine reports as empty therefore matches an empty or missing one in the license.
        If ServiceManager.MySystemData.DiskDriveID = DatiSoftware.HardwareID1 Then
            i += 1
        End If

        If ServiceManager.MySystemData.LogicalDiskID = DatiSoftware.HardwareID2 Then
            i += 1
        End If
        If ServiceManager.MySystemData.MacAddress = DatiSoftware.HardwareID3 Then
            i += 1
        End If

        If ServiceManager.MySystemData.ProcessorID = DatiSoftware.HardwareID4 Then
            i += 1
        End If
        ' At least two of the four identifiers must match, so one hardware part can change without
        ' losing the license. For example, if disk and MAC match but logical disk and processor
        ' differ, i is 2 and the check continues; with only the MAC matching, i is 1 and it fails.
        If i < livelloMinimoSicurezza Then
            result = False
        ElseIf ServiceManager.SoftwareID <> DatiSoftware.MainSoftwareID Then
            result = False
        ElseIf ServiceManager.SoftwareVersion > DatiSoftware.Versione Then 'Verifica la Versione
            result = False
        Else
            result = True
        End If

        Return result
    End Function

    ''' <summary>
    ''' Only time-limited licenses are checked. For all others this returns True without reading or
    ''' writing settings.
    ''' </summary>
    Protected Function CheckTimeLimit() As Boolean
        If DatiSoftware.SoftwareTempo Then
            ' rund holds the time of the last accepted run, stored with ToBinary.
            Dim dal As DateTime = System.DateTime.FromBinary(My.Settings.rund)
            ' A current time earlier than the last accepted run means the clock went back, and the
            ' license is refused without updating the stored time. For example, if the last run
            ' was saved at 10:00 and the clock now reads 09:00, the result is False.
            If Now < dal Then
                Return False
            Else
                ' Saved before the expiry test, so the last-run time advances even on a run that
                ' then fails as expired.
                My.Settings.rund = Now.ToBinary
                My.Settings.Save()
            End If
            ' The comparison is strict, so a time exactly equal to Scadenza still passes.
            If Now > DatiSoftware.Scadenza Then
                Return False
            End If
        End If
        Return True
    End Function

End Class

''' <summary>
''' Customer data decoded from the license. The setters are Friend, so code outside this assembly
''' can only read it.
''' </summary>
Public Class Intestazione
    Private _codiceCliente As UInt32
    Private _intestazione, _indirizzo, _località, _nazione, _partitaIva, _codiceFiscale, _email As String

    ''' <summary>
    ''' Codice di identificazione del cliente
    ''' </summary>
    Public Property CodiceCliente() As UInt32
        Get
            Return _codiceCliente
        End Get
        Friend Set(ByVal value As UInt32)
            _codiceCliente = value
        End Set
    End Property

    ''' <summary>
    ''' Intestazione del cliente
    ''' </summary>
    Public Property Intestazione() As String
        Get
            Return _intestazione
        End Get
        Friend Set(ByVal value As String)
            _intestazione = value
        End Set
    End Property

    ''' <summary>
    ''' Indirizzo del cliente
    ''' </summary>
    Public Property Indirizzo() As String
        Get
            Return _indirizzo
        End Get
        Friend Set(ByVal value As String)
            _indirizzo = value
        End Set
    End Property

    ''' <summary>
    ''' Località del cliente
    ''' </summary>
    Public Property Località() As String
        Get
            Return _località
        End Get
        Friend Set(ByVal value As String)
            _località = value
        End Set
    End Property

    ''' <summary>
    ''' Nazione del cliente
    ''' </summary>
    Public Property Nazione() As String
        Get
            Return _nazione
        End Get
        Friend Set(ByVal value As String)
            _nazione = value
        End Set
    End Property

    ''' <summary>
    ''' Partita Ita del cliente
    ''' </summary>
    Public Property PartitaIva() As String
        Get
            Return _partitaIva
        End Get
        Friend Set(ByVal value As String)
            _partitaIva = value
        End Set
    End Property

    ''' <summary>
    ''' Codice Fiscale del cliente
    ''' </summary>
    Public Property CodiceFiscale() As String
        Get
            Return _codiceFiscale
        End Get
        Friend Set(ByVal value As String)
            _codiceFiscale = value
        End Set
    End Property

    ''' <summary>
    ''' Eamil Principale del cliente
    ''' </summary>
    Public Property Email() As String
        Get
            Return _email
        End Get
        Friend Set(ByVal value As String)
            _email = value
        End Set
    End Property

    ''' <summary>
    ''' Crea una nuova intestazione
    ''' </summary>
    Friend Sub New(ByVal clienteID As UInt32)
        ' Only the code is set here. The string fields stay Nothing until assigned, as DecodeData
        ' does one by one.
        Me.CodiceCliente = clienteID
    End Sub

    ''' <summary>
    ''' Crea una nuova intestazione
    ''' </summary>
    Friend Sub New(ByVal clienteID As UInt32, ByVal intest As String, ByVal indirizzo As String, ByVal local As String, ByVal nazione As String, ByVal pIva As String, ByVal cf As String, ByVal email As String)
        ' Chains to the one-argument constructor, so the code is set through the same property
        ' before the strings are assigned.
        Me.New(clienteID)
        _intestazione = intest
        _indirizzo = indirizzo
        _località = local
        _nazione = nazione
        _partitaIva = pIva
        _codiceFiscale = cf
        _email = email
    End Sub

End Class

''' <summary>
''' Licensed program data that CheckWithoutTimeLimit compares against ServiceManager values.
''' SoftwareName, MainSoftwareID, SoftwareTempo and Scadenza have public setters; the others can be
''' set only inside the assembly.
''' </summary>
Public Class Software
    Private _codice As Integer
    Private _versione As Integer
    Private _softwareCode, _softwareName As String
    Private _mainSoftwareID As Integer
    ''' <summary>
    ''' CheckWithoutTimeLimit compares these, in order, with the disk drive, logical disk, MAC
    ''' address and processor identifiers.
    ''' </summary>
    Private _hardwareID1, _hardwareID2, _hardwareID3, _hardwareID4 As String
    Private _softwareTempo As Boolean
    Private _scadenza As DateTime

    ''' <summary>
    ''' ID del software attivato
    ''' </summary>
    Public Property Codice() As Integer
        Get
            Return _codice
        End Get
        Friend Set(ByVal value As Integer)
            _codice = value
        End Set
    End Property

    ''' <summary>
    ''' Versione del software
    ''' </summary>
    Public Property Versione() As Integer
        Get
            Return _versione
        End Get
        Friend Set(ByVal value As Integer)
            _versione = value
        End Set
    End Property

    ''' <summary>
    ''' Codice del software
    ''' </summary>
    Public Property SoftwareCode() As String
        Get
            Return _softwareCode
        End Get
        Friend Set(ByVal value As String)
            _softwareCode = value
        End Set
    End Property

    ''' <summary>
    ''' Nome del programma
    ''' </summary>
    Public Property SoftwareName() As String
        Get
            Return _softwareName
        End Get
        Set(ByVal value As String)
            _softwareName = value
        End Set
    End Property

    ''' <summary>
    ''' Codice identificativo del programma
    ''' </summary>
    Public Property MainSoftwareID() As Integer
        Get
            Return _mainSoftwareID
        End Get
        Set(ByVal value As Integer)
            _mainSoftwareID = value
        End Set
    End Property

    ''' <summary>
    ''' Codice Identificativo hardware
    ''' </summary>
    Public Property HardwareID1() As String
        Get
            Return _hardwareID1
        End Get
        Friend Set(ByVal value As String)
            _hardwareID1 = value
        End Set
    End Property

    ''' <summary>
    ''' Codice Identificativo hardware
    ''' </summary>
    Public Property HardwareID2() As String
        Get
            Return _hardwareID2
        End Get
        Friend Set(ByVal value As String)
            _hardwareID2 = value
        End Set
    End Property

    ''' <summary>
    ''' Codice Identificativo hardware
    ''' </summary>
    Public Property HardwareID3() As String
        Get
            Return _hardwareID3
        End Get
        Friend Set(ByVal value As String)
            _hardwareID3 = value
        End Set
    End Property

    ''' <summary>
    ''' Codice Identificativo hardware
    ''' </summary>
    Public Property HardwareID4() As String
        Get
            Return _hardwareID4
        End Get
        Friend Set(ByVal value As String)
            _hardwareID4 = value
        End Set
    End Property

    ''' <summary>
    ''' Indica se il software possiede limitazioni temporali
    ''' </summary>
    Public Property SoftwareTempo() As Boolean
        Get
            Return _softwareTempo
        End Get
        Set(ByVal value As Boolean)
            _softwareTempo = value
        End Set
    End Property

    ''' <summary>
    ''' Data di scadenza della validità del software
    ''' </summary>
    Public Property Scadenza() As DateTime
        Get
            Return _scadenza
        End Get
        Set(ByVal value As DateTime)
            _scadenza = value
        End Set
    End Property

    ''' <summary>
    ''' Dati relativi al software attivato
    ''' </summary>
    Friend Sub New()
    End Sub

    ''' <summary>
    ''' Dati relativi al software attivato
    ''' </summary>
    Friend Sub New(ByVal id As Integer, ByVal ver As Integer, ByVal code As String, ByVal name As String, ByVal mainSwID As Integer)
        Me.Codice = id
        Me.Versione = ver
        Me.SoftwareCode = code
        Me.SoftwareName = name
        _mainSoftwareID = mainSwID
        ' This constructor sets the hardware IDs to empty strings, while the parameterless one
        ' leaves them Nothing. The VB string comparison in CheckWithoutTimeLimit treats both the
        ' same.
        Me.HardwareID1 = String.Empty
        Me.HardwareID2 = String.Empty
        Me.HardwareID3 = String.Empty
        Me.HardwareID4 = String.Empty
    End Sub

    ''' <summary>
    ''' Dati relativi al software attivato
    ''' </summary>
    Friend Sub New(ByVal id As Integer, ByVal ver As Integer, ByVal code As String, ByVal name As String, ByVal mainSwID As Integer, ByVal hw1 As String, ByVal hw2 As String, ByVal hw3 As String, ByVal hw4 As String)
        ' Reuses the five-argument constructor, then overwrites the empty hardware IDs it set.
        Me.New(id, ver, code, name, mainSwID)
        Me.HardwareID1 = hw1
        Me.HardwareID2 = hw2
        Me.HardwareID3 = hw3
        Me.HardwareID4 = hw4
    End Sub

End Class
