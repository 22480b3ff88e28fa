Option Strict On
Option Explicit On

Imports System
Imports System.IO
Imports System.Security.Cryptography

Namespace Service
Class Crypto

    ''' <summary>
    ''' Both methods use these same two arrays, which is what lets DecodeData read back what
    ''' EncodeData produced. Their sizes, 32 and 16 bytes, must be ones the algorithm from
    ''' SymmetricAlgorithm.Create accepts.
    ''' </summary>
    Private KEY() As Byte = New Byte(31) {}
    Private IV() As Byte = New Byte(15) {}

    ''' <summary>
    ''' Set True only after DecodeData has read all three fields. IdUtente, UserID and Password hold
    ''' decoded values only while this is True.
    ''' </summary>
    Private _decodificato As Boolean = False
    Friend ReadOnly Property Decodificato() As Boolean
        Get
            Return _decodificato
        End Get
    End Property

    Private _idUtente As Integer = 0
    Friend ReadOnly Property IdUtente() As Integer
        Get
            Return _idUtente
        End Get
    End Property

    Private _userID As String = String.Empty
    Friend ReadOnly Property UserID() As String
        Get
            Return _userID
        End Get
    End Property

    Private _password As String = String.Empty
    Friend ReadOnly Property Password() As String
        Get
            Return _password
        End Get
    End Property

    ''' <summary>
    ''' Reverses EncodeData: Base64 text, then decryption, then an Int32 and two length-prefixed
    ''' strings. Invalid Base64 throws from the first line, outside the Try. A wrong key, damaged
    ''' data or a short stream fails while reading and resets all four properties to their defaults.
    ''' </summary>
    Friend Sub DecodeData(ByVal s As String)

        Dim _BaseStream As New MemoryStream(Convert.FromBase64String(s))
        Dim _CryptoService As SymmetricAlgorithm = SymmetricAlgorithm.Create()

        _CryptoService.Key = KEY
        _CryptoService.IV = IV

        Dim _CryptoStream As New CryptoStream(_BaseStream, _CryptoService.CreateDecryptor(), CryptoStreamMode.Read)
        Dim _BinaryReader As New BinaryReader(_CryptoStream)

        Try

            ' These reads must follow the same order as the writes in EncodeData; swapping any two
            ' would parse the bytes as the wrong fields.
            _idUtente = _BinaryReader.ReadInt32()
            _userID = _BinaryReader.ReadString()
            _password = _BinaryReader.ReadString()

            _decodificato = True

        Catch ex As Exception

            _decodificato = False
            _idUtente = 0
            _userID = String.Empty
            _password = String.Empty

        End Try

    End Sub

    ''' <summary>
    ''' EncodeData(7, "ab", "c") writes 4 bytes for the integer and each string with a one-byte
    ''' length prefix, so 4 + 3 + 2 = 9 plaintext bytes go to the cipher. The ciphertext is returned
    ''' as Base64 text.
    ''' </summary>
    Friend Function EncodeData(ByVal clienteID As Integer, ByVal userID As String, ByVal password As String) As String

        Dim _BaseStream As New MemoryStream()
        Dim _CryptoService As SymmetricAlgorithm = SymmetricAlgorithm.Create()
        _CryptoService.Key = KEY
        _CryptoService.IV = IV

        Dim _CryptoStream As New CryptoStream(_BaseStream, _CryptoService.CreateEncryptor(), CryptoStreamMode.Write)
        Dim _BinaryWriter As New BinaryWriter(_CryptoStream)

        _BinaryWriter.Write(clienteID)
        _BinaryWriter.Write(userID)
        _BinaryWriter.Write(password)
        ' Closing the writer closes the CryptoStream, which writes the final padded block into
        ' _BaseStream; calling ToArray earlier would miss those bytes. MemoryStream.ToArray still
        ' works on a closed stream.
        _BinaryWriter.Close()

        Return Convert.ToBase64String(_BaseStream.ToArray())

    End Function

End Class
End Namespace
