' Loads a settings object from an embedded resource by decrypting it with a symmetric algorithm
' and binary-deserializing the plaintext. A custom binder maps the one serialized type name it
' accepts onto this class. Apri returns Nothing if decryption or deserialization throws.
Imports sp = System.Runtime.Serialization
Imports bf = System.Runtime.Serialization.Formatters.Binary
Imports si = System.IO
Imports System.Security.Cryptography

<Serializable()> _
Friend Class Settings
    Private _code As System.Collections.Specialized.StringDictionary
    Friend ReadOnly Property Code As System.Collections.Specialized.StringDictionary
        Get
            Return _code
        End Get
    End Property
    Friend Shared Function Apri() As Settings
        Dim st As New System.IO.MemoryStream(My.Resources.Settings)
        Dim bf As New bf.BinaryFormatter
        ' The stream records the type under another assembly and namespace, so the binder is what
        ' lets it deserialize as this Settings class.
        bf.Binder = New SettingsSerializationBinder
        Dim crp As SymmetricAlgorithm = SymmetricAlgorithm.Create()
        ' KEY and IV are shared fields, so they must hold the values used to encrypt the resource
        ' before Apri runs.
        crp.Key = KEY
        crp.IV = IV
        Dim cs As CryptoStream = New CryptoStream(st, crp.CreateDecryptor(), CryptoStreamMode.Read)
        Try
            Dim result As Settings = CType(bf.Deserialize(cs), Settings)
            cs.Close()
            Return result
        Catch ex As Exception
            ' Any failure, such as a wrong key or a corrupt resource, yields Nothing instead of an
            ' exception, so callers must test the result.
            Return Nothing
        Finally
            st.Close()
        End Try
    End Function
    Friend Shared KEY() As Byte = New Byte(31) {}
    Friend Shared IV() As Byte = New Byte(15) {}
End Class
Friend Class SettingsSerializationBinder
    Inherits sp.SerializationBinder
    Public Overrides Function BindToType(ByVal assemblyName As String, ByVal typeName As String) As Type
        Dim aN As New System.Reflection.AssemblyName(assemblyName)
        ' Only the assembly's simple name is compared, so version, culture and key token in the
        ' recorded assembly name do not matter.
        If aN.Name = "CreaFileDati" AndAlso typeName = "AlroNix.Licensing.CreaFileDati.Settings" Then
            Return GetType(Settings)
        End If
        Return Nothing
    End Function
End Class
