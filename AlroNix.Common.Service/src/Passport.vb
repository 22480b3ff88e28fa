Imports System.IO
Imports System.Resources
Imports AlroNix.Common.Service.wcfWeldeVel
Imports System.Security.Cryptography
Imports System.Text
Imports System.Windows.Forms

''' <summary>
''' Holds the client identity (client ID, user name, password) that is kept in user settings in
''' encoded form, and checks it against the remote service through the owning ServiceManager. It
''' also carries the key pair k1 that ServiceManager uses to encrypt activation data. Instances come
''' only from CreatePassport, and the connection state is sampled once when the instance is built.
''' </summary>
Public Class Passport
    Private _sm As ServiceManager
    Private Const _StringaIntestazione As String = "AlroNix S.r.l."


    ''' <summary>
    ''' Friend so that ServiceManager.EncodeData can read its Key and IV; it is filled in the
    ''' constructor from the first 48 decrypted bytes.
    ''' </summary>
    Friend k1 As ServiceKeyPair
    ''' <summary>
    ''' Key and IV behind keySet 2, which EncodeString and DecodeString use for every stored
    ''' setting.
    ''' </summary>
    Private k2 As ServiceKeyPair
    Private k3 As ServiceKeyPair

    Private _intestazioneFile As String

    ''' <summary>
    ''' Stays -1 until OpenPassport or CheckPassport assigns it; CheckPassport may set it to 0 when
    ''' credentials are accepted without a connection.
    ''' </summary>
    Private _idCliente As Integer = -1
    Private _userID As String
    Private _password As String

    ''' <summary>
    ''' Snapshot taken once in the constructor. Later calls do not re-check the network, so this
    ''' instance does not see a connection that drops or returns afterwards.
    ''' </summary>
    Private _connessioneDisponibile As Boolean

    Friend ReadOnly Property IdCliente As Integer
        Get
            Return _idCliente
        End Get
    End Property

    Friend ReadOnly Property UserID As String
        Get
            Return _userID
        End Get
    End Property

    Friend ReadOnly Property Password As String
        Get
            Return _password
        End Get
    End Property

    Friend ReadOnly Property Exist() As Boolean
        Get
            Dim sID As String = DecodeString(My.Settings.ClienteID)
            ' The stored ClienteID is decoded on every read. An empty setting decodes to an empty
            ' string and gives False, and so does a stored "0", so only a positive integer counts.
            ' A setting that is not valid Base64 or does not decrypt throws from DecodeString.
            If IsNumeric(sID) AndAlso Convert.ToInt32(sID) > 0 Then
                Return True
            Else
                Return False
            End If

        End Get
    End Property

    ''' <summary>
    ''' The constructor is private, so this is the only way to build an instance.
    ''' </summary>
    Friend Shared Function CreatePassport(sm As ServiceManager) As Passport
        Dim ret As New Passport(sm)
        Return ret
    End Function


    Private Sub New(sm As ServiceManager)
        _sm = sm
        ' Settings.Apri restituisce Nothing se la risorsa non si decodifica: le chiavi restano vuote.
        If Settings.Apri IsNot Nothing Then
        ' This local k1 shadows the field, which is why the assignments below use Me.k1.
        Dim k1() As Byte = Convert.FromBase64String(Settings.Apri.Code.Item("3"))
        Dim ms As New MemoryStream(k1)
        ' Uses keySet 4 (the Settings key and IV) because k1 and k2 are still empty at this point.
        Dim rij As RijndaelManaged = InizializeCrypto(4)
        Dim cs As New CryptoStream(ms, rij.CreateDecryptor, CryptoStreamMode.Read)
        Dim sr As New BinaryReader(cs)
        ' The decrypted stream is read as a fixed layout: 32 key bytes then 16 IV bytes for k1,
        ' then the same for k2, 96 bytes in all. Changing the read order swaps or corrupts the
        ' keys.
        Me.k1 = New ServiceKeyPair With {.Key = sr.ReadBytes(32), .IV = sr.ReadBytes(16)}
        Me.k2 = New ServiceKeyPair With {.Key = sr.ReadBytes(32), .IV = sr.ReadBytes(16)}
        sr.Close()
        End If

        ' Goes through ServiceManager.Servizio, so a service client is opened here; any failure
        ' yields False rather than an exception.
        _connessioneDisponibile = _sm.ConnessioneDisponibile()

    End Sub

    ''' <summary>
    ''' With a positive stored ID it only reloads the stored values. Otherwise it re-verifies stored
    ''' credentials online or asks for new ones, and returns False when the dialog is cancelled or
    ''' verification fails.
    ''' </summary>
    Public Function CheckPassport() As Boolean
        Dim ret As Boolean = False

        If Not Exist Then
            ' Offline without a valid ID, all three settings are wiped, so sID below becomes empty
            ' and the login dialog is shown.
            If Not _connessioneDisponibile Then
                My.Settings.UserID = String.Empty
                My.Settings.Password = String.Empty
                My.Settings.ClienteID = String.Empty
                My.Settings.Save()
            End If
            Dim sUser As String = DecodeString(My.Settings.UserID)
            Dim sID As String = DecodeString(My.Settings.ClienteID)
            Dim pwd As String = DecodeString(My.Settings.Password)

            ' A numeric but non-positive ID, such as "0" saved while offline, reaches this branch
            ' only when online, because offline the settings were just cleared.
            If IsNumeric(sID) Then
                If _connessioneDisponibile Then
                    ' The service returns a client ID for the credentials, and it must match the
                    ' stored one. For example, a stored "57" and a reply of 57 load the identity;
                    ' any other reply erases the settings.
                    Dim checkID As Integer = _sm.Servizio.ControlloIdentità(sUser, pwd)
                    If checkID = Convert.ToInt32(sID) Then
                        _idCliente = Convert.ToInt32(sID)
                        _userID = sUser
                        _password = pwd
                        Return True
                    Else
                        My.Settings.UserID = String.Empty
                        My.Settings.Password = String.Empty
                        My.Settings.ClienteID = String.Empty
                        My.Settings.Save()
                        Return False
                    End If
                End If
            Else
                ' Reached when no numeric ID is stored; if the dialog is not confirmed, execution
                ' falls through and ret stays False.
                Using f As New Credenziali
                    f.ShowDialog()
                    If f.DialogResult = DialogResult.OK Then
                        Dim checkID As Integer = 0
                        If _connessioneDisponibile Then
                            checkID = _sm.Servizio.ControlloIdentità(f.UserID, f.Password)

                            ' Only a positive ID from the service is accepted, and it is then
                            ' saved, encoded, for later runs.
                            If checkID > 0 Then
                                _idCliente = checkID
                                _userID = f.UserID
                                _password = f.Password
                                My.Settings.UserID = EncodeString(_userID)
                                My.Settings.Password = EncodeString(_password)
                                My.Settings.ClienteID = EncodeString(_idCliente.ToString)
                                My.Settings.Save()
                                Return True
                            Else
                                Return False
                            End If
                        Else
                            ' Without a connection, the entered credentials are kept unverified
                            ' with ID 0. Because Exist is False for "0", the next CheckPassport
                            ' made online verifies them against the service.
                            _idCliente = checkID
                            _userID = f.UserID
                            _password = f.Password

                            My.Settings.UserID = EncodeString(_userID)
                            My.Settings.Password = EncodeString(_password)
                            My.Settings.ClienteID = EncodeString(_idCliente.ToString)
                            My.Settings.Save()
                            Return True

                        End If

                    End If
                End Using


            End If
        Else
            ret = OpenPassport()
        End If

        Return ret
    End Function

    ''' <summary>
    ''' Loads the decoded settings into the fields without contacting the service. The only test is
    ''' IsNumeric, so "0" or a negative ID also returns True.
    ''' </summary>
    Friend Function OpenPassport() As Boolean
        Dim ret As Boolean
        Dim sUser As String = DecodeString(My.Settings.UserID)
        Dim sID As String = DecodeString(My.Settings.ClienteID)
        Dim pwd As String = DecodeString(My.Settings.Password)
        If IsNumeric(sID) Then
            _idCliente = Convert.ToInt32(sID)
            _userID = sUser
            _password = pwd
            ret = True
        Else
            ret = False
        End If


        Return ret
    End Function


    ''' <summary>
    ''' Offline, an existing positive ID is trusted as it is; online, the stored credentials must
    ''' map to the stored ID on the service.
    ''' </summary>
    Friend Function DatiUtenteEsistentiValidi() As Boolean
        Dim ret As Boolean
        If Exist Then
            If _connessioneDisponibile Then
                Dim checkID As Integer = _sm.Servizio.ControlloIdentità(DecodeString(My.Settings.UserID), DecodeString(My.Settings.Password))
                Dim sID As Integer = Convert.ToInt32(DecodeString(My.Settings.ClienteID))
                ret = checkID = sID
            Else
                ret = True
            End If
        Else
            ret = False
        End If
        Return ret
    End Function

    ''' <summary>
    ''' Clears the stored settings only when connected and reports whether it did; offline nothing
    ''' changes. The in-memory fields keep their values either way.
    ''' </summary>
    Friend Function ResetPassport() As Boolean
        If _connessioneDisponibile Then
            My.Settings.UserID = String.Empty
            My.Settings.Password = String.Empty
            My.Settings.ClienteID = String.Empty
            My.Settings.Save()

            Return True
        Else

            Return False
        End If

    End Function

    ''' <summary>
    ''' Assigning Key resizes KeySize to the key's length, so the 32-byte keys of k1 and k2 give
    ''' 256-bit encryption with the default CBC mode and PKCS7 padding. Any keySet outside 1 to 4
    ''' keeps the provider's own generated key and IV.
    ''' </summary>
    Private Function InizializeCrypto(ByVal keySet As Integer) As RijndaelManaged
        Dim myRijndael As New RijndaelManaged
        myRijndael.KeySize = 128
        myRijndael.BlockSize = 128

        Select Case keySet
            Case 1
                myRijndael.Key = k1.Key
                myRijndael.IV = k1.IV

            Case 2
                myRijndael.Key = k2.Key
                myRijndael.IV = k2.IV

            Case 3
                myRijndael.Key = k3.Key
                myRijndael.IV = k3.IV

            Case 4
                myRijndael.Key = Settings.KEY
                myRijndael.IV = Settings.IV

        End Select

        Return myRijndael

    End Function


    ''' <summary>
    ''' The UTF-8 bytes of s are encrypted in one call and returned as Base64, so the result fits in
    ''' a string setting.
    ''' </summary>
    Private Function Encode(ByVal s As String, ByVal keySet As Integer) As String

        Dim CryptoProvider As RijndaelManaged
        CryptoProvider = InizializeCrypto(keySet)

        Dim bytedata As Byte() = UTF8Encoding.UTF8.GetBytes(s)

        Return Convert.ToBase64String(CryptoProvider.CreateEncryptor.TransformFinalBlock(bytedata, 0, bytedata.Length))

    End Function

    ''' <summary>
    ''' Applies two layers. The UTF-8 bytes of s first become Base64 (for example, "abc" becomes
    ''' "YWJj"), and that text is then encrypted with keySet 2. DecodeString undoes both in reverse
    ''' order.
    ''' </summary>
    Private Function EncodeString(ByVal s As String) As String
        Dim x As String = Convert.ToBase64String(Encoding.UTF8.GetBytes(s))
        Return Encode(x, 2)
    End Function

    ''' <summary>
    ''' Inverse of Encode. Input that is not Base64 throws FormatException, and data encrypted with
    ''' another key normally fails the padding check with CryptographicException; both reach the
    ''' caller.
    ''' </summary>
    Private Function Decode(ByVal s As String, ByVal keySet As Integer) As String

        Dim CryptoProvider As RijndaelManaged
        CryptoProvider = InizializeCrypto(keySet)

        Dim bytedata As Byte() = Convert.FromBase64String(s)
        Dim coded As Byte() = CryptoProvider.CreateDecryptor.TransformFinalBlock(bytedata, 0, bytedata.Length)

        Return UTF8Encoding.UTF8.GetString(coded)
    End Function

    ''' <summary>
    ''' Null or empty input returns an empty string without decrypting, which is how cleared
    ''' settings read as "no identity".
    ''' </summary>
    Friend Function DecodeString(ByVal s As String) As String
        If Not String.IsNullOrEmpty(s) Then
            Dim x As String = Decode(s, 2)
            Dim t As Byte() = Convert.FromBase64String(x)
            Return Encoding.UTF8.GetString(t)
        Else
            Return String.Empty
        End If

    End Function

End Class
