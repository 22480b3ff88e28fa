Imports System.Reflection

''' <summary>
''' Risolve i tipi di questo assembly salvati in Regioni.rgn (anche come argomenti delle liste
''' generiche), qualunque sia la versione con cui sono stati scritti.
''' </summary>
Friend Class MainSerializationBinder
    Inherits System.Runtime.Serialization.SerializationBinder

    Public Overrides Function BindToType(ByVal assemblyName As String,
                                         ByVal typeName As String) As Type
        Return Type.GetType(typeName & ", " & assemblyName, AddressOf RisolviAssembly, Nothing, True)
    End Function

    Private Function RisolviAssembly(ByVal nome As AssemblyName) As Assembly
        Dim reso As Assembly = Assembly.GetExecutingAssembly
        If nome.Name = reso.GetName.Name Then Return reso
        Return Assembly.Load(nome)
    End Function
End Class
