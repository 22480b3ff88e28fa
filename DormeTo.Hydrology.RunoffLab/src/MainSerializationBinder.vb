Imports System.Reflection

''' <summary>
''' Redirects serialized type references to the assemblies now beside the application, rewriting the
''' version text recorded in the stream so types saved by other builds still resolve.
''' </summary>
Public Class MainSerializationBinder
    Inherits System.Runtime.Serialization.SerializationBinder

    Private _currentAssemblyVersion As String
    ''' <summary>
    ''' Lowercase hex of this assembly's public key token, searched for in incoming type names.
    ''' </summary>
    Private _currentAssemblyToken As String

    Public Sub New()
        Dim a As AssemblyName = Assembly.GetExecutingAssembly.GetName
        _currentAssemblyVersion = a.Version.ToString
        Dim value As String = ""
        Dim tokens() As Byte = a.GetPublicKeyToken
        ' Hex drops leading zeros, so single-digit results are padded: byte 10 gives "A", stored
        ' as "0a".
        For i As Integer = 0 To tokens.GetUpperBound(0)
            If Hex(tokens(i)).Length = 1 Then
                value = value & "0" & Hex(tokens(i)).ToLower
            Else
                value = value & Hex(tokens(i)).ToLower
            End If
        Next
        _currentAssemblyToken = value
    End Sub

    ''' <summary>
    ''' Picks the assembly from the simple name parsed out of assemblyName, then looks the type up
    ''' by name inside it.
    ''' </summary>
    Public Overrides Function BindToType(ByVal assemblyName As String, _
                                         ByVal typeName As String) As Type
        Dim retVal As Type = Nothing

        Dim asst As AssemblyName = New AssemblyName(assemblyName)
        If asst.Name = "Runoff" Then
            Dim reso As Assembly = _
                  Assembly.LoadFile(IO.Path.Combine( _
                                    Application.StartupPath, "Runoff.dll"))
            Dim resoA As AssemblyName = reso.GetName
            ' Replaces every occurrence of the recorded version in the type name, including inside
            ' qualified generic arguments, with the loaded file's version.
            typeName = typeName.Replace(asst.Version.ToString, _
                                        resoA.Version.ToString)
            retVal = reso.GetType(typeName)

        ElseIf asst.Name = "Runoff Lab" Then
            ' The running assembly needs no loading; only its version text is swapped.
            Dim reso As Assembly = Assembly.GetExecutingAssembly
            Dim resoA As AssemblyName = reso.GetName
            typeName = typeName.Replace(asst.Version.ToString, _
                          resoA.Version.ToString)
            retVal = reso.GetType(typeName)

        ElseIf asst.Name = "HydrologicGraph" Then
            Dim reso As Assembly = _
                        Assembly.LoadFile(IO.Path.Combine( _
                                    Application.StartupPath, "HydrologicGraph.dll"))
            Dim resoA As AssemblyName = reso.GetName
            typeName = typeName.Replace(asst.Version.ToString, _
                          resoA.Version.ToString)
            retVal = reso.GetType(typeName)

        ElseIf asst.Name = "Tcev" Then
            Dim reso As Assembly = _
            Assembly.LoadFile(IO.Path.Combine(Application.StartupPath, "Tcev.dll"))
            Dim resoA As AssemblyName = reso.GetName
            typeName = typeName.Replace(asst.Version.ToString, resoA.Version.ToString)
            retVal = reso.GetType(typeName)

        ElseIf typeName.IndexOf(_currentAssemblyToken) <> -1 AndAlso _
            typeName.IndexOf("Version") > 0 Then
            Dim vIn As Integer = typeName.IndexOf("Version") + 8
            Dim vFin As Integer = typeName.IndexOf(",", vIn)
            Dim assVersion As String = typeName.Substring(vIn, vFin - vIn)
            Dim reso As Assembly = _
                 Assembly.LoadFile(IO.Path.Combine( _
                                   Application.StartupPath, "Runoff.dll"))
            Dim resoA As AssemblyName = reso.GetName
            ' The version comes from Runoff.dll, but the type is still loaded from the assembly
            ' named in assemblyName.
            typeName = typeName.Replace(assVersion, resoA.Version.ToString)
            retVal = Assembly.Load(asst.FullName).GetType(typeName)
        Else
            ' Returning Nothing leaves the type to the formatter's default binding.
            retVal = Nothing
        End If
        Return retVal
    End Function
End Class
