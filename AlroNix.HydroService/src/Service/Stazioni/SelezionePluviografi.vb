Imports System
Imports System.Collections.Generic
Imports System.IO
Imports System.Windows.Forms
Imports System.Runtime.Serialization.Formatters.Binary

Namespace Service.Stazioni
''' <summary>
''' The selection, with its stations, series and values, is written and read as one BinaryFormatter
''' graph. Every type reachable from it must be Serializable and listed in the binder.
''' </summary>
<Serializable()> _
Public Class SelezionePluviografi : Inherits List(Of Pluviografo)

    ''' <summary>
    ''' Does nothing if the user cancels. Otherwise FileMode.Create replaces any existing file of
    ''' that name. Errors from opening or writing the file are not caught here.
    ''' </summary>
    Friend Sub Save()

        Dim dlg As New SaveFileDialog()

        With dlg
            .Filter = "Dati stazioni di misura (*.szn)|*.szn"
            .InitialDirectory = My.Computer.FileSystem.SpecialDirectories.Desktop
            .Title = "Salva dati stazioni"
            .FileName = "Dati stazioni"
        End With

        ' The Using disposes the dialog whether or not a file was chosen.
        Using dlgHandle As SaveFileDialog = dlg

            If dlgHandle.ShowDialog() = DialogResult.OK Then

                Using stream As Stream = File.Open(dlgHandle.FileName, FileMode.Create, FileAccess.Write, FileShare.None)

                    Dim formatter As New BinaryFormatter()
                    formatter.Serialize(stream, Me)

                End Using

            End If

        End Using

    End Sub

    ''' <summary>
    ''' Returns Nothing when the user cancels, or when the file can't be read back after the error
    ''' has been shown, so callers must test for Nothing. Errors from File.Open itself happen
    ''' outside the Try and reach the caller.
    ''' </summary>
    Friend Shared Function Open() As SelezionePluviografi

        Open = Nothing

        Dim dlg As New OpenFileDialog()

        With dlg
            .Filter = "Dati stazioni di misura (*.szn)|*.szn"
            .Title = "Apri dati stazioni"
            .Multiselect = False
            .InitialDirectory = My.Computer.FileSystem.SpecialDirectories.Desktop
        End With

        Using dlgHandle As OpenFileDialog = dlg

            If dlgHandle.ShowDialog() = DialogResult.OK Then

                Using stream As Stream = File.Open(dlgHandle.FileName, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)

                    Dim formatter As New BinaryFormatter()
                    ' Only the types of a station data file are read; any other type is refused.
                    formatter.Binder = New SelezioneSerializationBinder()
                    Try
                        ' A file whose root object is an allowed type other than
                        ' SelezionePluviografi fails the DirectCast, and that error is shown the
                        ' same way.
                        Open = DirectCast(formatter.Deserialize(stream), SelezionePluviografi)
                    Catch ex As Exception
                        MessageBox.Show(ex.Message, My.Settings.AppName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try

                End Using

            End If

        End Using

    End Function

End Class

''' <summary>
''' Resolves the types that a station data file holds (the selection, its stations, series,
''' values and TCEV parameters, and the lists and dates that keep them), whatever version of
''' this assembly wrote them. Any other type stops the reading.
''' </summary>
Friend Class SelezioneSerializationBinder
    Inherits System.Runtime.Serialization.SerializationBinder

    Private Shared ReadOnly TipiAmmessi As Type() = {GetType(SelezionePluviografi), GetType(Pluviografo), GetType(Serie), GetType(Dato), GetType(DatiTCEV), GetType(List(Of Pluviografo)), GetType(List(Of Serie)), GetType(List(Of Dato)), GetType(Nullable(Of Date))}

    ''' <summary>
    ''' Errors are turned off, so a type that can't be resolved comes back as Nothing. Array.IndexOf
    ''' then returns -1, and the SerializationException carries the type name, which Open shows to
    ''' the user.
    ''' </summary>
    Public Overrides Function BindToType(ByVal assemblyName As String, ByVal typeName As String) As Type
        Dim tipo As Type = Type.GetType(typeName & ", " & assemblyName, AddressOf RisolviAssembly, Nothing, False)
        If Array.IndexOf(TipiAmmessi, tipo) < 0 Then
            Throw New System.Runtime.Serialization.SerializationException(typeName)
        End If
        Return tipo
    End Function

    ''' <summary>
    ''' Maps any assembly with this assembly's simple name to the running one, whatever its version,
    ''' so files written by another build still bind. Other names, such as the assembly holding List
    ''' and Nullable, are loaded normally.
    ''' </summary>
    Private Function RisolviAssembly(ByVal nome As System.Reflection.AssemblyName) As System.Reflection.Assembly
        Dim questo As System.Reflection.Assembly = GetType(SelezionePluviografi).Assembly
        If nome.Name = questo.GetName.Name Then Return questo
        Return System.Reflection.Assembly.Load(nome)
    End Function
End Class
End Namespace
